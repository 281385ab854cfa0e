' Stand-in for the host program's library lbDataAccessHelper, which can't be had here.
' It holds only the members that VipCardResDll calls: the host's application object, the
' custom-function hook that the DLL implements, and the arguments of a function's execution.

Namespace lbDataAccessHelper

    ''' <summary>The host's application object, handed to the DLL through CallCustomFunc.</summary>
    Public Class TApplicationBase
    End Class

    Namespace lbnDataAccess

        ''' <summary>The host's custom-function hook, implemented by the DLL's CClientCustomApp.</summary>
        Public Interface IClientCustomApp
            Function CallCustomFunc(oApp As TApplicationBase, sFuncKey As String, ByVal ParamArray oAgrs() As Object) As Boolean
            Function TryGetCustomFunc(e As lbnUserRight.CFuncExecArgs) As Boolean
        End Interface

    End Namespace

    Namespace lbnUserRight

        ''' <summary>A function of the host's menu, known by its key.</summary>
        Public Class CFunc
            Public Property KeyValue As String
        End Class

        ''' <summary>What the host hands on when a function is to run.</summary>
        Public Class CFuncExecArgs
            Public Property Func As New CFunc
        End Class

    End Namespace

End Namespace

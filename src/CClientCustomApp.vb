' Implements the client custom-app hook. CallCustomFunc hands the application object to
' InstallAppliction, which keeps it as the shared g_App, and always reports False.
' TryGetCustomFunc checks whether a key exists in m_KeyDict, which starts empty.
Imports Microsoft.VisualBasic
Imports System
Imports System.Collections.Generic
Imports lbDataAccessHelper

Public Class CClientCustomApp

    Implements lbnDataAccess.IClientCustomApp

    Dim m_KeyDict As Dictionary(Of String, String)

    Sub New()
        '初始化 KeyValue
        m_KeyDict = New Dictionary(Of String, String)
    End Sub

    Public Function CallCustomFunc(oApp As TApplicationBase, sFuncKey As String, ByVal ParamArray oAgrs() As Object) As Boolean Implements lbnDataAccess.IClientCustomApp.CallCustomFunc

        '安装软件功能
        InstallAppliction(oApp)
        ' The result is False whatever sFuncKey and the arguments are; the only effect is
        ' recording oApp.
        Return False
    End Function

    Public Function TryGetCustomFunc(e As lbnUserRight.CFuncExecArgs) As Boolean Implements lbnDataAccess.IClientCustomApp.TryGetCustomFunc
        ' Delegates to the string overload, using the function's KeyValue as the lookup key.
        Return TryGetCustomFunc(e.Func.KeyValue)

    End Function
    Public Function TryGetCustomFunc(sFuncKey As String) As Boolean
        If m_KeyDict.ContainsKey(sFuncKey) Then
            Return True
        End If
        Return False

    End Function

End Class

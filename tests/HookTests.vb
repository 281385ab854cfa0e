Imports lbDataAccessHelper
Imports VipCardResDll
Imports Xunit

Public Class HookTests

    <Fact>
    Public Sub CallCustomFuncInstallsTheAppAndAnswersFalse()
        Dim oCustom As lbnDataAccess.IClientCustomApp = New CClientCustomApp()
        Dim oApp As New TApplicationBase()

        ' CallCustomFunc answers False whatever the key and extra arguments are, but it still
        ' stores the app in the module-wide g_App, and that state outlives this test.
        Assert.False(oCustom.CallCustomFunc(oApp, "K1", 1, "two"))
        Assert.Same(oApp, mdlResDll.g_App)
        Assert.True(mdlResDll.HasApp())
    End Sub

    <Fact>
    Public Sub TryGetCustomFuncAnswersFalseThroughBothOverloads()
        Dim oCustom As New CClientCustomApp()
        Dim e As New lbnUserRight.CFuncExecArgs()
        e.Func.KeyValue = "K1"

        ' The interface overload and the string-key overload both answer False.
        Assert.False(CType(oCustom, lbnDataAccess.IClientCustomApp).TryGetCustomFunc(e))
        Assert.False(oCustom.TryGetCustomFunc("K1"))
    End Sub

End Class

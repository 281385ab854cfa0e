' Does the host program's part: hands the DLL an application object through the custom-function
' hook, asks it for the function keys given on the command line, and prints what the host reads
' from CResAgentInfo.
Imports System.Drawing
Imports System.Reflection
Imports lbDataAccessHelper
Imports VipCardResDll

Module Program

    Sub Main(args As String())
        Dim oCustom As lbnDataAccess.IClientCustomApp = New CClientCustomApp()
        Console.WriteLine("CallCustomFunc: " & oCustom.CallCustomFunc(New TApplicationBase(), ""))
        For Each sKey In args
            Dim e As New lbnUserRight.CFuncExecArgs()
            e.Func.KeyValue = sKey
            Console.WriteLine("TryGetCustomFunc(" & sKey & "): " & oCustom.TryGetCustomFunc(e))
        Next

        Dim oInfo As New CResAgentInfo()
        For Each m In GetType(CResAgentInfo).GetMethods(BindingFlags.Public Or BindingFlags.Static Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
            Dim value = m.Invoke(If(m.IsStatic, Nothing, oInfo), Nothing)
            If TypeOf value Is Icon Then value = CType(value, Icon).Size
            If TypeOf value Is Image Then value = CType(value, Image).Size
            Console.WriteLine(m.Name & ": " & value.ToString())
        Next
    End Sub

End Module

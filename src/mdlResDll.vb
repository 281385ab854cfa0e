' Holds the application object passed through CallCustomFunc in g_App; HasApp reports whether one
' has been installed.
Imports Microsoft.VisualBasic
Imports System

Imports lbDataAccessHelper

Module mdlResDll

    Public g_App As TApplicationBase


    Public Sub InstallAppliction(ByVal oApp As TApplicationBase)

        g_App = oApp


    End Sub

    Public Function HasApp() As Boolean

        Return Not g_App Is Nothing
    End Function
End Module

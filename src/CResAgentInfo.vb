' Supplies branding and edition settings: icons, images and agent strings from the embedded
' resources, fixed colours, and byte codes for database engine, run environment, support mode and
' software type. The enums are private, so callers get plain Byte values; for example,
' gDatabaseType yields 1. Form background colour comes from the top-left pixel of LeftTitleImg,
' with ButtonFace as the fallback. Edition flags such as gTestingVersion are constants, and
' gVersionName uses one to choose its suffix.
Imports Microsoft.VisualBasic
Imports System

Public Class CResAgentInfo

    ''' <summary>
    ''' These numeric values are what gDatabaseType returns as a Byte, so changing a member's value
    ''' changes what callers receive.
    ''' </summary>
    Private Enum lbeDBEngine As Byte
        TSql = 0
        FireBird = 1
        Oracle = 2
    End Enum

    ''' <summary>
    ''' Private, so outside code compares against the raw Byte from gRunEnvironment (0, 1 or 2).
    ''' </summary>
    Private Enum lbeRunEnvironment As Byte
        LocalPC = 0
        Netword = 1
        Internet = 2

    End Enum

    Private Enum lbeSoftwareType As Byte
        Client = 0
        Server = 1
    End Enum

    Private Enum lbeSupportMode As Byte
        SingleUserOnly = 0
        MultiUserSupport = 1
    End Enum

    Public Shared Function gLtdSmallIcon() As System.Drawing.Icon
        Return My.Resources.LtdSmall
    End Function

    Public Shared Function gLtdMidIcon() As System.Drawing.Icon
        Return My.Resources.LtdMid
    End Function

    Public Shared Function gLtdBigIcon() As System.Drawing.Icon
        Return My.Resources.LtdBig
    End Function

    Public Shared Function gLtdTitleIcon() As System.Drawing.Icon
        Return My.Resources.LtdTitle
    End Function


    Public Shared Function gLoginBackImage() As System.Drawing.Image
        Return My.Resources.LoginBack
    End Function

    Public Shared Function gLoginBackInternetImg() As System.Drawing.Image
        Return My.Resources.LoginBackInternet
    End Function

    Public Function LeftTitleImg() As System.Drawing.Image
        Return My.Resources.LeftTitleImg
    End Function
    Public Function MiddleTitleImg() As System.Drawing.Image
        Return My.Resources.MiddleTitleImg
    End Function

    Public Shared Function gAgentPhoneNo() As String
        Return My.Resources.AgentPhoneNo
    End Function
    Public Shared Function gAgentName() As String
        Return My.Resources.AgentName
    End Function
    Public Shared Function gAgentURL() As String
        Return My.Resources.AgentURL
    End Function

    Public Shared Function gAgentMidTitle() As String
        Return My.Resources.AgentMidTitle
    End Function

    Public Shared Function gRegAccountNo() As String
        Return My.Resources.RegAccountNo
    End Function

    ''' <summary>
    ''' Title, middle title and URL share one fixed colour, while the phone number is drawn in
    ''' black.
    ''' </summary>
    Public Shared Function gLtdTitleColor() As System.Drawing.Color
        Return Drawing.Color.FromKnownColor(Drawing.KnownColor.Fuchsia)
    End Function

    Public Shared Function gLtdMidTitleColor() As System.Drawing.Color
        Return Drawing.Color.FromKnownColor(Drawing.KnownColor.Fuchsia)
    End Function
    Public Shared Function gLtdURLColor() As System.Drawing.Color
        Return Drawing.Color.FromKnownColor(Drawing.KnownColor.Fuchsia)
    End Function

    Public Shared Function gLtdPhoneNoColor() As System.Drawing.Color
        Return Drawing.Color.Black
    End Function
    ''' <summary>
    ''' Delegates to gImageBackColor, so each call reloads the resource image and samples it again.
    ''' </summary>
    Public Shared Function gFormBackColor() As System.Drawing.Color
        Return gImageBackColor()

    End Function

    ''' <summary>
    ''' Reads the colour at pixel (0,0) so the form background matches the edge of the title image.
    ''' The bitmap is disposed once the colour is read, because only the Color value is kept.
    ''' </summary>
    Public Shared Function gImageBackColor() As System.Drawing.Color

        Dim oImage = My.Resources.LeftTitleImg
        If Not oImage Is Nothing Then
            Dim cr = oImage.GetPixel(0, 0)
            oImage.Dispose()
            Return cr
        End If

        Return Drawing.Color.FromKnownColor(Drawing.KnownColor.ButtonFace)

    End Function

    ''' <summary>
    ''' Instance counterpart of gFormBackColor, giving the same result.
    ''' </summary>
    Public Function FormBackColor() As System.Drawing.Color
        Return gImageBackColor()

    End Function

    Public Shared Function gDatabaseType() As Byte
        Return lbeDBEngine.FireBird
    End Function

    ''' <summary>
    ''' The literal is parsed by CDate using the current culture's date rules.
    ''' </summary>
    Public Shared Function gVersionStartDate() As Date
        Return CDate("2013-06-16")

    End Function

    Public Shared Function gRunEnvironment() As Byte
        Return lbeRunEnvironment.LocalPC

    End Function

    Public Shared Function gSupportMode() As Byte
        Return lbeSupportMode.SingleUserOnly
    End Function

    Public Shared Function gSoftwareType() As Byte
        Return lbeSoftwareType.Client
    End Function

    ''' <summary>
    ''' A constant True, so gVersionName always appends the trial-edition suffix.
    ''' </summary>
    Public Shared Function gTestingVersion() As Boolean
        Return True
    End Function

    Public Shared Function gShowAllFuncsForTest() As Boolean
        Return False
    End Function

    Public Shared Function gVersionName() As String
        If gTestingVersion() Then
            Return My.Resources.VersionName & "（体验版）"
        Else
            Return My.Resources.VersionName & "（正式版）"
        End If

    End Function
    ''' <summary>
    ''' The comparison is case-insensitive after trimming: "true" or " TRUE " give True, and any
    ''' other text gives False.
    ''' </summary>
    Public Shared Function gAllowChangeAccountNo() As Boolean
        Dim s = Trim(My.Resources.AllowChangeAccountNo)
        If StrComp(s, "True", CompareMethod.Text) = 0 Then Return True
        Return False

    End Function
    '服务单位，代理商的标识，特用于银行
    Public Shared Function gAgentID() As Integer
        ' A trimmed numeric string is converted to Integer; anything non-numeric yields 0.
        Dim s = Trim(My.Resources.AgentID)
        If IsNumeric(s) Then Return CType(s, Integer)
        Return 0

    End Function

End Class

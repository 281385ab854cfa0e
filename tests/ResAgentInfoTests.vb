Imports System.Drawing
Imports VipCardResDll
Imports Xunit

Public Class ResAgentInfoTests

    <Fact>
    Public Sub EditionSettings()
        ' The edition settings are shared functions that return Byte values, so each expected
        ' value is written as a Byte.
        Assert.Equal(CByte(1), CResAgentInfo.gDatabaseType())
        Assert.Equal(CByte(0), CResAgentInfo.gRunEnvironment())
        Assert.Equal(CByte(0), CResAgentInfo.gSupportMode())
        Assert.Equal(CByte(0), CResAgentInfo.gSoftwareType())
        Assert.Equal(New Date(2013, 6, 16), CResAgentInfo.gVersionStartDate())
        Assert.True(CResAgentInfo.gTestingVersion())
        Assert.False(CResAgentInfo.gShowAllFuncsForTest())
    End Sub

    <Fact>
    Public Sub ArtComesBackAtItsSizes()
        ' The small and title icons are expected at 16 pixels square, the mid icon at 32 and the
        ' big icon at 48.
        Assert.Equal(New Size(16, 16), CResAgentInfo.gLtdSmallIcon().Size)
        Assert.Equal(New Size(32, 32), CResAgentInfo.gLtdMidIcon().Size)
        Assert.Equal(New Size(48, 48), CResAgentInfo.gLtdBigIcon().Size)
        Assert.Equal(New Size(16, 16), CResAgentInfo.gLtdTitleIcon().Size)
        Assert.NotNull(CResAgentInfo.gLoginBackImage())
        Assert.NotNull(CResAgentInfo.gLoginBackInternetImg())
        ' LeftTitleImg and MiddleTitleImg need an instance, while the other art is reached through
        ' shared functions.
        Assert.NotNull(New CResAgentInfo().LeftTitleImg())
        Assert.NotNull(New CResAgentInfo().MiddleTitleImg())
    End Sub

    <Fact>
    Public Sub TextsComeFromTheResources()
        Assert.Equal("代理商名称", CResAgentInfo.gAgentName())
        Assert.Equal("代理商电话", CResAgentInfo.gAgentPhoneNo())
        ' The leading space is part of the stored text and must match exactly.
        Assert.Equal(" 代理商网址", CResAgentInfo.gAgentURL())
        Assert.Equal("代理中文全称", CResAgentInfo.gAgentMidTitle())
        Assert.Equal("注册账号", CResAgentInfo.gRegAccountNo())
        Assert.Equal("版本名称（体验版）", CResAgentInfo.gVersionName())
    End Sub

    <Fact>
    Public Sub BackColoursAreTheTopLeftPixelOfLeftTitleImg()
        Dim oInfo As New CResAgentInfo()
        ' The cast needs LeftTitleImg to return a Bitmap, and its top-left pixel is the colour
        ' that all three back-colour accessors must return.
        Dim cr = CType(oInfo.LeftTitleImg(), Bitmap).GetPixel(0, 0)

        Assert.Equal(cr, CResAgentInfo.gImageBackColor())
        Assert.Equal(cr, CResAgentInfo.gFormBackColor())
        Assert.Equal(cr, oInfo.FormBackColor())
    End Sub

    <Fact>
    Public Sub SwitchesReadTheShippedValues()
        ' These are the values as shipped: the agent ID is 0 and account numbers may be changed.
        Assert.Equal(0, CResAgentInfo.gAgentID())
        Assert.True(CResAgentInfo.gAllowChangeAccountNo())
    End Sub

End Class

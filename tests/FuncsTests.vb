Imports VipCardResDll
Imports Xunit

Public Class FuncsTests

    <Fact>
    Public Sub TextHelpers()
        ' RightString keeps the text after the last separator, so "a\b\c" gives "c"; with no
        ' separator the whole input comes back.
        Assert.Equal("c", mdlFuncs.RightString("a\b\c", "\"))
        Assert.Equal("abc", mdlFuncs.RightString("abc", "\"))
        Assert.Equal("a", mdlFuncs.LeftString("a.b.c", "."))
        ' "X" matches the separator "x", so LeftString matches without regard to case and cuts
        ' before the first match.
        Assert.Equal("a", mdlFuncs.LeftString("aXb", "x"))
        Assert.Equal("abc", mdlFuncs.LeftString("abc", "."))
        ' SameWidthText pads with spaces up to the width, or cuts the text down to it.
        Assert.Equal("ab  ", mdlFuncs.SameWidthText("ab", 4))
        Assert.Equal("ab", mdlFuncs.SameWidthText("abcd", 2))
        ' SafePath adds a backslash only when one is missing and leaves an empty path empty.
        Assert.Equal("c:\dir\", mdlFuncs.SafePath("c:\dir"))
        Assert.Equal("c:\dir\", mdlFuncs.SafePath("c:\dir\"))
        Assert.Equal("", mdlFuncs.SafePath(""))
        Assert.Equal("OBrien", mdlFuncs.RemoveInvalidChars("O'Brien'"))
    End Sub

    <Fact>
    Public Sub KeysAndNumbers()
        ' GetKey and GetID round-trip an ID; an empty or non-numeric key yields 0.
        Assert.Equal(12, mdlFuncs.GetID(mdlFuncs.GetKey(12)))
        Assert.Equal(0, mdlFuncs.GetID(""))
        Assert.Equal(0, mdlFuncs.GetID("Kx"))
        ' Six- and seven-character codes get one digit appended; five- and eight-character codes
        ' come back unchanged.
        Assert.Equal("1234568", mdlFuncs.CalcStockLastChar("123456"))
        Assert.Equal("1234-5673", mdlFuncs.CalcStockLastChar("1234-567"))
        Assert.Equal("12345", mdlFuncs.CalcStockLastChar("12345"))
        Assert.Equal("12345678", mdlFuncs.CalcStockLastChar("12345678"))
        ' 2.5 rounds to 3, away from zero, not to the even 2.
        Assert.Equal(3.0, mdlFuncs.MyRound(2.5, 0))
        Assert.Equal(0.0, mdlFuncs.SafeDiv(1, 0))
        Assert.True(mdlFuncs.ValueIsEmpty(Nothing))
        Assert.True(mdlFuncs.ValueIsEmpty(""))
        Assert.False(mdlFuncs.ValueIsEmpty(" "))
    End Sub

    <Fact>
    Public Sub Dates()
        Assert.Equal(20130616, mdlFuncs.DateToLng(New Date(2013, 6, 16)))
        Assert.Equal(New Date(2013, 6, 16), mdlFuncs.LngToDate(20130616))
        ' 9:05:30 maps to 10000000 + 9*10000 + 5*100, so the seconds are dropped and LngToTime
        ' reads back 9:05:00.
        Assert.Equal(10090500, mdlFuncs.TimeToLng(New Date(2013, 6, 16, 9, 5, 30)))
        Assert.Equal(New TimeSpan(9, 5, 0), mdlFuncs.LngToTime(10090500).TimeOfDay)
        ' MergeLngDateTime is checked under en-GB only, so the culture is pinned here and restored
        ' in Finally for later code on this thread.
        Dim saved = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Try
            Assert.Equal(New Date(2013, 6, 16, 9, 5, 0), mdlFuncs.MergeLngDateTime(20130616, 10090500))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = saved
        End Try
    End Sub

End Class

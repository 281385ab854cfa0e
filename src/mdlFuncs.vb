' General string, number and date helpers shared by the data layer. Key helpers pair up: GetKey
' turns 42 into "K42", and GetID strips the first character to get 42 back. NZZ, NZN and NZD map
' Nothing and DBNull to "", 0 and a fixed fallback date, so database values can be used directly.
' Dates and times are packed into Integers by DateToLng and TimeToLng. LngToDate, LngToTime and
' MergeLngDateTime unpack them and depend on those exact layouts.
Imports Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Security.Principal
Imports System.Math

Module mdlFuncs
    Function AddQ(ByVal sText As String) As String
        Return """" & sText & """"
    End Function

    Function GetKey(ByVal ID As Integer) As String
        Return "K" & ID
    End Function

    Function MyLeft(ByVal sText As String, ByVal nLength As Integer) As String
        Return Left(sText, nLength)
    End Function
    Function MyRight(ByVal sText As String, ByVal nLength As Integer) As String
        Return Right(sText, nLength)
    End Function


    Function RightString(ByVal sText As String, ByVal SepChars As String) As String
        Dim I As Integer

        Dim SepLen As Integer

        Dim SepPos As Integer

        SepLen = Len(SepChars)
        SepPos = 0

        ' Scans backwards so the last occurrence of SepChars wins. For example, "a.b.c" with "."
        ' matches at position 4 and returns "c"; text without the separator is returned whole.
        For I = Len(sText) To 1 Step -1
            If Mid(sText, I, SepLen) = SepChars Then
                SepPos = I
                Exit For
            End If
        Next

        If SepPos > 0 Then
            RightString = Right(sText, Len(sText) - SepPos - SepLen + 1)
        Else
            RightString = sText
        End If
    End Function
    Function LeftString(ByVal sText As String, ByVal SepChars As String) As String
        Dim I As Integer


        ' A case-insensitive search for the first separator; "a.b.c" with "." gives "a".
        I = InStr(1, sText, SepChars, CompareMethod.Text)
        If I > 0 Then
            LeftString = Left(sText, (I - 1))
        Else
            LeftString = sText
        End If
    End Function

    Public Function IfExistChinaWord(ByVal sText As String) As Boolean
        '是否存在中文
        Dim sChar As String
        Dim I As Integer


        For I = 1 To Len(sText)
            sChar = Mid(sText, I, 1)
            ' Abs is taken because Asc can return negative values for double-byte characters. Any
            ' character whose magnitude exceeds 255 counts as Chinese.
            If Abs(Asc(sChar)) > 255 Then
                Return True
            End If
        Next
        Return False
    End Function

    Function GetID(ByVal sKey As String) As Integer
        Dim sID As String
        If Len(sKey) > 0 Then
            ' Drops the first character (the "K" added by GetKey); a non-numeric remainder or an
            ' empty key gives 0.
            sID = Right(sKey, Len(sKey) - 1)
            If IsNumeric(sID) Then
                Return CType(sID, Integer)
            End If
            Return 0
        End If
        Return 0
    End Function

    Function TxtToNum(ByVal sText As String) As Double
        If IsNumeric(sText) Then
            Return CDbl(sText)
        End If
        Return 0
    End Function

    Public Function ValueIsEmpty(ByVal value) As Boolean
        If value Is Nothing OrElse IsDBNull(value) Then Return True
        If TypeOf value Is String AndAlso Len(value) = 0 Then Return True
        Return False
    End Function


    Public Function CalcStockLastChar(IEStockCode As String) As String
        Const MAXNUM = 100
        Dim sText As String = ""
        Dim s As String
        Dim I As Integer
        Dim nSum As Integer = 0
        Dim bExistDash As Boolean = False

        ' Only a 6-character code, or an 8-character code containing dashes (removed before
        ' weighting), gets a check character. All other lengths come back unchanged.
        Select Case Len(IEStockCode)
            Case 6
                sText = IEStockCode
                bExistDash = True
            Case 8
                If InStr(IEStockCode, "-", CompareMethod.Text) > 0 Then
                    sText = Replace(IEStockCode, "-", "")
                    bExistDash = True
                Else
                    Return IEStockCode
                End If
            Case Else
                Return IEStockCode

        End Select

        ' Weights each character by its 1-based position: digits count their value, letters A–Z
        ' count 10–35, and other characters add nothing.
        For I = 1 To Len(sText)
            s = UCase(Mid(sText, I, 1))
            Select Case Asc(s)
                Case 48 To 57  '0-9
                    nSum = nSum + CType(s, Integer) * I
                Case 65 To 90  ' A-Z
                    nSum = nSum + (10 + Asc(s) - 65) * I
            End Select

        Next
        ' Appends the gap up to the next multiple of 11 at or above the sum, writing 10 as "0".
        ' For example, "123456" sums to 91, and 99−91=8 gives "1234568". A sum above 1100 leaves
        ' the code unchanged.
        For I = 1 To MAXNUM
            If 11 * I >= nSum Then
                s = 11 * I - nSum
                If s = "10" Then s = "0"
                Return IEStockCode & s
            End If
        Next

        Return IEStockCode
    End Function

    ''' <summary>
    ''' Ensures a trailing backslash so file names can be appended; empty input stays empty.
    ''' </summary>
    Function SafePath(ByVal sPath As String) As String
        If Len(sPath) > 0 Then
            If Right(sPath, 1) = "\" Then
                Return sPath
            Else
                Return sPath & "\"
            End If
        End If
        Return ""
    End Function

    Function NZZ(ByVal value) As String
        If value Is Nothing Then Return ""
        If IsDBNull(value) Then Return ""
        Return value

    End Function
    Function NZN(ByVal value) As Double
        If value Is Nothing Then Return 0
        If IsDBNull(value) Then Return 0
        ' Numeric strings are converted implicitly to Double, and other values give 0.
        If IsNumeric(value) Then Return value
        Return 0

    End Function
    Function NZD(ByVal value) As Date
        ' Missing or non-date values all map to the same fixed fallback date.
        If value Is Nothing Then Return CDate("1989/01/01")
        If IsDBNull(value) Then Return CDate("1989/01/01")
        If IsDate(value) Then Return CDate(value)
        Return CDate("1989/01/01")

    End Function

    Function SafeDiv(ByVal A As Double, ByVal B As Double) As Double
        If B = 0 Then Return 0
        Return A / B
    End Function

    Public Function SameWidthText(ByVal sText As String, ByVal nWidth As Integer) As String '得到定宽的文本
        Dim I As Integer

        Dim sBlank As String
        sBlank = ""


        ' Truncates longer text and pads shorter text with trailing spaces; for example, "ab" at
        ' width 4 gives "ab  ".
        If Len(sText) > nWidth Then
            Return Left(sText, nWidth)
        ElseIf Len(sText) = nWidth Then
            Return sText
        End If

        For I = Len(sText) + 1 To nWidth
            sBlank = sBlank & " "
        Next

        Return sText & sBlank
    End Function

    Function RemoveInvalidChars(ByVal sText As String) As String
        Dim I As Integer
        Dim c As String

        ' Removes every single quote, so "it's" becomes "its".
        c = "'"
        I = InStr(sText, c, CompareMethod.Text)
        If (I > 0) Then
            Return Replace(sText, c, "")
        End If

        Return sText
    End Function

    Public Function MyRound(ByVal dValue As Double, ByVal digits As Integer) As Double
        ' AwayFromZero makes 2.5 round to 3, whereas the default banker's rounding would give 2.
        Return Math.Round(dValue, digits, MidpointRounding.AwayFromZero)
    End Function

    Public Function PercentToVal(ByVal fPercent As Single) As Single
        Return (fPercent / 100)

    End Function
    Public Function ValToPercent(ByVal fVal As Single) As Single
        Return fVal * 100

    End Function


    '-----------------以下是MDBHelper的函数-------------------
    Public Function LBGetNetUser() As String
        Dim uid = WindowsIdentity.GetCurrent().Name
        ' The result has the form DOMAIN_user.
        uid = Replace(uid, "\", "_") '注意: Domain和机器名都不能有 _ 符号
        Return uid

    End Function
    Public Function DateToLng(dDateTime As Date) As Integer
        ' Packs a date as year*10000+month*100+day, the positional layout that LngToDate reads
        ' back.
        Return dDateTime.Year * 10000 + dDateTime.Month * 100 + dDateTime.Day
    End Function
    Function LngToDate(nLng As Integer) As Date
        Dim s = CStr(nLng) 'YYYYMMDD
        Return DateSerial(CInt(Left(s, 4)), CInt(Mid(s, 5, 2)), CInt(Mid(s, 7, 2)))
    End Function
    Function TimeToLng(dTime As Date) As Integer
        Dim nSecond As Integer
        '8位数值，第一位是1，只保留到分钟数

        nSecond = 10000000 + dTime.Hour * 10000 + dTime.Minute * 100 + 0

        Return nSecond
    End Function
    Public Function LngToTime(LTime As Integer) As Date
        Dim s As String, DT As String, LT As String
        s = CStr(LTime)
        ' Takes characters 3–4 as the hour and 5–6 as the minute, so 10143500 gives 14:35:00. The
        ' leading 1 from TimeToLng keeps an hour such as 9 two digits wide.
        DT = Left(s, 4)
        LT = Right(DT, 2) & ":" & Mid(s, 5, 2) & ":00"
        Return CDate(LT)

    End Function
    Public Function MergeLngDateTime(nDate As Integer, nTime As Integer) As Date
        Dim sDate, sTime As String
        sDate = Format(LngToDate(nDate), "yyyy-MM-dd")
        sTime = Format(LngToTime(nTime), "HH:mm:ss")

        sDate = sDate & " " & sTime

        ' The combined text is returned as Date through implicit conversion, which parses it back.
        Return sDate
    End Function

    Public Sub SafeCreatePath(ByVal sPath As String)
        If Not Directory.Exists(sPath) Then MkDir(sPath)

    End Sub
End Module

' Converts between doubles and fixed-width text. DoubleToPrintString formats a value, switches to
' scientific notation when it overflows the field, and pads it to the field width on the left, on
' the right or around it. StringToDouble reads fields where trailing blanks stand for zeros and
' the decimal point may be implied by a divisor. Option Strict is off here, which lets Double
' results pass to Integer parameters such as Space's.
Option Compare Text
Option Explicit On

Module modStrings
    Public Function DoubleToPrintString(ByVal dblValue As Double, Optional ByVal strPrintFormat As String = "0.000", Optional ByVal intPrintLength As Integer = 0, Optional ByVal intJustification As Integer = 1) As String
        Dim strTempValue As String, strPrefix As String, strPostfix As String
        Dim intDif As Integer
        Dim strNewFormat As String
        strTempValue = Format(dblValue, strPrintFormat)
        ' A length of zero or less means no fixed width, so the formatted text is returned
        ' unpadded.
        If intPrintLength <= 0 Then Return strTempValue
        If strTempValue.Length > intPrintLength Then
            ' string is too large to fit in print length - try silentific notation
            If intPrintLength >= 9 Then
                intDif = intPrintLength - 8
                strNewFormat = "#0." & IIf(intDif = 0, "", StrDup(intDif, "0")) & "E+000"
                ' The justification below pads it; a format of "@" placeholders would not, since
                ' Format gives them back as literal text.
                strTempValue = Format(dblValue, strNewFormat)
            Else
                Return strTempValue   ' Can't convert to silentific notation
            End If
        End If
        ' A negative intJustification pads on the right, zero centers, and a positive value pads
        ' on the left.
        If intJustification < 0 Then 'left justify
            strPrefix = ""
            strPostfix = Space(intPrintLength - strTempValue.Length)
        ElseIf intJustification = 0 Then 'center on string - approximate
            ' Half the gap is a Double rounded to an Integer with banker's rounding. For example,
            ' a gap of 3 gives a prefix of 2 and a suffix of 1, and a gap of 5 gives 2 and 3.
            strPrefix = Space((intPrintLength - strTempValue.Length) / 2)
            strPostfix = Space(intPrintLength - (strPrefix.Length + strTempValue.Length))
        Else ' right justify
            strPrefix = Space(intPrintLength - strTempValue.Length)
            strPostfix = ""
        End If
        Return (strPrefix & strTempValue & strPostfix)
    End Function
    ''' <summary>
    ''' Trailing spaces become zeros, so a blank-padded field keeps its place value. A value with no
    ''' decimal point is then divided by dblDivisor to place an implied decimal: "12  " with divisor
    ''' 100 becomes "1200" and then 12.
    ''' </summary>
    Public Function StringToDouble(ByVal strData As String, Optional ByVal dblDivisor As Double = 1.0#) As Double
        Const cZero As String = "0"
        Const cSpace As String = " "
        Dim dblTemp As Double
        Dim intMaxIndexToReplace As Integer, intNum As Integer
        dblTemp = 0.0#
        intMaxIndexToReplace = Len(strData)
        If intMaxIndexToReplace <= 0 Then Return 0.0#
        ' The scan runs from the right and stops at the first non-blank character, so all-blank
        ' input becomes all zeros and parses as 0. strData is ByVal, so only the local copy
        ' changes.
        For intNum = intMaxIndexToReplace To 1 Step -1
            If Mid(strData, intNum, 1) <> cSpace Then Exit For
            Mid(strData, intNum, 1) = cZero
        Next intNum
        On Error GoTo Error_Handler_StringToDouble
        dblTemp = CDbl(strData)
        If InStr(1, strData, ".") <= 0 Then
            ' A zero divisor is skipped, which leaves the parsed value unchanged.
            If dblDivisor <> 0 Then dblTemp = dblTemp / dblDivisor
        End If
        StringToDouble = dblTemp
        On Error GoTo 0
        Exit Function
' A failed conversion shows the string after the blank replacement and returns 0.
Error_Handler_StringToDouble:
        On Error GoTo 0
        MsgBox("Error converting string " & DQ & strData & DQ)
        Return 0.0#
    End Function

End Module

''' <summary>
''' The rules of the first commit's modules and input classes that the jobs rest on.
''' </summary>
Public Class ModuleRuleTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test and disposes it afterwards, so forms opened by one
    ''' test are closed before the next.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAllForms()
    End Sub

    <Fact>
    Public Sub DoubleToPrintStringJustifiesAndFallsBackToScientific()
        ' The last argument picks the side: 1 right-aligns in the width, -1 left-aligns and 0
        ' centres, so "1.50" in a width of 9 gets two blanks before it and three after.
        Assert.Equal("    1.50", DoubleToPrintString(1.5, "0.00", 8, 1))
        Assert.Equal("1.50    ", DoubleToPrintString(1.5, "0.00", 8, -1))
        Assert.Equal("  1.50   ", DoubleToPrintString(1.5, "0.00", 9, 0))
        ' Without a width, the formatted text is returned unpadded.
        Assert.Equal("1.50", DoubleToPrintString(1.5, "0.00"))
        ' Too long for 10 characters: the scientific form, "#0.00E+000".
        Assert.Equal("12.35E+007", DoubleToPrintString(123456789.123, "0.000", 10))
        ' Here "123456.789" is 10 characters for a width of 8 and comes back unpadded in fixed
        ' form, while the 13-character value above, for a width of 10, turns scientific.
        Assert.Equal("123456.789", DoubleToPrintString(123456.789, "0.000", 8))
    End Sub

    <Fact>
    Public Sub StringToDoubleReadsFixedWidthFields()
        ' The same field reads as 1200 by default and as 12 when the second argument is 100; with
        ' that argument "12.5 " gives 12.5.
        Assert.Equal(1200, StringToDouble("12  "))
        Assert.Equal(12, StringToDouble("12  ", 100))
        Assert.Equal(12.5, StringToDouble("12.5 ", 100))
        ' Empty text gives 0, with no message.
        Assert.Equal(0, StringToDouble(""))
        ' dblRead starts at -1, so the assert proves that a bad field returns 0 after its message.
        Dim dblRead As Double = -1
        Assert.NotEqual("", AnswerMessageBox(Sub() dblRead = StringToDouble("abc")))
        Assert.Equal(0, dblRead)
    End Sub

    <Fact>
    Public Sub AnglesDistancesAndPolygons()
        ' aTan2 takes y first and x second, as Math.Atan2 does, and gives 0 for (0, 0); unlike
        ' Math.Atan2 it gives -PI, not PI, for (0, -1).
        Assert.Equal(Math.PI / 4, aTan2(1, 1), 9)
        Assert.Equal(3 * Math.PI / 4, aTan2(1, -1), 9)
        Assert.Equal(-3 * Math.PI / 4, aTan2(-1, -1), 9)
        Assert.Equal(-Math.PI / 4, aTan2(-1, 1), 9)
        Assert.Equal(0, aTan2(0, 0))
        Assert.Equal(Math.PI / 2, aTan2(1, 0), 9)
        Assert.Equal(-Math.PI / 2, aTan2(-1, 0), 9)
        Assert.Equal(-Math.PI, aTan2(0, -1), 9)
        ' A line from the origin straight up to (0, 2) is at PI/2, and SqrtSumOfSquares from (0,
        ' 0) to (3, 4) gives the 3-4-5 distance.
        Assert.Equal(Math.PI / 2, LineAngle(0, 0, 0, 2), 9)
        Assert.Equal(5, SqrtSumOfSquares(0, 0, 3, 4), 9)

        Dim dblX() As Double = {0, 10, 10, 0}, dblY() As Double = {0, 0, 10, 10}
        ' The arrays give the square from 0 to 10 on both axes, with the point count 4 passed
        ' alongside.
        Assert.True(IsPointInsidePolygon(5, 5, 4, dblX, dblY))
        Assert.False(IsPointInsidePolygon(15, 5, 4, dblX, dblY))
        ' The half-open test counts the lower horizontal edge in and the upper one out.
        Assert.True(IsPointInsidePolygon(5, 0, 4, dblX, dblY))
        Assert.False(IsPointInsidePolygon(5, 10, 4, dblX, dblY))

        ' With no arguments, dMax returns Double.MinValue and dMin returns Double.MaxValue.
        Assert.Equal(Double.MinValue, dMax())
        Assert.Equal(Double.MaxValue, dMin())
        Assert.Equal(7, dMax(2, 7, -1))
    End Sub

    <Fact>
    Public Sub DoubleTextBoxClampsParsesRestoresAndKeepsItsValue()
        Dim txtBox As New TextBox, dblRaised As Double
        ' The booleans before 1 and 10 switch those limits on, so 0.5 becomes 1 and 20 becomes 10,
        ' while clsFree, with both off, keeps 20.
        Dim clsBox As New clsDoubleTextBox(Nothing, txtBox, "0.00", True, 1, True, 10, 5)
        AddHandler clsBox.ValueChanged, Sub(dblNew As Double, ByRef blnCancel As Boolean) dblRaised = dblNew
        clsBox.Value = 0.5
        Assert.Equal(1, clsBox.Value)
        clsBox.Value = 20
        Assert.Equal(10, clsBox.Value)
        Dim clsFree As New clsDoubleTextBox(Nothing, New TextBox, "0.00", False, 1, False, 10, 0.5)
        clsFree.Value = 20
        Assert.Equal(20, clsFree.Value)

        ' Typed text is read when the focus leaves; the event carries it before clamping.
        RaiseEvent_(txtBox, "OnGotFocus", EventArgs.Empty)
        txtBox.Text = "25"
        ' Losing focus parses the typed 25; the handler receives 25, and then the value is clamped
        ' to 10 and the box reformatted as "10.00".
        RaiseEvent_(txtBox, "OnLostFocus", EventArgs.Empty)
        Assert.Equal(25, dblRaised)
        Assert.Equal(10, clsBox.Value)
        Assert.Equal("10.00", txtBox.Text)
        RaiseEvent_(txtBox, "OnGotFocus", EventArgs.Empty)
        txtBox.Text = "3"
        ' Escape (character 27) restores the text shown when focus came, so the typed 3 is
        ' dropped.
        RaiseEvent_(txtBox, "OnKeyPress", New KeyPressEventArgs(Chr(27)))
        Assert.Equal("10.00", txtBox.Text)

        clsBox.SaveValueToRegistry("HydroTests", "Rules", "Double")
        clsBox.Value = 5
        ' The stored 10 is returned although the value is now 5.
        Assert.Equal(10, clsBox.GetValueFromRegistry("HydroTests", "Rules", "Double"))

        ' The minus key is taken only where negative values are allowed.
        Dim kpeMinus As New KeyPressEventArgs("-"c)
        RaiseEvent_(txtBox, "OnKeyPress", kpeMinus)
        ' For clsBox, built with a minimum of 1, Handled is set and the minus key is swallowed;
        ' the box made with only two arguments leaves it unhandled.
        Assert.True(kpeMinus.Handled)
        Dim txtNegative As New TextBox
        Dim clsNegative As New clsDoubleTextBox(Nothing, txtNegative)
        kpeMinus = New KeyPressEventArgs("-"c)
        RaiseEvent_(txtNegative, "OnKeyPress", kpeMinus)
        Assert.False(kpeMinus.Handled)
    End Sub

    <Fact>
    Public Sub ComboBoxMatchesPrefixesIgnoresBadIndexesAndKeepsItsValue()
        Dim clsCombo As New clsComboBox(Nothing, New ComboBox)
        clsCombo.StringItems(New String() {"Rural", "Urban"})
        ' "u" matches "Urban" by prefix, regardless of case.
        clsCombo.SelectedItemString = "u"
        Assert.Equal(1, clsCombo.SelectedItemIndex)
        clsCombo.SelectedItemString = "x"
        ' A string with no match and an index past the list both leave "Urban" selected.
        clsCombo.SelectedItemIndex = 5
        Assert.Equal("Urban", clsCombo.SelectedItemString)
        clsCombo.SaveValueToRegistry("HydroTests", "Rules", "Combo")
        clsCombo.SelectedItemIndex = 0
        ' The saved "Urban" is returned although index 0 is now selected.
        Assert.Equal("Urban", clsCombo.GetValueFromRegistry("HydroTests", "Rules", "Combo"))
    End Sub

    <Fact>
    Public Sub StringTextBoxRaisesOnChangeRestoresOnEscapeAndKeepsItsValue()
        Dim txtBox As New TextBox, strRaised As String = Nothing
        Dim clsText As New clsStringTextBox(Nothing, txtBox)
        AddHandler clsText.ValueChanged, Sub(strNew As String, ByRef blnCancel As Boolean) strRaised = strNew
        ' Setting Text raises ValueChanged at once, with no focus change needed.
        clsText.Text = "Shelby"
        Assert.Equal("Shelby", txtBox.Text)
        Assert.Equal("Shelby", strRaised)
        RaiseEvent_(txtBox, "OnGotFocus", EventArgs.Empty)
        txtBox.Text = "Lee"
        RaiseEvent_(txtBox, "OnKeyPress", New KeyPressEventArgs(Chr(27)))
        Assert.Equal("Shelby", txtBox.Text)
        txtBox.Text = "Lee"
        RaiseEvent_(txtBox, "OnLostFocus", EventArgs.Empty)
        ' The typed "Lee" becomes the value only when focus is lost, and HasValueChanged then
        ' reports the change.
        Assert.Equal("Lee", clsText.Value)
        Assert.True(clsText.HasValueChanged())
        clsText.SaveValueToRegistry("HydroTests", "Rules", "String")
        clsText.Text = "Other"
        Assert.Equal("Lee", clsText.GetValueFromRegistry("HydroTests", "Rules", "String"))
        ' PrintString pads to the width, right-aligned with 1 and left-aligned by default.
        Assert.Equal("     Lee", clsText.PrintString(8, 1))
        Assert.Equal("Lee     ", clsText.PrintString(8))

        ' A handler that cancels the typed value keeps the one before.
        AddHandler clsText.ValueChanged, Sub(strNew As String, ByRef blnCancel As Boolean) blnCancel = (strNew = "Bad")
        ' Both handlers run, and the second cancels "Bad", so the value and the text box both fall
        ' back to "Lee".
        RaiseEvent_(txtBox, "OnGotFocus", EventArgs.Empty)
        txtBox.Text = "Bad"
        RaiseEvent_(txtBox, "OnLostFocus", EventArgs.Empty)
        Assert.Equal("Lee", clsText.Value)
        Assert.Equal("Lee", txtBox.Text)
    End Sub

    <Fact>
    Public Sub GageStationTablesLookUpAndCrossLinkTheirRecords()
        InitProgram()
        ' An unknown number gives 0 from the main lookup, while the small-stream lookup gives -1,
        ' because index 0 there is a real record (2342200).
        Assert.Equal(5, GetGageStationIndex(2340750))
        Assert.Equal(0, GetGageStationIndex(9999999))
        ' Phelps Creek is main station 8 and small-stream record 0, linked both ways.
        Assert.Equal(8, GetGageStationIndex(2342200))
        ' Main index 8 and small-stream index 0 point at each other through SmallStreamDataIndex
        ' and GageStationIndex.
        Assert.Equal(0, GageStations(8).SmallStreamDataIndex)
        Assert.Equal(8, SmallStreamGageStations(0).GageStationIndex)
        Assert.Equal(1, GetSmallStreamGageStationIndex(2343700))
        Assert.Equal(0, GetSmallStreamGageStationIndex(2342200))
        Assert.Equal(-1, GetSmallStreamGageStationIndex(9999999))
        ' Kelly Creek's record goes to its own station, not to Cedar Creek's.
        Assert.Equal("Kelly Creek near Vincent", GageStations(GetGageStationIndex(2405500)).StationName)
        ' A small-stream record whose number the main table lacks has no link back.
        Assert.Equal(0, SmallStreamGageStations(3).GageStationIndex)
        ' Station 1 has no Log Pearson data; station 5 has both kinds, with 15600 cfs for the
        ' 100-year discharge, the value the gage map test copies.
        Assert.False(GageStations(1).HasLogPearsonDischarge())
        Assert.True(GageStations(5).HasLogPearsonDischarge() And GageStations(5).HasWeightedAverageDischarge())
        Assert.Equal(15600, GageStations(5).LogPearsonDischargeYear100)

        ' Discharges set by index count as data, as those set by name do.
        For Each objStation As Object In New Object() {New clsGageStation(1), New clsSmallStreamGageStation(1)}
            ' The loop's Object variable makes these calls late-bound, which compiles only with
            ' Option Strict Off; both station classes must count a discharge set by index as data.
            objStation.LogPearsonDischarge(3, 100)
            Assert.True(objStation.HasLogPearsonDischarge())
            objStation.WeightedAverageDischarge(3, 100)
            Assert.True(objStation.HasWeightedAverageDischarge())
        Next
    End Sub
End Class

Option Compare Text

''' <summary>
''' Wraps a TextBox so it holds a Double. Typing is limited to digits, point and minus, and the
''' value is clamped to optional limits when focus leaves or Value is set. It can be saved to and
''' read from the registry under the box's name.
''' </summary>
Public Class clsDoubleTextBox

    'Default Property Values:
    'Name           - txt
    'Text           - 100
    'Alignment      - 0 - Left Justify

    '-------------------------------------------------------------------
    ' Interface to the backend to hydraulic/hydrologic
    ' calculations

    Public blnCalculateFloodDepths As Boolean = False
    '-------------------------------------------------------------------

    Event ValueChanged(ByVal NewValue As Double, ByRef Cancel As Boolean)
    Private WithEvents m_objTextBox As TextBox
    Private m_strName As String
    Private m_strDisplayFormat As String
    Private m_dblValue As Double
    Private m_blnCheckLowerLimit As Boolean
    Private m_blnCheckUpperLimit As Boolean
    Private m_dblLowerLimit As Double
    Private m_dblUpperLimit As Double
    Private m_F1 As String
    Private m_blnCheckForF1 As Boolean
    Private m_strLastEntry As String
    Private m_blnAlreadyEditing As Boolean = False
    ''' <summary>
    ''' The LowerLimit setter rewrites this, so after construction it depends on the lower limit
    ''' passed.
    ''' </summary>
    Private m_strValidCharacters As String = "0123456789.-"
    'flag for value changed - used for calculating profile backwater curves
    Private m_blnValueChanged As Boolean = False
    Private blnCancel As Boolean
    '=========================================================================
    Public Sub New(Optional ByVal strName As String = Nothing, _
        Optional ByRef txtBox As Object = Nothing, _
        Optional ByVal strDisplayFormat As String = Nothing, _
        Optional ByVal blnCheckLowerLimit As Boolean = False, _
        Optional ByVal dblLowerLimit As Double = -1.0E+50, _
        Optional ByVal blnCheckUpperLimit As Boolean = False, _
        Optional ByVal dblUpperLimit As Double = 1.0E+50, _
        Optional ByVal dblValue As Double = 0)
        '=========================================================================
        'sets up the basic elements of the clsDoubleTextBox Class
        '-------------------------------------------------------------------------
        Debug.Print("RalroLor Main clsDoubleTextBox - DoubleTextBox Default")

        'if a real text box given, store it
        If Not txtBox Is Nothing Then
            ' Any object that isn't a TextBox makes CType throw InvalidCastException. Setting the
            ' box also replaces Name with the control's name, which is the default registry key.
            DoubleTextBox = CType(txtBox, TextBox)
        End If

        'if a display format isn't specified, use a reasonable default
        If strDisplayFormat Is Nothing Then
            DisplayFormat = "0.000"
        Else
            DisplayFormat = strDisplayFormat
        End If

        'store any limiting values
        LowerLimit = dblLowerLimit
        ' The explicit flag is applied after LowerLimit, whose setter turns checking on for any
        ' limit above -1e8, so the flag decides. A limit passed without blnCheckLowerLimit = True
        ' is stored but not enforced, and the same holds for the upper limit.
        CheckLowerLimit = blnCheckLowerLimit
        UpperLimit = dblUpperLimit
        CheckUpperLimit = blnCheckUpperLimit

        'init the display value - display will be updated
        Value = dblValue

    End Sub 'New
    Public Function PrintString(Optional ByVal strPrintFormat As String = "0.000", _
        Optional ByVal intPrintLength As Integer = 0, _
        Optional ByVal intJustification As Integer = -1) _
        As String
        '=========================================================================
        'prints a formatted string
        '   strPrintFormat  - print format
        '   intPrintLength  - desired length
        '   intJustification- -1 - left +0 - center +1 - right
        '-------------------------------------------------------------------------
        Dim strFormattedNumber As String
        Dim strLeadingSpaces As String
        Dim strTrailingSpaces As String
        Dim strExpFormat As String
        Dim strSwitchFormat As String
        Dim intNumberExp As Integer
        '-------------------------------------------------------------------------
        'build the formatted string
        strFormattedNumber = Format(m_dblValue, strPrintFormat)
        If intPrintLength <= 0 Then
            'no length is specified
            Return strFormattedNumber
        End If
        'see if the number exceeds the print length
        If strFormattedNumber.Length > intPrintLength Then
            'it's too long try an exponential format
            If intPrintLength >= 9 Then
                ' Each character of print length over 8 adds one decimal, so a length of 10 gives
                ' the format #0.00E+000.
                intNumberExp = intPrintLength - 8
                strExpFormat = "#0." _
                    & IIf(intNumberExp = 0, "", StrDup(intNumberExp, "0")) _
                    & "E+000"
                strSwitchFormat = StrDup(intPrintLength, "@")
                strFormattedNumber = Format(Format(m_dblValue, strExpFormat), strSwitchFormat)
            Else
                'don't know what to do with a 'value' that cannot be
                'displayed in less than 9 characters
                Return strFormattedNumber
            End If
        End If
        'justify the string
        If intJustification < 0 Then
            'left justify the string
            strLeadingSpaces = ""
            strTrailingSpaces = Space(intPrintLength - strFormattedNumber.Length)
        ElseIf intJustification = 0 Then
            ' Centring puts half the spare space first and the rest after. CInt rounds halves to
            ' even: 5 spare gives 2 before and 3 after, and 7 spare gives 4 before and 3 after.
            strLeadingSpaces = Space(CInt((intPrintLength - strFormattedNumber.Length) / 2))
            strTrailingSpaces = Space(intPrintLength - (strLeadingSpaces.Length + strFormattedNumber.Length))
        Else
            strLeadingSpaces = Space(intPrintLength - strFormattedNumber.Length)
            strTrailingSpaces = ""
        End If

        'return the string
        PrintString = strLeadingSpaces + strFormattedNumber + strTrailingSpaces

    End Function
    '=========================================================================
    Private Function CheckValue(ByVal dblNewValue As Double) As Boolean
        '=========================================================================
        'checks if a value is within bounds
        '-------------------------------------------------------------------------
        'value is out of bounds - use limiting value
        'check the lower limit
        CheckValue = True
        ' Only a limit whose flag is on is applied, and at most one of them per call. Out-of-range
        ' values are replaced by the limit rather than rejected, so CheckValue always returns
        ' True.
        If m_blnCheckLowerLimit And dblNewValue < m_dblLowerLimit Then
            dblNewValue = m_dblLowerLimit
        ElseIf m_blnCheckUpperLimit And dblNewValue > m_dblUpperLimit Then
            dblNewValue = m_dblUpperLimit
        End If
        m_dblValue = dblNewValue
        ' Redisplaying after storing makes the text show the clamped value in the display format.
        Display()

    End Function
    '=========================================================================
    Public Sub Validate()
        '=========================================================================
        'checks if a value is within bounds
        '-------------------------------------------------------------------------
        CheckValue(m_dblValue)
    End Sub
    '=========================================================================
    Public Function HasValueChanged() As Boolean
        '=========================================================================
        'return true if value changed
        '-------------------------------------------------------------------------

        Return m_blnValueChanged

    End Function
    '=========================================================================
    Public Sub Display()
        '=========================================================================
        'display the value
        '-------------------------------------------------------------------------

        If m_objTextBox Is Nothing Then
            ' Without a text box the value is only stored.
            Exit Sub
        End If
        m_objTextBox.Text = Format(m_dblValue, m_strDisplayFormat)

    End Sub
    '=========================================================================
    Public Property Value() As Double
        '=========================================================================
        'returns the value
        '-------------------------------------------------------------------------

        Get

            Return m_dblValue

        End Get
        Set(ByVal NewValue As Double)

            ' Handlers get NewValue as passed, before clamping, so it can differ from Value. No
            ' handler can be attached while the constructor runs, so the initial value raises the
            ' event to no one.
            CheckValue(NewValue)
            'raise event
            RaiseEvent ValueChanged(NewValue, blnCancel)

        End Set

    End Property
    '=========================================================================
    Public Property Name() As String
        '=========================================================================
        'returns and sets the name of the object
        '-------------------------------------------------------------------------

        Get
            Return m_strName
        End Get
        Set(ByVal NewName As String)
            m_strName = NewName
        End Set
    End Property
    '=========================================================================
    Public Property DoubleTextBox() As TextBox
        '=========================================================================
        'returns and sets the text box that this class encapsulates
        '-------------------------------------------------------------------------

        Get

            Return m_objTextBox

        End Get
        Set(ByVal newTextBox As TextBox)

            m_objTextBox = newTextBox
            With m_objTextBox
                .TextAlign = HorizontalAlignment.Right
                ' MaxLength limits typed text only; Display still writes whatever the format
                ' produces.
                .MaxLength = 20
                .Multiline = False
                m_strName = .Name
            End With
            Display()

        End Set
    End Property
    '=========================================================================
    Public Property DisplayFormat() As String
        '=========================================================================
        'returns and set the number format used for display
        '-------------------------------------------------------------------------

        Get
            Return m_strDisplayFormat
        End Get
        Set(ByVal NewFormat As String)
            m_strDisplayFormat = NewFormat
            Display()
        End Set
    End Property
    '=========================================================================
    Public Property CheckLowerLimit() As Boolean
        '=========================================================================
        'returns or sets if the lower limit is being checked
        '-------------------------------------------------------------------------

        Get
            Return m_blnCheckLowerLimit
        End Get
        Set(ByVal NewCheck As Boolean)
            m_blnCheckLowerLimit = NewCheck
        End Set
    End Property
    '=========================================================================
    Public Property CheckUpperLimit() As Boolean
        '=========================================================================
        'returns or sets if the upper limit is being checked
        '-------------------------------------------------------------------------

        Get
            Return m_blnCheckUpperLimit
        End Get
        Set(ByVal NewCheck As Boolean)
            m_blnCheckUpperLimit = NewCheck
        End Set
    End Property
    '=========================================================================
    Public Property LowerLimit() As Double
        '=========================================================================
        'returns or sets the lower limit
        '-------------------------------------------------------------------------

        Get
            ' With checking off, the getters report -1e50 or 1e50 whatever limit is stored.
            Return CDbl(IIf(m_blnCheckLowerLimit, m_dblLowerLimit, -1.0E+50))
        End Get
        Set(ByVal dblLimit As Double)

            ' A limit at or below -1e8 switches checking off and stores -1e50, so -1e8 or lower
            ' means no lower limit.
            If dblLimit > -100000000.0 Then
                m_dblLowerLimit = dblLimit
                m_blnCheckLowerLimit = True
            Else
                m_dblLowerLimit = -1.0E+50
                m_blnCheckLowerLimit = False
            End If
            ' The minus sign is a valid key only where negative values are allowed.
            m_strValidCharacters = "0123456789." & IIf(dblLimit <= 0, "-", "")

        End Set
    End Property
    '=========================================================================
    Public Property UpperLimit() As Double
        '=========================================================================
        'returns or sets the upper limit
        '-------------------------------------------------------------------------

        Get
            Return CDbl(IIf(m_blnCheckUpperLimit, m_dblUpperLimit, 1.0E+50))
        End Get
        Set(ByVal dblLimit As Double)

            ' Likewise, a limit of 1e8 or more means no upper limit.
            If dblLimit < 100000000.0 Then
                m_dblUpperLimit = dblLimit
                m_blnCheckUpperLimit = True
            Else
                m_dblUpperLimit = 1.0E+50
                m_blnCheckUpperLimit = False
            End If

        End Set
    End Property
    '=========================================================================
    Public Sub SaveValueToRegistry(Optional ByVal strApplication As String = "", _
                              Optional ByVal strSection As String = "General", _
                              Optional ByVal strKey As String = "")
        '=========================================================================
        'saves a value to the registry
        '-------------------------------------------------------------------------

        If strApplication = "" Then
            strApplication = My.Application.Info.ProductName
        End If
        If strKey = "" Then
            strKey = m_strName
        End If
        ' SaveSetting writes under the current user's VB and VBA Program Settings key. CStr here
        ' and CDbl on reading both follow the current culture's decimal separator.
        SaveSetting(strApplication, strSection, strKey, CStr(Value))

    End Sub
    '=========================================================================
    Public Function GetValueFromRegistry(Optional ByVal strApplication As String = "", _
                              Optional ByVal strSection As String = "General", _
                              Optional ByVal strKey As String = "", _
                              Optional ByVal dblDefaultValue As Double = 1.0E-20) _
                              As Double
        '=========================================================================
        'gets a value from the registry
        '-------------------------------------------------------------------------

        If strApplication = "" Then
            strApplication = My.Application.Info.ProductName
        End If
        If strKey = "" Then
            strKey = m_strName
        End If
        ' Any default below 1e-19 is replaced by the current Value, including the 1e-20
        ' placeholder, zero and all negatives. A caller therefore cannot pass 0 or a negative
        ' number as the fallback.
        dblDefaultValue = CDbl(IIf(dblDefaultValue < 1.0E-19, Value, dblDefaultValue))
        ' Assigning Value clamps the stored number and raises ValueChanged. Text that CDbl cannot
        ' read throws InvalidCastException.
        Value = CDbl(GetSetting(strApplication, strSection, strKey, CStr(dblDefaultValue)))
        Return Value

    End Function
    '=========================================================================
    Public Overrides Function ToString() As String
        '=========================================================================
        'some controls return their names when the property is not set - this section
        'should force them to return their values when the value is not set.
        '-------------------------------------------------------------------------
        Return CStr(Value)

    End Function
    '=========================================================================
    Private Sub m_objTextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_objTextBox.GotFocus
        '=========================================================================
        'if the text box (actually the user) gets the focus, select all its contents
        '-------------------------------------------------------------------------

        m_blnValueChanged = False

        'store the current entry
        m_blnAlreadyEditing = True
        ' Escape restores this entry, and LostFocus compares against it to decide whether anything
        ' changed.
        m_strLastEntry = m_objTextBox.Text
        m_objTextBox.SelectAll()

    End Sub
    '=========================================================================
    Private Sub m_objTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles m_objTextBox.KeyDown
        '=========================================================================
        'handles special commands
        '-------------------------------------------------------------------------

        If e.KeyCode = Keys.F1 And m_blnCheckForF1 Then
            Exit Sub
        End If


    End Sub
    '=========================================================================
    Private Sub m_objTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles m_objTextBox.KeyPress
        '=========================================================================
        'if it's a valid key
        '-------------------------------------------------------------------------

        If Asc(e.KeyChar) = Keys.Back Then
            ' Backspace is not in m_strValidCharacters, so it has to pass before the filter or
            ' deleting would be blocked.
            Exit Sub
        End If

        'handles the escape character
        If Asc(e.KeyChar) = Keys.Escape Then
            m_objTextBox.Text = m_strLastEntry
            e.Handled = True
            'handles special keys
        ElseIf InStr(1, m_strValidCharacters, e.KeyChar) <= 0 Then
            ' Each key is checked alone, so text such as 1.2.3 or 5- can still be typed and
            ' reaches StringToDouble on LostFocus.
            e.KeyChar = Nothing
            e.Handled = True
        End If

    End Sub
    '=========================================================================
    Private Sub m_objTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_objTextBox.LostFocus
        '=========================================================================
        'if it's a valid key
        '-------------------------------------------------------------------------
        m_blnAlreadyEditing = False
        If m_strLastEntry = m_objTextBox.Text Then
            ' Unchanged text raises no event and is not clamped again, and m_blnValueChanged stays
            ' False from GotFocus.
            Exit Sub
        End If
        'get and set the value
        m_blnValueChanged = True
        Dim dblOldValue As Double = m_dblValue
        Dim dblNewValue As Double = StringToDouble(m_objTextBox.Text, 1)
        CheckValue(dblNewValue)

        ' As in the Value setter, the event carries the parsed value before clamping.
        RaiseEvent ValueChanged(dblNewValue, blnCancel)
        ' A handler that cancels puts back the value held before the edit.
        If blnCancel Then
            blnCancel = False
            m_blnValueChanged = False
            CheckValue(dblOldValue)
        End If

    End Sub
    '=========================================================================
    Private Sub m_objTextBox_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_objTextBox.MouseClick
        '=========================================================================
        'selects all the text in the text box if the user clicks on it
        '-------------------------------------------------------------------------

        If Not m_blnAlreadyEditing Then
            ' m_blnAlreadyEditing is True from GotFocus to LostFocus, so clicks while the box has
            ' focus leave the caret where the user puts it.
            m_strLastEntry = m_objTextBox.Text
            m_objTextBox.SelectAll()
        End If

    End Sub
End Class

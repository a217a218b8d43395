' Wraps a Windows Forms TextBox so a string is edited in place, committed only when the box loses
' focus, and reported through ValueChanged, whose ByRef Cancel lets a LostFocus handler reject the
' edit. GotFocus snapshots the committed text, KeyPress uses that snapshot for Escape and filters
' keys against LimitToCharacters, and LostFocus compares the box to the snapshot to commit or roll
' back. m_strText is the committed value that Text, the case helpers, PrintString and the registry
' helpers read, while the box may hold uncommitted typing.
Option Compare Text
Option Explicit On

Public Class clsStringTextBox
    Public Event ValueChanged(ByVal NewValue As String, ByRef Cancel As Boolean)

    Private WithEvents m_objTextBox As TextBox = Nothing
    Private m_strName As String = ""
    Private m_strText As String = ""
    ''' <summary>
    ''' Committed text captured when editing begins; Escape and a cancelled ValueChanged both
    ''' restore it.
    ''' </summary>
    Private m_strLastEntry As String
    ''' <summary>
    ''' Keeps a second GotFocus during the same edit from overwriting the snapshot; Leave and
    ''' LostFocus clear it.
    ''' </summary>
    Private m_blnAlreadyEditing As Boolean = False
    Private m_strValidCharacters As String = ""
    Private m_blnValueChanged As Boolean
    Private blnCancel As Boolean

    ''' <summary>
    ''' The TextBox is attached first because the Text setter writes into it, and because attaching
    ''' copies the box's Name into m_strName; an explicit strName then overrides that copied name.
    ''' </summary>
    Public Sub New(Optional ByVal strName As String = Nothing, Optional ByRef txtBox As Object = Nothing, Optional ByVal strLimitToCharacters As String = Nothing, Optional ByVal strText As String = Nothing)
        If Not IsNothing(txtBox) Then
            StringTextBox = CType(txtBox, TextBox)
        End If
        If Not IsNothing(strName) Then
            Name = strName
        End If
        If Not IsNothing(strLimitToCharacters) Then
            LimitToCharacters = strLimitToCharacters
        End If
        If Not IsNothing(strText) Then
            Text = strText
        End If
    End Sub
    Private Sub InitializeEditing()

        ' Initializes to the state of editing a given field.

        If (m_blnAlreadyEditing = False) Then
            With m_objTextBox
                m_strLastEntry = m_strText
                .SelectAll()

            End With
            m_blnValueChanged = False
        End If
        m_blnAlreadyEditing = True

    End Sub
    Private Sub m_objTextbox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_objTextBox.GotFocus
        ' Records last entry, so that Escape key can restore the original data.
        InitializeEditing()
    End Sub
    Private Sub m_objTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles m_objTextBox.KeyDown
    End Sub
    Private Sub m_objTextbox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles m_objTextBox.KeyPress

        ' Escape reverts the box to the snapshot taken on focus and swallows the key; the
        ' committed value is unchanged.
        If Asc(e.KeyChar) = System.Windows.Forms.Keys.Escape Then
            m_objTextBox.Text = m_strLastEntry
            e.Handled = True
            Exit Sub
        End If
        ' An empty LimitToCharacters allows every key; otherwise a typed character must appear in
        ' the list, and under Option Compare Text the InStr test ignores case, so a list of "abc"
        ' also accepts "A".
        If m_strValidCharacters.Length > 0 Then
            If InStr(1, m_strValidCharacters, e.KeyChar) <= 0 Then
                e.KeyChar = Chr(0)
                e.Handled = True
                Exit Sub
            End If
        End If

    End Sub
    Private Sub m_objTextbox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_objTextBox.Leave
        m_blnAlreadyEditing = False
    End Sub
    Private Sub m_objTextbox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_objTextBox.LostFocus
        m_blnAlreadyEditing = False
        ' Change the value if appropriate:
        If m_objTextBox.Text <> m_strLastEntry Then
            m_blnValueChanged = True
            m_strText = m_objTextBox.Text
            RaiseEvent ValueChanged(m_strText, blnCancel)
            ' A handler that cancels puts back the value held when editing began.
            If blnCancel Then
                blnCancel = False
                m_blnValueChanged = False
                m_strText = m_strLastEntry
                m_objTextBox.Text = m_strLastEntry
            End If
        End If
    End Sub

    Public Function HasValueChanged() As Boolean
        ' Checks whether the value has changed:
        HasValueChanged = m_blnValueChanged
    End Function
    Public Function Uppercase() As String
        Uppercase = m_strText.ToUpper
    End Function
    Public Function LowerCase() As String
        LowerCase = m_strText.ToLower
    End Function
    Public Function ProperCase() As String
        ProperCase = StrConv(m_strText, vbProperCase)
    End Function
    Public Function Length() As Integer
        Length = m_strText.Length
    End Function
    Public Function PrintString(Optional ByVal intPrintLength As Integer = 0, Optional ByVal intJustification As Integer = -1) As String
        ' Pads the string with spaces depending on arguments used.
        ' Justification = -1 "left" (default)
        '               = 0  "center"
        '               = 1  "right"
        Dim strLeftPad As String
        Dim strRightPad As String

        ' A non-positive width, or text at least as long as the width, returns the text unchanged;
        ' it is never truncated.
        If intPrintLength <= 0 Or m_strText.Length >= intPrintLength Then
            PrintString = m_strText
            Exit Function
        End If

        If intJustification < 0 Then
            'left:
            strLeftPad = ""
            strRightPad = Space(intPrintLength - m_strText.Length)
        ElseIf intJustification = 0 Then
            'center:
            strLeftPad = Space(CInt((intPrintLength - m_strText.Length) / 2))
            ' Right padding takes what the rounded left padding leaves: "abc" in width 8 gives
            ' 2.5, which CInt rounds to 2, leaving 3 on the right; in width 10, 3.5 rounds to 4
            ' and the right gets 3.
            strRightPad = Space(intPrintLength - (strLeftPad.Length + m_strText.Length))
        Else
            'right:
            strLeftPad = Space(intPrintLength - m_strText.Length)
            strRightPad = ""
        End If
        PrintString = strLeftPad + m_strText + strRightPad
    End Function

    Public Property Value() As String
        Set(ByVal strText As String)
            Text = strText
        End Set
        Get
            Value = Text
        End Get
    End Property
    Public Property Text() As String
        Set(ByVal Value As String)
            ' Setting Text commits at once: the stored value and the box both change, and
            ' ValueChanged fires even when the new text equals the old.
            m_strText = Value
            m_objTextBox.Text = Value
            RaiseEvent ValueChanged(m_strText, blnCancel)
        End Set
        Get
            Text = m_strText
        End Get
    End Property
    Public Property Name() As String
        Set(ByVal strName As String)
            m_strName = strName
        End Set
        Get
            Name = m_strName
        End Get
    End Property
    Public Property StringTextBox() As TextBox
        Set(ByVal txtBox As TextBox)
            ' Attaching a box forces single-line, left-aligned display, pushes the committed text
            ' into it, and replaces the stored name with the control's Name.
            m_objTextBox = txtBox
            With m_objTextBox
                .TextAlign = HorizontalAlignment.Left
                .Multiline = False
                .Text = m_strText
                m_strName = .Name
            End With
        End Set
        Get
            StringTextBox = m_objTextBox
        End Get
    End Property
    Public Property LimitToCharacters() As String
        Set(ByVal strValidCharacters As String)
            m_strValidCharacters = strValidCharacters
        End Set
        Get
            LimitToCharacters = m_strValidCharacters
        End Get
    End Property
    Public Sub SaveValueToRegistry(Optional ByVal strApplication As String = "", Optional ByVal strSection As String = "General", Optional ByVal strKey As String = "")
        ' Save string value to the registry
        If strApplication = "" Then
            ' A blank application or key falls back to the product name and to the stored name.
            strApplication = My.Application.Info.ProductName
        End If
        If strKey = "" Then
            strKey = m_strName
        End If
        SaveSetting(strApplication, strSection, strKey, Value)

    End Sub
    Public Function GetValueFromRegistry(Optional ByVal strApplication As String = "", Optional ByVal strSection As String = "General", Optional ByVal strKey As String = "", Optional ByVal strDefaultValue As String = Nothing) As String
        ' Get string value from the registry
        If strApplication = "" Then
            strApplication = My.Application.Info.ProductName
        End If
        If strKey = "" Then
            strKey = m_strName
        End If
        ' Without an explicit default, an absent setting falls back to the current text; assigning
        ' Value runs the Text setter, which updates the box and raises ValueChanged.
        strDefaultValue = IIf(IsNothing(strDefaultValue), m_strText, strDefaultValue)
        Value = GetSetting(strApplication, strSection, strKey, strDefaultValue)
        GetValueFromRegistry = Value
    End Function

End Class

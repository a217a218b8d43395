' Wraps a Windows Forms ComboBox so callers can select items by string prefix or by index and can
' save or restore the selection with SaveSetting and GetSetting. The class keeps the last string
' it selected for use as a restore default. It re-raises the combo's index changes as
' SelectionChanged. StringComboBox must be assigned before the item or selection members are used,
' because they dereference the combo directly.
Option Compare Text
Option Explicit On

Imports System
Imports System.Windows.Forms

Public Class clsComboBox

    Public Event SelectionChanged(ByVal SelectionIndex As Integer, ByRef Cancel As Boolean)

    Private WithEvents m_objComboBox As ComboBox = Nothing
    Private m_strName As String = ""
    ''' <summary>
    ''' Holds the last item string selected through this class's setters; GetValueFromRegistry uses
    ''' it as the default.
    ''' </summary>
    Private m_strValue As String = ""
    Private m_blnSelectionChanged As Boolean

    Public Sub New(Optional ByVal strName As String = Nothing, Optional ByRef cboBox As Object = Nothing)
        ' The combo is assigned before the name, so an explicit strName replaces the name copied
        ' from the control.
        If Not (cboBox Is Nothing) Then StringComboBox = DirectCast(cboBox, ComboBox)
        If Not (strName Is Nothing) Then Name = strName
    End Sub

    Public Sub StringItems(ByVal ParamArray strItems() As String)
        Dim Items As ComboBox.ObjectCollection
        Dim I As Integer

        Items = m_objComboBox.Items
        Items.Clear()

        ' An empty ParamArray gives UBound -1, so the list is cleared and nothing is added.
        For I = 0 To UBound(strItems)
            Items.Add(strItems(I))
        Next I
    End Sub

    Public Property Name() As String
        Get
            Return m_strName
        End Get
        Set(ByVal Value As String)
            m_strName = Value
        End Set
    End Property

    Public Property StringComboBox() As ComboBox
        Get
            Return m_objComboBox
        End Get
        Set(ByVal Value As ComboBox)
            m_objComboBox = Value
            ' The control's Name is used only while no name has been set.
            If m_strName.Length = 0 Then Name = m_objComboBox.Name
        End Set
    End Property


    Public Property Value() As String
        Get
            Return SelectedItemString
        End Get
        Set(ByVal Value As String)
            SelectedItemString = Value
        End Set
    End Property

    Public Property SelectedItemString() As String
        Get
            Return CStr(m_objComboBox.SelectedItem)
        End Get
        Set(ByVal strItem As String)
            With m_objComboBox
                For i As Integer = 0 To .Items.Count - 1
                    ' InStr returning 1 means the item starts with strItem, ignoring case; "ap"
                    ' selects "Apple" before "Apricot". If nothing matches, the selection is left
                    ' unchanged.
                    If InStr(1, .Items(i).ToString, strItem, CompareMethod.Text) = 1 Then
                        .SelectedIndex = i
                        m_strValue = CStr(m_objComboBox.SelectedItem)
                        Exit For
                    End If
                Next
            End With
        End Set
    End Property

    Public Property SelectedItemIndex() As Integer
        Get
            Return m_objComboBox.SelectedIndex
        End Get
        Set(ByVal IndexValue As Integer)
            ' Indexes outside 0 to Count-1, including -1, are ignored.
            If IndexValue >= 0 And IndexValue <= m_objComboBox.Items.Count - 1 Then
                m_objComboBox.SelectedIndex = IndexValue
                m_strValue = CStr(m_objComboBox.SelectedItem)
            End If
        End Set
    End Property


    Public Sub SaveValueToRegistry(Optional ByVal strApplication As String = "", Optional ByVal strSection As String = "General", Optional ByVal strKey As String = "")
        ' An empty application falls back to the product name, and an empty key falls back to
        ' Name.
        If strApplication = "" Then strApplication = My.Application.Info.ProductName
        If strKey = "" Then strKey = m_strName
        SaveSetting(strApplication, strSection, strKey, SelectedItemString)
    End Sub
    Public Function GetValueFromRegistry(Optional ByVal strApplication As String = "", _
                                         Optional ByVal strSection As String = "General", _
                                         Optional ByVal strKey As String = "", _
                                         Optional ByVal strDefaultValue As String = Nothing) As String
        If strApplication = "" Then strApplication = My.Application.Info.ProductName
        If strKey = "" Then strKey = m_strName
        strDefaultValue = IIf(strDefaultValue Is Nothing, m_strValue, strDefaultValue)
        ' The stored string is applied by prefix match, so an unmatched value leaves the current
        ' selection, and that selection is what gets returned.
        Value = GetSetting(strApplication, strSection, strKey, strDefaultValue)
        Return Value
    End Function

    ''' <summary>
    ''' This fires for every index change, including those made by the setters above.
    ''' </summary>
    Private Sub m_objComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_objComboBox.SelectedIndexChanged
        Dim blnCancel As Boolean
        RaiseEvent SelectionChanged(m_objComboBox.SelectedIndex, blnCancel)
    End Sub
End Class

Option Compare Text

Public Class frmTextViewer

    ''' <summary>
    ''' Activated, GotFocus and an Insert toggle set this flag, and ShowMyCaret clears it.
    ''' </summary>
    Private blnFirstChange As Boolean

    ''' <summary>
    ''' This is True from construction until the end of Load.
    ''' </summary>
    Private blnInitializingForm As Boolean

    ' This variable will contain the name of the file that is currently opened.
    Private m_OpenedFile As String = ""
    Private m_CurrentDirectory As String = ""
    Private m_FullFilename As String = ""
    Private m_ShortFilename As String = ""
    Private m_MyExtension As String = ""

    ' This tells us that it is readonly. You cannot change the text, but you can copy it.
    Private m_ReadOnly As Boolean = True

    ' Insert or overstrike
    Private m_InsertMode As Boolean = True

    ' This is the standard file filter used.
    Private m_FileFilter As String = "Text Files (*.txt)|*.txt|Dat Files (*.dat)|*.dat|Out Files (*.out)|*.out|All Files (*.*)|*.*"

    Public Sub New()
        blnInitializingForm = True

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Dim myFamily As FontFamily

        ' Add any initialization after the InitializeComponent() call.
        With tscboFont
            With .Items
                .Clear()
                For Each myFamily In FontFamily.Families
                    .Add(myFamily.Name)
                Next
            End With
        End With

        With tscboFontSizeInpoints
            With .Items
                .Clear()
                ' With BASE_FONT_SIZE = 10 the list reads 8, 8.5, 9, 9.5, 10, 11, 12, 14, 16, 18,
                ' 20, 22, 24, 26, 28. CStr writes them in the current culture, so 8.5 can appear
                ' as "8,5".
                .Add(CStr(BASE_FONT_SIZE - 2))
                .Add(CStr(BASE_FONT_SIZE - 1.5))
                .Add(CStr(BASE_FONT_SIZE - 1))
                .Add(CStr(BASE_FONT_SIZE - 0.5))
                .Add(CStr(BASE_FONT_SIZE))
                .Add(CStr(BASE_FONT_SIZE + 1))
                .Add(CStr(BASE_FONT_SIZE + 2))
                .Add(CStr(BASE_FONT_SIZE * 1.4))
                .Add(CStr(BASE_FONT_SIZE * 1.6))
                .Add(CStr(BASE_FONT_SIZE * 1.8))
                .Add(CStr(BASE_FONT_SIZE * 2))
                .Add(CStr(BASE_FONT_SIZE * 2.2))
                .Add(CStr(BASE_FONT_SIZE * 2.4))
                .Add(CStr(BASE_FONT_SIZE * 2.6))
                .Add(CStr(BASE_FONT_SIZE * 2.8))
            End With
        End With

        ' Now make sure the font and size are set in the tool strip.
        SetFont(MyTextViewerFont, MyTextViewerFontSize)

        ' Now make sure that the have the right lock for readonly.
        LockForReadOnly = False

        ' Must enable with changing a cell.
        Dim blnEnable As Boolean = False
        ' These stay disabled until the first selection change, which sets them from the selection
        ' and the text length.
        tsbCopy.Enabled = blnEnable
        tsbCut.Enabled = blnEnable
        tsbDelete.Enabled = blnEnable
        tsmiEditCopy.Enabled = blnEnable
        tsmiEditCut.Enabled = blnEnable
        tsmiEditDelete.Enabled = blnEnable
        tsbPrint.Enabled = blnEnable
        tsmiFilePrint.Enabled = blnEnable

    End Sub


    'Event Procedures

    Private Sub frmTextViewer_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' This event is called for every redraw of the parent. ANNOYING. 
        '  - It may be only when they become active !!
        ViewerMenuStrip.Visible = True
        ' ResizeForm sets the menu's visibility again from IsMdiChild. The True just above
        ' therefore only stands for a form that is not an MDI child.
        ResizeForm()
        blnFirstChange = True
        SynchInsertMode()
        ShowPosition()
    End Sub

    Private Sub frmTextViewer_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Raise the Closed event for any parent to monitor.
        If Me.IsMdiChild Then
            ' The event carries m_OpenedFile, which is "" for a text that was never opened or
            ' saved.
            RaiseEvent FileClosed(m_OpenedFile)
        End If
    End Sub

    Private Sub frmTextViewer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Make sure to ask if changes should be saved.
        If rtbTextViewer.Modified Then
            Dim rslt As MsgBoxResult = MsgBox("Do you want to save the changes ?",
                MsgBoxStyle.YesNoCancel, "File has been changed")
            If rslt = MsgBoxResult.Yes Then
                SaveFile(m_OpenedFile)
            End If
            ' Cancel, or a save whose dialog was cancelled, keeps the form open with its text.
            If rslt <> MsgBoxResult.No And rtbTextViewer.Modified Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        ' Save the settings.
        ' Only a normal window's bounds are its normal size. A minimized one is not stored, so
        ' the next viewer does not open minimized.
        If Me.WindowState = FormWindowState.Normal Then
            MyTextViewerWindowHeight = Me.Height
            MyTextViewerWindowWidth = Me.Width
            MyTextViewerWindowLeft = Me.Left
            MyTextViewerWindowTop = Me.Top
        End If
        If Me.WindowState <> FormWindowState.Minimized Then
            MyTextViewerWindowState = Me.WindowState
        End If
    End Sub

    Private Sub frmTextViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '  - Default folder is the Documents folder unless a specified drawing name with their own path.
        If m_CurrentDirectory.Length = 0 Then
            m_CurrentDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        End If
        ' The date is set only here and the timer refreshes only the time, so the date label keeps
        ' the day the form was loaded. In a custom pattern, "/" becomes the culture's date
        ' separator.
        tsslDate.Text = My.Computer.Clock.LocalTime.ToString("M/dd/yyyy")
        CheckLockKeys()
        SetDateTime()
        ViewerTimer.Enabled = True
        ' Ticks come every 20 seconds, so the time label can lag the clock by up to 20 seconds.
        ' Paste availability is also only refreshed at this rate.
        ViewerTimer.Interval = 20000
        ViewerTimer.Start()

        ' Now restore the window dimensions if the User doesn't want to maximize.
        If MyTextViewerWindowState = FormWindowState.Normal Then
            Me.Height = MyTextViewerWindowHeight
            Me.Width = MyTextViewerWindowWidth
            Me.Top = MyTextViewerWindowTop
            Me.Left = MyTextViewerWindowLeft
        Else
            ' We want it to be maximized.
            '  - make sure the window is at a normal size when we are ready to 
            '  - restore.
            Me.Top = 0
            Me.Left = 0
            Me.WindowState = MyTextViewerWindowState
        End If
        ' We are done initializing the form.
        blnInitializingForm = False

    End Sub

    Private Sub frmTextViewer_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize, Me.Shown
        ' Also once shown: under Mono the strips read as hidden until the form is, so the sizes
        ' taken during Load leave no room for them.
        ResizeForm()
    End Sub

    Private Sub Form_GotFocusEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        blnFirstChange = True
        SynchInsertMode()
        ShowPosition()
    End Sub

    Private Sub Form_KeyDownEvent(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Check for Capslock shift plus 
        If (e.KeyCode = Keys.CapsLock) Or (e.KeyCode = Keys.NumLock) Or
            (e.KeyCode = Keys.Insert) Then
            CheckLockKeys()
        End If
    End Sub

    Private IsMouseMoving As Boolean = False

    Private Sub MoveForm_MouseDownEvent(ByVal sender As Object,
        ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, tsslStatus.MouseDown,
        tsslPosition.MouseDown,
        tsslNumLock.MouseDown, tsslTime.MouseDown, tsslInsertOverstrike.MouseDown, tsslDate.MouseDown,
        tsslCapsLock.MouseDown, ViewerToolStrip.MouseDown, ViewerMenuStrip.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            IsMouseMoving = True
            ' The control that got the mouse-down holds the mouse capture. It is released first so
            ' the next message reaches the window itself.
            ReleaseCapture()
            ' This turns the press into a click on the title bar, so Windows runs its own move
            ' loop. Dragging the menu, the toolbar, the status labels or the bare form then moves
            ' the form. Only the left button starts this.
            SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
        End If
    End Sub


    Private Sub MoveForm_MouseUpEvent(ByVal sender As Object,
        ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp, tsslStatus.MouseUp,
        tsslPosition.MouseUp, tsslNumLock.MouseUp, tsslTime.MouseUp,
        tsslInsertOverstrike.MouseUp, tsslDate.MouseUp, tsslCapsLock.MouseUp,
        ViewerToolStrip.MouseUp, ViewerMenuStrip.MouseUp
        If IsMouseMoving Then
            IsMouseMoving = False
            ReleaseCapture()
        End If
    End Sub


    Private Declare Function ReleaseCapture Lib "user32.dll" () As Int32

    Private Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" _
        (ByVal hwnd As Int32, ByVal wMsg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32

    Private Const WM_NCLBUTTONDOWN As Long = &HA1
    Private Const HTCAPTION As Long = 2

    ' ===========================================================================
    ' ResizeForm
    '   -Resizes the form to fit the container properly.
    '   -Make sure to come up with the proper position and size of all elements on the form.
    ' ===========================================================================
    Private Sub ResizeForm()
        'Making the rich text Box Fit the form
        Dim intLeft As Integer
        Dim intTop As Integer
        Dim intWidth As Integer
        Dim intHeight As Integer
        Dim rectTemp As Drawing.Rectangle

        rectTemp = Me.DisplayRectangle
        intLeft = 0
        intTop = 0
        intWidth = rectTemp.Width
        intHeight = rectTemp.Height

        ' Subtract the top of the screen if the menu bar is present.
        ViewerMenuStrip.Visible = Not Me.IsMdiChild
        ' As an MDI child the form's own menu is hidden, so no height is reserved for it. The
        ' toolbar and the status strip are reserved only while visible.
        If ViewerMenuStrip.Visible Then
            intTop = intTop + ViewerMenuStrip.Height
            intHeight = intHeight - ViewerMenuStrip.Height
        End If

        ' Subtract the toolstrip if it's present.
        If ViewerToolStrip.Visible Then
            intTop = intTop + ViewerToolStrip.Height
            intHeight = intHeight - ViewerToolStrip.Height
        End If

        ' Subtract the status strip if it's present.
        If ViewerStatusStrip.Visible Then
            ' Already set the top.
            intHeight = intHeight - ViewerStatusStrip.Height
        End If

        ' Finally resize the rich text box now.
        With rtbTextViewer
            .Left = intLeft
            .Top = intTop
            .Width = intWidth
            .Height = intHeight
        End With

        ' Save the window sizes.
        MyTextViewerWindowHeight = Me.Height
        ' These are written on every resize, whatever the WindowState, so the stored size follows
        ' the last resize seen.
        MyTextViewerWindowWidth = Me.Width
    End Sub

    Private Sub SynchInsertMode()
        ' This routine displays the proper insert or overstrike mode.
        If m_InsertMode Then
            tsslInsertOverstrike.Text = "INS"
        Else
            tsslInsertOverstrike.Text = "OVR"
        End If

        ' Now see if we have to prompt out the carret.
        ShowMyCaret()
    End Sub
    Private Sub ShowMyCaret()

        ' Get the rich textbox.
        Dim rtb As System.Windows.Forms.RichTextBox ' Rich textbox.
        Dim fnt As Font
        Dim dblFontPercentage As Double
        Dim intCaretHeight As Long
        Dim intCaretWidth As Long

        rtb = rtbTextViewer
        ' A selection of one character still goes on. Only longer selections return early.
        If (rtb.SelectionLength > 1) Then
            Exit Sub
        End If

        fnt = rtb.SelectionFont
        If (fnt.SizeInPoints = 0) Then
            Exit Sub
        End If

        ' Make sure that we show the caret.
        dblFontPercentage = (fnt.SizeInPoints / BASE_FONT_SIZE)
        ' The scale is relative to 10 pt. A 12 pt font gives 1.2, a height of 19 (16 × 1.2 =
        ' 19.2), and in overstrike a width of 10 (8 × 1.2 = 9.6).
        intCaretHeight = 16 * dblFontPercentage
        If m_InsertMode Then
            If blnFirstChange Then
                intCaretWidth = 1
            End If
        Else
            intCaretWidth = 8 * dblFontPercentage
        End If

        ' The flag is cleared so the first-change path runs once after Activated, GotFocus or an
        ' Insert toggle sets it again.
        blnFirstChange = False
    End Sub

    ' ===========================================================================
    ' ShowPosition
    '   - Displays the line and column of the cursor position.
    ' ===========================================================================
    Public Sub ShowPosition()
        Dim lngPosition As Long
        Dim lngColumn As Long
        Dim lngLineNo As Long
        Dim lngLineLength As Long
        Dim rtb As System.Windows.Forms.RichTextBox

        ' Set up the line and caret based upon the current position.
        rtb = rtbTextViewer
        lngPosition = rtb.SelectionStart
        lngLineNo = rtb.GetLineFromCharIndex(lngPosition)
        ' The column is the caret index minus the index of the first character of its line. For
        ' example, a caret at 25 on a line starting at 20 shows "Col:6". Both numbers are shown
        ' 1-based.
        lngLineLength = rtb.GetFirstCharIndexOfCurrentLine
        lngColumn = lngPosition - lngLineLength

        ' Finally display the position of the caret.
        tsslPosition.Text = "Ln:" & CStr(lngLineNo + 1) & ",Col:" & CStr(lngColumn + 1)
        rtb = Nothing
    End Sub

    ' This routine synchronizes the paste methods with readonly flags and clipboard contents.
    Private Sub SynchPaste()
        ' Paste is offered only when editing is allowed and the clipboard holds plain text.
        ' Nothing here reacts to clipboard changes, so the timer polls it.
        Dim blnHasText As Boolean = False

        If (Not m_ReadOnly) Then
            If My.Computer.Clipboard.ContainsText(Windows.Forms.TextDataFormat.Text) Then
                blnHasText = True
            End If
        End If
        tsmiEditPaste.Enabled = blnHasText
        tsbPaste.Enabled = blnHasText
        cmsiPaste.Enabled = blnHasText
    End Sub


    ' ============================================================================
    ' FileMenu_ClickEvent
    '   - This routine sets the default state of flags it menu.
    '   - Printing should only be enabled if we have something to print, which means text.
    ' ============================================================================
    Private Sub FileMenu_ClickEvent(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles tsmiFile.Click
        ' Print is enabled only when there is text. The state is set again each time the File menu
        ' is clicked.
        tsmiFilePrint.Enabled = (rtbTextViewer.Text.Length > 0)

    End Sub

    ' ============================================================================
    ' FileClose_Event
    '   - Clears the current form.
    ' ============================================================================
    Private Sub FileClose_Event(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tsmiFileClose.Click
        If Not AskToSaveChanges() Then Exit Sub
        ' The file is closed too, so a later Save asks for a name.
        rtbTextViewer.Clear()
        m_OpenedFile = ""
    End Sub

    ' ============================================================================
    ' FileOpen_Event
    '   - Opens a file.
    ' ============================================================================
    Private Sub FileOpen_Event(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles tsmiFileOpen.Click, tsbOpen.Click
        If AskToSaveChanges() Then OpenFile()
    End Sub

    ' ============================================================================
    ' FileSave_Event
    '   - Saves the current information file.
    ' ============================================================================
    Private Sub FileSave_Event(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles tsmiFileSave.Click, tsbSave.Click
        SaveFile(m_OpenedFile)
    End Sub

    ' ============================================================================
    ' FileSaveAs_Event
    '   - Saves the current information file with a new name.
    ' ============================================================================
    Private Sub FileSaveAs_Event(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tsmiFileSaveAs.Click
        ' Passing "" keeps the current name, and the dialog offers it as the default.
        SaveFile(, True)
    End Sub


    ' ============================================================================
    ' FilePrintSetup_Event
    '   - Does the page printing setup for the viwer.
    ' ============================================================================
    Private Sub FilePrintSetup_Event(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsmiFilePrintSetup.Click
        GlobalPageSetup.ShowPageSetup()
    End Sub

    ' ============================================================================
    ' FilePrintPreview_Event
    '   - Shows a preview of the print.
    ' ============================================================================
    Private Sub FilePrintPreview_Event(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsmiFilePrintPreview.Click
        ' m_FullFilename is "" until a file has been opened or saved.
        GlobalPrintSystem.OpenPrintDialogbox(m_FullFilename, rtbTextViewer, True)
    End Sub


    ' ============================================================================
    ' FilePrint_Event
    '   - Print the contents of the Text Viewer.
    ' ============================================================================
    Private Sub FilePrint_Event(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsmiFilePrint.Click, tsbPrint.Click
        GlobalPrintSystem.OpenPrintDialogbox(m_FullFilename, rtbTextViewer, False)
    End Sub

    ' ============================================================================
    ' FileExit_Event
    '   - Closes the viewer.
    ' ============================================================================
    Private Sub FileExit_Event(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsmiFileExit.Click
        Me.Close()
    End Sub


    Private Sub EditMenu_ClickEvent(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles tsmiEdit.Click
        Dim blnHasSelection As Boolean

        blnHasSelection = (rtbTextViewer.SelectionLength > 0)
        tsmiEditCopy.Enabled = blnHasSelection
        ' In read-only mode Cut and Delete are not touched here and keep whatever state they had.
        If (Not m_ReadOnly) Then
            tsmiEditCut.Enabled = blnHasSelection
            tsmiEditDelete.Enabled = blnHasSelection
        End If
        tsmiEditRedo.Enabled = rtbTextViewer.CanRedo
        tsmiEditUndo.Enabled = rtbTextViewer.CanUndo
    End Sub

    ''' <summary>
    ''' Creates a new document.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NewDocument_Event(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles tsmiFileNew.Click, tsbNew.Click
        NewDocument()
    End Sub

    Private Sub CopySelection_Event(ByVal sender As System.Object,
            ByVal e As System.EventArgs) Handles tsmiEditCopy.Click, tsbCopy.Click,
            cmsiCopy.Click

        With My.Computer.Clipboard
            .Clear()
            ' SetText rejects an empty string. This relies on the Copy items being disabled while
            ' nothing is selected.
            .SetText(text:=rtbTextViewer.SelectedText().ToString(), TextDataFormat.Text)
        End With

    End Sub

    Private Sub CutSelection_Event(ByVal sender As System.Object,
            ByVal e As System.EventArgs) Handles tsmiEditCut.Click, tsbCut.Click,
            cmsiCut.Click

        With My.Computer.Clipboard
            .Clear()
            .SetText(text:=rtbTextViewer.SelectedText().ToString(), TextDataFormat.Text)
        End With
        ' The text is put on the clipboard before it is removed, so a failed clipboard call leaves
        ' the selection in place.
        rtbTextViewer.SelectedText = ""
    End Sub


    Private Sub DeleteSelection_Event(ByVal sender As System.Object,
            ByVal e As System.EventArgs) Handles tsmiEditDelete.Click,
            tsbDelete.Click, cmsiDelete.Click

        rtbTextViewer.SelectedText = ""
    End Sub

    Private Sub PasteSelection_Event(ByVal sender As System.Object,
            ByVal e As System.EventArgs) Handles tsmiEditPaste.Click,
            tsbPaste.Click, cmsiPaste.Click

        ' GetText returns "" when the clipboard holds no text. The selection is then simply
        ' removed.
        rtbTextViewer.SelectedText = My.Computer.Clipboard.GetText(TextDataFormat.Text)
    End Sub

    Private Sub SelectAll_Event(ByVal sender As System.Object,
        ByVal e As System.EventArgs) Handles tsmiEditSelectAll.Click, cmsiSelectAll.Click
        With rtbTextViewer
            .SelectAll()
        End With
    End Sub

    Private Sub tsmiViewStatusBar_Click(ByVal sender As System.Object,
        ByVal e As System.EventArgs) Handles tsmiViewStatusBar.Click
        ' Just toggle the visibility.
        ViewerStatusStrip.Visible = Not (ViewerStatusStrip.Visible)
        ResizeForm()
    End Sub
    Private Sub tsmiViewToolBar_Click(ByVal sender As System.Object,
            ByVal e As System.EventArgs) Handles tsmiViewToolBar.Click

        ' Just toggle the visibility.
        ViewerToolStrip.Visible = Not (ViewerToolStrip.Visible)
        ResizeForm()
    End Sub

    ' This checks for any Change in the insert mode.
    Private Sub rtbTextViewer_KeyUp(ByVal sender As System.Object,
      ByVal e As System.Windows.Forms.KeyEventArgs) Handles rtbTextViewer.KeyUp

        ' See if it is an insert or overstrike key.
        If (e.KeyCode = Keys.Insert) Then
            ' Toggle the insert mode.
            m_InsertMode = Not (m_InsertMode)
            ' m_InsertMode starts True and flips on every Insert key-up inside the text box. The
            ' INS/OVR label follows this flag.
            blnFirstChange = True
            SynchInsertMode()
        End If

    End Sub

    ' This event occurs when the selection changes.
    Private Sub TextSelectionChanged_Event(ByVal sender As System.Object,
        ByVal e As System.EventArgs) Handles rtbTextViewer.SelectionChanged
        ' Change the copy and edit mode.
        Dim blnHasSelection As Boolean

        blnHasSelection = (rtbTextViewer.SelectionLength > 0)

        tsbCopy.Enabled = blnHasSelection
        tsmiEditCopy.Enabled = blnHasSelection
        cmsiCopy.Enabled = blnHasSelection
        If Not (m_ReadOnly) Then
            tsbCut.Enabled = blnHasSelection
            tsbDelete.Enabled = blnHasSelection
            tsmiEditCut.Enabled = blnHasSelection
            tsmiEditDelete.Enabled = blnHasSelection
            cmsiCut.Enabled = blnHasSelection
            cmsiDelete.Enabled = blnHasSelection
        End If

        ' Now see if we need to print.
        blnHasSelection = (rtbTextViewer.TextLength > 0)
        tsbPrint.Enabled = blnHasSelection
        tsmiFilePrint.Enabled = blnHasSelection

        ' Now check if the carret mode has changed.
        SynchInsertMode()

        ' Finally display the position.
        ShowPosition()

    End Sub


    Private Sub TextChanged_Event(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles rtbTextViewer.TextChanged
        ' Change the enabling of the toolbar.
        cmsiRedo.Enabled = rtbTextViewer.CanRedo
        ' The undo and redo buttons follow each text change. The Edit menu items are set only when
        ' that menu is clicked.
        cmsiUndo.Enabled = rtbTextViewer.CanUndo
        tsbRedo.Enabled = rtbTextViewer.CanRedo
        tsbUndo.Enabled = rtbTextViewer.CanUndo
    End Sub

    Private Sub RedoTextChange_Event(ByVal sender As System.Object, ByVal e As System.EventArgs) _
       Handles tsmiEditRedo.Click, tsbRedo.Click, cmsiRedo.Click
        rtbTextViewer.Redo()
    End Sub

    Private Sub UndoTextChange_Event(ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles tsmiEditUndo.Click, tsbUndo.Click, cmsiUndo.Click
        rtbTextViewer.Undo()
    End Sub


    Private Sub ViewerTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ViewerTimer.Tick
        SetDateTime()
        ' Check for the ability to paste.
        SynchPaste()
    End Sub

    ' ==============================================================================
    ' DisplayFontSize()
    '   - Displays the fontsize as a tooltip for the decrease and increase magnifying glass.
    ' ==============================================================================
    Private Sub DisplayFontSize()
        ' The size is shown with at most one decimal. For example, 12.5 shows "(12.5)" and 10
        ' shows "(10)".
        Dim strMessage As String

        ' Show the font size in a format.
        strMessage = Format(rtbTextViewer.Font.SizeInPoints, "(#.#)")

        ' Display the actual font size.
        tsbDecreaseFontSize.ToolTipText = "Decrease Font Size  " + strMessage

        tsbIncreaseFontSize.ToolTipText = "Increase Font Size  " + strMessage
    End Sub

    ''' <summary>
    ''' This event is used to increment the font size.
    ''' </summary>
    ''' <param name="sngSizeChange">The size in point</param>
    ''' <remarks></remarks>
    Sub IncrementFontSize(ByVal sngSizeChange As Single)
        Dim rtb As System.Windows.Forms.RichTextBox
        Dim fnt As Font
        Dim sngSize As Single

        rtb = rtbTextViewer
        ' SelectionFont is Nothing when the selection spans more than one font. In that case the
        ' size is left as it is and the stored size and tooltips are not refreshed.
        If rtb.SelectionFont Is Nothing Then
            Exit Sub
        End If

        fnt = rtb.SelectionFont
        ' Size and SizeInPoints agree here, because every font set in this form is built in
        ' points.
        sngSize = fnt.SizeInPoints

        ' Now check if we selected somehow a font with only 
        ' one character.
        If (sngSize + sngSizeChange >= 6) Then
            ' The whole control font changes, not only the selection. It goes no smaller than 6
            ' pt: 7 pt steps down to 6 pt, which can then only grow. 9.75 pt plus 1 gives 10.75
            ' pt.
            rtb.Font = New Font(fnt.FontFamily, fnt.Size + sngSizeChange, fnt.Style)
        End If

        ' Now get away and display the new size.
        MyTextViewerFontSize = rtb.Font.SizeInPoints
        DisplayFontSize()
    End Sub

    ' ================================================================================================
    ' DecreaseFontSize_Event
    '   -Decreases the font size by one point.
    ' ================================================================================================
    Private Sub DecreaseFontSize_Event(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsbDecreaseFontSize.Click
        IncrementFontSize(-1)
    End Sub

    ' ================================================================================================
    ' IncreaseFontSize_Event
    '   -Increases the font size by one point.
    ' ================================================================================================
    Private Sub IncreaseFontSize_Event(ByVal sender As System.Object, ByVal e As System.EventArgs) _
           Handles tsbIncreaseFontSize.Click
        IncrementFontSize(1)
    End Sub


    Private Sub SetFont(ByVal strFontName As String, ByVal sngSizeInPoints As Single)
        Dim rtb As System.Windows.Forms.RichTextBox
        Dim fntFont As Font

        rtb = rtbTextViewer
        ' A selection of mixed fonts has no SelectionFont; the control's style serves then.
        fntFont = New Font(strFontName, sngSizeInPoints, If(rtb.SelectionFont, rtb.Font).Style)

        rtb.Font = fntFont

        ' Save the file savefont name for future font view.
        MyTextViewerFont = strFontName
        ' The size actually applied is stored, not the argument.
        MyTextViewerFontSize = (rtb.Font.SizeInPoints)
        ' Change the font box text.
        tscboFont.Text = strFontName

        ' Now show the size.
        DisplayFontSize()
        rtb = Nothing
    End Sub

    ' ==============================================================================
    ' ChangeFontSize_Event
    '   -Changes the font size using a combo box.
    ' ==============================================================================
    Private Sub ChangeFontSize_Event(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tscboFontSizeInpoints.SelectedIndexChanged
        Dim fntFont As Font
        Dim sngFontSize As Single
        Dim rtb As System.Windows.Forms.RichTextBox

        ' This handler only fires on a list selection, so the text is one of the CStr values
        ' above. The implicit conversion reads it back in the same culture.
        sngFontSize = tscboFontSizeInpoints.Text
        rtb = rtbTextViewer
        fntFont = New Font(tscboFont.Text, sngFontSize, If(rtb.SelectionFont, rtb.Font).Style)
        rtb.Font = fntFont
        ' Save the file savefont name for future font view.
        MyTextViewerFontSize = (rtb.Font.SizeInPoints)
        ' Now show the size.
        DisplayFontSize()
        rtb = Nothing
    End Sub

    ' ================================================================================================================
    Private Sub ChangeFont_Event(ByVal sender As Object, ByVal e As System.EventArgs) _
  Handles tscboFont.SelectedIndexChanged

        ' The current size is kept when only the family changes.
        SetFont(tscboFont.Text, rtbTextViewer.Font.SizeInPoints)
    End Sub

    ' METHOD - CloseFile Class.
    ' DESCRIPTION - This method is used to close the file if you need to close it from
    '  any application.
    '
    ' LANGUAGE - VB.NET 2008.
    ' DATE - June 5, 2003.
    ' VB.NET date updated - September 10, 2019.
    Public Sub CloseFile()
        Me.Close()
    End Sub

    ' METHOD - Clear Class.
    ' DESCRIPTION - This method is used to clear the text from the viewer buffer.
    '
    ' LANGUAGE - VB.NET 2008.
    ' DATE - September 30, 2007.
    ' DATE - VB.NET date updated - September 10, 2019.
    Public Sub Clear()
        ' Do a selectall.
        rtbTextViewer.SelectAll()
        rtbTextViewer.Clear()
        rtbTextViewer.Text = ""
    End Sub

    ' METHOD - OpenFile Class.
    ' DESCRIPTION - This method will open a given file. It returns a true or false to
    ' indicate the success of the function.
    '
    ' LANGUAGE - VB.NET 2008.
    ' DATE - Jun 5, 2003.
    ' DATE - VB.NET date updated - September 10, 2019.
    Function OpenFile(Optional ByVal strFilename As String = "") As Boolean
        Dim fi As System.IO.FileInfo

        ' Check for an empty field.
        If My.Computer.FileSystem.FileExists(strFilename) Then
            ' The file is read as plain text, and the loaded text replaces the current contents.
            rtbTextViewer.LoadFile(strFilename, RichTextBoxStreamType.PlainText)
        Else

            Dim dlgFile As OpenFileDialog

            dlgFile = New OpenFileDialog

            ' We let people select multiple files into this viewer.
            dlgFile.Multiselect = True
            dlgFile.CheckFileExists = True
            dlgFile.CheckPathExists = True
            dlgFile.SupportMultiDottedExtensions = False

            ' Point to all files.
            dlgFile.FilterIndex = 4
            dlgFile.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            If m_CurrentDirectory <> "" Then
                dlgFile.InitialDirectory = m_CurrentDirectory
            End If
            ' Set the current filter.
            dlgFile.Filter = m_FileFilter

            ' Stop the timer so that we don't open file more than once.
            ViewerTimer.Stop()
            If dlgFile.ShowDialog(Me) = DialogResult.OK Then
                Dim strSelectedFile As String
                Dim frmViewer As frmTextViewer

                ' Finally, we'll read the file: the first one chosen here, and each further one
                ' in a viewer of its own.
                For Each strSelectedFile In dlgFile.FileNames
                    If strSelectedFile = dlgFile.FileName Then
                        rtbTextViewer.LoadFile(strSelectedFile, RichTextBoxStreamType.PlainText)
                        strFilename = strSelectedFile
                    Else
                        frmViewer = New frmTextViewer
                        frmViewer.OpenFile(strSelectedFile)
                        frmViewer.Show()
                    End If
                Next strSelectedFile
            Else
                ' The timer is started again on both paths, so no tick runs while the modal dialog
                ' is open.
                ViewerTimer.Start()
                OpenFile = False
                Exit Function
            End If
            ViewerTimer.Start()
        End If

        ' Set the opened file name.
        rtbTextViewer.Modified = False
        ' Mono's LoadFile keeps the undo history of the text before, so the opened file starts a
        ' new one.
        rtbTextViewer.ClearUndo()
        TextChanged_Event(Nothing, Nothing)
        ' Modified is cleared just above, so a file that was only loaded does not prompt for
        ' saving on close.
        Me.Text = strFilename
        m_OpenedFile = strFilename

        fi = My.Computer.FileSystem.GetFileInfo(m_OpenedFile)
        ' Save the name.
        m_CurrentDirectory = fi.DirectoryName
        m_FullFilename = fi.FullName
        m_ShortFilename = fi.Name
        m_MyExtension = fi.Extension

        StatusText = ""
        Return (True)


    End Function

    ''' <summary>
    ''' Offers changed text for saving before New, Open or Close replaces it. False when the save
    ''' dialog was cancelled, so the text must stay.
    ''' </summary>
    Private Function AskToSaveChanges() As Boolean
        If rtbTextViewer.Modified AndAlso MsgBox("Do you want to save the changes ?",
                MsgBoxStyle.YesNo, "File has been changed") = MsgBoxResult.Yes Then
            SaveFile(m_OpenedFile)
            Return Not rtbTextViewer.Modified
        End If
        Return True
    End Function

    Sub NewDocument()
        Dim rtb As System.Windows.Forms.RichTextBox

        If Not AskToSaveChanges() Then Exit Sub
        ' Get the rich textbox.
        rtb = rtbTextViewer
        ' As with Close, the new text has no file yet, so Save asks for a name.
        rtb.Clear()
        m_OpenedFile = ""
        rtb = Nothing
    End Sub

    ' METHOD - SaveFile Class.
    ' DESCRIPTION - This method will save a given file.
    '
    ' LANGUAGE - VB.NET 2008.
    ' DATE - Jun 5, 2003.
    ' DATE - VB.NET date updated - September 17, 2019.
    Sub SaveFile(Optional ByVal strFilename As String = "", Optional ByVal blnGetNewName As Boolean = False)
        Dim dlgFile As SaveFileDialog
        Dim fi As System.IO.FileInfo

        ' Check for a blank filename.
        If (strFilename <> "") Then
            ' A non-empty argument becomes the current file. With no name at all, the dialog is
            ' forced.
            m_OpenedFile = strFilename
        End If
        If (m_OpenedFile = "") Then
            blnGetNewName = True
        End If

        ' Check for the need to get a new name.
        If (blnGetNewName) Then
            dlgFile = New SaveFileDialog
            dlgFile.InitialDirectory = m_CurrentDirectory
            dlgFile.Filter = m_FileFilter

            ' Set the original filename if possible.
            If (m_OpenedFile <> "") Then
                ' The full path of the current file is offered as the default name in the dialog.
                dlgFile.FileName = m_OpenedFile
            End If
            ViewerTimer.Stop()
            If dlgFile.ShowDialog(Me) = DialogResult.OK Then
                ' Get the file name.
                m_OpenedFile = dlgFile.FileName
            Else
                ViewerTimer.Start()
                Exit Sub
            End If
            ViewerTimer.Start()
        End If

        ' Finally save the file.
        rtbTextViewer.SaveFile(m_OpenedFile, RichTextBoxStreamType.PlainText)

        ' Must set modified to false.
        rtbTextViewer.Modified = False

        ' Set the text to the filename.
        Me.Text = m_OpenedFile

        ' The stored directory, full name, short name and extension are refreshed after every
        ' successful save. The next dialog then starts in the folder last written to.
        fi = My.Computer.FileSystem.GetFileInfo(m_OpenedFile)

        m_CurrentDirectory = fi.DirectoryName
        ' The shared ImageDirectory follows the folder of a saved file. Opening a file does not
        ' change it.
        ImageDirectory = m_CurrentDirectory
        m_FullFilename = fi.FullName
        m_ShortFilename = fi.Name
        m_MyExtension = fi.Extension

        StatusText = ""
    End Sub
    Public Sub SetDateTime()
        With tsslTime
            ' This is a 12-hour clock with the AM/PM designator. For example, 14:05 shows as
            ' "02:05 PM".
            .Text = My.Computer.Clock.LocalTime.ToString("hh:mm tt")
        End With
    End Sub

    ''' <summary>
    ''' Each lock indicator is greyed out, rather than hidden, when its lock is off.
    ''' </summary>
    Public Sub CheckLockKeys()
        ' Set either of the locks.
        tsslCapsLock.Enabled = My.Computer.Keyboard.CapsLock
        tsslNumLock.Enabled = My.Computer.Keyboard.NumLock
    End Sub

    ' Lock for only allowing viewing.
    Public Property LockForReadOnly() As Boolean
        Get
            Return m_ReadOnly
        End Get
        Set(ByVal blnReadOnly As Boolean)
            ' Set the global readonly flag.
            m_ReadOnly = blnReadOnly
            ' Set the readonly flags.
            tsmiFileNew.Enabled = Not m_ReadOnly
            tsmiFileOpen.Enabled = Not m_ReadOnly
            ' Set the keys.
            tsbNew.Enabled = Not m_ReadOnly
            tsbOpen.Enabled = Not m_ReadOnly
            ' Synchronize clip board with mode.
            If (rtbTextViewer.SelectionLength > 0) Then
                tsmiEditCut.Enabled = Not m_ReadOnly
                tsmiEditDelete.Enabled = Not m_ReadOnly
                tsbCut.Enabled = Not m_ReadOnly
                tsbDelete.Enabled = Not m_ReadOnly
            End If
            SynchPaste()
        End Set
    End Property

    ' This is the current filename accessed.
    Public Property ViewFile() As String
        Get
            Return m_OpenedFile
        End Get
        Set(ByVal Filename As String)
            ' An empty or missing name fails the FileExists test and shows the open dialog
            ' instead.
            OpenFile(Filename)
        End Set
    End Property

    ''' <summary>
    ''' Raised only when the form is an MDI child.
    ''' </summary>
    Public Event FileClosed(ByVal strFileName As String)


    ' ==============================================================================
    ' FileFilter
    '   - This property returns or sets the file filter used by the file dialogs.
    ' ==============================================================================
    Public Property FileFilter() As String
        Get
            Return m_FileFilter
        End Get
        Set(ByVal strNewFilter As String)
            m_FileFilter = strNewFilter
        End Set
    End Property

    Public Property StatusText() As String
        Get
            Return tsslStatus.Text
        End Get
        Set(ByVal strStatus As String)
            tsslStatus.Text = strStatus
        End Set
    End Property

    Public Property CurrentDirectory() As String
        Get
            Return m_CurrentDirectory
        End Get
        Set(ByVal strNewDirectory As String)
            m_CurrentDirectory = strNewDirectory

        End Set
    End Property


    ''' <summary>
    ''' This is the reference size for the size list and the caret scale.
    ''' </summary>
    Private Const BASE_FONT_SIZE As Double = 10
    ' METHOD - AppendLineFeeds Class.
    ' DESCRIPTION - This method adds a bunch of line feeds.
    '
    ' LANGUAGE - VB.NET 2008.
    ' DATE - June 5, 2003.
    ' DATE - VB.NET date updated - September 17, 2019.
    Public Sub AppendLineFeeds(Optional ByVal intNumberOfLineFeeds As Integer = 1)
        ' A count of zero or less skips the loop and writes no line feeds. The caret is still
        ' moved back near the start.
        Dim i As Integer
        ' Just write a bunch of linefeeds.
        For i = 1 To intNumberOfLineFeeds
            rtbTextViewer.AppendText(vbCrLf)
        Next i
        ' Now shift the cursor to the top of the document.
        With rtbTextViewer
            ' AppendText always adds at the end whatever the caret position. After each append the
            ' caret is put back at index 1 with nothing selected, so the view does not follow the
            ' newest text.
            .SelectionStart = 1
            .SelectionLength = 0
        End With
    End Sub

    ' METHOD - AppendText1 Class.
    ' DESCRIPTION - This method is used to add just an append string the whole deal.
    '
    ' LANGUAGE - VB.NET 2008.
    ' DATE - June 5, 2003.
    ' DATE - VB.NET date updated - September 17, 2019.
    Public Sub Append(ByVal strTextToAppend As String, Optional ByVal intNumberOfLineFeeds As Integer = 1,
        Optional ByVal strPrefix As String = "")
        ' Don't do anything if we didn't get any text.
        If strTextToAppend.Length > 0 Then
            ' Add the prefix if it exists.
            If strPrefix.Length > 0 Then
                rtbTextViewer.AppendText(strPrefix)
            End If
            ' Add the actual text.
            rtbTextViewer.AppendText(strTextToAppend)
        End If
        ' Line feeds are written even when strTextToAppend is empty, so Append("") still adds
        ' intNumberOfLineFeeds line breaks.
        AppendLineFeeds(intNumberOfLineFeeds)
    End Sub

    ' METHOD - AppendValueAndText Class.
    ' DESCRIPTION - This method is used to add a single value and text to a message.
    '
    ' LANGUAGE - VB.NET 2008.
    ' DATE - June 5, 2003.
    ' DATE - VB.NET date updated - September 17, 2019.
    Public Sub Append(ByVal strFormatToAppend As String, ByVal dblValue As Double,
        Optional ByVal intNumberOfLineFeeds As Integer = 1,
        Optional ByVal strPrefix As String = "")
        ' The value goes through composite formatting in the current culture. For example, "{0:F2}
        ' m" with 3.14159 writes "3.14 m", and a comma replaces the point where the culture uses
        ' one.
        Dim strTextToAppend As String

        ' Don't do anything if we didn't get any text.
        If strFormatToAppend.Length > 0 Then
            ' Add the prefix if it exists.
            If strPrefix.Length > 0 Then
                rtbTextViewer.AppendText(strPrefix)
            End If
            ' Add the actual text.
            strTextToAppend = String.Format(strFormatToAppend, dblValue)
            rtbTextViewer.AppendText(strTextToAppend)
        End If
        AppendLineFeeds(intNumberOfLineFeeds)
    End Sub

    ' METHOD - AppendText Class.
    ' DESCRIPTION - This method is used to add two values and text to a message.
    '
    ' LANGUAGE - VB.NET 2008.
    ' DATE - June 5, 2003.
    ' DATE - VB.NET date updated - September 17, 2019.
    Public Sub Append(ByVal strFormatToAppend As String, ByVal dblValue1 As Double, ByVal dblValue2 As Double,
        Optional ByVal intNumberOfLineFeeds As Integer = 1,
        Optional ByVal strPrefix As String = "")
        Dim strTextToAppend As String

        ' Don't do anything if we didn't get any text.
        If strFormatToAppend.Length > 0 Then
            ' Add the prefix if it exists.
            If strPrefix.Length > 0 Then
                rtbTextViewer.AppendText(strPrefix)
            End If
            ' Add the actual text.
            strTextToAppend = String.Format(strFormatToAppend, dblValue1, dblValue2)
            rtbTextViewer.AppendText(strTextToAppend)
        End If
        AppendLineFeeds(intNumberOfLineFeeds)
    End Sub

    ' METHOD - AppendText Class.
    ' DESCRIPTION - This method is used to add three values and text to a message.
    '
    ' LANGUAGE - VB.NET 2008.
    ' DATE - June 5, 2003.
    ' DATE - VB.NET date updated - September 17, 2019.
    Public Sub Append(ByVal strFormatToAppend As String, ByVal dblValue1 As Double, ByVal dblValue2 As Double, ByVal dblValue3 As Double,
        Optional ByVal intNumberOfLineFeeds As Integer = 1,
        Optional ByVal strPrefix As String = "")
        Dim strTextToAppend As String

        ' Don't do anything if we didn't get any text.
        If strFormatToAppend.Length > 0 Then
            ' Add the prefix if it exists.
            If strPrefix.Length > 0 Then
                rtbTextViewer.AppendText(strPrefix)
            End If
            ' Add the actual text.
            strTextToAppend = String.Format(strFormatToAppend, dblValue1, dblValue2, dblValue3)
            rtbTextViewer.AppendText(strTextToAppend)
        End If
        AppendLineFeeds(intNumberOfLineFeeds)
    End Sub

    ' METHOD - AppendText Class.
    ' DESCRIPTION - This method is used to add four values and text to a message.
    '
    ' LANGUAGE - VB.NET 2008.
    ' DATE - June 5, 2003.
    ' DATE - VB.NET date updated - September 17, 2019.
    Public Sub Append(ByVal strFormatToAppend As String,
                      ByVal dblValue1 As Double,
                      ByVal dblValue2 As Double,
                      ByVal dblValue3 As Double,
                      ByVal dblValue4 As Double,
        Optional ByVal intNumberOfLineFeeds As Integer = 1,
        Optional ByVal strPrefix As String = "")
        Dim strTextToAppend As String

        ' Don't do anything if we didn't get any text.
        If strFormatToAppend.Length > 0 Then
            ' Add the prefix if it exists.
            If strPrefix.Length > 0 Then
                rtbTextViewer.AppendText(strPrefix)
            End If
            ' Add the actual text.
            strTextToAppend = String.Format(strFormatToAppend, dblValue1, dblValue2, dblValue3, dblValue4)
            rtbTextViewer.AppendText(strTextToAppend)
        End If
        AppendLineFeeds(intNumberOfLineFeeds)
    End Sub

    ' METHOD - AppendText Class.
    ' DESCRIPTION - This method is used to add a bunch of values and text to a message.
    ' - The format must be an integer followed first followed by a string.
    ' - We'll use an object to allow varying types of variables to be sent into the queue.
    ' LANGUAGE - VB.NET 2008.
    ' DATE - June 5, 2003.
    ' DATE - VB.NET date updated - September 17, 2019.
    Public Sub Append(ByVal strFormatToAppend As String,
                      ByVal strPrefix As String,
                      ByVal intNumberOfLineFeeds As Integer,
                      ByVal ParamArray objArray() As Object)
        ' Unlike the other overloads, this one takes the prefix and the line-feed count before the
        ' values, so a caller must always pass both. A placeholder index beyond the number of
        ' values passed makes String.Format throw a FormatException.
        Dim strTextToAppend As String = ""

        ' Don't do anything if we didn't get any text.
        If strFormatToAppend.Length > 0 Then
            ' Add the prefix if it exists.
            If strPrefix.Length > 0 Then
                rtbTextViewer.AppendText(strPrefix)
            End If
            ' Add the actual text.
            Select Case UBound(objArray)
                ' UBound is -1 for an empty ParamArray. The format string is then appended as it
                ' stands, so braces in it are not read as placeholders.
                Case -1
                    strTextToAppend = strFormatToAppend

                Case 0
                    strTextToAppend = String.Format(strFormatToAppend,
                                            objArray(0))

                Case 1
                    strTextToAppend = String.Format(strFormatToAppend,
                                            objArray(0), objArray(1))

                Case 2
                    strTextToAppend = String.Format(strFormatToAppend,
                                            objArray(0), objArray(1), objArray(2))

                Case 3
                    strTextToAppend = String.Format(strFormatToAppend,
                                            objArray(0), objArray(1), objArray(2), objArray(3))

                Case 4
                    strTextToAppend = String.Format(strFormatToAppend,
                                            objArray(0), objArray(1), objArray(2), objArray(3), objArray(4))

                Case 5
                    strTextToAppend = String.Format(strFormatToAppend,
                                            objArray(0), objArray(1), objArray(2), objArray(3), objArray(4),
                                            objArray(5))

                Case 6
                    strTextToAppend = String.Format(strFormatToAppend,
                                            objArray(0), objArray(1), objArray(2), objArray(3), objArray(4),
                                            objArray(5), objArray(6))

                Case 7
                    strTextToAppend = String.Format(strFormatToAppend,
                                            objArray(0), objArray(1), objArray(2), objArray(3), objArray(4),
                                            objArray(5), objArray(6), objArray(7))

                Case 8
                    strTextToAppend = String.Format(strFormatToAppend,
                                            objArray(0), objArray(1), objArray(2), objArray(3), objArray(4),
                                            objArray(5), objArray(6), objArray(7), objArray(8))

                Case 9
                    strTextToAppend = String.Format(strFormatToAppend,
                                            objArray(0), objArray(1), objArray(2), objArray(3), objArray(4),
                                            objArray(5), objArray(6), objArray(7), objArray(8), objArray(9))

                Case 10
                    strTextToAppend = String.Format(strFormatToAppend,
                                            objArray(0), objArray(1), objArray(2), objArray(3), objArray(4),
                                            objArray(5), objArray(6), objArray(7), objArray(8), objArray(9),
                                            objArray(10))

                Case 11
                    strTextToAppend = String.Format(strFormatToAppend,
                                            objArray(0), objArray(1), objArray(2), objArray(3), objArray(4),
                                            objArray(5), objArray(6), objArray(7), objArray(8), objArray(9),
                                            objArray(10), objArray(11))

                Case 12
                    strTextToAppend = String.Format(strFormatToAppend,
                                            objArray(0), objArray(1), objArray(2), objArray(3), objArray(4),
                                            objArray(5), objArray(6), objArray(7), objArray(8), objArray(9),
                                            objArray(10), objArray(11), objArray(12))

                Case Else
                    strTextToAppend = String.Format(strFormatToAppend, objArray)
            End Select
            rtbTextViewer.AppendText(strTextToAppend)
        End If
        AppendLineFeeds(intNumberOfLineFeeds)
    End Sub

End Class

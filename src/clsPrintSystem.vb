Option Compare Text
Public Class clsPrintSystem

#Region "Public Properties"

#End Region

#Region "Private Properties"

#End Region

#Region "Public Enumerations"

#End Region


    Public Sub New()
        ' Uses the same registry application and section as the clsPageSetup defaults, so settings
        ' saved from the page-setup dialog are read back here.
        GlobalPageSetup = New clsPageSetup("VB2010_frmPageSetup", "Options")

        'this section saves the local(this class's version of the page setup) to the global(modPrinting level variable)
        'This ensures only 1 reference to the print/pagesetup points correctly 
        '(if multiples, it's possible the wrong instance may be modified, and changes lost elsewhere)
        GlobalPageSetup.LoadPageSetupSettings()
        GlobalPrintDialog = New PrintDialog
        GlobalPrintDocument = New System.Drawing.Printing.PrintDocument
        GlobalPrintPreviewDialog = New PrintPreviewDialog
        GlobalPrinterSettings = New System.Drawing.Printing.PageSettings


    End Sub

    'this method is called from outside this module. Can be used to Print a file using the clsPrintSystem, or to print from a text box
    Public Function OpenPrintDialogbox(ByVal strFilename As String, ByRef objTextControl As RichTextBox, Optional ByVal blnPrintWithPreview As Boolean = False) As Boolean

        'Assigns local variables to the global variables (sort of lazy way to say that)

        GlobalPrintingFilename = strFilename
        GlobalPrintingFromTextbox = objTextControl

        GlobalPrint_Start(blnPrintWithPreview)

        ' Always returns True, whatever the print routine did, so the result says nothing about
        ' whether printing ran or was cancelled.
        Return True

    End Function

    Public Sub OpenPageSetupDialogBox()
        GlobalPageSetup.ShowPageSetup()
    End Sub

End Class

' Holds print page setup values as public fields: margins, header and footer text and flags, print
' options and three fonts. It stores them in the registry one key at a time through GetSetting and
' SaveSetting, under an application and section name set by the constructor or by the arguments to
' Load and Save. LoadPageSetupSettings overwrites the fields from stored values, and
' SavePageSetupSettings writes them back under the same keys. ShowPageSetup copies the fields into
' a frmPageSetup dialog and shows it modally. Only when the dialog's Tag is "1" does it copy the
' edited values back and save them. Font styles are stored as integers and cast back to FontStyle
' on load.
Option Compare Text
Public Class clsPageSetup
    Const PageSetupKey_PrintLineNumbers As String = "PrintLineNumbers"
    Const PageSetupKey_IgnorePageBreaks As String = "IgnorePageBreaks"
    Const PageSetupKey_LandscapeOrientation As String = "LandscapeOrientation"
    Const PageSetupKey_WordWrap As String = "WordWrap"
    Const PageSetupKey_User As String = "User"
    Const PageSetupKey_MarginLeft As String = "MarginLeft"
    Const PageSetupKey_MarginRight As String = "MarginRight"
    Const PageSetupKey_MarginTop As String = "MarginTop"
    Const PageSetupKey_MarginBottom As String = "MarginBottom"
    Const PageSetupKey_FooterInclude As String = "IncludeFooter"
    Const PageSetupKey_FooterLineSeparator As String = "FooterLineSeparator"
    Const PageSetupKey_FooterTextLeft As String = "FooterTextLeft"
    Const PageSetupKey_FooterTextCenter As String = "FooterTextCenter"
    Const PageSetupKey_FooterTextRight As String = "FooterTextRight"
    Const PageSetupKey_HeaderInclude As String = "IncludeHeader"
    Const PageSetupKey_HeaderLineSeparator As String = "HeaderLineSeparator"
    Const PageSetupKey_HeaderTextLeft As String = "HeaderTextLeft"
    Const PageSetupKey_HeaderTextCenter As String = "HeaderTextCenter"
    Const PageSetupKey_HeaderTextRight As String = "HeaderTextRight"
    Const PageSetupKey_MainBodyFontName As String = "MainBodyFontName"
    Const PageSetupKey_MainBodyFontSize As String = "MainBodyFontSize"
    Const PageSetupKey_MainBodyFontStyle As String = "MainBodyFontStyle" 'This will be an integer equivalant of the Font.FontStyle property
    Const PageSetupKey_HeaderFontName As String = "HeaderFontName"
    Const PageSetupKey_HeaderFontSize As String = "HeaderFontSize"
    Const PageSetupKey_HeaderFontStyle As String = "HeaderFontStyle" 'This will be an integer equivalant of the Font.FontStyle property
    Const PageSetupKey_FooterFontName As String = "FooterFontName"
    Const PageSetupKey_FooterFontSize As String = "FooterFontSize"
    Const PageSetupKey_FooterFontStyle As String = "FooterFontStyle" 'This will be an integer equivalant of the Font.FontStyle property

    '
    'Note: Each of the below versions for Get/SaveRegstrySetting will get/save the registry setting based on what type of datatype the regDefault/regValue is
    'this is used for automatic datatype conversion
    '
    Private Function GetRegistrySetting(ByVal strKey As String, ByVal regDefault As String) As String
        ' Returns the stored text unparsed, or regDefault when the key is absent, so any stored
        ' string comes back as it is.
        Return GetSetting(myRegistryApplication, myRegistrySection, strKey, regDefault.ToString)
    End Function
    Private Function GetRegistrySetting(ByVal strKey As String, ByVal regDefault As Double) As Double
        Dim dblResult As Double
        ' A missing key makes GetSetting return the default's own text, which parses back to
        ' regDefault, but stored text that fails to parse gives 0.0 rather than regDefault; for
        ' example "abc" loads as 0.0. Both ToString and TryParse use the current culture, so
        ' values round-trip while the culture stays the same.
        Dim blnSuccess As Boolean = Double.TryParse(GetSetting(myRegistryApplication, myRegistrySection, strKey, regDefault.ToString), dblResult)
        Return CDbl(IIf(blnSuccess, dblResult, 0.0))
    End Function
    ''' <summary>
    ''' Parses as an integer only, so a stored "10.5" or an empty string yields 0, not regDefault.
    ''' </summary>
    Private Function GetRegistrySetting(ByVal strKey As String, ByVal regDefault As Integer) As Integer
        Dim intResult As Integer
        ' When the key is missing, the default's text is parsed back, so regDefault itself comes
        ' out; for example an absent MainBodyFontSize reads "10" and returns 10.
        Dim blnSuccess As Boolean = Integer.TryParse(GetSetting(myRegistryApplication, myRegistrySection, strKey, regDefault.ToString), intResult)
        ' IIf evaluates both branches and returns Object, hence the CInt around it.
        Return CInt(IIf(blnSuccess, intResult, 0))
    End Function
    Private Function GetRegistrySetting(ByVal strKey As String, ByVal regDefault As Boolean) As Boolean
        Dim blnResult As Boolean
        ' Boolean.TryParse accepts the "True" and "False" that Boolean.ToString writes on save, in
        ' any case; other text such as "1" or "yes" yields False even when regDefault is True.
        Dim blnSuccess As Boolean = Boolean.TryParse(GetSetting(myRegistryApplication, myRegistrySection, strKey, regDefault.ToString), blnResult)
        Return CBool(IIf(blnSuccess, blnResult, False))
    End Function
    ''' <summary>
    ''' Every Save overload writes the value as text via ToString, and each field relies on the Get
    ''' overload of the same type to parse that text back. The argument's static type picks the
    ''' overload.
    ''' </summary>
    Private Sub SaveRegistrySetting(ByVal strKey As String, ByVal regValue As String)
        SaveSetting(myRegistryApplication, myRegistrySection, strKey, regValue.ToString)
    End Sub
    Private Sub SaveRegistrySetting(ByVal strKey As String, ByVal regValue As Double)
        SaveSetting(myRegistryApplication, myRegistrySection, strKey, regValue.ToString)
    End Sub
    Private Sub SaveRegistrySetting(ByVal strKey As String, ByVal regValue As Integer)
        SaveSetting(myRegistryApplication, myRegistrySection, strKey, regValue.ToString)
    End Sub
    Private Sub SaveRegistrySetting(ByVal strKey As String, ByVal regValue As Boolean)
        SaveSetting(myRegistryApplication, myRegistrySection, strKey, regValue.ToString)
    End Sub

#Region "Public Variables"

    ''' <summary>
    ''' Callers read and assign these fields directly; the initializers apply only until
    ''' LoadPageSetupSettings runs, which overwrites every field with a stored value or its own
    ''' fallback.
    ''' </summary>
    Public MarginLeft As Double = 0.0
    Public MarginRight As Double = 0.0
    Public MarginTop As Double = 0.0
    Public MarginBottom As Double = 0.0

    ''' <summary>
    ''' Starts True, but LoadPageSetupSettings falls back to False when nothing is stored, so the
    ''' first load on a machine with no saved settings turns it off.
    ''' </summary>
    Public PrintLineNumbers As Boolean = True
    Public IgnorePageBreaks As Boolean = False
    Public WordWrap As Boolean = False
    Public Landscape As Boolean = False
    Public EnteredUsername As String = ""

    Public HeaderInclude As Boolean = False
    Public HeaderDrawLineSeparator As Boolean = False
    Public HeaderTextLeft As String = ""
    Public HeaderTextCenter As String = ""
    Public HeaderTextRight As String = ""

    Public FooterInclude As Boolean = False
    Public FooterDrawLineSeparator As Boolean = False
    Public FooterTextLeft As String = ""
    Public FooterTextCenter As String = ""
    Public FooterTextRight As String = ""

    Public MainBodyFontName As String = "Courier New"
    Public MainBodyFontSize As Integer = 10
    ''' <summary>
    ''' FontStyle is a flags enum, so combined styles are kept in one value; Bold Or Italic is 1 + 2
    ''' = 3.
    ''' </summary>
    Public MainBodyFontStyle As System.Drawing.FontStyle = Drawing.FontStyle.Regular
    Public HeaderFontName As String = "Courier New"
    Public HeaderFontSize As Integer = 10
    Public HeaderFontStyle As System.Drawing.FontStyle = Drawing.FontStyle.Regular
    Public FooterFontName As String = "Courier New"
    Public FooterFontSize As Integer = 10
    Public FooterFontStyle As System.Drawing.FontStyle = Drawing.FontStyle.Regular

#End Region

#Region "Private Variables"

    ''' <summary>
    ''' These match the constructor's optional defaults. The constructor replaces them, and so does
    ''' any non-Nothing argument to Load or Save. A replacement persists for later calls, including
    ''' the save made from ShowPageSetup.
    ''' </summary>
    Private myRegistryApplication As String = "VB2010_frmPageSetup"
    Private myRegistrySection As String = "Options"

#End Region

    ''' <summary>
    ''' Only records where settings live and reads nothing; callers must call LoadPageSetupSettings
    ''' to pull stored values into the fields.
    ''' </summary>
    Public Sub New(Optional ByVal strRegistryApplication As String = "VB2010_frmPageSetup", Optional ByVal strRegistrySection As String = "Options")
        myRegistryApplication = strRegistryApplication
        myRegistrySection = strRegistrySection
    End Sub

    ''' <summary>
    ''' Each argument that is not Nothing is converted to String and replaces the stored location
    ''' before reading, so a later argument-less Save writes back to the same place.
    ''' </summary>
    Public Sub LoadPageSetupSettings(Optional ByRef strRegistryApplication As Object = Nothing, Optional ByRef strRegistrySection As Object = Nothing)
        If Not IsNothing(strRegistryApplication) Then
            myRegistryApplication = CType(strRegistryApplication, String)
        End If

        If Not IsNothing(strRegistrySection) Then
            myRegistrySection = CType(strRegistrySection, String)
        End If

        ' An empty application or section name ends the load before any read, leaving every field
        ' at its current value.
        If myRegistryApplication.Length <= 0 Then Exit Sub
        If myRegistrySection.Length <= 0 Then Exit Sub

        '
        'FOOTER
        '
        FooterInclude = GetRegistrySetting(PageSetupKey_FooterInclude, False)
        ' The literal passed as the default chooses the overload, so each default must have the
        ' field's type; False here routes to the Boolean parser.
        FooterDrawLineSeparator = GetRegistrySetting(PageSetupKey_FooterLineSeparator, False)
        FooterTextLeft = GetRegistrySetting(PageSetupKey_FooterTextLeft, "")
        FooterTextCenter = GetRegistrySetting(PageSetupKey_FooterTextCenter, "")
        FooterTextRight = GetRegistrySetting(PageSetupKey_FooterTextRight, "")

        '
        'HEADER
        '
        HeaderInclude = GetRegistrySetting(PageSetupKey_HeaderInclude, False)
        HeaderDrawLineSeparator = GetRegistrySetting(PageSetupKey_HeaderLineSeparator, False)
        HeaderTextLeft = GetRegistrySetting(PageSetupKey_HeaderTextLeft, "")
        HeaderTextCenter = GetRegistrySetting(PageSetupKey_HeaderTextCenter, "")
        HeaderTextRight = GetRegistrySetting(PageSetupKey_HeaderTextRight, "")

        '
        'MARGIN
        '
        MarginLeft = GetRegistrySetting(PageSetupKey_MarginLeft, 0.0)
        ' 0.0 is a Double literal and so selects the Double overload; a plain 0 would choose the
        ' Integer one, and a stored "0.75" would then fail to parse and load as 0.
        MarginRight = GetRegistrySetting(PageSetupKey_MarginRight, 0.0)
        MarginTop = GetRegistrySetting(PageSetupKey_MarginTop, 0.0)
        MarginBottom = GetRegistrySetting(PageSetupKey_MarginBottom, 0.0)

        '
        'OPTIONS
        '
        PrintLineNumbers = GetRegistrySetting(PageSetupKey_PrintLineNumbers, False)
        IgnorePageBreaks = GetRegistrySetting(PageSetupKey_IgnorePageBreaks, False)
        WordWrap = GetRegistrySetting(PageSetupKey_WordWrap, False)
        Landscape = GetRegistrySetting(PageSetupKey_LandscapeOrientation, False)
        EnteredUsername = GetRegistrySetting(PageSetupKey_User, "")

        '
        'FONTS
        '
        MainBodyFontName = GetRegistrySetting(PageSetupKey_MainBodyFontName, "Courier New")
        ' The fallback of 10 matches the field initializer; a stored size that is not a whole
        ' number loads as 0 through the Integer overload.
        MainBodyFontSize = GetRegistrySetting(PageSetupKey_MainBodyFontSize, 10)
        ' The stored integer is cast to FontStyle as it is, so "3" becomes Bold Or Italic; the
        ' fallback 0 is Regular.
        MainBodyFontStyle = CType(GetRegistrySetting(PageSetupKey_MainBodyFontStyle, 0), System.Drawing.FontStyle)
        HeaderFontName = GetRegistrySetting(PageSetupKey_HeaderFontName, "Courier New")
        HeaderFontSize = GetRegistrySetting(PageSetupKey_HeaderFontSize, 10)
        HeaderFontStyle = CType(GetRegistrySetting(PageSetupKey_HeaderFontStyle, 0), System.Drawing.FontStyle)
        FooterFontName = GetRegistrySetting(PageSetupKey_FooterFontName, "Courier New")
        FooterFontSize = GetRegistrySetting(PageSetupKey_FooterFontSize, 10)
        FooterFontStyle = CType(GetRegistrySetting(PageSetupKey_FooterFontStyle, 0), System.Drawing.FontStyle)

    End Sub

    ''' <summary>
    ''' Uses the same argument handling and empty-name check as the load. It writes every field
    ''' under the same keys the load reads, so the next load restores exactly these values.
    ''' </summary>
    Public Sub SavePageSetupSettings(Optional ByRef strRegistryApplication As Object = Nothing, Optional ByRef strRegistrySection As Object = Nothing)
        If Not IsNothing(strRegistryApplication) Then
            myRegistryApplication = CType(strRegistryApplication, String)
        End If

        If Not IsNothing(strRegistrySection) Then
            myRegistrySection = CType(strRegistrySection, String)
        End If

        ' With an empty name nothing is written, and the previously stored values remain.
        If myRegistryApplication.Length <= 0 Then Exit Sub
        If myRegistrySection.Length <= 0 Then Exit Sub

        '
        'FOOTER
        '
        SaveRegistrySetting(PageSetupKey_FooterInclude, FooterInclude)
        SaveRegistrySetting(PageSetupKey_FooterLineSeparator, FooterDrawLineSeparator)
        SaveRegistrySetting(PageSetupKey_FooterTextLeft, FooterTextLeft)
        SaveRegistrySetting(PageSetupKey_FooterTextCenter, FooterTextCenter)
        SaveRegistrySetting(PageSetupKey_FooterTextRight, FooterTextRight)

        '
        'HEADER
        '
        SaveRegistrySetting(PageSetupKey_HeaderInclude, HeaderInclude)
        SaveRegistrySetting(PageSetupKey_HeaderLineSeparator, HeaderDrawLineSeparator)
        SaveRegistrySetting(PageSetupKey_HeaderTextLeft, HeaderTextLeft)
        SaveRegistrySetting(PageSetupKey_HeaderTextCenter, HeaderTextCenter)
        SaveRegistrySetting(PageSetupKey_HeaderTextRight, HeaderTextRight)

        '
        'MARGINS
        '
        SaveRegistrySetting(PageSetupKey_MarginLeft, MarginLeft)
        SaveRegistrySetting(PageSetupKey_MarginRight, MarginRight)
        SaveRegistrySetting(PageSetupKey_MarginTop, MarginTop)
        SaveRegistrySetting(PageSetupKey_MarginBottom, MarginBottom)

        '
        'OPTIONS
        '
        SaveRegistrySetting(PageSetupKey_PrintLineNumbers, PrintLineNumbers)
        SaveRegistrySetting(PageSetupKey_IgnorePageBreaks, IgnorePageBreaks)
        SaveRegistrySetting(PageSetupKey_WordWrap, WordWrap)
        SaveRegistrySetting(PageSetupKey_LandscapeOrientation, Landscape)
        SaveRegistrySetting(PageSetupKey_User, EnteredUsername)

        '
        'FONTS
        '
        SaveRegistrySetting(PageSetupKey_MainBodyFontName, MainBodyFontName)
        SaveRegistrySetting(PageSetupKey_MainBodyFontSize, MainBodyFontSize)
        ' Styles are written as their integer flag value; for example Bold Or Underline writes
        ' "5", which is the form the load's Integer parse and cast expect.
        SaveRegistrySetting(PageSetupKey_MainBodyFontStyle, CInt(MainBodyFontStyle))

        SaveRegistrySetting(PageSetupKey_HeaderFontName, HeaderFontName)
        SaveRegistrySetting(PageSetupKey_HeaderFontSize, HeaderFontSize)
        SaveRegistrySetting(PageSetupKey_HeaderFontStyle, CInt(HeaderFontStyle))

        SaveRegistrySetting(PageSetupKey_FooterFontName, FooterFontName)
        SaveRegistrySetting(PageSetupKey_FooterFontSize, FooterFontSize)
        SaveRegistrySetting(PageSetupKey_FooterFontStyle, CInt(FooterFontStyle))

    End Sub

    Public Sub ShowPageSetup()
        ' A fresh dialog is built on each call, and the current fields are pushed into it before
        ' it is shown, so it opens with the values last loaded or edited.
        Dim objPageSetupSettings As New frmPageSetup()

        'use this with statement instead of typing the letters 'objPageSetupSettings' over and over
        With objPageSetupSettings
            'now, set the VALUES of the properties of this new form, to the current settings
            .PrintLineNumbers = PrintLineNumbers
            .IgnorePageBreaks = IgnorePageBreaks
            .WordWrap = WordWrap
            .Landscape = Landscape
            .EnteredUsername = EnteredUsername

            .IncludeHeader = HeaderInclude
            .DrawHeaderLineSeparator = HeaderDrawLineSeparator
            .HeaderTextLeft = HeaderTextLeft
            .HeaderTextCenter = HeaderTextCenter
            .HeaderTextRight = HeaderTextRight

            .IncludeFooter = FooterInclude
            .DrawFooterLineSeparator = FooterDrawLineSeparator
            .FooterTextLeft = FooterTextLeft
            .FooterTextCenter = FooterTextCenter
            .FooterTextRight = FooterTextRight

            .MarginBottom = MarginBottom
            .MarginLeft = MarginLeft
            .MarginRight = MarginRight
            .MarginTop = MarginTop

            .MainBodyPrintFontName = MainBodyFontName
            .MainBodyPrintFontSize = MainBodyFontSize
            .MainBodyPrintFontStyle = MainBodyFontStyle
            .HeaderPrintFontName = HeaderFontName
            .HeaderPrintFontSize = HeaderFontSize
            .HeaderPrintFontStyle = HeaderFontStyle
            .FooterPrintFontName = FooterFontName
            .FooterPrintFontSize = FooterFontSize
            .FooterPrintFontStyle = FooterFontStyle

            ' ShowDialog blocks until the form closes; the outcome is signalled through the form's
            ' Tag, not through the returned DialogResult.
            .ShowDialog()

            'now,, AFTER the ShowDialog() method, Then we can read what values the user set.
            'This is a bit different that most dialog boxes because this one has many selections 'INSIDE' the form
            '
            '
            ' The form is disposed once read, on the early exit too, so its handles are released.
            If String.IsNullOrEmpty(CType(.Tag, String)) = True Then
                ' An empty or Nothing Tag means nothing was confirmed, so the fields stay as they
                ' were and nothing is saved.
                .Dispose()
                Exit Sub
            End If
            ' Only the Tag "1" accepts the edits; any other non-empty Tag falls through to Dispose
            ' and leaves the fields and the registry untouched.
            If .Tag.ToString = "1" Then
                PrintLineNumbers = .PrintLineNumbers
                IgnorePageBreaks = .IgnorePageBreaks
                WordWrap = .WordWrap
                Landscape = .Landscape
                EnteredUsername = .EnteredUsername

                HeaderInclude = .IncludeHeader
                HeaderDrawLineSeparator = .DrawHeaderLineSeparator
                HeaderTextLeft = .HeaderTextLeft
                HeaderTextCenter = .HeaderTextCenter
                HeaderTextRight = .HeaderTextRight

                FooterInclude = .IncludeFooter
                FooterDrawLineSeparator = .DrawFooterLineSeparator
                FooterTextLeft = .FooterTextLeft
                FooterTextCenter = .FooterTextCenter
                FooterTextRight = .FooterTextRight

                MarginBottom = .MarginBottom
                MarginLeft = .MarginLeft
                MarginRight = .MarginRight
                MarginTop = .MarginTop

                MainBodyFontName = .MainBodyPrintFontName
                ' CInt rounds to the nearest whole number, with halves going to the even side, so
                ' if the form supplies a fractional size, 10.5 becomes 10 and 11.5 becomes 12.
                MainBodyFontSize = CInt(.MainBodyPrintFontSize)
                MainBodyFontStyle = .MainBodyPrintFontStyle
                HeaderFontName = .HeaderPrintFontName
                HeaderFontSize = CInt(.HeaderPrintFontSize)
                HeaderFontStyle = .HeaderPrintFontStyle
                FooterFontName = .FooterPrintFontName
                FooterFontSize = CInt(.FooterPrintFontSize)
                FooterFontStyle = .FooterPrintFontStyle

                ' With no arguments, the save goes to the application and section currently held,
                ' which are the ones set by the constructor or by the last Load or Save call that
                ' passed names.
                SavePageSetupSettings()
            End If
            ' The values are all copied out before this point, because the form is not touched
            ' again after disposal.
            .Dispose()

        End With
    End Sub

End Class

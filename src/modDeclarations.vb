' Shared constants used across the program: setting section names, map geometry, index values for
' hydrograph lookups, text character shortcuts and multiples of pi; Option Compare Text makes
' string comparisons in this module ignore case.
Option Compare Text

Module modDeclarations

#Region "Public Declarations"

    Public Const strFormsSetupSection As String = "Forms"
    Public Const strGeneralInformation As String = "General"
    Public Const strRationalMethodTab As String = "RationalMethod"
    Public Const strUSGSRegressionEquationsTab As String = "USGSRegressionEquations"
    Public Const strHydrographsTab As String = "Hydrographs"
    Public Const strFloodDepthsTab As String = "FloodDepths"

    ''' <summary>
    ''' Design-file map extents: the span is 141.38 - 6.38 = 135 units across and 189.7456 - 1.7456
    ''' = 188 units down.
    ''' </summary>
    Public Const DESIGNFILE_MAP_LEFT_X As Double = 6.38
    Public Const DESIGNFILE_MAP_RIGHT_X As Double = 141.38
    Public Const DESIGNFILE_MAP_UPPER_Y As Double = 189.7456
    Public Const DESIGNFILE_MAP_LOWER_Y As Double = 1.7456
    Public Const DESIGN_MAP_HEIGHT As Single = 10000.0
    Public Const DESIGN_MAP_WIDTH As Single = 7200.0
    Public Const DISPLAY_FORM_COORDINATES As Boolean = False
    Public Const MAP_FORM_HEIGHT As Single = 666 ' 240mm
    Public Const MAP_FORM_WIDTH As Integer = 482 ' 172 mm

    Public Const RURAL_SITE_INDEX As Integer = 0 'used for GetHydrographs()
    Public Const URBAN_SITE_INDEX As Integer = 1 'used for GetHydrographs()


    'Hydrographic Area Indexes for GetHydrographs()
    Public Const HYDROLOGICAREA1_INDEX As Integer = 0
    Public Const HYDROLOGICAREA2_INDEX As Integer = 1
    Public Const HYDROLOGICAREA3_INDEX As Integer = 2
    Public Const HYDROLOGICAREA4_INDEX As Integer = 3
    ''' <summary>
    ''' HYDROLOGICAREA5_INDEX and RURALSMALLSTREAM_INDEX both equal 4, so either selects the same
    ''' slot.
    ''' </summary>
    Public Const HYDROLOGICAREA5_INDEX As Integer = 4 'yes 4
    Public Const HYDROLOGICAREA6_INDEX As Integer = 5
    Public Const RURALSMALLSTREAM_INDEX As Integer = 4


    Public Const NORTH_OF_FALLLINE_INDEX As Integer = 0
    Public Const SOUTH_OF_FALLLINE_INDEX As Integer = 1

    Public Const Editor As String = "notepad"

    Public DQ As String = Chr(34)  'Double Quote
    Public SQ As String = Chr(39)  'Single Quote
    Public FF As String = Chr(12)  'Form Feed
    ''' <summary>
    ''' LF holds a carriage return plus line feed, and LF2 holds two of them, which leaves one blank
    ''' line.
    ''' </summary>
    Public LF As String = vbCrLf
    Public LF2 As String = vbCrLf & vbCrLf

    Public Const PI As Double = 3.14159265358979
    ''' <summary>
    ''' Each angle constant is computed from PI when the code is compiled, so changing PI changes
    ''' all of them.
    ''' </summary>
    Public Const PIoverTwo As Double = PI / 2
    Public Const MinusTwoPI As Double = -2 * PI
    Public Const TwoPI As Double = 2 * PI
    Public Const MinusPIoverTwo As Double = -PIoverTwo
    Public Const ThreePIoverTwo As Double = 3 * PI / 2
    Public Const MinusThreePIoverTwo As Double = -3 * PI / 2

#End Region 'Public Declarations


End Module

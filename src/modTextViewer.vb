Option Explicit On
Option Strict On
''' <summary>
''' Shared defaults read by other screens; state 0 is FormWindowState.Normal.
''' </summary>
Public Module modTextViewer
    'FORM SIZE/POSITION SETTINGS
    Public MyTextViewerWindowState As Integer = 0
    Public MyTextViewerWindowHeight As Integer = 800 'default height
    Public MyTextViewerWindowWidth As Integer = 900 'default width
    Public MyTextViewerWindowTop As Integer = 0 'default top
    Public MyTextViewerWindowLeft As Integer = 0 'default left

    'FONT OPTIONS
    Public MyTextViewerFont As String = "Courier New" 'From Win7: Lucida Console, Courier New
    ''' <summary>
    ''' Font size in points.
    ''' </summary>
    Public MyTextViewerFontSize As Single = 10
End Module

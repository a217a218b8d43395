Option Compare Text

''' <summary>
''' Maps between form coordinates in pixels and the fixed design window, which runs from
''' m_dblDgnLeftX to m_dblDgnRightX and from m_dblDgnBottomY to m_dblDgnTopY. X and Y scales are set
''' separately, so the window is stretched to fill the form and its aspect ratio is not kept.
''' </summary>
Public Class clsCoordinateTransformation

    'Coordinate Systems:
    '   Form
    '       The form coordinate system changes depending upon the plotting area
    '       and the zoom settings.  The units are pixels although the coordinates
    '       may not be integers.  0,0 is the upper left corner of the plotting area.
    '       In this coordinate system, Y increases from the top to the bottom.
    '   Design
    '       The design coordinate system does not change.  It sets the (individual mapping)
    '       coordinates for the master area.  The units are in inches.  0,0 is the
    '       upper left of the outer graphic window.  In this coordinate system,
    '       Y increases from the top to the bottom.
    Private m_dblFormToDgnScaleX As Double
    Private m_dblFormToDgnScaleY As Double
    Private m_dblFormScaleWidth As Double
    Private m_dblFormScaleHeight As Double
    ''' <summary>
    ''' The design window is 141.38 - 6.38 = 135 wide and 189.7456 - 1.7456 = 188 high.
    ''' </summary>
    Private m_dblDgnLeftX As Double = DESIGNFILE_MAP_LEFT_X
    Private m_dblDgnRightX As Double = DESIGNFILE_MAP_RIGHT_X
    Private m_dblDgnTopY As Double = DESIGNFILE_MAP_UPPER_Y
    Private m_dblDgnBottomY As Double = DESIGNFILE_MAP_LOWER_Y
    '=========================================================================
    Public Sub New(Optional ByVal objForm As System.Windows.Forms.Form = Nothing)
        '=========================================================================
        'sets up the basic elements of the clsCoordinateTransformation Class
        '
        'Version Date
        '   6.1     10/01/98    original code
        '   6.3     10/01/98    added ScalesFromSize subroutine
        '=========================================================================

        If objForm Is Nothing Then
            'just use the original settings
            m_dblFormToDgnScaleX = 1
            ' Without a form, one form unit equals one design unit and the form size is taken as
            ' 135 by 188. The offsets to the left and bottom edges still apply, so FormToDgnX(0)
            ' is 6.38.
            m_dblFormToDgnScaleY = 1
            m_dblFormScaleWidth = m_dblDgnRightX - m_dblDgnLeftX
            m_dblFormScaleHeight = m_dblDgnTopY - m_dblDgnBottomY
        Else
            ScalesFromForm(objForm)
        End If


    End Sub
    '=========================================================================
    Public Sub ScalesFromForm(ByVal fForm As Form)
        '=========================================================================
        'set the scales from distances
        '-------------------------------------------------------------------------
        Dim formWindow As Rectangle


        'get the size of the form
        'However form.clientrectangle yeilds slightly skewed results.  The window height  works well but the form width is about 0.8% longer than it probably should be.
        'Possibly the scrollbar is included in the width?

        formWindow = fForm.DisplayRectangle

        'set up the form width and height
        m_dblFormScaleWidth = formWindow.Width
        ' A zero width or height gives an infinite scale without an exception, and every later
        ' conversion then returns infinity or NaN.
        m_dblFormScaleHeight = formWindow.Height

        'set up the scales
        m_dblFormToDgnScaleX = (m_dblDgnRightX - m_dblDgnLeftX) / m_dblFormScaleWidth
        ' The scale is design units per pixel: a 540 by 752 pixel area gives 135 / 540 = 0.25 and
        ' 188 / 752 = 0.25.
        m_dblFormToDgnScaleY = (m_dblDgnTopY - m_dblDgnBottomY) / m_dblFormScaleHeight

    End Sub
    '=========================================================================
    Public Sub ScalesFromSize(ByVal dblFormWidth As Double, ByVal dblFormHeight As Double)
        '=========================================================================
        'set the scales from distances
        '-------------------------------------------------------------------------

        'get the size of the form
        m_dblFormScaleWidth = dblFormWidth
        m_dblFormScaleHeight = dblFormHeight

        'set up the scales
        m_dblFormToDgnScaleX = (m_dblDgnRightX - m_dblDgnLeftX) / m_dblFormScaleWidth
        ' Follows the same rule as ScalesFromForm, for callers that already know the plotting
        ' size. A zero size gives infinite scales here too.
        m_dblFormToDgnScaleY = (m_dblDgnTopY - m_dblDgnBottomY) / m_dblFormScaleHeight

    End Sub
    '=========================================================================
    Public Function FormToDgnScaleX() As Double
        '=========================================================================
        'converts a form X value to a design X value
        '-------------------------------------------------------------------------

        Return m_dblFormToDgnScaleX

    End Function
    '=========================================================================
    Public Function FormToDgnScaleY() As Double
        '=========================================================================
        'converts a form Y value to a design Y value
        '-------------------------------------------------------------------------

        Return m_dblFormToDgnScaleY

    End Function
    '=========================================================================
    Public Function DgnToFormScaleX() As Double
        '=========================================================================
        'converts a design X scale value to a form X value
        '-------------------------------------------------------------------------

        Return 1 / m_dblFormToDgnScaleX

    End Function
    '=========================================================================
    Public Function DgnToFormScaleY() As Double
        '=========================================================================
        'converts a design Y scale value to a form Y value
        '-------------------------------------------------------------------------

        Return 1 / m_dblFormToDgnScaleY

    End Function
    '=========================================================================
    Public Function FormScaleWidth() As Double
        '=========================================================================
        'gets the form scale width value
        '-------------------------------------------------------------------------

        Return m_dblFormScaleWidth

    End Function
    '=========================================================================
    Public Function FormScaleHeight() As Double
        '=========================================================================
        'gets the form scale height value
        '-------------------------------------------------------------------------

        Return m_dblFormScaleHeight

    End Function
    '=========================================================================
    Public Function DgnWidth() As Double
        '=========================================================================
        'gets the design scale width value
        '-------------------------------------------------------------------------

        Return m_dblDgnRightX - m_dblDgnLeftX

    End Function
    '=========================================================================
    Public Function DgnHeight() As Double
        '=========================================================================
        'gets the design scale height value
        '-------------------------------------------------------------------------

        Return m_dblDgnTopY - m_dblDgnBottomY

    End Function
    '=========================================================================
    Public Function FormToDgnX(ByVal dblFormX As Double) As Double
        '=========================================================================
        'converts a form X value to a design X value
        '-------------------------------------------------------------------------

        Return dblFormX * m_dblFormToDgnScaleX + m_dblDgnLeftX

    End Function
    '=========================================================================
    Public Function FormToDgnY(ByVal dblFormY As Double) As Double
        '=========================================================================
        'converts a form Y value to a design Y value
        '[no vertical transform on scale]
        '-------------------------------------------------------------------------

        Return (m_dblFormScaleHeight - dblFormY) * m_dblFormToDgnScaleY + m_dblDgnBottomY

    End Function
    '=========================================================================
    Public Function DgnToFormX(ByVal dblDgnX As Double) As Double
        '=========================================================================
        'converts a design X value to a form X value
        '-------------------------------------------------------------------------

        Return (dblDgnX - m_dblDgnLeftX) / m_dblFormToDgnScaleX

    End Function
    '=========================================================================
    Public Function DgnToFormY(ByVal dblDgnY As Double) As Double
        '=========================================================================
        'converts a design Y value to a form Y value
        '-------------------------------------------------------------------------

        Return m_dblFormScaleHeight - (dblDgnY - m_dblDgnBottomY) / m_dblFormToDgnScaleY

    End Function
    '=========================================================================
    Public Sub FormToDgnXY(ByVal dblFormX As Double, ByVal dblFormY As Double, ByRef dblDgnX As Double, ByRef dblDgnY As Double)
        '=========================================================================
        'converts a form X-Y value to a design X-Y value
        '-------------------------------------------------------------------------

        dblDgnX = dblFormX * m_dblFormToDgnScaleX + m_dblDgnLeftX
        ' Form Y runs down from the top while the top edge of the design window has the larger Y,
        ' so Y is flipped. Form Y 0 maps to 189.7456 and form Y equal to the height maps to
        ' 1.7456. With the 540 by 752 example, form (100, 0) maps to design (31.38, 189.7456).
        dblDgnY = (m_dblFormScaleHeight - dblFormY) * m_dblFormToDgnScaleY + m_dblDgnBottomY

    End Sub
    '=========================================================================
    Public Sub DgnToFormXY(ByVal dblDgnX As Double, ByVal dblDgnY As Double, ByRef dblFormX As Double, ByRef dblFormY As Double)
        '=========================================================================
        'converts a design X-Y value to a form X-Y value
        '-------------------------------------------------------------------------

        dblFormX = (dblDgnX - m_dblDgnLeftX) / m_dblFormToDgnScaleX
        ' This is the exact inverse of FormToDgnXY for the same scales, so design (31.38,
        ' 189.7456) returns to form (100, 0). Scales must be set again after the plotting area is
        ' resized, or both directions keep using the old size.
        dblFormY = m_dblFormScaleHeight - (dblDgnY - m_dblDgnBottomY) / m_dblFormToDgnScaleY

    End Sub
End Class

Option Compare Text

''' <summary>
''' One point of a contour line in design coordinates, with the direction and distance to the
''' following point. Both start at 0 and are set by clsContourLine.DGNPoints.
''' </summary>
Public Class clsContourPoint

    Private m_dblDgnX As Double
    Private m_dblDgnY As Double
    Private m_dblDgnDistanceToNext As Double
    ''' <summary>
    ''' Each point creates its own clsAngle. DGNPoints changes angles through .Value, which keeps
    ''' them separate. Assigning one angle object through the DgnAngleToNext setter would make two
    ''' points share it.
    ''' </summary>
    Private m_clsDgnAngleToNext As New clsAngle(0)
    '=========================================================================
    Public Sub New(Optional ByVal dblDgnX As Double = 0.0, Optional ByVal dbldgnY As Double = 0.0)
        '=========================================================================
        'sets up the basic elements of the clsContourPoint Class
        '
        'Version Date
        '   7.0     12/02/2007  handles angle class instead of individual angles
        '=========================================================================


        m_dblDgnX = dblDgnX
        m_dblDgnY = dbldgnY
        m_dblDgnDistanceToNext = 0.0
        m_clsDgnAngleToNext.Value = 0.0

    End Sub
    Public Property DgnX() As Double
        '=========================================================================
        'gets or sets the dgn X coordinate
        '-------------------------------------------------------------------------
        Get
            Return m_dblDgnX
        End Get
        Set(ByVal dblNewX As Double)

            m_dblDgnX = dblNewX

        End Set
    End Property
    Public Property DgnY() As Double
        '=========================================================================
        'gets or sets the dgn Y coordinate
        '-------------------------------------------------------------------------
        Get
            Return m_dblDgnY
        End Get
        Set(ByVal dblNewY As Double)
            m_dblDgnY = dblNewY
        End Set
    End Property
    Public Property DgnAngleToNext() As clsAngle
        '=========================================================================
        'gets or sets the dgn angle to the next line [degrees]
        '-------------------------------------------------------------------------
        Get
            Return m_clsDgnAngleToNext
        End Get
        Set(ByVal clsNewAngle As clsAngle)
            m_clsDgnAngleToNext = clsNewAngle
        End Set
    End Property
    Public Property DgnDistanceToNext() As Double
        '=========================================================================
        'gets or sets the dgn distance to the next line
        '-------------------------------------------------------------------------
        Get
            Return m_dblDgnDistanceToNext
        End Get
        Set(ByVal dblNewDistance As Double)
            m_dblDgnDistanceToNext = dblNewDistance
        End Set
    End Property
End Class

' Holds one gage station's record: its number, region, name, drainage area, period of record, an
' optional small-stream data index, a position in drawing units, and two nine-slot discharge
' tables, LogPearson and WeightedAverage. Data comes in through StationData, which ignores any
' call for a different station number, or through the per-slot properties and the indexed setters.
' Each path that changes a discharge ends in CheckForDischarges. That method recomputes the two
' Has flags, so the flags track whether any slot of each table is above zero. DistanceToDgnPoint
' gives the straight-line distance from a point to the station's position.
Option Compare Text

Public Class clsGageStation
    ''' <summary>
    ''' Key checked by StationData: incoming data is accepted only when its station number equals
    ''' this value.
    ''' </summary>
    Private m_lngStationNumber As Int64
    Private m_intRegionNumber As Int32
    Private m_strStationName As String
    Private m_dblDrainageArea As Double
    Private m_intPeriodOfRecord As Int32
    ''' <summary>
    ''' The flag and the index below work as a pair. Setting SmallStreamDataIndex updates the flag,
    ''' and the index is reported only while the flag is True.
    ''' </summary>
    Private m_blnHasSmallStreamData As Boolean
    Private m_intSmallStreamDataIndex As Int32
    ''' <summary>
    ''' Nine slots, indexes 0 to 8, because an upper bound of 8 in Visual Basic gives nine elements.
    ''' StationData and the named properties both use the order 1.5, 2, 5, 10, 25, 50, 100, 200, 500
    ''' years.
    ''' </summary>
    Private m_dblLogPearsonDischarge(8) As Double
    Private m_dblWeightedAverageDischarge(8) As Double
    ''' <summary>
    ''' Position read by DistanceToDgnPoint; changed only by the constructor or the DgnX and DgnY
    ''' properties.
    ''' </summary>
    Private m_dblDgnX As Double
    Private m_dblDgnY As Double
    ''' <summary>
    ''' Derived flags that callers cannot set; CheckForDischarges rewrites them after every
    ''' discharge change.
    ''' </summary>
    Private m_blnHasLogPearsonDischarge As Boolean
    Private m_blnHasWeightedAverageDischarge As Boolean

    ''' <summary>
    ''' True when at least one LogPearson slot is above zero; slots holding zero or a negative value
    ''' count as absent.
    ''' </summary>
    Public Function HasLogPearsonDischarge() As Boolean
        Return m_blnHasLogPearsonDischarge
    End Function

    Public Function HasWeightedAverageDischarge() As Boolean
        Return m_blnHasWeightedAverageDischarge
    End Function

    ''' <summary>
    ''' Every argument is optional, so New() gives station number 0 at (0, 0), and that station
    ''' accepts StationData called with the default number. Everything else starts empty, and both
    ''' discharge flags start False because every slot is zero.
    ''' </summary>
    Public Sub New(Optional ByVal lngStationNumber As Int64 = 0, Optional ByVal dblDgnX As Double = 0, Optional ByVal dblDgnY As Double = 0)
        m_lngStationNumber = lngStationNumber
        m_dblDgnX = dblDgnX
        m_dblDgnY = dblDgnY

        m_strStationName = ""
        m_intRegionNumber = 0
        m_dblDrainageArea = 0
        m_intPeriodOfRecord = 0
        m_dblLogPearsonDischarge(0) = 0
        m_dblLogPearsonDischarge(1) = 0
        m_dblLogPearsonDischarge(2) = 0
        m_dblLogPearsonDischarge(3) = 0
        m_dblLogPearsonDischarge(4) = 0
        m_dblLogPearsonDischarge(5) = 0
        m_dblLogPearsonDischarge(6) = 0
        m_dblLogPearsonDischarge(7) = 0
        m_dblLogPearsonDischarge(8) = 0
        m_dblWeightedAverageDischarge(0) = 0
        m_dblWeightedAverageDischarge(1) = 0
        m_dblWeightedAverageDischarge(2) = 0
        m_dblWeightedAverageDischarge(3) = 0
        m_dblWeightedAverageDischarge(4) = 0
        m_dblWeightedAverageDischarge(5) = 0
        m_dblWeightedAverageDischarge(6) = 0
        m_dblWeightedAverageDischarge(7) = 0
        m_dblWeightedAverageDischarge(8) = 0
        m_blnHasSmallStreamData = False
        m_intSmallStreamDataIndex = 0
        m_blnHasLogPearsonDischarge = False
        m_blnHasWeightedAverageDischarge = False
    End Sub

    ''' <summary>
    ''' Recomputes both flags from scratch on each call, so putting a value back to zero clears a
    ''' flag that an earlier value set. Example: all slots zero except LogPearson slot 6 at 4200
    ''' gives HasLogPearsonDischarge True; setting slot 6 back to 0 gives False.
    ''' </summary>
    Private Sub CheckForDischarges()
        Dim I As Int32

        ' Reset first, because the loop below only ever turns a flag on.
        m_blnHasLogPearsonDischarge = False
        m_blnHasWeightedAverageDischarge = False

        For I = 0 To 8
            If m_dblLogPearsonDischarge(I) > 0 Then
                m_blnHasLogPearsonDischarge = True
            End If
            If m_dblWeightedAverageDischarge(I) > 0 Then
                m_blnHasWeightedAverageDischarge = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Replaces the whole record in one call, but only for the station whose number matches. Every
    ''' parameter defaults to 0 or an empty string, so a value left out overwrites the stored one
    ''' with that default rather than keeping it. To change a single value, use its property
    ''' instead.
    ''' </summary>
    Public Sub StationData(Optional ByVal lngStationNumber As Int64 = 0, Optional ByVal intRegionNumber As Int32 = 0, Optional ByVal dblDrainageArea As Double = 0, _
                           Optional ByVal intPeriodOfRecord As Int32 = 0, Optional ByVal strStationName As String = "", Optional ByVal dblLogPearsonDischargeYear1_5 As Double = 0, _
                           Optional ByVal dblLogPearsonDischargeYear2 As Double = 0, Optional ByVal dblLogPearsonDischargeYear5 As Double = 0, _
                           Optional ByVal dblLogPearsonDischargeYear10 As Double = 0, Optional ByVal dblLogPearsonDischargeYear25 As Double = 0, _
                           Optional ByVal dblLogPearsonDischargeYear50 As Double = 0, Optional ByVal dblLogPearsonDischargeYear100 As Double = 0, _
                           Optional ByVal dblLogPearsonDischargeYear200 As Double = 0, Optional ByVal dblLogPearsonDischargeYear500 As Double = 0, _
                           Optional ByVal dblWeightedAverageDischargeYear1_5 As Double = 0, Optional ByVal dblWeightedAverageDischargeYear2 As Double = 0, _
                           Optional ByVal dblWeightedAverageDischargeYear5 As Double = 0, Optional ByVal dblWeightedAverageDischargeYear10 As Double = 0, _
                           Optional ByVal dblWeightedAverageDischargeYear25 As Double = 0, Optional ByVal dblWeightedAverageDischargeYear50 As Double = 0, _
                           Optional ByVal dblWeightedAverageDischargeYear100 As Double = 0, Optional ByVal dblWeightedAverageDischargeYear200 As Double = 0, _
                           Optional ByVal dblWeightedAverageDischargeYear500 As Double = 0)

        ' A record for another station is dropped silently and nothing changes. Example: a station
        ' built with number 3010 ignores StationData(3020, ...), and the caller gets no sign of
        ' it.
        If lngStationNumber <> m_lngStationNumber Then
            Exit Sub
        End If

        m_strStationName = strStationName
        m_intRegionNumber = intRegionNumber
        m_dblDrainageArea = dblDrainageArea
        m_intPeriodOfRecord = intPeriodOfRecord
        m_dblLogPearsonDischarge(0) = dblLogPearsonDischargeYear1_5
        m_dblLogPearsonDischarge(1) = dblLogPearsonDischargeYear2
        m_dblLogPearsonDischarge(2) = dblLogPearsonDischargeYear5
        m_dblLogPearsonDischarge(3) = dblLogPearsonDischargeYear10
        m_dblLogPearsonDischarge(4) = dblLogPearsonDischargeYear25
        m_dblLogPearsonDischarge(5) = dblLogPearsonDischargeYear50
        m_dblLogPearsonDischarge(6) = dblLogPearsonDischargeYear100
        m_dblLogPearsonDischarge(7) = dblLogPearsonDischargeYear200
        m_dblLogPearsonDischarge(8) = dblLogPearsonDischargeYear500
        m_dblWeightedAverageDischarge(0) = dblWeightedAverageDischargeYear1_5
        m_dblWeightedAverageDischarge(1) = dblWeightedAverageDischargeYear2
        m_dblWeightedAverageDischarge(2) = dblWeightedAverageDischargeYear5
        m_dblWeightedAverageDischarge(3) = dblWeightedAverageDischargeYear10
        m_dblWeightedAverageDischarge(4) = dblWeightedAverageDischargeYear25
        m_dblWeightedAverageDischarge(5) = dblWeightedAverageDischargeYear50
        m_dblWeightedAverageDischarge(6) = dblWeightedAverageDischargeYear100
        m_dblWeightedAverageDischarge(7) = dblWeightedAverageDischargeYear200
        m_dblWeightedAverageDischarge(8) = dblWeightedAverageDischargeYear500
        ' Runs after all eighteen slots are written, so the flags match the new tables.
        CheckForDischarges()
    End Sub

    ''' <summary>
    ''' Changing the number here also changes which later StationData calls are accepted.
    ''' </summary>
    Public Property StationNumber() As Int64
        Get
            Return m_lngStationNumber
        End Get
        Set(ByVal value As Int64)
            m_lngStationNumber = value
        End Set
    End Property

    Public Property StationName() As String
        Get
            Return m_strStationName
        End Get
        Set(ByVal value As String)
            m_strStationName = value
        End Set
    End Property

    Public Property RegionNumber() As Int32
        Get
            Return m_intRegionNumber
        End Get
        Set(ByVal value As Int32)
            m_intRegionNumber = value
        End Set
    End Property

    Public Property DrainageArea() As Double
        Get
            Return m_dblDrainageArea
        End Get
        Set(ByVal value As Double)
            m_dblDrainageArea = value
        End Set
    End Property

    Public Property PeriodOfRecord() As Int32
        Get
            Return m_intPeriodOfRecord
        End Get
        Set(ByVal value As Int32)
            m_intPeriodOfRecord = value
        End Set
    End Property

    Public Property HasSmallStreamData() As Boolean
        Get
            Return m_blnHasSmallStreamData
        End Get
        Set(ByVal value As Boolean)
            m_blnHasSmallStreamData = value
        End Set
    End Property

    Public Property SmallStreamDataIndex() As Int32
        Get
            ' Reads -1 whenever HasSmallStreamData is False, whatever index is stored.
            Return IIf(m_blnHasSmallStreamData, m_intSmallStreamDataIndex, -1)
        End Get
        Set(ByVal value As Int32)
            ' A negative value turns the flag off. Example: setting 4 makes the flag True and
            ' reads back 4; setting -1 makes it False and reads back -1. Setting
            ' HasSmallStreamData to False directly keeps the stored index, but the getter reports
            ' -1 until the flag is True again.
            m_intSmallStreamDataIndex = value
            HasSmallStreamData = (m_intSmallStreamDataIndex >= 0)
        End Set
    End Property

    ''' <summary>
    ''' Each named discharge property reads and writes one fixed slot, and each setter refreshes the
    ''' flags. The same holds for all nine LogPearson and all nine WeightedAverage properties.
    ''' </summary>
    Public Property LogPearsonDischargeYear1_5() As Double
        Get
            Return m_dblLogPearsonDischarge(0)
        End Get
        Set(ByVal value As Double)
            m_dblLogPearsonDischarge(0) = value
            CheckForDischarges()
        End Set
    End Property

    Public Property LogPearsonDischargeYear2() As Double
        Get
            Return m_dblLogPearsonDischarge(1)
        End Get
        Set(ByVal value As Double)
            m_dblLogPearsonDischarge(1) = value
            CheckForDischarges()
        End Set
    End Property

    Public Property LogPearsonDischargeYear5() As Double
        Get
            Return m_dblLogPearsonDischarge(2)
        End Get
        Set(ByVal value As Double)
            m_dblLogPearsonDischarge(2) = value
            CheckForDischarges()
        End Set
    End Property

    Public Property LogPearsonDischargeYear10() As Double
        Get
            Return m_dblLogPearsonDischarge(3)
        End Get
        Set(ByVal value As Double)
            m_dblLogPearsonDischarge(3) = value
            CheckForDischarges()
        End Set
    End Property

    Public Property LogPearsonDischargeYear25() As Double
        Get
            Return m_dblLogPearsonDischarge(4)
        End Get
        Set(ByVal value As Double)
            m_dblLogPearsonDischarge(4) = value
            CheckForDischarges()
        End Set
    End Property

    Public Property LogPearsonDischargeYear50() As Double
        Get
            Return m_dblLogPearsonDischarge(5)
        End Get
        Set(ByVal value As Double)
            m_dblLogPearsonDischarge(5) = value
            CheckForDischarges()
        End Set
    End Property

    Public Property LogPearsonDischargeYear100() As Double
        Get
            Return m_dblLogPearsonDischarge(6)
        End Get
        Set(ByVal value As Double)
            m_dblLogPearsonDischarge(6) = value
            CheckForDischarges()
        End Set
    End Property

    Public Property LogPearsonDischargeYear200() As Double
        Get
            Return m_dblLogPearsonDischarge(7)
        End Get
        Set(ByVal value As Double)
            m_dblLogPearsonDischarge(7) = value
            CheckForDischarges()
        End Set
    End Property

    Public Property LogPearsonDischargeYear500() As Double
        Get
            Return m_dblLogPearsonDischarge(8)
        End Get
        Set(ByVal value As Double)
            m_dblLogPearsonDischarge(8) = value
            CheckForDischarges()
        End Set
    End Property

    ''' <summary>
    ''' An index outside 0 to 8 returns 0, the same value as an empty slot, so callers cannot tell
    ''' an out-of-range index from missing data.
    ''' </summary>
    Public Function LogPearsonDischargeYear(ByVal intIndex) As Double
        If intIndex >= 0 And intIndex <= 8 Then
            Return m_dblLogPearsonDischarge(intIndex)
        End If
        Return 0
    End Function

    ''' <summary>
    ''' A write with an index outside 0 to 8 is dropped without notice; a valid write refreshes the
    ''' flags.
    ''' </summary>
    Public Sub LogPearsonDischarge(ByVal intIndex As Int32, ByVal dblDischarge As Double)
        If intIndex >= 0 And intIndex <= 8 Then
            m_dblLogPearsonDischarge(intIndex) = dblDischarge
            CheckForDischarges()
        End If
    End Sub

    ''' <summary>
    ''' Slot 0 of the weighted-average table; slots follow the same year order as the LogPearson
    ''' table.
    ''' </summary>
    Public Property WeightedAverageDischargeYear1_5() As Double
        Get
            Return m_dblWeightedAverageDischarge(0)
        End Get
        Set(ByVal value As Double)
            m_dblWeightedAverageDischarge(0) = value
            CheckForDischarges()
        End Set
    End Property

    Public Property WeightedAverageDischargeYear2() As Double
        Get
            Return m_dblWeightedAverageDischarge(1)
        End Get
        Set(ByVal value As Double)
            m_dblWeightedAverageDischarge(1) = value
            CheckForDischarges()
        End Set
    End Property

    Public Property WeightedAverageDischargeYear5() As Double
        Get
            Return m_dblWeightedAverageDischarge(2)
        End Get
        Set(ByVal value As Double)
            m_dblWeightedAverageDischarge(2) = value
            CheckForDischarges()
        End Set
    End Property

    Public Property WeightedAverageDischargeYear10() As Double
        Get
            Return m_dblWeightedAverageDischarge(3)
        End Get
        Set(ByVal value As Double)
            m_dblWeightedAverageDischarge(3) = value
            CheckForDischarges()
        End Set
    End Property

    Public Property WeightedAverageDischargeYear25() As Double
        Get
            Return m_dblWeightedAverageDischarge(4)
        End Get
        Set(ByVal value As Double)
            m_dblWeightedAverageDischarge(4) = value
            CheckForDischarges()
        End Set
    End Property

    Public Property WeightedAverageDischargeYear50() As Double
        Get
            Return m_dblWeightedAverageDischarge(5)
        End Get
        Set(ByVal value As Double)
            m_dblWeightedAverageDischarge(5) = value
            CheckForDischarges()
        End Set
    End Property

    Public Property WeightedAverageDischargeYear100() As Double
        Get
            Return m_dblWeightedAverageDischarge(6)
        End Get
        Set(ByVal value As Double)
            m_dblWeightedAverageDischarge(6) = value
            CheckForDischarges()
        End Set
    End Property

    Public Property WeightedAverageDischargeYear200() As Double
        Get
            Return m_dblWeightedAverageDischarge(7)
        End Get
        Set(ByVal value As Double)
            m_dblWeightedAverageDischarge(7) = value
            CheckForDischarges()
        End Set
    End Property

    Public Property WeightedAverageDischargeYear500() As Double
        Get
            Return m_dblWeightedAverageDischarge(8)
        End Get
        Set(ByVal value As Double)
            m_dblWeightedAverageDischarge(8) = value
            CheckForDischarges()
        End Set
    End Property

    ''' <summary>
    ''' Same range rule as LogPearsonDischargeYear: an out-of-range index gives 0.
    ''' </summary>
    Public Function WeightedAverageDischargeYear(ByVal intIndex) As Double
        If intIndex >= 0 And intIndex <= 8 Then
            Return m_dblWeightedAverageDischarge(intIndex)
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Same rule as LogPearsonDischarge: an out-of-range write is ignored and the flags are left as
    ''' they were.
    ''' </summary>
    Public Sub WeightedAverageDischarge(ByVal intIndex As Int32, ByVal dblDischarge As Double)
        If intIndex >= 0 And intIndex <= 8 Then
            m_dblWeightedAverageDischarge(intIndex) = dblDischarge
            CheckForDischarges()
        End If
    End Sub

    ''' <summary>
    ''' Moving the station changes every later DistanceToDgnPoint result.
    ''' </summary>
    Public Property DgnX() As Double
        Get
            Return m_dblDgnX
        End Get
        Set(ByVal value As Double)
            m_dblDgnX = value
        End Set
    End Property

    Public Property DgnY() As Double
        Get
            Return m_dblDgnY
        End Get
        Set(ByVal value As Double)
            m_dblDgnY = value
        End Set
    End Property

    ''' <summary>
    ''' Euclidean distance in drawing units between the given point and the station. Example:
    ''' station at (10, 20) and point (13, 24) give dx 3 and dy 4, so the result is 5.
    ''' </summary>
    Public Function DistanceToDgnPoint(ByVal dblX As Double, ByVal dblY As Double) As Double
        Dim dx As Double = dblX - m_dblDgnX
        Dim dy As Double = dblY - m_dblDgnY

        Return Math.Sqrt(dx * dx + dy * dy)
    End Function
End Class

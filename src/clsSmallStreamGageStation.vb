' Holds the descriptive data for one stream gage station and two nine-value discharge tables, one
' Log-Pearson and one weighted-average. Each slot in a table belongs to a return period from 1.5
' to 500 years, set by the order of the StationData parameters and the named properties. Values
' enter the tables through StationData in one call, through the per-period properties, or through
' the index-based LogPearsonDischarge and WeightedAverageDischarge subs. Each of these write paths
' ends by calling CheckForDischarges, so HasLogPearsonDischarge and HasWeightedAverageDischarge
' match the current contents without callers refreshing them. Reads use either the named
' properties or the index functions, which treat indexes outside 0 to 8 as an empty slot.
Option Compare Text
Option Explicit On

Public Class clsSmallStreamGageStation

    ''' <summary>
    ''' Station identity and descriptive values; StationData overwrites all of them at once, while
    ''' the constructor sets only the number and clears the rest.
    ''' </summary>
    Private m_lngStationNumber             As Long
    Private m_strStationName               As String
    Private m_dblDrainageArea              As Double
    Private m_intPeriodOfRecord            As Integer
    Private m_strRecordDates               As String
    Private m_dblSlope                     As Double
    ''' <summary>
    ''' Index under which a caller keeps this station; the constructor sets it to zero and
    ''' StationData never changes it, so it survives a full reload of the station data.
    ''' </summary>
    Private m_intGageStationIndex          As Integer
    'Discharge data
    Private m_dblLogPearsonDischarge(8)    As Double
    ''' <summary>
    ''' Both discharge arrays are declared with upper bound 8 and hold nine slots; slot 0 pairs with
    ''' the 1.5-year period and slot 8 with the 500-year period, following the order of the
    ''' StationData parameters and named properties, and both index accessors reject positions
    ''' outside 0 to 8.
    ''' </summary>
    Private m_dblWeightedAverageDischarge(8) As Double
    ''' <summary>
    ''' Cached flags, true when at least one slot of the matching array is above zero; they are
    ''' derived data, recomputed by CheckForDischarges, and callers cannot set them directly.
    ''' </summary>
    Private m_blnHasLogPearsonDischarge    As Boolean
    Private m_blnHasWeightedAverageDischarge As Boolean
    ''' <summary>
    ''' Returns the cached flag rather than scanning the array, which is correct only because every
    ''' discharge setter refreshes it.
    ''' </summary>
    Public Function HasLogPearsonDischarge() As Boolean
        HasLogPearsonDischarge = m_blnHasLogPearsonDischarge
    End Function
    Public Function HasWeightedAverageDischarge() As Boolean
        HasWeightedAverageDischarge = m_blnHasWeightedAverageDischarge
    End Function
    ''' <summary>
    ''' Starts a station with only its number, empty text and all eighteen discharge slots at zero,
    ''' so both Has flags begin false; the gage station index starts at zero as well.
    ''' </summary>
    Public Sub New(Optional ByVal lngStationNumber As Long = 0)

        m_lngStationNumber = lngStationNumber
        m_strStationName = ""
        m_dblDrainageArea = 0.0
        m_intPeriodOfRecord = 0
        m_strRecordDates = ""
        m_dblSlope = 0.0
        'Discharge data
        m_dblLogPearsonDischarge(0) = 0.0
        m_dblLogPearsonDischarge(1) = 0.0
        m_dblLogPearsonDischarge(2) = 0.0
        m_dblLogPearsonDischarge(3) = 0.0
        m_dblLogPearsonDischarge(4) = 0.0
        m_dblLogPearsonDischarge(5) = 0.0
        m_dblLogPearsonDischarge(6) = 0.0
        m_dblLogPearsonDischarge(7) = 0.0
        m_dblLogPearsonDischarge(8) = 0.0
        m_dblWeightedAverageDischarge(0) = 0.0
        m_dblWeightedAverageDischarge(1) = 0.0
        m_dblWeightedAverageDischarge(2) = 0.0
        m_dblWeightedAverageDischarge(3) = 0.0
        m_dblWeightedAverageDischarge(4) = 0.0
        m_dblWeightedAverageDischarge(5) = 0.0
        m_dblWeightedAverageDischarge(6) = 0.0
        m_dblWeightedAverageDischarge(7) = 0.0
        m_dblWeightedAverageDischarge(8) = 0.0
        m_blnHasLogPearsonDischarge = False
        m_blnHasWeightedAverageDischarge = False
        m_intGageStationIndex = 0
    End Sub
    ''' <summary>
    ''' Rebuilds both Has flags from scratch on every call, so a slot set back to zero can turn a
    ''' flag off again; for example, setting only slot 3 to 120 and later back to 0 leaves the flag
    ''' false.
    ''' </summary>
    Private Sub CheckForDischarges()

        m_blnHasLogPearsonDischarge = False
        m_blnHasWeightedAverageDischarge = False
        Dim intIndex As Integer

        ' A single pass checks both arrays at the same index; only strictly positive values count,
        ' so zero and negative entries are treated as no data.
        For intIndex = 0 To 8
            If (m_dblLogPearsonDischarge(intIndex) > 0.0) Then
                m_blnHasLogPearsonDischarge = True
            End If
            If (m_dblWeightedAverageDischarge(intIndex) > 0.0) Then
                m_blnHasWeightedAverageDischarge = True
            End If
        Next intIndex
    End Sub
    ''' <summary>
    ''' Replaces the whole station record in one call: any argument left out falls back to its
    ''' default of zero or an empty string, so a partial call clears the fields it omits rather than
    ''' keeping their old values. The eighteen discharge parameters fill slots 0 to 8 of each array
    ''' in period order, and the gage station index is left untouched.
    ''' </summary>
    Public Sub StationData(Optional ByVal lngStationNumber As Long = 0, _
                          Optional ByVal strStationName As String = "", _
                          Optional ByVal dblDrainageArea As Double = 0.0, _
                          Optional ByVal intPeriodOfRecord As Integer = 0, _
                          Optional ByVal strRecordDates As String = "", _
                          Optional ByVal dblSlope As Double = 0.0, _
                          Optional ByVal dblLogPearsonDischargeYear1_5 As Double = 0.0, _
                          Optional ByVal dblLogPearsonDischargeYear2 As Double = 0.0, _
                          Optional ByVal dblLogPearsonDischargeYear5 As Double = 0.0, _
                          Optional ByVal dblLogPearsonDischargeYear10 As Double = 0.0, _
                          Optional ByVal dblLogPearsonDischargeYear25 As Double = 0.0, _
                          Optional ByVal dblLogPearsonDischargeYear50 As Double = 0.0, _
                          Optional ByVal dblLogPearsonDischargeYear100 As Double = 0.0, _
                          Optional ByVal dblLogPearsonDischargeYear200 As Double = 0.0, _
                          Optional ByVal dblLogPearsonDischargeYear500 As Double = 0.0, _
                          Optional ByVal dblWeightedAverageDischargeYear1_5 As Double = 0.0, _
                          Optional ByVal dblWeightedAverageDischargeYear2 As Double = 0.0, _
                          Optional ByVal dblWeightedAverageDischargeYear5 As Double = 0.0, _
                          Optional ByVal dblWeightedAverageDischargeYear10 As Double = 0.0, _
                          Optional ByVal dblWeightedAverageDischargeYear25 As Double = 0.0, _
                          Optional ByVal dblWeightedAverageDischargeYear50 As Double = 0.0, _
                          Optional ByVal dblWeightedAverageDischargeYear100 As Double = 0.0, _
                          Optional ByVal dblWeightedAverageDischargeYear200 As Double = 0.0, _
                          Optional ByVal dblWeightedAverageDischargeYear500 As Double = 0.0)
        ' Set station data
        m_lngStationNumber = lngStationNumber
        m_strStationName = strStationName
        m_dblDrainageArea = dblDrainageArea
        m_intPeriodOfRecord = intPeriodOfRecord
        m_strRecordDates = strRecordDates
        m_dblSlope = dblSlope
        'Log-Pearson discharge data
        m_dblLogPearsonDischarge(0) = dblLogPearsonDischargeYear1_5
        m_dblLogPearsonDischarge(1) = dblLogPearsonDischargeYear2
        m_dblLogPearsonDischarge(2) = dblLogPearsonDischargeYear5
        m_dblLogPearsonDischarge(3) = dblLogPearsonDischargeYear10
        m_dblLogPearsonDischarge(4) = dblLogPearsonDischargeYear25
        m_dblLogPearsonDischarge(5) = dblLogPearsonDischargeYear50
        m_dblLogPearsonDischarge(6) = dblLogPearsonDischargeYear100
        m_dblLogPearsonDischarge(7) = dblLogPearsonDischargeYear200
        m_dblLogPearsonDischarge(8) = dblLogPearsonDischargeYear500
        'Weighted average discharge data
        m_dblWeightedAverageDischarge(0) = dblWeightedAverageDischargeYear1_5
        m_dblWeightedAverageDischarge(1) = dblWeightedAverageDischargeYear2
        m_dblWeightedAverageDischarge(2) = dblWeightedAverageDischargeYear5
        m_dblWeightedAverageDischarge(3) = dblWeightedAverageDischargeYear10
        m_dblWeightedAverageDischarge(4) = dblWeightedAverageDischargeYear25
        m_dblWeightedAverageDischarge(5) = dblWeightedAverageDischargeYear50
        m_dblWeightedAverageDischarge(6) = dblWeightedAverageDischargeYear100
        m_dblWeightedAverageDischarge(7) = dblWeightedAverageDischargeYear200
        m_dblWeightedAverageDischarge(8) = dblWeightedAverageDischargeYear500
        ' Called once after all eighteen slots are written, so the flags describe the finished
        ' record rather than an intermediate state.
        CheckForDischarges()

    End Sub
    ''' <summary>
    ''' Plain storage with no validation; no other member of this class reads it.
    ''' </summary>
    Public Property GageStationIndex() As Integer
        Set(ByVal intGageStationIndex As Integer)
            m_intGageStationIndex = intGageStationIndex
        End Set
        Get
            GageStationIndex = m_intGageStationIndex
        End Get
    End Property
    Public Property StationNumber() As Long
        Set(ByVal lngStationNumber As Long)
            m_lngStationNumber = lngStationNumber
        End Set
        Get
            StationNumber = m_lngStationNumber
        End Get
    End Property
    Public Property StationName() As String
        Set(ByVal strStationName As String)
            m_strStationName = strStationName
        End Set
        Get
            StationName = m_strStationName
        End Get
    End Property
    Public Property RecordDates() As String
        Set(ByVal strRecordDates As String)
            m_strRecordDates = strRecordDates
        End Set
        Get
            RecordDates = m_strRecordDates
        End Get
    End Property
    Public Property DrainageArea() As Double
        Set(ByVal dblDrainageArea As Double)
            m_dblDrainageArea = dblDrainageArea
        End Set
        Get
            DrainageArea = m_dblDrainageArea
        End Get
    End Property
    Public Property PeriodOfRecord() As Integer
        Set(ByVal intPeriodOfRecord As Integer)
            m_intPeriodOfRecord = intPeriodOfRecord
        End Set
        Get
            PeriodOfRecord = m_intPeriodOfRecord
        End Get
    End Property
    ''' <summary>
    ''' Each named discharge property maps to one fixed slot, here slot 0, and its setter reruns
    ''' CheckForDischarges after the write so the Has flag tracks the new value; the other period
    ''' properties follow the same pattern with slots 1 to 8.
    ''' </summary>
    Public Property LogPearsonDischargeYear1_5() As Double
        Set(ByVal dblDischarge As Double)
            m_dblLogPearsonDischarge(0) = dblDischarge
            CheckForDischarges()
        End Set
        Get
            LogPearsonDischargeYear1_5 = m_dblLogPearsonDischarge(0)
        End Get
    End Property
    Public Property LogPearsonDischargeYear2() As Double
        Set(ByVal dblDischarge As Double)
            m_dblLogPearsonDischarge(1) = dblDischarge
            CheckForDischarges()
        End Set
        Get
            LogPearsonDischargeYear2 = m_dblLogPearsonDischarge(1)
        End Get
    End Property
    Public Property LogPearsonDischargeYear5() As Double
        Set(ByVal dblDischarge As Double)
            m_dblLogPearsonDischarge(2) = dblDischarge
            CheckForDischarges()
        End Set
        Get
            LogPearsonDischargeYear5 = m_dblLogPearsonDischarge(2)
        End Get
    End Property
    Public Property LogPearsonDischargeYear10() As Double
        Set(ByVal dblDischarge As Double)
            m_dblLogPearsonDischarge(3) = dblDischarge
            CheckForDischarges()
        End Set
        Get
            LogPearsonDischargeYear10 = m_dblLogPearsonDischarge(3)
        End Get
    End Property
    Public Property LogPearsonDischargeYear25() As Double
        Set(ByVal dblDischarge As Double)
            m_dblLogPearsonDischarge(4) = dblDischarge
            CheckForDischarges()
        End Set
        Get
            LogPearsonDischargeYear25 = m_dblLogPearsonDischarge(4)
        End Get
    End Property
    Public Property LogPearsonDischargeYear50() As Double
        Set(ByVal dblDischarge As Double)
            m_dblLogPearsonDischarge(5) = dblDischarge
            CheckForDischarges()
        End Set
        Get
            LogPearsonDischargeYear50 = m_dblLogPearsonDischarge(5)
        End Get
    End Property
    Public Property LogPearsonDischargeYear100() As Double
        Set(ByVal dblDischarge As Double)
            m_dblLogPearsonDischarge(6) = dblDischarge
            CheckForDischarges()
        End Set
        Get
            LogPearsonDischargeYear100 = m_dblLogPearsonDischarge(6)
        End Get
    End Property
    Public Property LogPearsonDischargeYear200() As Double
        Set(ByVal dblDischarge As Double)
            m_dblLogPearsonDischarge(7) = dblDischarge
            CheckForDischarges()
        End Set
        Get
            LogPearsonDischargeYear200 = m_dblLogPearsonDischarge(7)
        End Get
    End Property
    Public Property LogPearsonDischargeYear500() As Double
        Set(ByVal dblDischarge As Double)
            m_dblLogPearsonDischarge(8) = dblDischarge
            CheckForDischarges()
        End Set
        Get
            LogPearsonDischargeYear500 = m_dblLogPearsonDischarge(8)
        End Get
    End Property
    ''' <summary>
    ''' Reads a Log-Pearson slot by position; the index is taken as Object, compared at run time,
    ''' then converted with CInt for the array access. Out-of-range positions return 0.0, the same
    ''' as an empty slot, so a zero result does not tell a missing value from a bad index.
    ''' </summary>
    Public Function LogPearsonDischargeYear(ByVal intIndex As Object) As Double
        ' Example: an index of 9 or -1 fails this test and yields 0.0, while an index of 6 returns
        ' the 100-year slot.
        If (intIndex >= 0 And intIndex <= 8) Then
            LogPearsonDischargeYear = m_dblLogPearsonDischarge(CInt(intIndex))
        Else
            LogPearsonDischargeYear = 0.0
        End If
    End Function
    ''' <summary>
    ''' Writes a Log-Pearson slot by position; an index outside 0 to 8 is ignored with no error and
    ''' no flag refresh, and a valid write reruns CheckForDischarges.
    ''' </summary>
    Public Sub LogPearsonDischarge(intIndex As Integer, ByVal dblDischarge As Double)
        If (intIndex >= 0 And intIndex <= 8) Then
            m_dblLogPearsonDischarge(intIndex) = dblDischarge
            CheckForDischarges()
        End If

    End Sub
    ''' <summary>
    ''' Weighted-average counterparts of the Log-Pearson properties, using the same slot order (slot
    ''' 0 for 1.5 years through slot 8 for 500 years) and the same flag refresh on every set.
    ''' </summary>
    Public Property WeightedAverageDischargeYear1_5() As Double
        Set(ByVal dblDischarge As Double)
            m_dblWeightedAverageDischarge(0) = dblDischarge
            CheckForDischarges()
        End Set
        Get
            WeightedAverageDischargeYear1_5 = m_dblWeightedAverageDischarge(0)
        End Get
    End Property
    Public Property WeightedAverageDischargeYear2() As Double
        Set(ByVal dblDischarge As Double)
            m_dblWeightedAverageDischarge(1) = dblDischarge
            CheckForDischarges()
        End Set
        Get
            WeightedAverageDischargeYear2 = m_dblWeightedAverageDischarge(1)
        End Get
    End Property
    Public Property WeightedAverageDischargeYear5() As Double
        Set(ByVal dblDischarge As Double)
            m_dblWeightedAverageDischarge(2) = dblDischarge
            CheckForDischarges()
        End Set
        Get
            WeightedAverageDischargeYear5 = m_dblWeightedAverageDischarge(2)
        End Get
    End Property
    Public Property WeightedAverageDischargeYear10() As Double
        Set(ByVal dblDischarge As Double)
            m_dblWeightedAverageDischarge(3) = dblDischarge
            CheckForDischarges()
        End Set
        Get
            WeightedAverageDischargeYear10 = m_dblWeightedAverageDischarge(3)
        End Get
    End Property
    Public Property WeightedAverageDischargeYear25() As Double
        Set(ByVal dblDischarge As Double)
            m_dblWeightedAverageDischarge(4) = dblDischarge
            CheckForDischarges()
        End Set
        Get
            WeightedAverageDischargeYear25 = m_dblWeightedAverageDischarge(4)
        End Get
    End Property
    Public Property WeightedAverageDischargeYear50() As Double
        Set(ByVal dblDischarge As Double)
            m_dblWeightedAverageDischarge(5) = dblDischarge
            CheckForDischarges()
        End Set
        Get
            WeightedAverageDischargeYear50 = m_dblWeightedAverageDischarge(5)
        End Get
    End Property
    Public Property WeightedAverageDischargeYear100() As Double
        Set(ByVal dblDischarge As Double)
            m_dblWeightedAverageDischarge(6) = dblDischarge
            CheckForDischarges()
        End Set
        Get
            WeightedAverageDischargeYear100 = m_dblWeightedAverageDischarge(6)
        End Get
    End Property
    Public Property WeightedAverageDischargeYear200() As Double
        Set(ByVal dblDischarge As Double)
            m_dblWeightedAverageDischarge(7) = dblDischarge
            CheckForDischarges()
        End Set
        Get
            WeightedAverageDischargeYear200 = m_dblWeightedAverageDischarge(7)
        End Get
    End Property
    Public Property WeightedAverageDischargeYear500() As Double
        Set(ByVal dblDischarge As Double)
            m_dblWeightedAverageDischarge(8) = dblDischarge
            CheckForDischarges()
        End Set
        Get
            WeightedAverageDischargeYear500 = m_dblWeightedAverageDischarge(8)
        End Get
    End Property
    ''' <summary>
    ''' Same bounds rule as LogPearsonDischargeYear: positions 0 to 8 read the weighted-average
    ''' array and anything else returns 0.0.
    ''' </summary>
    Public Function WeightedAverageDischargeYear(ByVal intIndex As Object) As Double
        If (intIndex >= 0 And intIndex <= 8) Then
            WeightedAverageDischargeYear = m_dblWeightedAverageDischarge(CInt(intIndex))
        Else
            WeightedAverageDischargeYear = 0.0
        End If
    End Function
    ''' <summary>
    ''' Out-of-range positions are dropped without effect; in-range writes refresh both Has flags,
    ''' since CheckForDischarges recomputes the pair together.
    ''' </summary>
    Public Sub WeightedAverageDischarge(intIndex As Integer, ByVal dblDischarge As Double)
        If (intIndex >= 0 And intIndex <= 8) Then
            m_dblWeightedAverageDischarge(intIndex) = dblDischarge
            CheckForDischarges()
        End If
    End Sub

End Class

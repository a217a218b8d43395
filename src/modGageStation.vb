Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
''' <summary>
''' Shared tables of gage stations, filled by LoadGageStations, plus lookups by station number. Both
''' arrays and both counts are Public fields, so any code can change them directly.
''' </summary>
Module modGageStation
    ''' <summary>
    ''' 230 slots, 0 to 229. Slot 0 is the placeholder, so 229 real stations fit. Adding a station
    ''' means raising this bound together with the count set in LoadGageStations.
    ''' </summary>
    Public GageStations(229) As clsGageStation
    ''' <summary>
    ''' Highest filled slot, not a count of objects; GetGageStationIndex scans 1 to this value. It
    ''' stays 0 until LoadGageStations sets it.
    ''' </summary>
    Public NumberGageStations As Integer = 0
    ''' <summary>
    ''' 46 slots, 0 to 45, filled from 0 upward by AddSmallStreamGageStationData.
    ''' </summary>
    Public SmallStreamGageStations(45) As clsSmallStreamGageStation
    ''' <summary>
    ''' Next free slot and the number of stored records. It goes up by one per call, and nothing in
    ''' this module resets it.
    ''' </summary>
    Public NumberSmallStreamGageStations As Integer = 0
    ''' <summary>
    ''' Linear scan over slots 1 to NumberGageStations, so the order of the table does not matter.
    ''' It returns the first match, so if a number appeared twice, the later slot could never be
    ''' found. It returns 0 when nothing matches, including before LoadGageStations has run, when
    ''' the count is still 0 and the loop body is skipped.
    ''' </summary>
    Public Function GetGageStationIndex(ByVal lngStationNumber As Long) As Integer
        ' Loop counter. On a match its value is the slot returned, so a result is never above
        ' NumberGageStations.
        Dim A As Integer

        ' The bound is read once, when the loop starts. The scan always begins at slot 1, so a hit
        ' at slot k costs k comparisons: 2339225 in slot 3 takes three, and 3594200 in slot 229
        ' takes all 229.
        For A = 1 To NumberGageStations
            ' Each slot from 1 to NumberGageStations must hold an object, or reading StationNumber
            ' throws. LoadGageStations keeps this true by filling slots 1 to 229 before it sets
            ' the count to 229. Code that raises the count elsewhere must fill the new slots
            ' first.
            If lngStationNumber = GageStations(A).StationNumber Then
                ' Assigning to the function name sets the return value but does not leave the
                ' function. The Exit Function that follows does the leaving.
                GetGageStationIndex = A
                ' Without this exit the loop would run on, and a later slot with the same number
                ' would overwrite the result. Lookups would then return the last match instead of
                ' the first.
                Exit Function
            End If
        Next A
        ' Reached only when no slot matched. Slot 0 is the placeholder, so callers test the result
        ' for > 0, as SetGageStationData does.
        GetGageStationIndex = 0
    End Function
    ''' <summary>
    ''' Scans SmallStreamGageStations from slot 0 to NumberSmallStreamGageStations - 1 and returns
    ''' the first slot whose number matches, or -1 otherwise, as SmallStreamDataIndex does for a
    ''' station without small-stream data. With a count of 0 the loop runs zero times.
    ''' </summary>
    Public Function GetSmallStreamGageStationIndex(ByVal lngStationNumber As Long) As Integer
        ' Loop counter and, on a match, the slot returned. That slot may be 0, since this table
        ' keeps a real record in slot 0.
        Dim A As Integer

        ' The table is zero-based, so the bound is the count minus one. With the 43 records
        ' LoadGageStations adds, the scan covers slots 0 to 42 and never reaches the unused slots
        ' 43 to 45.
        For A = 0 To NumberSmallStreamGageStations - 1
            ' Every slot below the count holds an object, because AddSmallStreamGageStationData
            ' stores the new record before it raises NumberSmallStreamGageStations. If other code
            ' raised the count without storing records, this read would fail on an empty slot.
            If lngStationNumber = SmallStreamGageStations(A).StationNumber Then
                ' The slot is returned as is, with no offset. The first record added by
                ' LoadGageStations sits in slot 0, so 0 is a valid result here, unlike in
                ' GetGageStationIndex.
                GetSmallStreamGageStationIndex = A
                ' Stops at the first match. AddSmallStreamGageStationData does not reject repeated
                ' numbers, so a second record with the same number would be stored but never
                ' returned by this lookup.
                Exit Function
            End If
        Next A
        ' -1 marks no match because 0 is a real slot in this table. Callers therefore test for a
        ' negative result. A test for 0, as used with GetGageStationIndex, would treat the record
        ' in slot 0 as missing.
        GetSmallStreamGageStationIndex = -1

    End Function
    ''' <summary>
    ''' Fills in the details of a station already built in LoadGageStations; here the station number
    ''' serves only as the key to find it. A number that is not in the table is ignored without any
    ''' error. Discharges for the 1.5- to 500-year return periods come as two sets of nine,
    ''' Log-Pearson first and weighted average second. Any trailing value left out is passed as 0.
    ''' </summary>
    Public Sub SetGageStationData(ByVal lngStationNumber As Long, ByVal intRegionNumber As Integer, ByVal dblDrainageArea As Double, ByVal intPeriodOfRecord As Integer, ByVal strStationName As String, Optional ByVal dblLogPearsonDischargeYear1_5 As Double = 0, Optional ByVal dblLogPearsonDischargeYear2 As Double = 0, Optional ByVal dblLogPearsonDischargeYear5 As Double = 0, Optional ByVal dblLogPearsonDischargeYear10 As Double = 0, Optional ByVal dblLogPearsonDischargeYear25 As Double = 0, Optional ByVal dblLogPearsonDischargeYear50 As Double = 0, Optional ByVal dblLogPearsonDischargeYear100 As Double = 0, Optional ByVal dblLogPearsonDischargeYear200 As Double = 0, Optional ByVal dblLogPearsonDischargeYear500 As Double = 0, Optional ByVal dblWeightedAverageDischargeYear1_5 As Double = 0, Optional ByVal dblWeightedAverageDischargeYear2 As Double = 0, Optional ByVal dblWeightedAverageDischargeYear5 As Double = 0, Optional ByVal dblWeightedAverageDischargeYear10 As Double = 0, Optional ByVal dblWeightedAverageDischargeYear25 As Double = 0, Optional ByVal dblWeightedAverageDischargeYear50 As Double = 0, Optional ByVal dblWeightedAverageDischargeYear100 As Double = 0, Optional ByVal dblWeightedAverageDischargeYear200 As Double = 0, Optional ByVal dblWeightedAverageDischargeYear500 As Double = 0)
        ' Holds the main-table slot, or 0 when the number is not among slots 1 to
        ' NumberGageStations.
        Dim Index As Integer

        ' The result depends on NumberGageStations. Before LoadGageStations sets it to 229, every
        ' lookup returns 0 and this sub does nothing. During loading, 2339225 resolves to slot 3
        ' and 3592500 to slot 227.
        Index = GetGageStationIndex(lngStationNumber)
        ' Index 0 would address the placeholder, so data is written only for a positive result.
        If Index > 0 Then
            ' All 23 parameters are forwarded unchanged and in the order received, the station
            ' number included, to the object already in the slot. No object is created here, so
            ' the call acts on the instance built by the constructor in LoadGageStations.
            GageStations(Index).StationData(lngStationNumber, intRegionNumber, dblDrainageArea, intPeriodOfRecord, strStationName, dblLogPearsonDischargeYear1_5, dblLogPearsonDischargeYear2, dblLogPearsonDischargeYear5, dblLogPearsonDischargeYear10, dblLogPearsonDischargeYear25, dblLogPearsonDischargeYear50, dblLogPearsonDischargeYear100, dblLogPearsonDischargeYear200, dblLogPearsonDischargeYear500, dblWeightedAverageDischargeYear1_5, dblWeightedAverageDischargeYear2, dblWeightedAverageDischargeYear5, dblWeightedAverageDischargeYear10, dblWeightedAverageDischargeYear25, dblWeightedAverageDischargeYear50, dblWeightedAverageDischargeYear100, dblWeightedAverageDischargeYear200, dblWeightedAverageDischargeYear500)
        End If
    End Sub
    ''' <summary>
    ''' Appends one small-stream record at the next free slot and cross-links it with the main-table
    ''' station of the same number, if one exists. Unlike SetGageStationData, it does not need the
    ''' number to exist in the main table; such records are still stored, with GageStationIndex 0.
    ''' It does not check for a repeated number or for the array bound of 45, so a 47th call throws
    ''' IndexOutOfRangeException. The parameter order differs from SetGageStationData: the name
    ''' comes before the drainage area, there is no region, and record dates and slope come before
    ''' the discharges.
    ''' </summary>
    Public Sub AddSmallStreamGageStationData(ByVal lngStationNumber As Long, ByVal strStationName As String, ByVal dblDrainageArea As Double, ByVal intPeriodOfRecord As Integer, ByVal strRecordDates As String, Optional ByVal dblSlope As Double = 0, Optional ByVal dblLogPearsonDischargeYear1_5 As Double = 0, Optional ByVal dblLogPearsonDischargeYear2 As Double = 0, Optional ByVal dblLogPearsonDischargeYear5 As Double = 0, Optional ByVal dblLogPearsonDischargeYear10 As Double = 0, Optional ByVal dblLogPearsonDischargeYear25 As Double = 0, Optional ByVal dblLogPearsonDischargeYear50 As Double = 0, Optional ByVal dblLogPearsonDischargeYear100 As Double = 0, Optional ByVal dblLogPearsonDischargeYear200 As Double = 0, Optional ByVal dblLogPearsonDischargeYear500 As Double = 0, Optional ByVal dblWeightedAverageDischargeYear1_5 As Double = 0, Optional ByVal dblWeightedAverageDischargeYear2 As Double = 0, Optional ByVal dblWeightedAverageDischargeYear5 As Double = 0, Optional ByVal dblWeightedAverageDischargeYear10 As Double = 0, Optional ByVal dblWeightedAverageDischargeYear25 As Double = 0, Optional ByVal dblWeightedAverageDischargeYear50 As Double = 0, Optional ByVal dblWeightedAverageDischargeYear100 As Double = 0, Optional ByVal dblWeightedAverageDischargeYear200 As Double = 0, Optional ByVal dblWeightedAverageDischargeYear500 As Double = 0)
        ' Main-table slot of the same number, or 0 when GetGageStationIndex finds none. It serves
        ' both as the target of the forward link and as the back link stored on the new record.
        Dim Index1 As Integer

        ' Worked example: 2342200 is GageStations(8) and is the first call in LoadGageStations.
        ' GageStations(8).SmallStreamDataIndex therefore becomes 0, and
        ' SmallStreamGageStations(0).GageStationIndex becomes 8. A number missing from the main
        ' table, such as 2363055, leaves Index1 at 0 and sets no back link.
        Index1 = GetGageStationIndex(lngStationNumber)
        ' Only the forward link is conditional. The new record below is created and counted
        ' whether or not the main table holds the number.
        If Index1 > 0 Then
            ' This uses the counter before it is incremented, so the stored value is the slot
            ' written just below. Moving the increment above this line would link to the next
            ' slot, which is still empty.
            GageStations(Index1).SmallStreamDataIndex = NumberSmallStreamGageStations
        End If
        ' Writes the slot at the current count with a new object. StationData below receives the
        ' station number again along with the rest of the data.
        SmallStreamGageStations(NumberSmallStreamGageStations) = New clsSmallStreamGageStation(lngStationNumber)
        ' The With target is evaluated once and is the object created on the previous line. Both
        ' statements inside therefore act on that new record, not on whatever the slot held
        ' before.
        With SmallStreamGageStations(NumberSmallStreamGageStations)
            ' 0 here means the station has no main-table entry, since slot 0 of GageStations is
            ' the placeholder.
            .GageStationIndex = Index1
            ' Passes all 24 parameters through in this sub's own order. A change to this sub's
            ' parameter list has to be repeated in this call, because nothing matches the values
            ' by name.
            .StationData(lngStationNumber, strStationName, dblDrainageArea, intPeriodOfRecord, strRecordDates, dblSlope, dblLogPearsonDischargeYear1_5, dblLogPearsonDischargeYear2, dblLogPearsonDischargeYear5, dblLogPearsonDischargeYear10, dblLogPearsonDischargeYear25, dblLogPearsonDischargeYear50, dblLogPearsonDischargeYear100, dblLogPearsonDischargeYear200, dblLogPearsonDischargeYear500, dblWeightedAverageDischargeYear1_5, dblWeightedAverageDischargeYear2, dblWeightedAverageDischargeYear5, dblWeightedAverageDischargeYear10, dblWeightedAverageDischargeYear25, dblWeightedAverageDischargeYear50, dblWeightedAverageDischargeYear100, dblWeightedAverageDischargeYear200, dblWeightedAverageDischargeYear500)
        End With
        ' Incremented last, so the count covers only slots that are fully filled. After the call
        ' it is one past the last used slot.
        NumberSmallStreamGageStations += 1

    End Sub
    ''' <summary>
    ''' Builds both tables in a fixed order: construct every main station, set the count, fill in
    ''' the station details, then add the small-stream records that link back to them. Running it a
    ''' second time creates new main-table objects but appends the small-stream records after the
    ''' existing ones.
    ''' </summary>
    Public Sub LoadGageStations()
        ' Slot 0 holds a placeholder with station number 0, so a lookup result of 0 never points
        ' at a real station. GetGageStationIndex starts scanning at slot 1, so this entry is never
        ' returned as a match.
        GageStations(0) = New clsGageStation(0, 0, 0)
        ' Each constructor gets the station number and two further values. The number is the key
        ' that SetGageStationData and AddSmallStreamGageStationData match against. Stations with
        ' no SetGageStationData call below, such as 2337500 and 2338660, keep only what the
        ' constructor sets.
        GageStations(1) = New clsGageStation(2337500, 128.3, 129.1)
        ' Slot 2 (2338660) gets no SetGageStationData call and no small-stream record.
        ' GetGageStationIndex still finds it at slot 2, because matching needs only the number
        ' given to the constructor.
        GageStations(2) = New clsGageStation(2338660, 126.8, 118.5)
        ' Slot 3 is the first station that SetGageStationData fills, and its call is the first in
        ' that list. Its lookup takes three comparisons.
        GageStations(3) = New clsGageStation(2339225, 118.7, 114.1)
        ' Slot 4 (2340500) sits between two stations that do get details. The details calls find
        ' their slots by number, so leaving this one out does not shift any other station's data.
        GageStations(4) = New clsGageStation(2340500, 124.7, 100.4)
        GageStations(5) = New clsGageStation(2340750, 120.7, 102.3)
        GageStations(6) = New clsGageStation(2341800, 132.5, 88.7)
        GageStations(7) = New clsGageStation(2342150, 124.1, 86.3)
        ' Slot 8 (2342200) ends up with two separate objects: this one, filled by
        ' SetGageStationData, and a small-stream record linked from it. Each holds its own
        ' discharge values, and a caller reads whichever table it indexes.
        GageStations(8) = New clsGageStation(2342200, 118.5, 93.9)
        GageStations(9) = New clsGageStation(2342500, 126.7, 85.1)
        GageStations(10) = New clsGageStation(2342933, 118.1, 74)
        GageStations(11) = New clsGageStation(2343275, 121.3, 57.5)
        GageStations(12) = New clsGageStation(2343300, 122.8, 54.3)
        ' Slot 13 (2343700) is reached twice during loading. SetGageStationData fills its details,
        ' and the second small-stream call sets its SmallStreamDataIndex to 1.
        GageStations(13) = New clsGageStation(2343700, 122.1, 50)
        GageStations(14) = New clsGageStation(2356100, 134.7, 52.5)
        GageStations(15) = New clsGageStation(2357000, 136.2, 38.8)
        GageStations(16) = New clsGageStation(2358785, 121.2, 38.1)
        GageStations(17) = New clsGageStation(2360000, 111.9, 61.2)
        GageStations(18) = New clsGageStation(2360275, 109.9, 53.6)
        GageStations(19) = New clsGageStation(2360500, 113.1, 50.5)
        GageStations(20) = New clsGageStation(2361000, 108.9, 49.3)
        GageStations(21) = New clsGageStation(2362610, 109.8, 75.1)
        GageStations(22) = New clsGageStation(2363000, 103.3, 58.7)
        ' Slot 23 holds 2363005, while slot 22 holds 2363000. Lookups compare whole numbers for
        ' equality, so neighbouring numbers never match each other.
        GageStations(23) = New clsGageStation(2363005, 102.6, 58.4)
        GageStations(24) = New clsGageStation(2364000, 94.7, 51.7)
        GageStations(25) = New clsGageStation(2364500, 93.7, 40.8)
        ' Slot 26 (2365310) is linked to small-stream slot 4. That slot number comes from the
        ' order of the add calls, not from the main slot.
        GageStations(26) = New clsGageStation(2365310, 109.7, 38.4)
        GageStations(27) = New clsGageStation(2367000, 91.8, 22.7)
        GageStations(28) = New clsGageStation(2367500, 87.1, 46.4)
        GageStations(29) = New clsGageStation(2367800, 80, 36.8)
        GageStations(30) = New clsGageStation(2368000, 77.2, 27.5)
        GageStations(31) = New clsGageStation(2369000, 79, 25.5)
        GageStations(32) = New clsGageStation(2369800, 74.7, 37.6)
        GageStations(33) = New clsGageStation(2370000, 73.8, 30.4)
        GageStations(34) = New clsGageStation(2370500, 66.4, 25.8)
        GageStations(35) = New clsGageStation(2370700, 61.4, 24.8)
        GageStations(36) = New clsGageStation(2371000, 96.6, 67.4)
        ' Slot 37 (2371200) gets SmallStreamDataIndex 5 from the sixth small-stream call, after
        ' its details call has run.
        GageStations(37) = New clsGageStation(2371200, 92.8, 66.2)
        GageStations(38) = New clsGageStation(2371500, 88.8, 57.5)
        GageStations(39) = New clsGageStation(2372000, 88, 62.9)
        GageStations(40) = New clsGageStation(2372250, 83.9, 58.2)
        GageStations(41) = New clsGageStation(2372500, 77.9, 45.8)
        GageStations(42) = New clsGageStation(2372800, 76.4, 64.7)
        GageStations(43) = New clsGageStation(2373000, 72.1, 52.9)
        GageStations(44) = New clsGageStation(2373500, 76.2, 53.9)
        GageStations(45) = New clsGageStation(2374000, 71.9, 42.4)
        GageStations(46) = New clsGageStation(2374500, 65.9, 51.5)
        GageStations(47) = New clsGageStation(2374970, 53.3, 39.9)
        GageStations(48) = New clsGageStation(2375000, 57.3, 36.8)
        GageStations(49) = New clsGageStation(2377500, 45.5, 24.2)
        GageStations(50) = New clsGageStation(2378500, 40.5, 19.8)
        ' Slot 51 (2388200) has no SetGageStationData call. The small-stream load still finds it
        ' and sets its SmallStreamDataIndex to 37, so a station can carry a small-stream link
        ' without any details.
        GageStations(51) = New clsGageStation(2388200, 117, 161.4)
        GageStations(52) = New clsGageStation(2397500, 116.1, 148.4)
        GageStations(53) = New clsGageStation(2397830, 113.4, 167.8)
        GageStations(54) = New clsGageStation(2398000, 115.1, 163.1)
        GageStations(55) = New clsGageStation(2398300, 110, 156.6)
        GageStations(56) = New clsGageStation(2398500, 108.5, 155.5)
        GageStations(57) = New clsGageStation(2399000, 106.3, 160.4)
        GageStations(58) = New clsGageStation(2399200, 104.9, 156.4)
        GageStations(59) = New clsGageStation(2400000, 108.2, 144.3)
        ' Slot 60 (2400033) gets details from its SetGageStationData call and, later, a link to
        ' small-stream slot 6.
        GageStations(60) = New clsGageStation(2400033, 105.5, 140.4)
        GageStations(61) = New clsGageStation(2400100, 107.1, 148.3)
        GageStations(62) = New clsGageStation(2400500, 95.5, 146)
        GageStations(63) = New clsGageStation(2401000, 94.2, 149.3)
        GageStations(64) = New clsGageStation(2401370, 83.8, 138.9)
        GageStations(65) = New clsGageStation(2401390, 87.4, 139.7)
        GageStations(66) = New clsGageStation(2401470, 89.9, 144.6)
        GageStations(67) = New clsGageStation(2401500, 92.1, 142.2)
        GageStations(68) = New clsGageStation(2404000, 97.6, 130.2)
        GageStations(69) = New clsGageStation(2404400, 92.6, 129.2)
        GageStations(70) = New clsGageStation(2404500, 91.7, 129.8)
        GageStations(71) = New clsGageStation(2405500, 83.8, 125.4)
        GageStations(72) = New clsGageStation(2406500, 88.5, 122.3)
        GageStations(73) = New clsGageStation(2407000, 84.7, 119.8)
        GageStations(74) = New clsGageStation(2407500, 78.9, 120.3)
        GageStations(75) = New clsGageStation(2407680, 75.8, 115.7)
        GageStations(76) = New clsGageStation(2408500, 89.2, 107.2)
        GageStations(77) = New clsGageStation(2408540, 87.6, 106.2)
        GageStations(78) = New clsGageStation(2409000, 86.5, 108.7)
        ' Slot 79 (2409540) is linked from small-stream slot 8. A lookup for it costs 79
        ' comparisons, done once by the details call and once by the add call.
        GageStations(79) = New clsGageStation(2409540, 84.8, 102.7)
        ' Slot 80 (2410000) is linked to small-stream slot 9, the tenth add call.
        GageStations(80) = New clsGageStation(2410000, 92.1, 97.7)
        GageStations(81) = New clsGageStation(2411000, 88.2, 95.2)
        ' Slot 82 (2411735) is like slot 51: it gets a small-stream link (slot 39) but no
        ' SetGageStationData call. The link works only because this constructor runs before the
        ' small-stream load.
        GageStations(82) = New clsGageStation(2411735, 127.2, 140.9)
        GageStations(83) = New clsGageStation(2411800, 122.3, 138.8)
        GageStations(84) = New clsGageStation(2411990, 116.7, 137.9)
        GageStations(85) = New clsGageStation(2412000, 109.8, 133.5)
        GageStations(86) = New clsGageStation(2412065, 110.1, 132.1)
        GageStations(87) = New clsGageStation(2412500, 108.2, 121.4)
        GageStations(88) = New clsGageStation(2413300, 114, 125.5)
        ' Slot 89 (2413400) is linked to small-stream slot 10.
        GageStations(89) = New clsGageStation(2413400, 113.5, 121.7)
        GageStations(90) = New clsGageStation(2413475, 111.4, 121.4)
        GageStations(91) = New clsGageStation(2413500, 109.6, 122.3)
        GageStations(92) = New clsGageStation(2414500, 109.3, 113.7)
        ' Slot 93 (2414800) is linked to small-stream slot 11.
        GageStations(93) = New clsGageStation(2414800, 97.5, 113.7)
        GageStations(94) = New clsGageStation(2415000, 99.5, 111.8)
        ' Slot 95 (2416481) is linked to small-stream slot 12. The two records hold separate
        ' discharge lists.
        GageStations(95) = New clsGageStation(2416481, 103.1, 101.2)
        GageStations(96) = New clsGageStation(2418500, 99.5, 91.6)
        GageStations(97) = New clsGageStation(2419000, 105.5, 90.5)
        GageStations(98) = New clsGageStation(2420000, 83.6, 87.8)
        GageStations(99) = New clsGageStation(2421000, 87, 84.1)
        ' Slot 100 (2421105) is linked to small-stream slot 13.
        GageStations(100) = New clsGageStation(2421105, 85.3, 75.7)
        ' Slot 101 (2421300) is linked to small-stream slot 14. Its details call uses region 2.
        GageStations(101) = New clsGageStation(2421300, 72.1, 89.3)
        GageStations(102) = New clsGageStation(2422000, 74.8, 82.5)
        GageStations(103) = New clsGageStation(2422500, 68.3, 94)
        GageStations(104) = New clsGageStation(2423000, 64.8, 87.3)
        GageStations(105) = New clsGageStation(2423500, 70.9, 122.3)
        GageStations(106) = New clsGageStation(2423555, 68.9, 119.5)
        GageStations(107) = New clsGageStation(2423800, 66.7, 111.2)
        GageStations(108) = New clsGageStation(2424000, 61, 107)
        ' Slot 109 (2424010) is linked to small-stream slot 15.
        GageStations(109) = New clsGageStation(2424010, 65.4, 104.9)
        GageStations(110) = New clsGageStation(2424500, 57.8, 97)
        GageStations(111) = New clsGageStation(2424940, 62.5, 92.2)
        GageStations(112) = New clsGageStation(2425000, 59.8, 88.8)
        GageStations(113) = New clsGageStation(2425500, 65.9, 75.6)
        GageStations(114) = New clsGageStation(2425655, 65.7, 81.7)
        GageStations(115) = New clsGageStation(2426000, 55, 88.7)
        GageStations(116) = New clsGageStation(2427250, 63.2, 72.6)
        ' Slot 117 (2427300) is linked to small-stream slot 16.
        GageStations(117) = New clsGageStation(2427300, 62.4, 70.3)
        GageStations(118) = New clsGageStation(2427500, 53.2, 76.9)
        GageStations(119) = New clsGageStation(2427700, 48.1, 73.4)
        GageStations(120) = New clsGageStation(2427875, 54.9, 71.1)
        ' Slot 121 holds 2428500. The small-stream number 2428300 is not in this table, so that
        ' record gets GageStationIndex 0 even though the numbers are close.
        GageStations(121) = New clsGageStation(2428500, 52.6, 58.5)
        GageStations(122) = New clsGageStation(2429000, 54.5, 56.8)
        GageStations(123) = New clsGageStation(2429500, 49.6, 56.3)
        GageStations(124) = New clsGageStation(2429595, 46.2, 45.3)
        GageStations(125) = New clsGageStation(2429650, 39.9, 41)
        ' Slots 126 to 128 get no SetGageStationData call. Of the three, only slot 127 gets a
        ' small-stream link.
        GageStations(126) = New clsGageStation(2429900, 21.6, 168.3)
        ' Slot 127 (2429980) is linked to small-stream slot 30. That record is added after the
        ' 35xxxxx-numbered ones, which shows that the order of the add calls, not the number,
        ' decides the slot.
        GageStations(127) = New clsGageStation(2429980, 27.3, 169.3)
        GageStations(128) = New clsGageStation(2430000, 25.2, 164.7)
        ' Slot 129 (2437800) is linked to small-stream slot 18.
        GageStations(129) = New clsGageStation(2437800, 41.3, 151.6)
        GageStations(130) = New clsGageStation(2438000, 35.2, 149.4)
        GageStations(131) = New clsGageStation(2439000, 30.5, 142.6)
        GageStations(132) = New clsGageStation(2442000, 38.7, 135.3)
        GageStations(133) = New clsGageStation(2442500, 32.1, 129.9)
        GageStations(134) = New clsGageStation(2443000, 25.2, 129.6)
        GageStations(135) = New clsGageStation(2443230, 29.8, 131.3)
        ' Slot 136 (2443730) is linked to small-stream slot 20.
        GageStations(136) = New clsGageStation(2443730, 29.1, 123.9)
        GageStations(137) = New clsGageStation(2444000, 26.6, 119.8)
        GageStations(138) = New clsGageStation(2445000, 32.1, 118.1)
        GageStations(139) = New clsGageStation(2445245, 44.6, 142.9)
        GageStations(140) = New clsGageStation(2445500, 40.4, 133.4)
        GageStations(141) = New clsGageStation(2446000, 42, 125.4)
        GageStations(142) = New clsGageStation(2446500, 41.5, 118.4)
        GageStations(143) = New clsGageStation(2447000, 31.1, 110.5)
        GageStations(144) = New clsGageStation(2448000, 17.4, 112.9)
        GageStations(145) = New clsGageStation(2448500, 25.5, 106.7)
        ' Slot 146 (2448620) gets small-stream slot 32 but no details call, so its object gains
        ' only that link beyond its constructor values.
        GageStations(146) = New clsGageStation(2448620, 20.2, 103.4)
        GageStations(147) = New clsGageStation(2448900, 24.9, 102.1)
        GageStations(148) = New clsGageStation(2449000, 29.8, 102.7)
        GageStations(149) = New clsGageStation(2449245, 35.1, 103)
        ' Slot 150 (2449400) is linked to small-stream slot 21.
        GageStations(150) = New clsGageStation(2449400, 29.5, 97.8)
        GageStations(151) = New clsGageStation(2450000, 72.6, 145.3)
        GageStations(152) = New clsGageStation(2450180, 67.5, 140.8)
        ' Slot 153 (2450200) is linked to small-stream slot 22.
        GageStations(153) = New clsGageStation(2450200, 65, 143.8)
        GageStations(154) = New clsGageStation(2450250, 53, 155.9)
        GageStations(155) = New clsGageStation(2450825, 52.3, 148.4)
        GageStations(156) = New clsGageStation(2451000, 56.8, 146.1)
        GageStations(157) = New clsGageStation(2453000, 57.3, 142.2)
        GageStations(158) = New clsGageStation(2453950, 53.4, 138.7)
        GageStations(159) = New clsGageStation(2454000, 54.3, 136.8)
        GageStations(160) = New clsGageStation(2454200, 53.4, 133.5)
        GageStations(161) = New clsGageStation(2454500, 83.5, 150.4)
        GageStations(162) = New clsGageStation(2455000, 78, 146.5)
        GageStations(163) = New clsGageStation(2455500, 72.5, 139.4)
        GageStations(164) = New clsGageStation(2456000, 70.9, 136.1)
        GageStations(165) = New clsGageStation(2456500, 65.5, 134.9)
        GageStations(166) = New clsGageStation(2462000, 61.5, 125.3)
        ' Slot 167 (2462600) is linked to small-stream slot 23.
        GageStations(167) = New clsGageStation(2462600, 50.3, 128)
        GageStations(168) = New clsGageStation(2462800, 58.5, 120.3)
        GageStations(169) = New clsGageStation(2463500, 51.6, 116.7)
        GageStations(170) = New clsGageStation(2464000, 47, 126.4)
        GageStations(171) = New clsGageStation(2465000, 47.3, 116.6)
        ' Slot 172 (2465205) is linked to small-stream slot 25.
        GageStations(172) = New clsGageStation(2465205, 43.9, 117.3)
        GageStations(173) = New clsGageStation(2465493, 45.7, 108.9)
        GageStations(174) = New clsGageStation(2465500, 46.8, 102.9)
        GageStations(175) = New clsGageStation(2466000, 40.3, 102.7)
        GageStations(176) = New clsGageStation(2466500, 44.3, 92.4)
        GageStations(177) = New clsGageStation(2467000, 38.3, 91.6)
        GageStations(178) = New clsGageStation(2467500, 28.6, 93.6)
        GageStations(179) = New clsGageStation(2468000, 24, 88.7)
        GageStations(180) = New clsGageStation(2468500, 41, 84.7)
        GageStations(181) = New clsGageStation(2469000, 28.8, 84.3)
        GageStations(182) = New clsGageStation(2469500, 29.2, 79.5)
        GageStations(183) = New clsGageStation(2469550, 38.3, 74.5)
        GageStations(184) = New clsGageStation(2469700, 24.7, 68.8)
        GageStations(185) = New clsGageStation(2469800, 33.7, 63.4)
        GageStations(186) = New clsGageStation(2470100, 40.9, 56)
        GageStations(187) = New clsGageStation(2470630, 33.9, 36.6)
        GageStations(188) = New clsGageStation(2471001, 29.7, 29.2)
        ' Slots 189 to 195 get neither a details call nor a small-stream link, yet every lookup
        ' for a higher slot or a missing number still scans past them.
        GageStations(189) = New clsGageStation(2473500, -0.3, 61.5)
        GageStations(190) = New clsGageStation(2474500, -0.3, 48.8)
        GageStations(191) = New clsGageStation(2475500, 6.4, 84.8)
        GageStations(192) = New clsGageStation(2477000, 9.1, 79.4)
        GageStations(193) = New clsGageStation(2479155, 2.4, 37.6)
        GageStations(194) = New clsGageStation(2479160, 5.6, 31.3)
        GageStations(195) = New clsGageStation(2479300, 9.7, 27)
        GageStations(196) = New clsGageStation(2479431, 22.8, 42.3)
        GageStations(197) = New clsGageStation(2479560, 19.8, 29.4)
        ' Slot 198 (2479980) is linked to small-stream slot 26. It is the last number below
        ' 3000000 in this table.
        GageStations(198) = New clsGageStation(2479980, 24.1, 28.4)
        ' Slot 199 starts a block of higher numbers. Because the numbers are unique, position
        ' affects only scan length, so these entries could sit anywhere without changing which
        ' slot a number resolves to.
        GageStations(199) = New clsGageStation(3567200, 114.5, 175.3)
        GageStations(200) = New clsGageStation(3571800, 101.7, 187.2)
        GageStations(201) = New clsGageStation(3572110, 97.3, 179.8)
        GageStations(202) = New clsGageStation(3572900, 95.4, 159.5)
        GageStations(203) = New clsGageStation(3573000, 89.8, 156.6)
        GageStations(204) = New clsGageStation(3574500, 85.8, 168.2)
        ' Slot 205 (3574700) gets small-stream slot 27 but no details call.
        GageStations(205) = New clsGageStation(3574700, 84, 184.4)
        GageStations(206) = New clsGageStation(3575000, 80.6, 175.3)
        GageStations(207) = New clsGageStation(3575500, 78.4, 166.3)
        GageStations(208) = New clsGageStation(3575830, 74, 170.8)
        GageStations(209) = New clsGageStation(3576250, 70.3, 172.8)
        GageStations(210) = New clsGageStation(3576400, 68.5, 174.7)
        GageStations(211) = New clsGageStation(3576500, 67, 159)
        GageStations(212) = New clsGageStation(3577000, 60.8, 162.7)
        GageStations(213) = New clsGageStation(3577110, 64.2, 163.4)
        GageStations(214) = New clsGageStation(3583300, 68.7, 193.4)
        GageStations(215) = New clsGageStation(3584000, 61.9, 189.5)
        GageStations(216) = New clsGageStation(3585300, 60.3, 179.9)
        GageStations(217) = New clsGageStation(3586500, 55.3, 169.8)
        GageStations(218) = New clsGageStation(3588000, 54.5, 190.7)
        GageStations(219) = New clsGageStation(3588400, 49.1, 186.7)
        GageStations(220) = New clsGageStation(3588500, 47.5, 182.7)
        GageStations(221) = New clsGageStation(3589500, 44.9, 173.9)
        GageStations(222) = New clsGageStation(3590000, 43.9, 174.8)
        GageStations(223) = New clsGageStation(3591570, 47.6, 157.3)
        GageStations(224) = New clsGageStation(3591800, 41.6, 155.8)
        GageStations(225) = New clsGageStation(3592200, 34.4, 165.4)
        GageStations(226) = New clsGageStation(3592300, 33.9, 163.1)
        GageStations(227) = New clsGageStation(3592500, 31.3, 169.4)
        GageStations(228) = New clsGageStation(3594160, 31.4, 193)
        ' This fills slot 229, the array's upper bound. One more station would need the array
        ' bound, a line like this and the count below raised together. A lookup for 3594200 scans
        ' all 229 slots.
        GageStations(229) = New clsGageStation(3594200, 35.9, 194.2)
        ' This count must be set before the SetGageStationData calls below. Each of those calls
        ' finds its station through GetGageStationIndex, which scans only slots 1 to
        ' NumberGageStations. With the count still 0, every call would find nothing and be skipped
        ' without an error. The value is the highest filled slot (229), not the number of objects,
        ' because slot 0 holds the placeholder.
        NumberGageStations = 229
        ' Arguments are station number, region, drainage area, period of record and name, then
        ' nine Log-Pearson and nine weighted-average discharges for 1.5, 2, 5, 10, 25, 50, 100,
        ' 200 and 500 years. Only stations constructed above receive data. The calls can run in
        ' any order, because each one finds its slot by number.
        SetGageStationData(2339225, 1, 60.2, 12, "Wehadkee Creek below Rock Mills", 1930, 2750, 5150, 7240, 10500, 13500, 16900, 20800, 26900, 2080, 2910, 5420, 7590, 10800, 13400, 16300, 19400, 23800)
        ' Resolves to slot 5. Slot 4 in between gets no details, which is harmless because each
        ' call finds its slot by number.
        SetGageStationData(2340750, 1, 99.7, 22, "Osanappa Creek near Fairfax", 2950, 3850, 6160, 8000, 10700, 13000, 15600, 18400, 22700, 3060, 3980, 6500, 8640, 11800, 14300, 17000, 20000, 24300)
        ' 2342150 resolves to slot 7 after seven comparisons.
        SetGageStationData(2342150, 4, 162, 20, "Uchee Creek near Seale", 2860, 4340, 8570, 12000, 17100, 21400, 26000, 31000, 38200, 2900, 4290, 8130, 11000, 15000, 18300, 22100, 26200, 32100)
        ' Slot 8. The small-stream record added later for this number repeats drainage area 6.67
        ' and period 16 but is a separate object with its own discharges, so changing one leaves
        ' the other as it was.
        SetGageStationData(2342200, 1, 6.67, 16, "Phelps Creek near Opelika", 554, 812, 1490, 2020, 2760, 3350, 3980, 4650, 5580, 568, 821, 1500, 2050, 2810, 3420, 4060, 4740, 5680)
        SetGageStationData(2342500, 4, 322, 57, "Uchee Creek near Fort Mitchell", 6340, 8880, 15500, 20600, 28000, 34100, 40700, 47800, 58100, 6210, 8620, 14700, 19100, 25300, 30500, 36500, 43000, 52400)
        SetGageStationData(2342933, 4, 112, 40, "South Fork Cowikee Creek near Batesville", 4090, 5300, 8400, 10800, 14400, 17500, 20800, 24600, 30200, 3910, 5030, 7790, 9840, 12900, 15600, 18600, 22000, 27000)
        SetGageStationData(2343275, 4, 48.7, 26, "Abbie Creek near Abbeville", 960, 1390, 2940, 4600, 7730, 11100, 15500, 21500, 32300, 1020, 1480, 3130, 4720, 7190, 9460, 12200, 15700, 21300)
        SetGageStationData(2343300, 4, 146, 36, "Abbie Creek near Haleburg", 2010, 2780, 5170, 7420, 11200, 14900, 19500, 25100, 34500, 2090, 2890, 5540, 8010, 11800, 15200, 19000, 23600, 30900)
        ' Slot 13. This station also becomes small-stream slot 1.
        SetGageStationData(2343700, 4, 14, 15, "Stevenson Creek near Headland", 775, 1060, 1830, 2450, 3370, 4150, 5010, 5980, 7410, 767, 1040, 1790, 2400, 3280, 4020, 4850, 5760, 7060)
        SetGageStationData(2358785, 4, 103, 11, "Cowarts Creek near Cottonwood", 3740, 5250, 9290, 12600, 17400, 21600, 26200, 31300, 38800, 3310, 4470, 7250, 9220, 12100, 14700, 17600, 21000, 25800)
        SetGageStationData(2360000, 4, 86.8, 30, "West Fork Choctawhatchee Riv @ Blue Springs", 1410, 2050, 4050, 5920, 9030, 12000, 15500, 19800, 26800, 1480, 2150, 4310, 6260, 9190, 11700, 14600, 18000, 23200)
        SetGageStationData(2360275, 4, 102, 29, "Judy Creek near Ozark", 2150, 3130, 6530, 10000, 16300, 22800, 31200, 41900, 61000, 2170, 3130, 6270, 8990, 13100, 17000, 21800, 27700, 37300)
        SetGageStationData(2360500, 4, 291, 18, "East Fork Choctawhatchee Riv near Midland City", 3400, 4890, 9790, 14600, 22800, 31000, 41200, 53900, 75500, 3560, 5070, 10000, 14300, 20500, 25900, 32200, 39800, 51400)
        SetGageStationData(2361000, 4, 686, 76, "Choctawhatchee River near Newton", 6460, 8870, 16500, 23800, 36400, 48800, 64300, 83700, 117000, 6500, 8910, 16600, 23700, 35000, 45600, 58500, 74300, 101000)
        SetGageStationData(2362610, 4, 18.7, 12, "Pea Riviver near Midway", 2800, 3150, 3770, 4180, 4670, 5040, 5400, 5770, 6250, 2090, 2340, 2830, 3280, 4080, 4790, 5560, 6370, 7470)
        SetGageStationData(2363000, 4, 498, 66, "Pea River near Ariton", 4860, 7050, 13500, 19200, 28200, 36400, 45800, 56700, 73600, 4920, 7110, 13600, 19200, 27600, 34800, 43200, 52800, 67300)
        ' Slot 23. The drainage area 0.76 is a Double and passes through unrounded.
        SetGageStationData(2363005, 4, 0.76, 13, "Pea River tributary near Roeton", 93, 136, 256, 355, 504, 631, 772, 927, 1160, 101, 146, 280, 394, 560, 698, 847, 1010, 1240)
        SetGageStationData(2364000, 4, 959, 59, "Pea River at Elba", 9430, 12800, 21900, 29200, 40100, 49400, 59700, 71200, 88500, 9390, 12700, 21800, 29000, 39500, 48300, 58100, 69000, 85300)
        SetGageStationData(2364500, 4, 1182, 49, "Pea River near Samson", 9450, 12300, 19800, 25800, 34900, 42800, 51600, 61600, 76900, 9480, 12400, 20500, 27300, 37600, 45900, 55100, 65400, 80700)
        ' Slot 26, which is also linked to small-stream slot 4.
        SetGageStationData(2365310, 4, 1.44, 10, "Grants Branch tributary near Fadette", 260, 367, 650, 878, 1210, 1490, 1800, 2130, 2630, 239, 324, 539, 700, 943, 1160, 1400, 1660, 2040)
        SetGageStationData(2367500, 4, 114, 31, "Lightwood Knot Creek at Babbie", 2820, 3420, 6440, 9480, 15000, 20600, 27900, 37400, 54200, 2780, 3410, 6320, 8940, 13000, 16800, 21400, 27200, 36600)
        SetGageStationData(2367800, 4, 461, 12, "Yellow River near Wing", 4980, 6350, 10400, 14100, 20200, 25900, 32900, 41300, 55400, 5150, 6700, 11900, 16500, 23300, 28700, 35000, 42000, 52600)
        SetGageStationData(2369800, 4, 87.7, 36, "Blackwater River near Bradley", 1560, 2450, 5540, 8600, 13800, 18900, 25100, 32700, 45100, 1610, 2500, 5440, 8000, 11800, 15200, 19300, 24200, 31900)
        SetGageStationData(2371000, 4, 257, 27, "Conecuh River near Troy", 3490, 5400, 11200, 16100, 23700, 30200, 37500, 45600, 57600, 3560, 5400, 10700, 14800, 20500, 25400, 30900, 37100, 46200)
        ' Slot 37, which is also linked to small-stream slot 5.
        SetGageStationData(2371200, 4, 8.87, 30, "Indian Creek near Troy", 387, 569, 1180, 1780, 2840, 3880, 5200, 6840, 9630, 404, 591, 1220, 1790, 2660, 3450, 4390, 5510, 7290)
        SetGageStationData(2371500, 4, 500, 67, "Conecuh River at Brantley", 4810, 6910, 12200, 16100, 21400, 25600, 30000, 34400, 40600, 4870, 6980, 12500, 16700, 22600, 27200, 32100, 37000, 43900)
        SetGageStationData(2372000, 4, 254, 28, "Patsaliga Creek at Luverne", 4330, 6270, 11700, 16200, 22800, 28500, 34800, 41800, 52100, 4290, 6120, 11100, 14800, 20100, 24600, 29700, 35500, 43900)
        SetGageStationData(2372250, 4, 442, 29, "Patsaliga Creek near Brantley", 4450, 6570, 13200, 19200, 28800, 37800, 48300, 60600, 80300, 4570, 6690, 13200, 18700, 26600, 33400, 41200, 50400, 64300)
        SetGageStationData(2372500, 4, 1344, 58, "Conecuh River near Andalusia", 10100, 13800, 23300, 31000, 42100, 51500, 61800, 73200, 90100, 10100, 13800, 23700, 31800, 43400, 52900, 63300, 74800, 91600)
        SetGageStationData(2372800, 4, 37.8, 11, "Stallings Creek near Greenville", 2350, 3060, 4640, 5720, 7120, 8190, 9260, 10400, 11800, 2010, 2560, 3810, 4740, 6140, 7350, 8680, 10100, 12100)
        SetGageStationData(2373000, 4, 470, 63, "Sepulga River near McKenzie", 6240, 8780, 15500, 20800, 28400, 34700, 41500, 48900, 59700, 6210, 8700, 15200, 20300, 27400, 33300, 39800, 47000, 57300)
        ' Slot 44, the last of a run of full calls before the first region-0 entry.
        SetGageStationData(2373500, 4, 307, 35, "Pigeon Creek near Thad", 3530, 5280, 10500, 15100, 22200, 28600, 35800, 44000, 56500, 3620, 5360, 10600, 14900, 21100, 26300, 32300, 39100, 49100)
        ' Region-0 entries like this one pass only the nine Log-Pearson discharges. All nine
        ' weighted-average values therefore reach StationData as 0.
        SetGageStationData(2374000, 0, 2495, 24, "Conecuh River near Brooklyn", 21700, 29400, 48200, 62400, 82100, 97900, 115000, 132000, 158000)
        ' Slot 46. This call is back to all eighteen discharges, so none of its values fall back
        ' to the optional 0.
        SetGageStationData(2374500, 4, 176, 67, "Murder Creek near Evergreem", 2360, 3440, 7030, 10600, 16700, 22800, 30400, 39800, 56000, 2400, 3490, 7130, 10600, 16000, 21000, 27100, 34500, 46800)
        SetGageStationData(2374970, 4, 79.4, 12, "Sizemore Creek near Robinsonville", 3580, 4610, 7220, 9290, 12300, 14900, 17700, 20800, 25500, 3110, 3940, 5970, 7520, 9860, 11900, 14200, 16800, 20600)
        SetGageStationData(2375000, 4, 330, 37, "Big Escambia Creek at Flomaton", 6260, 7180, 13100, 18600, 27800, 36700, 47700, 61000, 83400, 6090, 7060, 12600, 17400, 24500, 31000, 38800, 48200, 63100)
        SetGageStationData(2377500, 4, 92.2, 26, "Styx River near Loxley", 2210, 3150, 6470, 9920, 16300, 22900, 31600, 43000, 63500, 2210, 3120, 6100, 8670, 12600, 16200, 20800, 26600, 35900)
        SetGageStationData(2378500, 4, 55.3, 34, "Fish River near Silver Hill", 1230, 1960, 4550, 7150, 11700, 16200, 21800, 28600, 39900, 1270, 1990, 4390, 6440, 9480, 12300, 15700, 19800, 26200)
        ' Slot 55 (2398300). Slots 51 to 54 before it get no details, though slot 51 later gets a
        ' small-stream link.
        SetGageStationData(2398300, 1, 366, 64, "Chattooga River above Gaylesville", 6910, 8790, 13300, 16800, 21600, 25600, 29900, 34600, 41400, 7010, 8910, 13600, 17400, 22700, 27000, 31500, 36500, 43600)
        SetGageStationData(2398500, 1, 379, 24, "Chattooga River at Gaylesville", 7380, 9370, 14000, 17300, 21800, 25400, 29300, 33300, 39000, 7600, 9660, 14800, 18800, 24400, 28800, 33200, 38100, 44800)
        SetGageStationData(2399000, 1, 125, 34, "Little River near Jamestown", 7600, 9950, 15000, 18500, 22900, 26200, 29600, 32900, 37400, 7300, 9540, 14400, 17600, 21700, 24900, 28300, 31600, 35900)
        SetGageStationData(2399200, 1, 199, 48, "Little River near Blue Pond", 10500, 13600, 20700, 25800, 32800, 38300, 44100, 50100, 58600, 10200, 13200, 20000, 24700, 31200, 36300, 41800, 47300, 55000)
        SetGageStationData(2400000, 1, 116, 20, "Terrapin Creek near Piedmont", 5570, 7570, 12200, 15500, 19900, 23300, 26700, 30300, 35100, 5400, 7290, 11700, 14800, 18900, 22200, 25500, 28900, 33400)
        ' Slot 60. This station is also the seventh small-stream record, in slot 6.
        SetGageStationData(2400033, 1, 4.62, 11, "Nances Creek near White Plains", 548, 693, 1000, 1210, 1470, 1670, 1870, 2070, 2340, 540, 691, 1060, 1360, 1790, 2120, 2440, 2820, 3320)
        SetGageStationData(2400100, 1, 252, 42, "Terrapin Creep at Ellisville", 5750, 7420, 11500, 14600, 18900, 22500, 26300, 30500, 36600, 5840, 7540, 11800, 15200, 20000, 23900, 27800, 32300, 38700)
        ' Region-0 call with nine discharges. The nine weighted-average parameters take their
        ' optional default 0. It resolves to slot 62.
        SetGageStationData(2400500, 0, 5805, 71, "Coosa river at Gadsden", 41000, 47400, 60300, 68800, 79400, 87400, 95300, 103000, 114000)
        SetGageStationData(2401000, 1, 182, 51, "Big Wills Creek near Reece City", 4220, 5480, 8530, 10800, 14100, 16700, 19600, 22700, 27100, 4300, 5580, 8780, 11300, 15000, 17800, 20900, 24300, 29000)
        SetGageStationData(2401370, 1, 45, 16, "Big Canoe Creek at Springville", 2200, 2670, 3670, 4350, 5240, 5930, 6630, 7350, 8350, 2220, 2720, 3940, 4950, 6360, 7460, 8470, 9680, 11300)
        SetGageStationData(2401390, 1, 141, 38, "Big Canoe Creek at Ashville", 4730, 5580, 7470, 8820, 10600, 12100, 13600, 15100, 17400, 4750, 5640, 7740, 9410, 11700, 13600, 15400, 17300, 20200)
        SetGageStationData(2401470, 1, 22.3, 15, "Little Canoe Creek near Steele", 1200, 1650, 2650, 3330, 4180, 4800, 5420, 6030, 6820, 1240, 1690, 2780, 3630, 4770, 5630, 6450, 7370, 8580)
        SetGageStationData(2401500, 1, 253, 28, "Big Canoe Creek near Gadsden", 5840, 7620, 12600, 16800, 23400, 29400, 36500, 44700, 57700, 5970, 7780, 13000, 17400, 24100, 29900, 36500, 43800, 54700)
        SetGageStationData(2404000, 1, 277, 43, "Choccolocco Creek near Jenifer", 4950, 7460, 14200, 19400, 26600, 32300, 38300, 44500, 53000, 5100, 7600, 14400, 19700, 26900, 32500, 38300, 44300, 52500)
        SetGageStationData(2404400, 1, 481, 41, "Choccolocco Creek at Jackson Shoals near Lincoln", 7910, 11000, 19700, 27100, 38500, 48600, 60300, 73700, 94400, 8100, 11200, 20000, 27500, 38700, 48200, 59000, 70900, 88500)
        SetGageStationData(2404500, 1, 496, 27, "Choccolocco Creek near Lincoln", 7890, 11300, 20700, 28500, 40100, 50000, 61100, 73400, 91800, 8190, 11600, 21100, 28900, 40200, 49300, 59300, 70000, 85100)
        SetGageStationData(2405500, 1, 193, 37, "Kelly Creek near Vincent", 5360, 6940, 11200, 14800, 20300, 25100, 30700, 37100, 47100, 5410, 7010, 11400, 15100, 20700, 25400, 30800, 36700, 45600)
        SetGageStationData(2406500, 1, 150, 49, "Talladega Creek at Alpine", 3730, 5550, 10800, 15100, 21600, 27100, 33200, 39900, 49700, 3800, 5610, 10800, 15100, 21300, 26400, 32100, 38100, 46700)
        ' Slot 73, another nine-value call. A caller reading its weighted-average discharges gets
        ' 0 for each return period.
        SetGageStationData(2407000, 0, 8392, 45, "Coosa River at Childersburg", 70000, 84900, 110000, 124000, 139000, 149000, 157000, 165000, 174000)
        SetGageStationData(2407500, 1, 96.5, 21, "Yellowleaf Creek near Wilsonville", 1920, 2840, 6180, 9720, 16400, 23400, 32700, 44900, 67100, 2100, 3050, 6510, 10000, 16000, 21500, 28400, 36400, 49300)
        SetGageStationData(2407680, 1, 32.9, 11, "Waxahatchee Creek near Columbiana", 2550, 3360, 5410, 7030, 9410, 11400, 13600, 16100, 19800, 2390, 3150, 5090, 6540, 8660, 10400, 12300, 14300, 17100)
        SetGageStationData(2408500, 1, 233, 35, "Hatchet Creek near Rockford", 6500, 8840, 15500, 21200, 30100, 38000, 47300, 58100, 75000, 6530, 8850, 15400, 20900, 29200, 36200, 44400, 53300, 66600)
        SetGageStationData(2408540, 1, 263, 24, "Hatchet Creek below Rockford", 6890, 9940, 18100, 24700, 34300, 42200, 50800, 60200, 73800, 6960, 9910, 17800, 23900, 32500, 39300, 46700, 54300, 64900)
        SetGageStationData(2409000, 1, 73.4, 21, "Weogufka Creek near Weogufka", 2040, 2940, 5780, 8440, 12900, 17100, 22300, 28500, 38800, 2160, 3070, 5980, 8660, 12800, 16500, 20700, 25400, 32600)
        ' Slot 79, which the small-stream load also links to its slot 8.
        SetGageStationData(2409540, 1, 1.01, 10, "Proctor Creek near Rockford", 432, 545, 788, 956, 1180, 1350, 1520, 1700, 1940, 355, 456, 679, 829, 1060, 1250, 1450, 1660, 1950)
        ' Slot 80, which is also linked to small-stream slot 9.
        SetGageStationData(2410000, 1, 4.91, 37, "Paterson Creek near Central", 463, 627, 1080, 1460, 2050, 2580, 3180, 3870, 4940, 468, 633, 1100, 1500, 2110, 2650, 3240, 3920, 4930)
        ' Slot 81. Region 0 and nine values, so the trailing nine parameters are 0.
        SetGageStationData(2411000, 0, 10102, 34, "Coosa River at Jordan Dam near Wetumpka", 103000, 130000, 181000, 212000, 247000, 272000, 295000, 317000, 344000)
        ' Slot 85. Slots 82 to 84 are skipped, though slot 82 still gets a small-stream link
        ' later.
        SetGageStationData(2412000, 1, 448, 51, "Tallapoosa river near Heflin", 6330, 7940, 12200, 15600, 20900, 25500, 30700, 36700, 45900, 6520, 8180, 12800, 16700, 22700, 27700, 33100, 39600, 49000)
        SetGageStationData(2412065, 1, 52.8, 11, "Cane Creek at U.S. Hwy. 78 near Heflin", 3100, 3810, 5390, 6520, 8040, 9230, 10500, 11800, 13600, 2980, 3710, 5500, 6910, 8930, 10500, 12100, 13800, 16200)
        SetGageStationData(2412500, 1, 792, 33, "Tallapoosa river near Ofelia", 9940, 13600, 21800, 27500, 34800, 40300, 45800, 51200, 58500, 10300, 14000, 22800, 29300, 37900, 44300, 50400, 57000, 65600)
        SetGageStationData(2413300, 1, 406, 28, "Little Tallapoosa River near Newell", 5680, 7120, 10300, 12500, 15500, 17700, 20100, 22500, 25800, 6000, 7540, 11300, 14400, 18700, 21800, 24900, 28400, 33200)
        ' Slot 89, which is also linked to small-stream slot 10.
        SetGageStationData(2413400, 1, 6.87, 14, "Wedowee Creek above Wedowee", 757, 904, 1210, 1420, 1680, 1880, 2080, 2290, 2570, 740, 901, 1280, 1610, 2070, 2430, 2760, 3170, 3710)
        SetGageStationData(2413475, 1, 46.6, 26, "Wedowee Creek near Wedowee", 2390, 2950, 3930, 4490, 5120, 5530, 5900, 6240, 6650, 2390, 2970, 4100, 4900, 5930, 6670, 7280, 8010, 8940)
        SetGageStationData(2413500, 1, 591, 34, "Little Tallapoosa River near Wedowee", 9580, 12800, 19300, 23400, 28400, 32000, 35300, 38600, 42600, 9810, 13100, 20000, 24800, 31000, 35500, 39500, 43900, 49400)
        ' Slot 92. A nine-value region-0 call.
        SetGageStationData(2414500, 0, 1675, 80, "Tallapoosa river at Wadley", 22300, 28400, 42600, 53200, 68000, 80000, 92800, 106000, 126000)
        ' Slot 93, which is also linked to small-stream slot 11.
        SetGageStationData(2414800, 1, 7.97, 21, "Harbuck Creek near Hackneyville", 899, 1240, 2180, 2990, 4240, 5360, 6650, 8130, 10400, 876, 1200, 2100, 2840, 3940, 4890, 5990, 7140, 8830)
        SetGageStationData(2415000, 1, 190, 40, "Hilliabee Creek near Hackneyville", 5630, 7740, 12400, 15700, 19800, 22800, 25800, 28700, 32600, 5660, 7740, 12500, 15900, 20200, 23500, 26600, 29900, 34200)
        ' Slot 95, which is also linked to small-stream slot 12.
        SetGageStationData(2416481, 1, 0.5, 14, "Norrell Branch near Dadeville", 42, 66, 151, 235, 379, 518, 688, 894, 1230, 50, 77, 176, 280, 448, 599, 767, 964, 1260)
        ' Slot 96. Region 0 with only the Log-Pearson set supplied.
        SetGageStationData(2418500, 0, 3328, 54, "Tallapoosa river below Tallassee", 21000, 30700, 58200, 81300, 116000, 146000, 180000, 217000, 273000)
        SetGageStationData(2419000, 3, 333, 65, "Uphapee Creek near Tuskegee", 6050, 8750, 16000, 21700, 30000, 36800, 44200, 52100, 63500, 5960, 8540, 15200, 20100, 26900, 32700, 39200, 46400, 56700)
        ' Slot 98. Region 0 and nine values.
        SetGageStationData(2420000, 0, 15087, 68, "Alabama River near Montgoemry", 93900, 111000, 152000, 184000, 229000, 267000, 308000, 354000, 421000)
        SetGageStationData(2421000, 3, 290, 52, "Catoma Creek near Montgomery", 7000, 9820, 18200, 25700, 37700, 48800, 61800, 77200, 102000, 6970, 9770, 18000, 25200, 36200, 46000, 57300, 70300, 91100)
        ' Slot 100, which is also linked to small-stream slot 13.
        SetGageStationData(2421105, 3, 0.45, 13, "Pintlalla Creek tributary near Sellers", 121, 152, 236, 304, 406, 496, 597, 712, 889, 126, 158, 267, 386, 614, 823, 1050, 1270, 1550)
        ' Slot 101, region 2, which is also linked to small-stream slot 14.
        SetGageStationData(2421300, 2, 10.7, 13, "Ivey Creek at Mulberry", 234, 367, 809, 1230, 1920, 2570, 3340, 4250, 5710, 266, 407, 971, 1520, 2290, 2860, 3450, 4120, 5180)
        SetGageStationData(2422000, 3, 244, 35, "Big Swamp Creek near Lowndesboro", 5110, 7660, 15300, 22100, 32500, 41800, 52500, 64500, 83000, 5140, 7660, 15200, 21800, 31500, 40000, 49700, 60600, 77700)
        SetGageStationData(2422500, 2, 203, 65, "Mulberry Creek at Jones", 4390, 5930, 10400, 14300, 20500, 26200, 33000, 40900, 53500, 4390, 5920, 10300, 13900, 19000, 23300, 28500, 34800, 45100)
        ' Slot 104. Region 0 with nine values.
        SetGageStationData(2423000, 0, 17095, 97, "Alabama River at Selma", 103000, 125000, 168000, 196000, 231000, 256000, 281000, 306000, 339000)
        SetGageStationData(2423500, 1, 230, 41, "Cahaba River near Acton", 6480, 8460, 13700, 18000, 24400, 30000, 36400, 43600, 54600, 6510, 8490, 13800, 18200, 24500, 30000, 36000, 42700, 52500)
        SetGageStationData(2423555, 1, 335, 21, "Cahaba River near Helena", 8090, 10200, 15500, 19800, 26000, 31300, 37200, 43700, 53600, 8180, 10300, 16000, 20700, 27500, 33000, 38900, 45300, 54500)
        SetGageStationData(2423800, 1, 147, 13, "Little Cahaba River near Brierfield", 3500, 4730, 7560, 9530, 12100, 14100, 16000, 18000, 20700, 3760, 5040, 8280, 10900, 14400, 17200, 19600, 22500, 26300)
        SetGageStationData(2424000, 1, 1027, 94, "Cahaba River at Centreville", 22300, 30200, 49000, 62700, 81200, 95600, 111000, 126000, 148000, 22200, 30000, 48500, 61800, 79600, 93400, 108000, 123000, 143000)
        ' Slot 109, which is also linked to small-stream slot 15.
        SetGageStationData(2424010, 2, 0.59, 17, "Sandy Creek near Centreville", 135, 180, 298, 395, 541, 667, 810, 972, 1220, 129, 172, 268, 336, 427, 509, 608, 727, 919)
        SetGageStationData(2424500, 2, 1370, 32, "Cahaba River at Sprott", 18000, 24700, 43200, 58900, 83200, 105000, 129000, 158000, 201000, 17800, 24400, 41000, 53000, 68100, 81000, 96500, 116000, 147000)
        SetGageStationData(2424940, 2, 220, 12, "Okamulgee Creek near Augustin", 3190, 4740, 9340, 13400, 19600, 25200, 31600, 38800, 49900, 3350, 4880, 9510, 13100, 17800, 21500, 25600, 30200, 37600)
        ' Slot 112. Region 0, so its weighted-average values are 0.
        SetGageStationData(2425000, 0, 1766, 57, "Cahaba River near Marion Junction", 20100, 26800, 44400, 58500, 79300, 97200, 117000, 139000, 173000)
        SetGageStationData(2425500, 3, 211, 30, "Cedar Creek at Minter", 5670, 7530, 13300, 18700, 28000, 36900, 48100, 61900, 85400, 5640, 7500, 13300, 18800, 27900, 36000, 45500, 56300, 73700)
        SetGageStationData(2425655, 3, 44.4, 22, "Much Creek near Selma", 3710, 5270, 9420, 12800, 17600, 21600, 26100, 31000, 38000, 3550, 5010, 8340, 10600, 13700, 16600, 19900, 23700, 29500)
        SetGageStationData(2426000, 3, 95.4, 52, "Boguechitto Creek near Browns", 3070, 4310, 7600, 10200, 14100, 17300, 20800, 24700, 30400, 3080, 4320, 7680, 10500, 15100, 19200, 23900, 29100, 36600)
        SetGageStationData(2427250, 3, 261, 16, "Pine Barren Creek near Snow Hill", 5610, 7920, 15000, 21400, 32000, 41900, 53800, 68100, 91200, 5640, 7930, 15100, 21500, 31700, 40500, 50700, 62300, 80500)
        ' Slot 117, which is also linked to small-stream slot 16.
        SetGageStationData(2427300, 4, 10.3, 15, "Prairie Creek near Oak Hill", 863, 1030, 1390, 1650, 1990, 2260, 2540, 2840, 3250, 804, 969, 1420, 1820, 2420, 2900, 3410, 3940, 4670)
        ' Slot 118. Region 0 with nine values.
        SetGageStationData(2427500, 0, 20600, 24, "Alabama River near Millers Ferry", 123000, 144000, 187000, 214000, 248000, 272000, 296000, 320000, 352000)
        SetGageStationData(2427700, 3, 97.5, 39, "Turkey Creek at Kimbrough", 3190, 4420, 8320, 12000, 18400, 24500, 32200, 41600, 57600, 3200, 4430, 8340, 12000, 18100, 23500, 29800, 36900, 48300)
        SetGageStationData(2427875, 4, 64.3, 19, "Pursley Creek near Camden", 2720, 3420, 5270, 6770, 9030, 11000, 13200, 15800, 19700, 2530, 3170, 4880, 6260, 8340, 10100, 12200, 14500, 17800)
        SetGageStationData(2428500, 4, 247, 27, "Big Flat Creek near Fountain", 3340, 4770, 9440, 13900, 21600, 29200, 38500, 50100, 69600, 3410, 4840, 9450, 13400, 19400, 24600, 30900, 38500, 50300)
        SetGageStationData(2429000, 4, 121, 23, "Limestone Creek near Monroeville", 2700, 3820, 7210, 10300, 15300, 20000, 25700, 32400, 43200, 2690, 3750, 6870, 9400, 13100, 16300, 20200, 24700, 31500)
        ' Slot 123. Region 0 with nine values.
        SetGageStationData(2429500, 0, 21967, 44, "Alabam River @ Claiborne", 114000, 138000, 183000, 210000, 243000, 265000, 286000, 306000, 332000)
        SetGageStationData(2429595, 4, 99.2, 11, "Little River near Uriah", 2030, 2870, 5480, 7900, 11900, 15700, 20400, 25900, 35100, 2100, 2930, 5500, 7620, 10600, 13200, 16200, 19600, 24600)
        SetGageStationData(2429650, 4, 44.4, 11, "Majors Creek near Tensaw", 1780, 2480, 4180, 5420, 7100, 8410, 9770, 11200, 13100, 1680, 2290, 3790, 4920, 6560, 7920, 9420, 11000, 13300)
        ' Slot 129, which is also linked to small-stream slot 18.
        SetGageStationData(2437800, 1, 13.1, 15, "Barn Creek near Hackleburg", 933, 1300, 2390, 3340, 4850, 6230, 7840, 9720, 12700, 947, 1310, 2390, 3310, 4690, 5880, 7220, 8660, 10800)
        SetGageStationData(2438000, 1, 277, 52, "Buttahatchee River below Hamilton", 12500, 15900, 22400, 26400, 31500, 35000, 38400, 41600, 45800, 12200, 15500, 21900, 25900, 31100, 34800, 38400, 41900, 46600)
        SetGageStationData(2439000, 2, 472, 32, "Buttahatchee River near Sulligent", 13600, 17200, 25000, 30300, 37100, 42200, 47400, 52600, 59700, 13100, 16600, 23100, 27100, 32300, 37100, 42600, 48600, 57300)
        SetGageStationData(2442000, 2, 130, 33, "Luxapallila Creek near Fayette", 4760, 5940, 8530, 10400, 12800, 14600, 16600, 18600, 21400, 4650, 5820, 8230, 10000, 12500, 14600, 17000, 19400, 22800)
        SetGageStationData(2442500, 2, 247, 29, "Luxapallila Creek at Millport", 5420, 6880, 10200, 12500, 15700, 18200, 20800, 23500, 27300, 5380, 6840, 10300, 13000, 17200, 20500, 23800, 27200, 31800)
        SetGageStationData(2443230, 2, 35.8, 12, "Mud Creek near Fernbank", 2170, 2590, 3420, 3960, 4640, 5150, 5650, 6150, 6820, 2030, 2450, 3260, 3980, 5150, 6100, 7100, 8100, 9500)
        ' Slot 136, which is also linked to small-stream slot 20.
        SetGageStationData(2443730, 2, 0.24, 13, "Kincaide Creek tributary near Ethelsville", 49, 68, 117, 155, 210, 254, 302, 353, 427, 49, 68, 116, 155, 211, 256, 305, 360, 442)
        SetGageStationData(2444000, 2, 126, 26, "Coal Fire Creek near Pickensville", 1720, 2490, 4860, 7030, 10600, 13800, 17800, 22400, 29800, 1790, 2580, 5220, 7700, 11400, 14200, 17300, 20700, 26300)
        SetGageStationData(2445000, 2, 112, 15, "Lubbub Creek near Carrollton", 1770, 2460, 4650, 6750, 10400, 13900, 18300, 23800, 33200, 1870, 2580, 5120, 7510, 10900, 13500, 16300, 19600, 25100)
        SetGageStationData(2445245, 1, 59.3, 21, "New River near Winfield", 2920, 3780, 5700, 7020, 8720, 10000, 11300, 12700, 14500, 2900, 3760, 5780, 7280, 9320, 10900, 12400, 14100, 16400)
        SetGageStationData(2445500, 2, 282, 23, "Sipsey River at Fayette", 6960, 9460, 15400, 19700, 25500, 30000, 34700, 39600, 46300, 6810, 9220, 14400, 17800, 22300, 26100, 30400, 35200, 42300)
        SetGageStationData(2446000, 2, 413, 13, "Sipsey River at Moores Bridge", 8000, 10600, 17000, 21800, 28600, 34100, 40100, 46400, 55600, 7830, 10300, 16200, 20500, 26600, 31600, 37100, 43000, 51900)
        SetGageStationData(2446500, 2, 528, 60, "Sipsey River near Elrod", 6620, 9080, 14700, 18600, 23700, 27500, 31300, 35100, 40200, 6660, 9120, 15000, 19400, 25900, 30800, 35600, 40100, 46100)
        SetGageStationData(2447000, 2, 769, 22, "Sipsey River near Pleasant Ridge", 6300, 8280, 13200, 17100, 22700, 27300, 32400, 37900, 46000, 6560, 8620, 15000, 21200, 31200, 38600, 45500, 52300, 61600)
        SetGageStationData(2448500, 2, 1097, 59, "Noxubee river near Geiger", 10400, 13600, 23400, 32300, 47200, 61400, 78800, 100000, 136000, 10500, 13700, 23800, 33100, 47700, 59900, 73900, 90600, 119000)
        SetGageStationData(2448900, 3, 158, 13, "Bodka Creek near Geiger", 6120, 8190, 13000, 16600, 21300, 25100, 29000, 33000, 38600, 5860, 7860, 12400, 16300, 22700, 28500, 35300, 42700, 53900)
        ' Slot 148. Region 0 with nine values.
        SetGageStationData(2449000, 0, 8632, 36, "Tombigbee River at Gainesville ", 55600, 71000, 107000, 134000, 170000, 200000, 230000, 264000, 311000)
        SetGageStationData(2449245, 2, 43.2, 26, "Brush Creek near Eutaw", 1900, 2500, 3930, 4980, 6420, 7560, 8770, 10000, 11800, 1870, 2460, 3810, 4800, 6200, 7350, 8620, 9960, 12000)
        ' Slot 150, which is also linked to small-stream slot 21.
        SetGageStationData(2449400, 3, 11.8, 16, "Jones Creek near Epes", 1870, 2210, 2970, 3500, 4210, 4770, 5360, 5970, 6840, 1750, 2090, 2810, 3480, 4750, 5980, 7370, 8850, 10900)
        SetGageStationData(2450000, 1, 365, 75, "Mulberry Fork near Garden City", 19400, 26200, 39700, 48100, 57800, 64500, 70800, 76600, 83700, 18900, 25400, 38300, 45900, 54800, 61200, 67500, 73100, 80100)
        SetGageStationData(2450180, 1, 487, 24, "Mulberry Fork near Arkadelphia", 13000, 17200, 26800, 33500, 42500, 49400, 56600, 63900, 73900, 12800, 16900, 26400, 32900, 41900, 48700, 55800, 63000, 72600)
        ' Slot 153, which is also linked to small-stream slot 22.
        SetGageStationData(2450200, 1, 13, 16, "Dorsey Creek near Arkadepphia", 1250, 1560, 2240, 2700, 3280, 3730, 4180, 4650, 5270, 1210, 1520, 2270, 2830, 3610, 4240, 4830, 5520, 6430)
        SetGageStationData(2450250, 1, 92.1, 37, "Sipsey Fork near Grayson", 6040, 7630, 10900, 13000, 15600, 17500, 19400, 21200, 23700, 5830, 7380, 10600, 12700, 15400, 17400, 19500, 21500, 24300)
        SetGageStationData(2450825, 1, 101, 12, "Clear Creek at New Hope Church near Poplar Springs", 4790, 6320, 9250, 11000, 13000, 14300, 15500, 16600, 18000, 4620, 6070, 9130, 11200, 13900, 15900, 17700, 19700, 22300)
        SetGageStationData(2451000, 1, 149, 21, "Clear Creek at Falls City", 4110, 5290, 7990, 9920, 12500, 14600, 16700, 18900, 22000, 4230, 5440, 8440, 10800, 14100, 16700, 19200, 22000, 25900)
        SetGageStationData(2453000, 1, 181, 52, "Blackwater Creek near Manchester", 3270, 4160, 6100, 7440, 9180, 10500, 11900, 13300, 15200, 3380, 4300, 6430, 8080, 10300, 12000, 13600, 15500, 18000)
        SetGageStationData(2453950, 1, 115, 19, "Lost Creek near Jasper", 4270, 5540, 8560, 10800, 13900, 16400, 19000, 21800, 25900, 4280, 5550, 8720, 11200, 14600, 17400, 20100, 23200, 27400)
        SetGageStationData(2454000, 1, 134, 23, "Lost Creak near Oakman", 4040, 5150, 8120, 10600, 14300, 17500, 21300, 25500, 32200, 4120, 5260, 8440, 11200, 15200, 18600, 22300, 26400, 32500)
        SetGageStationData(2454200, 1, 85, 14, "Wolf Creek near Oakman", 3460, 4580, 7430, 9670, 12900, 15600, 18600, 22000, 26800, 3480, 4580, 7520, 9870, 13200, 15900, 18800, 21900, 26200)
        SetGageStationData(2454500, 1, 147, 17, "Locust Fork below Snead", 4640, 5810, 8460, 10400, 13000, 15000, 17200, 19400, 22600, 4710, 5920, 8920, 11400, 14700, 17400, 19900, 22800, 26800)
        SetGageStationData(2455000, 1, 303, 62, "Locust fork near Cleveland", 8600, 10500, 15100, 18500, 23300, 27300, 31600, 36200, 42900, 8580, 10500, 15200, 18800, 24000, 28200, 32600, 37400, 44300)
        SetGageStationData(2455500, 1, 624, 45, "Locust Fork at Trafford", 18300, 22700, 33400, 41400, 52900, 62300, 72500, 83700, 100000, 17900, 22300, 32900, 40700, 51900, 60900, 70700, 81100, 95900)
        SetGageStationData(2456000, 1, 80.9, 38, "Turkey Creek at Morris", 4870, 6450, 9920, 12300, 15300, 17600, 19800, 22000, 25000, 4750, 6280, 9670, 12000, 14900, 17300, 19500, 21800, 24900)
        SetGageStationData(2456500, 1, 885, 61, "Locust Fork at Sayer", 18800, 23700, 33600, 40100, 48100, 53900, 59600, 65300, 72700, 18700, 23600, 33700, 40500, 49100, 55400, 61500, 67900, 76200)
        SetGageStationData(2462000, 1, 148, 52, "Valley Creek near Oak Grove", 6450, 8100, 12300, 15600, 20600, 24800, 29600, 34900, 43000, 6370, 8010, 12200, 15500, 20400, 24500, 29100, 34100, 41500)
        ' Slot 167, which is also linked to small-stream slot 23.
        SetGageStationData(2462600, 1, 5.32, 22, "Blue Creek near Oakman", 1080, 1580, 2890, 3900, 5310, 6440, 7640, 8890, 10600, 998, 1440, 2570, 3320, 4360, 5200, 6180, 7080, 8300)
        SetGageStationData(2462800, 1, 45.3, 17, "Davis Creek below Abernant", 1820, 2240, 3210, 3930, 4900, 5690, 6520, 7420, 8690, 1890, 2350, 3530, 4570, 6040, 7200, 8310, 9650, 11500)
        SetGageStationData(2463500, 1, 108, 17, "Hurricane Creek near Holt", 4080, 5320, 8430, 10900, 14400, 17300, 20500, 24100, 29400, 4160, 5390, 9160, 12000, 16000, 19000, 22000, 25100, 29200)
        SetGageStationData(2464000, 1, 223, 67, "North River near Samantha", 6590, 8210, 11900, 14600, 18200, 21100, 24200, 27400, 32000, 6600, 8230, 12000, 14900, 18800, 21900, 25200, 28600, 33500)
        ' Slot 171. Region 0, so the weighted-average parameters are 0.
        SetGageStationData(2465000, 0, 4820, 35, "Black Warrior River at Northport", 91200, 114000, 160000, 188000, 221000, 245000, 268000, 290000, 318000)
        ' Slot 172, which is also linked to small-stream slot 25.
        SetGageStationData(2465205, 2, 3.65, 13, "Jay Creek near Coker", 289, 409, 739, 1010, 1430, 1780, 2180, 2630, 3300, 290, 406, 717, 955, 1280, 1540, 1840, 2180, 2720)
        SetGageStationData(2465493, 2, 32.3, 27, "Elliotts Creek near Moundville", 382, 571, 1220, 1880, 3040, 4210, 5690, 7560, 10800, 415, 614, 1450, 2400, 4000, 5230, 6510, 7970, 10400)
        SetGageStationData(2465500, 2, 73.6, 21, "Fivemile Creek near Greensboro", 1320, 1880, 3460, 4810, 6880, 8710, 10800, 13200, 16800, 1380, 1950, 3760, 5410, 7840, 9680, 11600, 13700, 16900)
        ' Slot 175. Region 0 with nine values.
        SetGageStationData(2466000, 0, 5792, 26, "Black Warrior River at Eutaw", 61400, 76000, 112000, 140000, 179000, 213000, 249000, 290000, 350000)
        SetGageStationData(2466500, 3, 171, 13, "Big Prairie Creek near Gallion", 9170, 12600, 21000, 27300, 36100, 43100, 50600, 58400, 69600, 8370, 11500, 17500, 21600, 27900, 33900, 41000, 49300, 62000)
        ' Slot 177. Region 0 with nine values.
        SetGageStationData(2467000, 0, 15385, 81, "Tombigbee River at Demopolis Lock and Dam near Coatopa", 91500, 111000, 156000, 188000, 231000, 266000, 302000, 340000, 395000)
        SetGageStationData(2467500, 3, 607, 64, "Sucarnoochee River at Livingston", 5580, 7840, 14600, 20600, 30200, 39100, 49700, 62100, 82000, 5670, 7960, 15300, 22500, 35200, 47400, 61700, 78000, 103000)
        SetGageStationData(2468000, 3, 62.3, 17, "Alamuchee Creek near Cuba", 992, 1560, 3930, 6760, 12600, 19400, 29100, 42800, 69600, 1100, 1700, 4480, 7700, 13200, 18000, 23300, 29200, 38800)
        SetGageStationData(2468500, 3, 257, 29, "Chickasaw Bogue near Linden", 11200, 13900, 20200, 25000, 31800, 37400, 43500, 50200, 60000, 10700, 13400, 19200, 23900, 31500, 38600, 47100, 56700, 71300)
        SetGageStationData(2469000, 3, 90.9, 16, "Kinterbish Creek near York", 1240, 1870, 4190, 6680, 11300, 16200, 22700, 31200, 46600, 1380, 2060, 5020, 8460, 14500, 19800, 25800, 32400, 42500)
        SetGageStationData(2469500, 3, 115, 25, "Tuckabum Creek near Butler", 2450, 3710, 8090, 12500, 20200, 27800, 37400, 49400, 69800, 2530, 3790, 8320, 12800, 19800, 25900, 32900, 40700, 53200)
        SetGageStationData(2469550, 3, 60.4, 22, "Horse Creek near Sweetwater", 2870, 4480, 9670, 14400, 22100, 29200, 37300, 46800, 61600, 2840, 4380, 8850, 12200, 16800, 20800, 25200, 30300, 38400)
        SetGageStationData(2469700, 4, 148, 14, "Okatuppa Creek at Gilbertown", 3770, 4800, 7330, 9270, 12000, 14300, 16800, 19600, 23600, 3570, 4540, 7180, 9360, 12500, 15100, 18000, 21100, 25600)
        SetGageStationData(2469800, 3, 164, 48, "Satilpa Creek near Coffeeville", 3220, 4480, 8570, 12500, 19500, 26300, 35000, 45900, 64600, 3260, 4540, 8860, 13200, 21000, 28100, 36500, 46100, 61400)
        SetGageStationData(2470100, 4, 195, 21, "Bassett Creek at Walker Springs", 4040, 5650, 9670, 12700, 16900, 20200, 23700, 27400, 32500, 3940, 5430, 9150, 11900, 15800, 19100, 22600, 26500, 31800)
        ' Slot 187. Region 0 with nine values; this is the largest drainage area passed in this
        ' list.
        SetGageStationData(2470630, 0, 44000, 52, "Mobile River at Bucks", 238000, 278000, 352000, 397000, 450000, 487000, 522000, 556000, 600000)
        SetGageStationData(2471001, 4, 125, 51, "Chickasaw Creek near Kushla", 3040, 4450, 8840, 12900, 19600, 25800, 33400, 42300, 56800, 3010, 4360, 8330, 11600, 16400, 20800, 26200, 32600, 42600)
        SetGageStationData(2479431, 4, 20.4, 23, "Pond Creek near Deer Park", 1160, 1540, 2450, 3130, 4090, 4860, 5690, 6570, 7840, 1120, 1470, 2360, 3040, 4060, 4900, 5820, 6800, 8200)
        SetGageStationData(2479560, 4, 562, 58, "Escatawpa River near Agricola, MS", 7460, 9540, 14800, 18800, 24800, 29800, 35400, 41600, 50800, 7390, 9460, 14900, 19200, 25700, 31000, 36900, 43400, 52800)
        ' Slot 198, which is also linked to small-stream slot 26.
        SetGageStationData(2479980, 4, 8.08, 13, "Crooked Creek near Fairview", 503, 685, 1180, 1590, 2200, 2740, 3350, 4040, 5090, 510, 689, 1220, 1660, 2300, 2830, 3430, 4080, 5030)
        ' Slot 201. Slots 199 and 200, the first two of the higher-numbered block, get no details.
        SetGageStationData(3572110, 1, 131, 22, "Crow Creek at Bass", 7380, 9040, 12600, 15000, 18000, 20400, 22800, 25200, 28500, 7000, 8630, 12200, 14700, 18000, 20700, 23300, 26100, 29800)
        SetGageStationData(3572900, 1, 141, 24, "Town Creek near Geraldine", 6820, 8690, 12600, 15200, 18400, 20800, 23200, 25600, 28700, 6580, 8400, 12300, 15000, 18500, 21200, 23900, 26700, 30300)
        SetGageStationData(3573000, 1, 91.6, 22, "Short Creek near Albertville", 4900, 6350, 10100, 13100, 17600, 21400, 25600, 30400, 37700, 4740, 6150, 9790, 12600, 16700, 20100, 23800, 27800, 33600)
        SetGageStationData(3574500, 1, 320, 68, "Paint Rock River near Woodville", 13800, 18000, 27500, 34300, 43400, 50600, 58000, 65700, 76400, 13500, 17600, 26900, 33300, 41900, 48700, 55800, 63000, 73000)
        SetGageStationData(3575000, 1, 342, 64, "Flint River near Chase", 11100, 16100, 29800, 41000, 57400, 71400, 86700, 104000, 128000, 11000, 15900, 29000, 39200, 53800, 66000, 79600, 94100, 114000)
        ' Slot 207. Region 0 with nine values.
        SetGageStationData(3575500, 0, 25610, 60, "Tennessee River at Whitesburg", 167000, 200000, 254000, 282000, 311000, 329000, 345000, 358000, 373000)
        SetGageStationData(3575830, 1, 49, 44, "Indian Creek near Maidson", 2070, 2950, 5420, 7490, 10600, 13400, 16400, 19900, 25200, 2090, 2970, 5430, 7470, 10500, 13100, 15900, 19100, 23700)
        SetGageStationData(3576250, 1, 119, 55, "Limestone Creek near Athens", 5300, 7450, 13000, 17200, 23300, 28200, 33400, 39000, 47000, 5250, 7350, 12700, 16700, 22400, 26900, 31700, 36800, 43800)
        SetGageStationData(3576400, 1, 55.8, 14, "Piney Creek near Athens", 2810, 3430, 4920, 6060, 7670, 9010, 10500, 12100, 14400, 2790, 3440, 5140, 6580, 8650, 10300, 12000, 14000, 16600)
        SetGageStationData(3576500, 1, 86.3, 29, "Flint Creek near Falkville", 4760, 6110, 8920, 10800, 13100, 14800, 16500, 18200, 20400, 4640, 5960, 8800, 10700, 13300, 15200, 17100, 19100, 21700)
        SetGageStationData(3577000, 1, 87.6, 29, "West Flint Creek near Oakville", 2930, 3690, 5340, 6500, 8000, 9150, 10300, 11600, 13200, 2990, 3780, 5610, 7060, 9030, 10600, 12000, 13700, 15900)
        SetGageStationData(3577110, 1, 158, 19, "West Flint Creek near Hartselle", 3440, 4720, 7680, 9780, 12500, 14600, 16800, 18900, 21800, 3650, 4970, 8260, 10900, 14400, 17100, 19700, 22500, 26300)
        SetGageStationData(3585300, 1, 152, 12, "Sgar Creek near Good Springs", 7530, 10200, 16900, 22000, 29300, 35300, 41700, 48700, 58800, 7000, 9390, 15300, 19300, 25000, 29500, 34600, 39500, 46300)
        SetGageStationData(3586500, 1, 166, 57, "Big Nance Creek at Courtland", 4980, 6430, 9680, 12000, 15000, 17400, 19900, 22400, 26000, 5010, 6460, 9820, 12300, 15600, 18300, 20900, 23700, 27600)
        ' Slot 221. Region 0 with nine values.
        SetGageStationData(3589500, 0, 30810, 55, "Tennessee River at Florence", 225000, 264000, 331000, 369000, 412000, 441000, 468000, 493000, 524000)
        SetGageStationData(3590000, 1, 209, 21, "Cypress Creek near Florence", 6990, 9860, 16700, 21500, 27900, 32700, 37600, 42500, 49000, 6920, 9650, 16200, 20700, 26700, 31300, 36000, 40600, 46800)
        SetGageStationData(3591570, 1, 26.8, 12, "Bear Creek at Posey Hill", 1090, 1480, 2440, 3150, 4120, 4890, 5700, 6550, 7730, 1180, 1600, 2720, 3680, 5040, 6100, 7130, 8320, 9930)
        SetGageStationData(3591800, 1, 143, 24, "Bear Creek near Hackleburg", 5720, 7760, 12600, 16100, 20800, 24500, 28300, 32200, 37600, 5640, 7610, 12300, 15700, 20300, 23900, 27600, 31400, 36600)
        SetGageStationData(3592200, 2, 189, 23, "Cedar Creek near Pleasant Site", 6720, 8790, 13500, 17000, 21500, 25100, 28800, 32700, 38100, 6460, 8440, 12200, 14700, 17800, 20700, 24100, 27900, 33600)
        SetGageStationData(3592300, 2, 78.2, 20, "Little Bear Creek near Halltown", 3120, 4060, 6500, 8480, 11400, 14000, 16900, 20100, 25000, 3030, 3940, 6070, 7630, 9740, 11600, 13700, 16200, 20100)
        ' This is the last details call and resolves to slot 227; slots 228 and 229 after it get
        ' none. Because the count was set before this list, each call above found its slot.
        SetGageStationData(3592500, 2, 667, 41, "Bear Creek at Bishop", 12100, 15800, 24600, 31000, 39800, 46800, 54100, 61900, 72800, 12000, 15600, 23900, 29700, 37700, 44300, 51600, 59400, 70800)

        ' These calls must come after the main table and its count, because each one looks its
        ' number up in GageStations to link the two records. Arguments are station number, name,
        ' drainage area, period of record, record dates and slope, then nine Log-Pearson and nine
        ' weighted-average discharges; every call here passes 0 for both 1.5-year values. Slots
        ' fill from 0 in call order. The 43 calls here use slots 0 to 42 of the 46 available and
        ' leave NumberSmallStreamGageStations at 43. Nothing resets that counter, so a second run
        ' of LoadGageStations appends again, and the fourth extra call writes to slot 46 and
        ' throws IndexOutOfRangeException.
        AddSmallStreamGageStationData(2342200, "Phelps Creek near Opelika, AL", 6.67, 16, "1959-74", 31, 0, 812, 1490, 2020, 2760, 3350, 3980, 4650, 5580, 0, 808, 1450, 1940, 2650, 3240, 3890, 4600, 5600)
        ' Slot 1, cross-linked with main slot 13; the count becomes 2. The name text differs from
        ' the main-table name for 2343700, since each table stores its own name and only the
        ' number links them.
        AddSmallStreamGageStationData(2343700, "Stevenson Creek near Headland, AL ", 14, 15, "1960-70", 30.8, 0, 1060, 1830, 2450, 3370, 4150, 5010, 5980, 7410, 0, 1090, 1930, 2670, 3780, 4700, 5690, 6750, 8330)
        ' Slot 2, linked with main slot 23; the count becomes 3.
        AddSmallStreamGageStationData(2363005, "Pea River Tributary near Roeton, AL", 0.76, 13, "1990-2002", 78.4, 0, 136, 256, 355, 504, 631, 772, 927, 1160, 0, 138, 260, 360, 508, 633, 771, 924, 1150)
        ' Slot 3. GetGageStationIndex(2363055) returns 0, so GageStationIndex is 0 and no
        ' main-table object changes, while the count still rises to 4.
        AddSmallStreamGageStationData(2363055, "Moores Branch near Victoria, AL", 2.17, 10, "1973-82", 65.8, 0, 276, 384, 457, 552, 625, 699, 774, 878, 0, 285, 441, 593, 817, 988, 1160, 1320, 1540)
        ' Slot 4, linked with main slot 26; the count becomes 5.
        AddSmallStreamGageStationData(2365310, "Grants Branch Tributary near Fayette, AL", 1.44, 10, "1972-81", 39.6, 0, 367, 650, 878, 1210, 1490, 1800, 2130, 2630, 0, 344, 567, 725, 969, 1190, 1440, 1730, 2160)
        ' Slot 5, linked with main slot 37. The record dates are free text, so a form with several
        ' ranges is stored as written.
        AddSmallStreamGageStationData(2371200, "Indian Creek near Troy, AL", 8.87, 30, "1959-86,90,94", 27.1, 0, 569, 1180, 1780, 2840, 3880, 5200, 6840, 9630, 0, 588, 1240, 1870, 2910, 3870, 5020, 6430, 8760)
        ' Slot 6, linked with main slot 60; the count becomes 7.
        AddSmallStreamGageStationData(2400033, "Nances Creek near White Plains, AL", 4.62, 11, "1971-81", 138, 0, 693, 1000, 1210, 1470, 1670, 1870, 2070, 2340, 0, 675, 1000, 1280, 1700, 2030, 2380, 2730, 3200)
        ' Slot 7. 2407900 is not in the main table, so GageStationIndex stays 0.
        AddSmallStreamGageStationData(2407900, "Paint Creek near Marble Valley, AL", 12.7, 13, "1960-72", 31.3, 0, 1410, 3250, 5140, 8480, 11800, 16000, 21200, 30100, 0, 1390, 2890, 4050, 5840, 7560, 9670, 12400, 16800)
        ' Slot 8, linked with main slot 79.
        AddSmallStreamGageStationData(2409540, "Proctor Creek near Rockford, AL", 1.01, 10, "1972-81", 80, 0, 545, 788, 956, 1180, 1350, 1520, 1700, 1940, 0, 457, 592, 671, 828, 982, 1150, 1350, 1630)
        ' Slot 9, linked with main slot 80; the count becomes 10.
        AddSmallStreamGageStationData(2410000, "Patterson Creek near Central, AL", 4.91, 37, "1952-88", 71.4, 0, 627, 1080, 1460, 2050, 2580, 3180, 3870, 4940, 0, 626, 1080, 1460, 2040, 2560, 3140, 3800, 4820)
        ' Slot 10, linked with main slot 89.
        AddSmallStreamGageStationData(2413400, "Wedowee Creek above Wedowee, AL", 6.87, 14, "1960-72,79", 43.6, 0, 904, 1210, 1420, 1680, 1880, 2080, 2290, 2570, 0, 890, 1250, 1570, 2060, 2450, 2840, 3210, 3730)
        ' Slot 11, linked with main slot 93.
        AddSmallStreamGageStationData(2414800, "Harbuck Creek near Hackneyville, AL", 7.97, 21, "1951-70,79", 68.6, 0, 1240, 2180, 2990, 4240, 5360, 6650, 8130, 10400, 0, 1200, 2030, 2670, 3650, 4550, 5600, 6830, 8720)
        ' Slot 12, linked with main slot 95. Its discharges are stored on this record only and do
        ' not replace those of the main-table object.
        AddSmallStreamGageStationData(2416481, "Norrell Branch near Dadeville, AL", 0.5, 14, "1999-2003", 123, 0, 66, 151, 235, 397, 518, 688, 894, 1230, 0, 70, 162, 248, 387, 492, 624, 782, 1030)
        ' Slot 13, linked with main slot 100.
        AddSmallStreamGageStationData(2421105, "Pintlalla Creek Tributary near Sellars, AL", 0.45, 13, "1991-2003", 56.2, 0, 152, 236, 304, 406, 496, 597, 712, 889, 0, 145, 220, 281, 376, 462, 558, 668, 836)
        ' Slot 14, linked with main slot 101.
        AddSmallStreamGageStationData(2421300, "Ivy Creek at Mulberry, AL", 10.7, 13, "1961-73, 90", 25.9, 0, 470, 1180, 1910, 3210, 4510, 6120, 8100, 11400, 0, 526, 1340, 2150, 3380, 4460, 5710, 7190, 9570)
        ' Slot 15, linked with main slot 109.
        AddSmallStreamGageStationData(2424010, "Sandy Creek near Centerville, AL", 0.59, 17, "1970-80, 91-96", 139, 0, 180, 298, 395, 541, 667, 810, 972, 1220, 0, 174, 280, 361, 488, 600, 728, 876, 1100)
        ' Slot 16, linked with main slot 117.
        AddSmallStreamGageStationData(2427300, "Prairie Creek near Oak Hill, AL", 10.3, 15, "1960-74", 20.5, 0, 1030, 1390, 1650, 1990, 2260, 2540, 2840, 3250, 0, 1030, 1490, 1920, 2570, 3080, 3590, 4080, 4770)
        ' Slot 17. 2428300 is absent from the main table (the nearby 2428500 is slot 121), so
        ' GageStationIndex is 0.
        AddSmallStreamGageStationData(2428300, "Tallatchee Creek near Vredenburgh, AL", 13.2, 16, "1959-74", 16, 0, 1530, 2930, 4280, 6610, 8910, 11800, 15400, 21500, 0, 1500, 2730, 3750, 5360, 6900, 8760, 11100, 15000)
        ' Slot 18, linked with main slot 129.
        AddSmallStreamGageStationData(2437800, "Barn Creek near Hackleburg, AL", 13.1, 15, "1959-73", 23.7, 0, 1300, 2390, 3340, 4850, 6230, 7840, 9720, 12700, 0, 1300, 2330, 3190, 4490, 5660, 7000, 8560, 11000)
        ' Slot 19. 2437900 has no main-table entry, so GageStationIndex is 0.
        AddSmallStreamGageStationData(2437900, "Woods Creek near Hamilton, AL", 14.3, 12, "1960-70, 72", 31.2, 0, 789, 1140, 1400, 1780, 2090, 2430, 2800, 3350, 0, 853, 1400, 1980, 2850, 3500, 4170, 4800, 5730)
        ' Slot 20, linked with main slot 136.
        AddSmallStreamGageStationData(2443730, "Kincaide Creek Tributary near Ethelsville, AL", 0.24, 13, "1991-2003", 88.2, 0, 68, 117, 155, 210, 254, 302, 353, 427, 0, 68, 117, 156, 215, 263, 316, 374, 458)
        ' Slot 21, linked with main slot 150.
        AddSmallStreamGageStationData(2449400, "Jones Creek near Epes, AL", 11.8, 16, "1959-74", 15.9, 0, 2210, 2970, 3500, 4210, 4770, 5360, 5970, 6840, 0, 2060, 2710, 3200, 4030, 4760, 5540, 6350, 7510)
        ' Slot 22, linked with main slot 153.
        AddSmallStreamGageStationData(2450200, "Dorsey Creek near Arkadelphia, AL", 13, 16, "1959-74", 29.9, 0, 1560, 2240, 2700, 3280, 3730, 4180, 4650, 5270, 0, 1520, 2220, 2780, 3620, 4310, 5010, 5710, 6670)
        ' Slot 23, linked with main slot 167.
        AddSmallStreamGageStationData(2462600, "Blue Creek near Tuscaloosa, AL", 5.32, 22, "1960-73,77-84", 61.8, 0, 1580, 2910, 3940, 5380, 6540, 7760, 9050, 10900, 0, 1470, 2440, 2990, 3810, 4600, 5500, 6570, 8130)
        ' Slot 24. 2464146 is not in the main table, so GageStationIndex is 0.
        AddSmallStreamGageStationData(2464146, "Turkey Creek near Tuscaloosa, AL", 6.16, 20, "1981-84,87-2002", 69, 0, 626, 1190, 1710, 2590, 3430, 4460, 5700, 7760, 0, 635, 1200, 1710, 2500, 3220, 4070, 5080, 6720)
        ' Slot 25, linked with main slot 172.
        AddSmallStreamGageStationData(2465205, "Jay Creek near Coker, AL", 3.65, 13, "1964-74,97-98", 52.6, 0, 369, 833, 1250, 1900, 2470, 3110, 3820, 4880, 0, 383, 836, 1210, 1740, 2200, 2720, 3310, 4200)
        ' Slot 26, linked with main slot 198.
        AddSmallStreamGageStationData(2479980, "Crooked Creek near Fairview, AL", 8.08, 12, "1991-2002", 19.5, 0, 710, 1270, 1740, 2450, 3070, 3780, 4580, 5810, 0, 733, 1340, 1870, 2670, 3340, 4080, 4890, 6120)
        ' Slot 27, linked with main slot 205. That station has no details call, so its main-table
        ' object gains only this link.
        AddSmallStreamGageStationData(3574700, "Big Huckleberry Creek near Belvidere, TN", 2.18, 20, "1955-74", 18.2, 0, 386, 691, 938, 1300, 1610, 1950, 2320, 2870, 0, 381, 668, 891, 1220, 1510, 1830, 2180, 2720)
        ' Slot 28. No main-table entry, so GageStationIndex is 0; the count becomes 29.
        AddSmallStreamGageStationData(3579800, "Miller Creek near Cowan, TN", 4.3, 24, "1955-78", 88.9, 0, 1590, 2390, 2950, 3670, 4220, 4780, 5360, 6140, 0, 1470, 2040, 2360, 2870, 3350, 3890, 4510, 5350)
        ' Slot 29. No main-table entry, so GageStationIndex is 0.
        AddSmallStreamGageStationData(3587200, "Bluewater Creek Tributary near Leoma, TN", 0.49, 29, "1955-83", 62.1, 0, 148, 212, 256, 314, 359, 405, 452, 517, 0, 145, 210, 258, 331, 389, 449, 510, 594)
        ' Slot 30, linked with main slot 127. The number is lower than the records just before it,
        ' which shows that slots follow call order, not numeric order.
        AddSmallStreamGageStationData(2429980, "Pollard Mill Branch at Paden, MS", 2.01, 34, "1967-2001", 35.2, 0, 190, 359, 503, 727, 924, 1150, 1410, 1800, 0, 195, 379, 547, 803, 1020, 1260, 1530, 1930)
        ' Slot 31. No main-table entry, so GageStationIndex is 0.
        AddSmallStreamGageStationData(2437550, "Nicholas Creek Tributary near Quincy, MX", 0.54, 34, "1966-2001", 95, 0, 168, 266, 340, 446, 533, 628, 730, 878, 0, 165, 258, 328, 432, 521, 619, 726, 882)
        ' Slot 32, linked with main slot 146. The value 128.2 is a Double like the other
        ' discharges, so a fractional value passes through unchanged.
        AddSmallStreamGageStationData(2448620, "Flat Scooba Creek Tributary near Scooba, MS", 0.44, 35, "1967-2001", 48, 0, 128.2, 186, 232, 296, 349, 407, 470, 564, 0, 126, 185, 235, 308, 369, 435, 506, 610)
        ' Slot 33. No main-table entry, so GageStationIndex is 0.
        AddSmallStreamGageStationData(2469672, "Little Okatubba Creek near Quitman, MS", 4.35, 19, "1966-84", 43, 0, 787, 1140, 1380, 1690, 1920, 2150, 2380, 2700, 0, 762, 1100, 1360, 1750, 2060, 2390, 2720, 3180)
        ' Slot 34. No main-table entry, so GageStationIndex is 0.
        AddSmallStreamGageStationData(2478600, "Granny Branch at Piave, MS", 0.69, 18, "1967-84", 55.6, 0, 230, 326, 387, 461, 515, 566, 617, 682, 0, 219, 308, 371, 468, 547, 628, 708, 816)
        ' Slot 35. No main-table entry, so GageStationIndex is 0.
        AddSmallStreamGageStationData(2327860, "Poppie Branch near Whigham, GA", 1.71, 25, "1977-2001", 37.6, 0, 170, 302, 413, 584, 734, 906, 1100, 1400, 0, 176, 327, 468, 684, 862, 1060, 1270, 1590)
        ' Slot 36. No main-table entry, so GageStationIndex is 0.
        AddSmallStreamGageStationData(2350685, "Choctahatchee Creek Tributary near Plains, GA", 0.32, 24, "1977-2001", 38.1, 0, 23, 72, 136, 273, 431, 655, 966, 1560, 0, 25, 81, 150, 273, 393, 550, 760, 1140)
        ' Slot 37, linked with main slot 51, a station that gets no details call.
        AddSmallStreamGageStationData(2388200, "Storey Mill Creek near Summerville, GA", 6.02, 23, "1966-87,90", 112, 0, 777, 1220, 1550, 2020, 2390, 2790, 3220, 3830, 0, 772, 1220, 1580, 2130, 2570, 3040, 3540, 4250)
        ' Slot 38. No main-table entry, so GageStationIndex is 0.
        AddSmallStreamGageStationData(2397750, "Duck Creek above Lafayette, GA", 6.34, 12, "1965-74,77,90", 71.7, 0, 777, 1090, 1320, 1640, 1910, 2190, 2510, 2960, 0, 772, 1140, 1480, 2010, 2440, 2880, 3340, 4000)
        ' Slot 39, linked with main slot 82, another station without a details call.
        AddSmallStreamGageStationData(2411735, "McClendon Creek Tributary near Dallas, GA", 0.88, 25, "1977-2001", 59.4, 0, 238, 357, 449, 582, 693, 815, 949, 1150, 0, 232, 347, 438, 578, 698, 830, 974, 1190)
        ' Slot 40. No main-table entry, so GageStationIndex is 0.
        AddSmallStreamGageStationData(2358998, "Holliman Branch near Altha, FL", 2.04, 18, "1969-86", 50.5, 0, 297, 539, 743, 1050, 1320, 1630, 1980, 2500, 0, 299, 543, 747, 1050, 1320, 1610, 1940, 2440)
        ' Slot 41. No main-table entry, so GageStationIndex is 0.
        AddSmallStreamGageStationData(2366859, "Pate Branch near Freeport, AL", 1.87, 19, "1969-86, 89", 31, 0, 172, 280, 367, 494, 602, 722, 855, 1050, 0, 181, 319, 454, 655, 814, 981, 1150, 1400)
        ' Slot 42, the last call. The count ends at 43, leaving slots 43 to 45 free, so three more
        ' records fit before the array bound is reached.
        AddSmallStreamGageStationData(2370750, "Hurricane Branch near Milton, FL", 2.95, 23, "1961-82, 89", 54.5, 0, 119, 440, 900, 1980, 3320, 5360, 8360, 14500, 0, 132, 482, 924, 1740, 2590, 3750, 5400, 8530)
    End Sub

End Module

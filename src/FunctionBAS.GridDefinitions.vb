' Maps a layout key to a fixed array of column descriptor strings, each holding four
' colon-separated parts in order: a field name, header text, a width number and a True/False flag.
' GridDefinitions is the only member here and keeps no state, so each call builds a new array and
' calls can come in any order. A key that matches no Case leaves the Select without a Return. An
' exception raised while an array is filled is caught and dropped. Both paths end the function
' with Nothing. Within each array, entry order is the order in which the columns are listed.
Partial Module FunctionBAS
    ''' <summary>
    ''' State picks the layout. It is tested against the Case labels from top to bottom and the
    ''' first equal label wins, so a label added lower down that repeats an existing one would never
    ''' be reached. The key must match a label as written, for example Anomolies or ThreatAnalyis.
    ''' </summary>
    Public Function GridDefinitions(ByVal State As String) As String()
        ' The Catch below has an empty body and nothing follows End Try, so any exception raised
        ' inside a branch ends the call with Nothing rather than an error. One example is writing
        ' ColumnList(5) into an array declared with upper bound 4.
        Try
            ' There is no Case Else. A State that equals no label falls through to End Function
            ' with no Return, and a String() function then yields Nothing, so a caller must test
            ' for Nothing before it reads the array or its Length.
            Select Case State
                ' Every branch has the same shape: declare an array, assign each slot, return it.
                ' Dim ColumnList(4) gives an upper bound of 4, not a length, so this array has
                ' five slots, indices 0 to 4. All five are assigned here, so none of the returned
                ' entries is Nothing.
                Case "Persons"
                    ' Changing the bound and the assignments together keeps the array full. If the
                    ' bound is raised without adding an entry, the spare slot stays Nothing. If an
                    ' entry is added past the bound, an IndexOutOfRangeException is thrown, the
                    ' Catch swallows it and the caller gets Nothing.
                    Dim ColumnList(4) As String
                    ' This entry reads as field xIDFace, header ID, width 80, flag True. Most
                    ' layouts below flag their first, key-like entry False, but Persons shows its
                    ' ID entry. No header may contain a colon, because a colon would split the
                    ' entry into five parts instead of four.
                    ColumnList(0) = "xIDFace:ID:80:True" 'xIDFace
                    ColumnList(1) = "xPersonID:Person ID:280:True" 'xPersonID
                    ' xPrevious is listed twice in this layout: here under the header Seen on at
                    ' width 100, and at index 4 under Returned at width 80. The field name alone
                    ' does not pick out one entry, but the index or the header does.
                    ColumnList(2) = "xPrevious:Seen on:100:True" 'xPrevious
                    ColumnList(3) = "xNew:New:60:True" 'xNew
                    ColumnList(4) = "xPrevious:Returned:80:True" 'xPrevious
                    ' Return leaves the function at once with this branch's array. The branches do
                    ' not share arrays, since each Case declares its own local ColumnList.
                    Return ColumnList
                ' Faces has the same upper bound of 4 as Persons, but its ID entry is flagged
                ' False at width 30. The four True entries add up to 120 + 100 + 80 + 80 = 380.
                Case "Faces"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "xIDFace:ID:30:False" 'ID
                    ColumnList(1) = "xDetected:Detected:120:True" 'xDetected
                    ColumnList(2) = "xGender:Gender:100:True" 'xGender
                    ColumnList(3) = "xAge:Age:80:True" 'xAge
                    ColumnList(4) = "xGUID:GUID:80:True" 'xGUID
                    Return ColumnList
                ' Upper bound 2 gives three entries. Only the 30-wide ID is False. The 500-wide
                ' Label entry takes most of the 580 total (30 + 500 + 80).
                Case "Labels"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "xIDLabel:ID:30:False" 'ID
                    ColumnList(1) = "xLabel:Label:500:True" 'xLabel
                    ColumnList(2) = "xWeight:Weight:80:True" 'xWeight
                    Return ColumnList
                Case "ObtetiaClusters"
                    ' ObtetiaClusters has no hidden key column; both entries are shown, for a
                    ' total width of 380 + 80 = 460.
                    Dim ColumnList(1) As String
                    ColumnList(0) = "xIDElement:Cluster:380:True" 'xIDElement
                    ColumnList(1) = "xInstances:Instances:80:True" 'xInstances
                    Return ColumnList
                Case "ObtetiaOvertimes"
                    ' In ObtetiaOvertimes only xID is hidden, at width 10. The four visible
                    ' columns sum to 140 × 3 + 80 = 500.
                    Dim ColumnList(4) As String
                    ColumnList(0) = "xID:ID:10:False" 'ID
                    ColumnList(1) = "xIDElement:Element:140:True" 'xIDElement
                    ColumnList(2) = "xLegacy:Personell number:140:True" 'xLegacy
                    ColumnList(3) = "xDesignation:Designation:140:True" 'xDesignation
                    ColumnList(4) = "xInstances:Instances:80:True" 'xInstances
                    Return ColumnList
                ' Three entries: a False xID at width 10, then xIDElement at 320 and a narrow
                ' 20-wide xTF entry. The two True entries add up to 340.
                Case "Motivations"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "xID:ID:10:False" 'ID
                    ColumnList(1) = "xIDElement:Element:320:True" 'xIDElement
                    ColumnList(2) = "xTF:TF:20:True" 'xTF
                    Return ColumnList
                ' xIDElement appears at index 1 (width 20, False) and again at index 3 (width 200,
                ' True). The header Type of event sits at index 2 on the False xIDEventType and at
                ' index 4 on the True xEventType. Each pair therefore has one False and one True
                ' entry.
                Case "Anomolies"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "xID:ID:10:False" 'ID
                    ColumnList(1) = "xIDElement:Element:20:False" 'xIDElement
                    ColumnList(2) = "xIDEventType:Type of event:20:False" 'xIDEventType
                    ColumnList(3) = "xIDElement:Element:200:True" 'xIDElement
                    ColumnList(4) = "xEventType:Type of event:250:True" 'xEventType
                    Return ColumnList
                ' Three entries. Only the 10-wide xID is False, and Date at 80 plus Event at 250
                ' give 330 of True width.
                Case "Events"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "xID:ID:10:False" 'ID
                    ColumnList(1) = "xDate:Date:80:True" 'xDate
                    ColumnList(2) = "xEvent:Event:250:True" 'xEvent
                    Return ColumnList
                ' Upper bound 12 gives thirteen entries. Only two are False: the key xID at index
                ' 0, which is 80 wide, and xCommand at index 10. The False entry in the middle
                ' shows that False entries are not always grouped at the start.
                Case "Devices"
                    Dim ColumnList(12) As String
                    ColumnList(0) = "xID:ID:80:False" 'ID
                    ColumnList(1) = "xAsset:Asset:140:True" 'xAsset
                    ColumnList(2) = "xAssetNumber:Asset number:120:True" 'xAssetNumber
                    ColumnList(3) = "xAssetClass:Asset class:120:True" 'xAssetClass
                    ColumnList(4) = "xBrand:Manufacturer:100:True" 'xBrand
                    ColumnList(5) = "xModel:Model:100:True" 'xModel
                    ColumnList(6) = "xUnitName:Business unit:120:True" 'xUnitName
                    ColumnList(7) = "xLastData:Last data:100:True" 'xLastData
                    ' xMeasurement is listed on two entries in a row, under the header Measured at
                    ' 80 and under Unit at 60. The same field name can therefore appear under two
                    ' headers in one array.
                    ColumnList(8) = "xMeasurement:Measured:80:True" 'xMeasurement
                    ColumnList(9) = "xMeasurement:Unit:60:True" 'xMeasurement
                    ' xCommand is False at width 120, the same width as the True Last command
                    ' entry beside it. Width and flag are set independently.
                    ColumnList(10) = "xCommand:Command:120:False" 'xCommand
                    ColumnList(11) = "xLastCommand:Last command:120:True" 'xLastCommand
                    ColumnList(12) = "xState:Current state:120:True" 'xState
                    Return ColumnList
                ' Five entries. The xID key is False even though it is 80 wide rather than the 10
                ' used by most keys, so only the flag, not a small width, tells it apart. The True
                ' entries add up to 100 + 120 + 120 + 120 = 460.
                Case "Issues"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "xID:ID:80:False" 'ID
                    ColumnList(1) = "xDate:Date:100:True" 'xDate
                    ColumnList(2) = "xClient:Site:120:True" 'xClient
                    ColumnList(3) = "xAsset:Asset:120:True" 'xAsset
                    ColumnList(4) = "xSignalType:Type of issue:120:True" 'xSignalType
                    Return ColumnList
                ' Upper bound 7 gives eight entries. The key field is IDAsset with no x prefix, so
                ' field names do not all share one prefix and must be copied exactly. The True
                ' widths are 120 + 120 + 100 + 120 + 120 + 120 + 100 = 800.
                Case "Assets"
                    Dim ColumnList(7) As String
                    ColumnList(0) = "IDAsset:IDAsset:10:False" 'ID
                    ColumnList(1) = "xAsset:Asset:120:True" 'xAsset
                    ColumnList(2) = "xAssetNumber:Asset number:120:True" 'xAssetNumber
                    ColumnList(3) = "xSerial:Serial:100:True" 'xSerial
                    ColumnList(4) = "xStructure:Allocated to:120:True" 'xStructure
                    ColumnList(5) = "xAssetClass:Asset class:120:True" 'xAssetClass
                    ColumnList(6) = "xBrand:Manufacturer:120:True" 'xBrand
                    ColumnList(7) = "xModel:Model:100:True" 'xModel
                    Return ColumnList
                ' Contacts and the Clients layout below have the same shape: a 10-wide False ID, a
                ' 260-wide name entry and a 100-wide second entry, 370 in all.
                Case "Contacts"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDContact:ID:10:False" 'ID
                    ColumnList(1) = "xName:Name:260:True" 'xName
                    ColumnList(2) = "xType:Type of contact:100:True" 'xType
                    Return ColumnList
                ' Clients differs from Contacts only in its field names and headers. The widths
                ' are again 10, 260 and 100, and only the key is False.
                Case "Clients"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDClient:ID:10:False" 'ID
                    ColumnList(1) = "xClient:Client:260:True" 'xClient
                    ColumnList(2) = "xCode:Code:100:True" 'xCode
                    Return ColumnList
                ' The two leading entries, IDAttributed and IDAttribute, are both False at width
                ' 10. Only Attribute at 160 and Value at 120 are True, 280 together.
                Case "Attributes"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDAttributed:ID:10:False" 'ID
                    ColumnList(1) = "IDAttribute:IDAttribute:10:False" 'IDAttribute
                    ColumnList(2) = "xAttributed:Attribute:160:True" 'xAttributed
                    ColumnList(3) = "xValue:Value:120:True" 'xValue
                    Return ColumnList
                ' Calibration and Instruments list the same seven fields in the same order with
                ' the same headers and flags; only the widths differ. Here the six True entries
                ' are 120 + 120 + 140 + 120 + 120 + 120 = 740.
                Case "Calibration"
                    Dim ColumnList(6) As String
                    ColumnList(0) = "IDInstrument:ID:10:False" 'ID
                    ColumnList(1) = "xInstrument:Instrument:120:True" 'xInstrument
                    ColumnList(2) = "xSerial:Serial:120:True" 'xSerial
                    ColumnList(3) = "xUnitName:Business unit:140:True" 'xUnitName
                    ColumnList(4) = "xType:Type of instrument:120:True" 'xType
                    ColumnList(5) = "xBrand:Manufacturer:120:True" 'xBrand
                    ' The header contains an apostrophe, which a VB string literal holds without
                    ' escaping. Only a colon in the header would upset the four-part layout.
                    ColumnList(6) = "xModel:Manufacturer's model:120:True" 'xModel
                    Return ColumnList
                ' Instruments uses the same fields as Calibration but makes five True entries 140
                ' wide and narrows the model entry to 70, for 140 × 5 + 70 = 770 of True width.
                Case "Instruments"
                    Dim ColumnList(6) As String
                    ColumnList(0) = "IDInstrument:ID:10:False" 'ID
                    ColumnList(1) = "xInstrument:Instrument:140:True" 'xInstrument
                    ColumnList(2) = "xSerial:Serial:140:True" 'xSerial
                    ColumnList(3) = "xUnitName:Business unit:140:True" 'xUnitName
                    ColumnList(4) = "xType:Type of instrument:140:True" 'xType
                    ColumnList(5) = "xBrand:Manufacturer:140:True" 'xBrand
                    ColumnList(6) = "xModel:Manufacturer's model:70:True" 'xModel
                    Return ColumnList
                ' Six entries, with only IDSchedule False. The True widths are 120 + 160 + 160 +
                ' 160 + 140 = 740, and the three middle entries share width 160.
                Case "hltSchedules"
                    Dim ColumnList(5) As String
                    ColumnList(0) = "IDSchedule:ID:10:False" 'ID
                    ColumnList(1) = "xDate:Date:120:True" 'xDate
                    ColumnList(2) = "xTeam:Allocated to team/gang:160:True" 'xTeam
                    ColumnList(3) = "xHEG:Homogenous exposure group:160:True" 'xHEG
                    ColumnList(4) = "xName:Name:160:True" 'xName
                    ColumnList(5) = "xFunction:Occupation:140:True" 'xFunction
                    Return ColumnList
                ' Five entries. Minimum and Maximum share width 70, and the True total is 120 +
                ' 100 + 70 + 70 = 360.
                Case "hltLevels"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "IDLevel:ID:10:False" 'ID
                    ColumnList(1) = "xMeasurement:Measurement:120:True" 'xMeasurement
                    ColumnList(2) = "xLogic:Logic:100:True" 'xLogic
                    ColumnList(3) = "xMin:Minimum:70:True" 'xMin
                    ColumnList(4) = "xMax:Maximum:70:True" 'xMax
                    Return ColumnList
                ' The non-key entry xCategory is False at width 176, the same width as the True
                ' Unit of measure entry. A False flag is therefore not limited to ID fields, and
                ' only Hazard at 240 and Unit of measure at 176 are True.
                Case "hltHazards"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDHazard:ID:10:False" 'ID
                    ColumnList(1) = "xHazard:Hazard:240:True" 'xHazard
                    ColumnList(2) = "xCategory:Categories:176:False" 'xCategory
                    ColumnList(3) = "xUnit:Unit of measure:176:True" 'xUnit
                    Return ColumnList
                ' The second entry uses field xID with the header xIDStructure, at width 17,
                ' flagged False. Field name and header are separate strings, and a header need not
                ' read like a caption.
                Case "plWorkplaces"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDPlanned:ID:10:False" 'ID
                    ColumnList(1) = "xID:xIDStructure:17:False" 'ID
                    ColumnList(2) = "xUnitName:UnitName:176:True" 'xUnitName
                    ColumnList(3) = "xStructureType:Type of workplace:120:True" 'xStructureType
                    Return ColumnList
                ' The field names here have no x prefix (IDDocument, Extension, Title, DocType).
                ' Extension is False at width 100, which leaves Title at 200 and Type of document
                ' at 160 as the two True entries, 360 together.
                Case "LegalsDocuments"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDDocument:ID:10:False" 'ID
                    ColumnList(1) = "Extension:Extension:100:False" 'Extension
                    ColumnList(2) = "Title:Title:200:True" 'Title
                    ColumnList(3) = "DocType:Type of document:160:True" 'DocType
                    Return ColumnList
                ' Upper bound 8 gives nine entries, with only xID False. The True widths are 80 +
                ' 80 + 120 + 120 + 120 + 90 + 110 + 100 = 820.
                Case "Legals"
                    Dim ColumnList(8) As String
                    ColumnList(0) = "xID:ID:10:False" 'ID
                    ColumnList(1) = "xStart:Start:80:True" 'xStart
                    ColumnList(2) = "xEnd:End:80:True" 'xEnd
                    ColumnList(3) = "xName:Person in appointment:120:True" 'xName
                    ColumnList(4) = "xFunction:Position:120:True" 'xFunction
                    ColumnList(5) = "xStructure:Workplace:120:True" 'xStructure
                    ColumnList(6) = "xRequested:Requested on:90:True" 'xRequested
                    ColumnList(7) = "xApproved:Approved/Declined:110:True" 'xApproved
                    ColumnList(8) = "xExtended:Extended t0:100:True" 'xExtended
                    Return ColumnList
                ' Upper bound 17 gives eighteen entries. xInternal and xExternal are False at 70,
                ' while xManhours beside them stays True at 70.
                Case "IFR"
                    Dim ColumnList(17) As String
                    ColumnList(0) = "xID:ID:10:False" 'ID
                    ColumnList(1) = "xUnitName:Workplace:140:True" 'xUnitName
                    ColumnList(2) = "xDate:Calculated:100:True" 'xDate
                    ColumnList(3) = "xStart:From:100:True" 'xStart
                    ColumnList(4) = "xEnd:To:100:True" 'xEnd
                    ColumnList(5) = "xInternal:Internal manhours:70:False" 'xInternal
                    ColumnList(6) = "xExternal:External manhours:70:False" 'xExternal
                    ColumnList(7) = "xManhours:Total manhours:70:True" 'xManhours
                    ' xTier1 to xTier4 appear twice: at indices 8 to 11 before xInjuries and again
                    ' at indices 13 to 16 after it. All eight are True at width 65, so the same
                    ' four field names back two runs of entries.
                    ColumnList(8) = "xTier1:Tier1:65:True" 'xTier1
                    ColumnList(9) = "xTier2:Tier2:65:True" 'xTier2
                    ColumnList(10) = "xTier3:Tier3:65:True" 'xTier3
                    ColumnList(11) = "xTier4:Tier4:65:True" 'xTier4
                    ColumnList(12) = "xInjuries:Injuries:65:True" 'xInjuries
                    ColumnList(13) = "xTier1:Tier1:65:True" 'xTier1
                    ColumnList(14) = "xTier2:Tier2:65:True" 'xTier2
                    ColumnList(15) = "xTier3:Tier3:65:True" 'xTier3
                    ColumnList(16) = "xTier4:Tier4:65:True" 'xTier4
                    ' With the 10-wide key, the two False 70-wide entries and eleven 65-wide
                    ' entries (eight tiers, Injuries and IFR), the True widths are 140 + 300 + 70
                    ' + 65 × 10 = 1160. That counts xUnitName 140, the three 100-wide dates, Total
                    ' manhours 70 and ten 65-wide entries.
                    ColumnList(17) = "xIFR:IFR:65:True" 'xIFR
                    Return ColumnList
                ' Nine entries repeat the set xVar, xSpecific, xValue three times, at indices 0 to
                ' 2, 3 to 5 and 6 to 8. All nine are True and there is no key entry.
                Case "IFRCalcs"
                    Dim ColumnList(8) As String
                    ColumnList(0) = "xVar:Variable:100:True" 'xVar
                    ColumnList(1) = "xSpecific:Definition:100:True" 'xSpecific
                    ColumnList(2) = "xValue:Value:100:True" 'xValue
                    ColumnList(3) = "xVar:Variable:100:True" 'xVar
                    ColumnList(4) = "xSpecific:Definition:100:True" 'xSpecific
                    ' Only this entry breaks the 100 width, at 80, so the whole layout is 100 × 8
                    ' + 80 = 880 wide.
                    ColumnList(5) = "xValue:Value:80:True" 'xValue
                    ColumnList(6) = "xVar:Variable:100:True" 'xVar
                    ColumnList(7) = "xSpecific:Definition:100:True" 'xSpecific
                    ColumnList(8) = "xValue:Value:100:True" 'xValue
                    Return ColumnList
                ' Three entries. The ID is 20 wide but False, and the two 150-wide entries give
                ' 300 of True width.
                Case "Tracking"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "xID:ID:20:False" 'ID
                    ColumnList(1) = "xHost:Host or asset name:150:True" 'xHost
                    ColumnList(2) = "xUser:Allocated to:150:True" 'xUser
                    Return ColumnList
                ' Eight entries with only xID False. The True widths are 100 + 120 + 120 + 100 +
                ' 80 + 120 + 180 = 820.
                Case "Library"
                    Dim ColumnList(7) As String
                    ColumnList(0) = "xID:ID:20:False" 'ID
                    ColumnList(1) = "xCaptured:Captured:100:True" 'xCaptured
                    ColumnList(2) = "xTitle:Title:120:True" 'xTitle
                    ColumnList(3) = "xType:Type of document:120:True" 'xType
                    ColumnList(4) = "xRecipient:Recipient:100:True" 'xRecipient
                    ColumnList(5) = "xSubmit:Submitted?:80:True" 'xSubmit
                    ColumnList(6) = "xPerson:Responsible person:120:True" 'xPerson
                    ColumnList(7) = "xComment:Comments:180:True" 'xComment
                    Return ColumnList
                ' There is no key entry. All three entries are True, 200 + 90 + 80 = 370 wide.
                Case "RepairDuplicateWorkplaces"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "xUnitName:Workplace:200:True" 'xUnitName
                    ColumnList(1) = "xCount:Count:90:True" 'xCount
                    ColumnList(2) = "xResult:Result:80:True" 'xResult
                    Return ColumnList
                ' Four entries. xID is False at 70, and two 320-wide entries plus the 90-wide xSQL
                ' make 730 of True width.
                Case "Snapshots"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "xID:ID:70:False" 'ID
                    ColumnList(1) = "xSnapshot:Snapshot title:320:True" 'xSnapshot
                    ColumnList(2) = "xAttributes:Snapshot attributes:320:True" 'xAttributes
                    ColumnList(3) = "xSQL:Snapshot script:90:True" 'xSQL
                    Return ColumnList
                ' Upper bound 10 gives eleven entries. After the False xID at 70, Year and Month
                ' are 70 each and indices 3 to 10 are 90 each, so the True width is 70 × 2 + 90 ×
                ' 8 = 860.
                Case "DMEStats"
                    Dim ColumnList(10) As String
                    ColumnList(0) = "xID:ID:70:False" 'ID
                    ColumnList(1) = "xYear:Year:70:True" 'xYear
                    ColumnList(2) = "xMonth:Month:70:True" 'xMonth
                    ColumnList(3) = "xSurfaceShifts:Surface shifts:90:True" 'xSurfaceShifts
                    ColumnList(4) = "xUndergroundShifts:Underground shifts:90:True" 'xUndergroundShifts
                    ColumnList(5) = "xSurfaceHours:Surface hours:90:True" 'xSurfaceHours
                    ColumnList(6) = "xUndergroundHours:Underground hours:90:True" 'xUndergroundHours
                    ColumnList(7) = "xMales:Male employees:90:True" 'xMales
                    ColumnList(8) = "xFemales:Female employees:90:True" 'xFemales
                    ' Field xManagers is shown under the header Sections. A header is free text
                    ' and does not have to repeat its field name.
                    ColumnList(9) = "xManagers:Sections:90:True" 'xManagers
                    ColumnList(10) = "xEarnings:Gross earnings:90:True" 'xEarnings
                    Return ColumnList
                ' Two entries with d-prefixed fields, dID and dTitle, both 20 wide. Only dTitle is
                ' True.
                Case "MyStats"
                    Dim ColumnList(1) As String
                    ColumnList(0) = "dID:ID:20:False" 'ID
                    ColumnList(1) = "dTitle:Title:20:True" 'dTitle
                    Return ColumnList
                ' Five entries. dID and xIDFailureType are both False at 20, which leaves 200 +
                ' 160 + 100 = 460 of True width.
                Case "EventFailures"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "dID:ID:20:False" 'ID
                    ColumnList(1) = "xIDFailureType:IDFailureType:20:False" 'xIDFailureType
                    ColumnList(2) = "xFullname:Responsible person:200:True" 'xFullname
                    ColumnList(3) = "xType:Type of failure:160:True" 'xType
                    ColumnList(4) = "xFailure:Failure:100:True" 'xFailure
                    Return ColumnList
                ' The prefixes are mixed: dID and dAsset, then AssetNumber, Serial and Issues with
                ' no prefix. The first two are False at 20 each, and the last three are True at
                ' 120, 100 and 100.
                Case "EventIssues"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "dID:ID:20:False" 'ID
                    ColumnList(1) = "dAsset:IDAsset:20:False" 'IDAsset
                    ColumnList(2) = "AssetNumber:Asset:120:True" 'AssetNumber
                    ColumnList(3) = "Serial:Serial:100:True" 'Serial
                    ColumnList(4) = "Issues:Condition statemment:100:True" 'Issues
                    Return ColumnList
                ' This reuses dAsset, AssetNumber and Serial from EventIssues, drops dID and
                ' Issues, and adds Brand and Model. Four True entries of 100 each follow the
                ' 20-wide False key.
                Case "AssetsSmall"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "dAsset:IDAsset:20:False" 'IDAsset
                    ColumnList(1) = "AssetNumber:Asset:100:True" 'AssetNumber
                    ColumnList(2) = "Serial:Serial:100:True" 'Serial
                    ColumnList(3) = "Brand:Manufacturer:100:True" 'Brand
                    ColumnList(4) = "Model:Model:100:True" 'Model
                    Return ColumnList
                ' Two entries, both True: Question at 640 and Answer at 60, 700 in all, with no
                ' key entry.
                Case "TBAnswers"
                    Dim ColumnList(1) As String
                    ColumnList(0) = "xQuestion:Question:640:True" 'xQuestion
                    ColumnList(1) = "xAnswer:Answer:60:True" 'xAnswer
                    Return ColumnList
                ' Eight entries. The key is xIDAssess, while xID at index 4 is a True entry headed
                ' ID/Passport, so xID is not the False key in every layout.
                Case "TB"
                    Dim ColumnList(7) As String
                    ColumnList(0) = "xIDAssess:ID:10:False" 'ID
                    ColumnList(1) = "xDate:Date:80:True" 'xDate
                    ColumnList(2) = "xSurname:Surname:100:True" 'xSurname
                    ColumnList(3) = "xName:Name:100:True" 'xName
                    ColumnList(4) = "xID:ID/Passport:80:True" 'xID
                    ColumnList(5) = "xPositive:TB Positive?:80:True" 'xPositive
                    ' xKey is False at 80 and sits between two True entries. The True widths add
                    ' up to 80 + 100 + 100 + 80 + 80 + 80 = 520.
                    ColumnList(6) = "xKey:Key:80:False" 'xKey
                    ColumnList(7) = "xTreatment:Being treated?:80:True" 'xTreatment
                    Return ColumnList
                ' Four of the five entries are False at width 10 (xIDAssess, xSection, xPhoto,
                ' xPass). Only xAssess, at 100, is True.
                Case "GraphicAssess"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "xIDAssess:ID:10:False" 'ID
                    ColumnList(1) = "xSection:IDSection:10:False" 'xSection
                    ColumnList(2) = "xPhoto:IDPhoto:10:False" 'xPhoto
                    ColumnList(3) = "xPass:Passed:10:False" 'xPass
                    ColumnList(4) = "xAssess:Question/point to assess:100:True" 'xAssess
                    Return ColumnList
                ' Two entries share the header ID: IDPerson at index 0 is False at 10, and the
                ' field ID at index 2 is True at 100. They differ by field name and flag.
                Case "EventInjuredPersons"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "IDPerson:ID:10:False" 'ID
                    ColumnList(1) = "Fullname:Name:100:True" 'Fullname
                    ColumnList(2) = "ID:ID:100:True" 'ID
                    ColumnList(3) = "EmployeeNumber:Empl. number:100:True" 'EmployeeNumber
                    ColumnList(4) = "Injury:IS:80:True" 'Injury
                    Return ColumnList
                ' Seven entries. Five cause entries at 140 each plus Motivation at 280 give 140 ×
                ' 5 + 280 = 980 of True width after the 10-wide False xIDCause.
                Case "EventCauses"
                    Dim ColumnList(6) As String
                    ColumnList(0) = "xIDCause:ID:10:False" 'ID
                    ColumnList(1) = "xCauseMaster:Master cause:140:True" 'xCauseMaster
                    ColumnList(2) = "xCauseGroup:Cause group:140:True" 'xCauseGroup
                    ColumnList(3) = "xCauseType:Type of cause:140:True" 'xCauseType
                    ColumnList(4) = "xCauseClass:Cause class:140:True" 'xCauseClass
                    ColumnList(5) = "xCause:Cause:140:True" 'xCause
                    ColumnList(6) = "xMotivation:Motivation:280:True" 'xMotivation
                    Return ColumnList
                ' Two True entries, Calculation at 360 and Value at 180, 540 in all, with no key
                ' entry.
                Case "Salary"
                    Dim ColumnList(1) As String
                    ColumnList(0) = "xCalculation:Calculation:360:True" 'xCalculation
                    ColumnList(1) = "xValue:Value:180:True" 'xValue
                    Return ColumnList
                ' Four entries, and field xNett is shown as Paid. The True width is 80 + 180 + 100
                ' = 360.
                Case "Salaries"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "xID:ID:10:False" 'ID
                    ColumnList(1) = "xDate:Date:80:True" 'xDate
                    ColumnList(2) = "xFunction:Occupation:180:True" 'xFunction
                    ColumnList(3) = "xNett:Paid:100:True" 'xNett
                    Return ColumnList
                ' Eight entries. The start and end times are listed shift then clock, at 70 each,
                ' between Description at 120 and Hours at 60. The True width is 80 + 120 + 70 × 4
                ' + 60 = 540.
                Case "Timesheets"
                    Dim ColumnList(7) As String
                    ColumnList(0) = "xID:ID:10:False" 'ID
                    ColumnList(1) = "xDate:Date:80:True" 'xDate
                    ColumnList(2) = "xShift:Description:120:True" 'xShift
                    ColumnList(3) = "xShiftStart:Shift start:70:True" 'xShiftStart
                    ColumnList(4) = "xClockStart:Clock start:70:True" 'xClockStart
                    ColumnList(5) = "xShiftEnd:Shift end:70:True" 'xShiftEnd
                    ColumnList(6) = "xClockEnd:Clock end:70:True" 'xClockEnd
                    ColumnList(7) = "xHours:Hours:60:True" 'xHours
                    Return ColumnList
                ' Four entries with only xID False. The True width is 100 + 80 + 80 = 260.
                Case "Leave"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "xID:ID:10:False" 'ID
                    ColumnList(1) = "xStart:Start:100:True" 'xStart
                    ColumnList(2) = "xDays:Days:80:True" 'xDays
                    ColumnList(3) = "xLeaveType:Type of leave:80:True" 'xLeaveType
                    Return ColumnList
                ' Six entries, four of them False: xID, xIDLeaveType at 10, xAccrual at 80 and
                ' xUnpaid at 10. Only LeaveType at 200 and Available at 80 are True.
                Case "Accrued"
                    Dim ColumnList(5) As String
                    ColumnList(0) = "xID:ID:10:False" 'ID
                    ColumnList(1) = "xIDLeaveType:IDLeaveType:10:False" 'IDLeaveType
                    ColumnList(2) = "xLeaveType:LeaveType:200:True" 'xLeaveType
                    ColumnList(3) = "xAccrual:Accrual:80:False" 'xAccrual
                    ColumnList(4) = "xUnpaid:Unpaid:10:False" 'xUnpaid
                    ColumnList(5) = "xAccrued:Available:80:True" 'xAccrued
                    Return ColumnList
                ' Two entries. The only True entry is 100 wide even though its header, Conclusion
                ' or recommendation, is long. Nothing here ties the width to the length of the
                ' header.
                Case "HRRecommend"
                    Dim ColumnList(1) As String
                    ColumnList(0) = "xID:ID:10:False" 'ID
                    ColumnList(1) = "xRecommend:Conclusion or recommendation:100:True" 'xRecommend
                    Return ColumnList
                ' Four entries. The True width is 100 + 120 + 140 = 360.
                Case "HRDiary"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "xID:ID:10:False" 'ID
                    ColumnList(1) = "xDate:Date:100:True" 'xDate
                    ColumnList(2) = "xUser:Entered by:120:True" 'xUser
                    ColumnList(3) = "xProcess:Entry:140:True" 'xProcess
                    Return ColumnList
                ' Six entries with only xID False. The True widths are 80 + 80 + 140 + 100 + 80 =
                ' 480.
                Case "Discipline"
                    Dim ColumnList(5) As String
                    ColumnList(0) = "xID:ID:10:False" 'ID
                    ColumnList(1) = "xDate:Event date:80:True" 'xDate
                    ColumnList(2) = "xProcessDate:Process date:80:True" 'xProcessDate
                    ColumnList(3) = "xProcess:Process undertaken:140:True" 'xProcess
                    ColumnList(4) = "xAction:Conclusion:100:True" 'xAction
                    ColumnList(5) = "xDescription:Description of event:80:True" 'xDescription
                    Return ColumnList
                ' Five entries. The True width is 100 + 140 + 120 + 80 = 440.
                Case "Telephones"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "xID:ID:10:False" 'ID
                    ColumnList(1) = "xDate:Date:100:True" 'xDate
                    ColumnList(2) = "xTelephone:Telephone number:140:True" 'xTelephone
                    ColumnList(3) = "xType:Type of number:120:True" 'xType
                    ColumnList(4) = "xActive:Current:80:True" 'xActive
                    Return ColumnList
                ' This shares xID, xDate and xActive with Telephones at the same widths, and puts
                ' a 250-wide xAddress in place of the number and type entries. The True width is
                ' 100 + 250 + 80 = 430.
                Case "Addresses"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "xID:ID:10:False" 'ID
                    ColumnList(1) = "xDate:Date:100:True" 'xDate
                    ColumnList(2) = "xAddress:Address:250:True" 'xAddress
                    ColumnList(3) = "xActive:Current:80:True" 'xActive
                    Return ColumnList
                ' Nine entries. xIDRelationship at index 6 is False at 10, while xRelationship at
                ' index 5 is True at 120. The True widths are 120 + 120 + 100 + 100 + 120 + 100 +
                ' 150 = 810.
                Case "NoK"
                    Dim ColumnList(8) As String
                    ColumnList(0) = "xID:ID:10:False" 'ID
                    ColumnList(1) = "xSurname:Surname:120:True" 'xSurname
                    ColumnList(2) = "xName:Name:120:True" 'xName
                    ColumnList(3) = "xCell:Cell number:100:True" 'xCell
                    ColumnList(4) = "xMail:Mail address:100:True" 'xMail
                    ColumnList(5) = "xRelationship:Relationship:120:True" 'xRelationship
                    ColumnList(6) = "xIDRelationship:IDRelationship:10:False" 'xIDRelationship
                    ColumnList(7) = "xDependant:Dependant?:100:True" 'xDependant
                    ColumnList(8) = "xAddress:Address:150:True" 'xAddress
                    Return ColumnList
                ' Three entries. The True width is 200 + 360 = 560.
                Case "RequiredTraining"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "xID:ID:10:False" 'ID
                    ColumnList(1) = "xTraining:Course or qualification name:200:True" 'xTraining
                    ColumnList(2) = "xDescription:Description:360:True" 'xDescription
                    Return ColumnList
                ' Six entries. xIDTraining is False at 10 beside the xID key, and the True widths
                ' are 100 + 270 + 100 + 100 = 570.
                Case "Qualified"
                    Dim ColumnList(5) As String
                    ColumnList(0) = "xID:ID:10:False" 'ID
                    ColumnList(1) = "xIDTraining:IDTraining:10:False" 'xIDTraining
                    ColumnList(2) = "xQualifed:Qualified on:100:True" 'xQualifed
                    ColumnList(3) = "xTraining:Course or qualification name:270:True" 'xTraining
                    ColumnList(4) = "xExpires:Expires on:100:True" 'xExpires
                    ColumnList(5) = "xRemaining:Remaining mnths:100:True" 'xRemaining
                    Return ColumnList
                ' xID appears twice: at index 0 as the False key at width 10, and at index 3 as
                ' the True ID number entry at 100. A lookup by field name alone would find two
                ' entries here.
                Case "PersonRegister"
                    Dim ColumnList(6) As String
                    ColumnList(0) = "xID:ID:10:False" 'ID
                    ColumnList(1) = "xSurname:Surname:120:True" 'xSurname
                    ColumnList(2) = "xName:Name:120:True" 'xName
                    ColumnList(3) = "xID:ID number:100:True" 'xID
                    ColumnList(4) = "xEmployee:Employee number:100:True" 'xEmployee
                    ColumnList(5) = "xDepartment:Department:150:True" 'xDepartment
                    ColumnList(6) = "xFunction:Occupation:150:True" 'xFunction
                    Return ColumnList
                ' Four entries. The True width is 200 + 100 + 120 = 420.
                Case "Qualifications"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "xID:ID:10:False" 'ID
                    ColumnList(1) = "xTraining:Course or qualification:200:True" 'xTraining
                    ColumnList(2) = "xValid:Validity period:100:True" 'xValid
                    ColumnList(3) = "xDescription:Description:120:True" 'xDescription
                    Return ColumnList
                ' Nine entries. xIDSupervisor at index 4 is False at 20, while xSupervisor at
                ' index 6 is True at 140. The True widths are 100 + 140 + 120 + 120 + 140 + 100 +
                ' 80 = 800.
                Case "Placements"
                    Dim ColumnList(8) As String
                    ColumnList(0) = "xID:ID:10:False" 'ID
                    ColumnList(1) = "xDate:Date:100:True" 'xDate
                    ColumnList(2) = "xFunction:Occupation:140:True" 'xFunction
                    ColumnList(3) = "xStructure:Workplace:120:True" 'xStructure
                    ColumnList(4) = "xIDSupervisor:IDSupervisor:20:False" 'xIDSupervisor
                    ColumnList(5) = "xDepartment:Department:120:True" 'xDepartment
                    ColumnList(6) = "xSupervisor:Reporting to:140:True" 'xSupervisor
                    ColumnList(7) = "xContext:Employment:100:True" 'xContext
                    ColumnList(8) = "xActive:Current?:80:True" 'xActive
                    Return ColumnList
                ' Two True entries with no key, 160 + 80 = 240.
                Case "ComputerDetails"
                    Dim ColumnList(1) As String
                    ColumnList(0) = "xAttribute:Attribute:160:True" 'xAttribute
                    ColumnList(1) = "xDetail:Detail:80:True" 'xDetail
                    Return ColumnList
                ' Dim ColumnList(0) gives an upper bound of 0, so this is a one-element array and
                ' not an empty one. Its only entry, xRuntime, is True at 80.
                Case "ComputerInstalled"
                    Dim ColumnList(0) As String
                    ColumnList(0) = "xRuntime:Software:80:True" 'xRuntime
                    Return ColumnList
                ' The Computer layouts from here to Computers each begin with the same unprefixed
                ' ID entry, False at width 10. The True width here is 80 + 100 + 100 = 280.
                Case "ComputerPrinting"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "ID:ID:10:False" 'ID
                    ColumnList(1) = "xDate:Date:80:True" 'xDate
                    ColumnList(2) = "xPages:Page count:100:True" 'xPages
                    ColumnList(3) = "xDocument:Document:100:True" 'xDocument
                    Return ColumnList
                ' This has the same shape as ComputerPrinting, with Entry type and Entry in place
                ' of the page and document entries. The True width is again 80 + 100 + 100 = 280.
                Case "ComputerLogs"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "ID:ID:10:False" 'ID
                    ColumnList(1) = "xDate:Date:80:True" 'xDate
                    ColumnList(2) = "xEntryType:Entry type:100:True" 'xEntryType
                    ColumnList(3) = "xLog:Entry:100:True" 'xLog
                    Return ColumnList
                ' The key is the unprefixed field ID, while xID is a True entry headed Device ID
                ' at 160. The True width is 160 + 160 + 100 = 420.
                Case "ComputerHardware"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "ID:ID:10:False" 'ID
                    ColumnList(1) = "xComponent:Component:160:True" 'xComponent
                    ColumnList(2) = "xID:Device ID:160:True" 'xID
                    ColumnList(3) = "xStatus:Status:100:True" 'xStatus
                    Return ColumnList
                ' Four entries. xRuntime is headed Runtime here and Software in ComputerInstalled.
                ' The True width is 80 + 100 + 160 = 340.
                Case "ComputerActivity"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "ID:ID:10:False" 'ID
                    ColumnList(1) = "xDate:Date:80:True" 'xDate
                    ColumnList(2) = "xRuntime:Runtime:100:True" 'xRuntime
                    ColumnList(3) = "xCaption:Description:160:True" 'xCaption
                    Return ColumnList
                ' Three entries. The True width is 160 + 100 = 260.
                Case "Computers"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "ID:ID:10:False" 'ID
                    ColumnList(1) = "xMachineName:Machine name:160:True" 'xMachineName
                    ColumnList(2) = "xUser:User's name:100:True" 'xUser
                    Return ColumnList
                ' Five entries, and field xSigma is shown as Performance. The True width is 240 +
                ' 100 + 100 + 100 = 540.
                Case "KPIAnswers"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "ID:ID:10:False" 'ID
                    ColumnList(1) = "xStatement:Statement:240:True" 'xStatement
                    ColumnList(2) = "xReturned:Returned:100:True" 'xReturned
                    ColumnList(3) = "xWeight:Weight:100:True" 'xWeight
                    ColumnList(4) = "xSigma:Performance:100:True" 'xSigma
                    Return ColumnList
                ' xWorkplace is True at only 10, much narrower than the 160-wide Date entry.
                ' Widths are used exactly as written, with no minimum for a True entry.
                Case "AnswerKPI"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "ID:ID:10:False" 'ID
                    ColumnList(1) = "xDate:Date:160:True" 'xDate
                    ColumnList(2) = "xWorkplace:Workplace:10:True" 'xWorkplace
                    Return ColumnList
                ' Three entries. The True xClass entry is 10 wide after a 200-wide Event type
                ' entry, so the True width is 210.
                Case "LexiconEvents"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "ID:ID:10:False" 'ID
                    ColumnList(1) = "xEvent:Event type:200:True" 'xEvent
                    ColumnList(2) = "xClass:Event class:10:True" 'xClass
                    Return ColumnList
                ' This has the same shape as LexiconEvents, but xClass is headed Event type here
                ' and Event class there. The True width is 360 + 10 = 370.
                Case "EventChecklists"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "ID:ID:10:False" 'ID
                    ColumnList(1) = "xAssessment:Assessment:360:True" 'xAssessment
                    ColumnList(2) = "xClass:Event type:10:True" 'xClass
                    Return ColumnList
                ' EventImmediateLessons and EventImmediateActions differ only in the header of
                ' their shared xEntry field, Lesson here and Action below. Each has one True entry
                ' 10 wide.
                Case "EventImmediateLessons"
                    Dim ColumnList(1) As String
                    ColumnList(0) = "ID:ID:10:False" 'ID
                    ColumnList(1) = "xEntry:Lesson:10:True" 'xEntry
                    Return ColumnList
                Case "EventImmediateActions"
                    Dim ColumnList(1) As String
                    ColumnList(0) = "ID:ID:10:False" 'ID
                    ColumnList(1) = "xEntry:Action:10:True" 'xEntry
                    Return ColumnList
                ' Nine entries. The likelihood and severity ids at indices 3 and 4 are False at
                ' 20, while the entries at 5 and 6 are True at 120. The True width is 200 + 210 +
                ' 120 + 120 + 80 + 80 = 810.
                Case "RiskCalcsControls"
                    Dim ColumnList(8) As String
                    ColumnList(0) = "IDClassification:IDClassification:10:False" 'IDClassification
                    ColumnList(1) = "xRisk:Risk:200:True" 'xRisk
                    ColumnList(2) = "xControl:Control:210:True" 'xControl
                    ColumnList(3) = "xIDLikelihood:IDLikelihood:20:False" 'xIDLikelihood
                    ColumnList(4) = "xIDSeverity:IDSeverity:20:False" 'xIDSeverity
                    ColumnList(5) = "xLikelihood:Likelihood:120:True" 'xLikelihood
                    ColumnList(6) = "xSeverity:Severity:120:True" 'xSeverity
                    ColumnList(7) = "xIR:IR:80:True" 'xIR
                    ColumnList(8) = "xRR:RR:80:True" 'xRR
                    Return ColumnList
                ' This follows RiskCalcsControls, with the ids first and then the likelihood and
                ' severity entries, but drops xControl and xRR and widens Risk to 460. The True
                ' width is 460 + 140 + 140 + 120 = 860.
                Case "RiskCalcsRisks"
                    Dim ColumnList(6) As String
                    ColumnList(0) = "IDSurveyHazard:IDSurveyHazard:10:False" 'IDSurveyHazard
                    ColumnList(1) = "xRisk:Risk:460:True" 'xRisk
                    ColumnList(2) = "xIDLikelihood:IDLikelihood:20:False" 'xIDLikelihood
                    ColumnList(3) = "xIDSeverity:IDSeverity:20:False" 'xIDSeverity
                    ColumnList(4) = "xLikelihood:Likelihood:140:True" 'xLikelihood
                    ColumnList(5) = "xSeverity:Severity:140:True" 'xSeverity
                    ColumnList(6) = "xIR:IR:120:True" 'xIR
                    Return ColumnList
                ' The first entry, IDProject, is True and headed Project nr., while the second,
                ' xIDClient, is the False one at 20. The True width is 100 + 360 + 90 = 550.
                Case "Projects"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDProject:Project nr.:100:True" 'IDProject
                    ColumnList(1) = "xIDClient:IDClient:20:False" 'xIDClient
                    ColumnList(2) = "xClient:Client:360:True" 'xClient
                    ColumnList(3) = "xProject:Project title:90:True" 'xProject
                    Return ColumnList
                ' All three entries are True, with no key entry: 100 + 200 + 90 = 390.
                Case "BaselineTest"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDRow:Row:100:True" 'IDRow
                    ColumnList(1) = "xProblem:Problem:200:True" 'xProblem
                    ColumnList(2) = "xRef:Value read:90:True" 'xRef
                    Return ColumnList
                ' Four entries. Home Address takes 794 of the 1094 total (10 + 200 + 90 + 794).
                Case "MedicalKin"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDKin:ID:10:False" 'ID
                    ColumnList(1) = "Fullname:Name:200:True" 'Fullname
                    ColumnList(2) = "Cell:Cell:90:True" 'Cell
                    ColumnList(3) = "xAddress:Home Address:794:True" 'xAddress
                    Return ColumnList
                ' Two entries. Only the 150-wide xEntity is True.
                Case "AdminCompliance"
                    Dim ColumnList(1) As String
                    ColumnList(0) = "IDEntity:ID:10:False" 'ID
                    ColumnList(1) = "xEntity:Organisation or company name:150:True" 'xEntity
                    Return ColumnList
                ' Nine entries, five of them False: IDInjury at 10, and IDInjuryClass,
                ' IDInjuryType, IDLimb and dPerson at 80 each. The True width is 150 + 140 + 140 +
                ' 80 = 510.
                Case "BasicInjuries"
                    Dim ColumnList(8) As String
                    ColumnList(0) = "IDInjury:ID:10:False" 'ID
                    ColumnList(1) = "Fullname:Name:150:True" 'Fullname
                    ColumnList(2) = "Bodypart:Body part:140:True" 'Bodypart
                    ColumnList(3) = "InjuryClass:Injury class:140:True" 'InjuryClass
                    ColumnList(4) = "IDInjuryClass:IDInjuryClass:80:False" 'IDInjuryClass
                    ColumnList(5) = "IDInjuryType:IDInjuryType:80:False" 'IDInjuryType
                    ColumnList(6) = "IDLimb:IDLimb:80:False" 'IDLimb
                    ' dPerson is headed IDInjured here, while the Injuries layout lists a field
                    ' actually named IDInjured in the matching place.
                    ColumnList(7) = "dPerson:IDInjured:80:False" 'dPerson
                    ColumnList(8) = "InjuryType:Injury severity:80:True" 'InjuryType
                    Return ColumnList
                ' The key entry is xUser, not an ID-named field, and it is False at 10. The True
                ' width is 160 + 160 = 320.
                Case "DashUsers"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "xUser:ID:10:False" 'xUser
                    ColumnList(1) = "xFullname:Fullname:160:True" 'xFullname
                    ColumnList(2) = "xUserGroup:User group:160:True" 'xUserGroup
                    Return ColumnList
                ' Five entries. xFullname is headed Allocated to, and the True width is 160 × 3 +
                ' 80 = 560.
                Case "DashHosts"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "IDHost:ID:10:False" 'ID
                    ColumnList(1) = "xHostName:Host name:160:True" 'xHostName
                    ColumnList(2) = "xFullname:Allocated to:160:True" 'xFullname
                    ColumnList(3) = "xUsergroup:User group:160:True" 'xUsergroup
                    ColumnList(4) = "xInterval:Interval:80:True" 'xInterval
                    Return ColumnList
                ' Seven entries. xManage is False at 80 between True entries, and the True width
                ' is 160 + 100 + 100 + 100 + 76 = 536.
                Case "DueDates"
                    Dim ColumnList(6) As String
                    ColumnList(0) = "IDDate:ID:10:False" 'ID
                    ColumnList(1) = "xFullname:Requested by:160:True" 'xFullname
                    ColumnList(2) = "xRequested:Requested on:100:True" 'xRequested
                    ColumnList(3) = "xDeadline:Suggested due date:100:True" 'xDeadline
                    ColumnList(4) = "xManage:Managed?:80:False" 'xManage
                    ColumnList(5) = "xResult:Status:100:True" 'xResult
                    ColumnList(6) = "xReason:Reason for change:76:True" 'xReason
                    Return ColumnList
                ' Three entries. The True width is 180 + 76 = 256.
                Case "BasicLegal"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDparagraph:ID:10:False" 'ID
                    ColumnList(1) = "xParagraph:Reference:180:True" 'xParagraph
                    ColumnList(2) = "xSynopsis:Synopsis:76:True" 'xSynopsis
                    Return ColumnList
                ' The field names here have no prefix. The True width is 120 + 120 + 160 = 400,
                ' and TaskUsers lists the same four fields with Surname and Name narrowed to 100.
                Case "Retask"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDUser:IDUser:10:False" 'IDUser
                    ColumnList(1) = "Surname:Surname:120:True" 'Surname
                    ColumnList(2) = "Name:Name:120:True" 'Name
                    ColumnList(3) = "Usergroup:User group:160:True" 'Usergroup
                    Return ColumnList
                ' Field xDiscipline is headed Algorithm. The True width is 160 + 120 = 280.
                Case "aiEventAnalytics"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "xID:ID:10:False" 'ID
                    ColumnList(1) = "xDiscipline:Algorithm:160:True" 'xDiscipline
                    ColumnList(2) = "xComments:Result of analytic:120:True" 'xComments
                    Return ColumnList
                ' Three entries. xVector takes 700 of the 820 True width (700 + 120).
                Case "aiRelations"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "xID:ID:10:False" 'ID
                    ColumnList(1) = "xVector:Vector:700:True" 'xVector
                    ColumnList(2) = "xWeight:Weight:120:True" 'xWeight
                    Return ColumnList
                ' Three entries. The True width is 240 + 160 = 400.
                Case "LexiconRisks"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "xIDRisk:ID:10:False" 'ID
                    ColumnList(1) = "xRiskGroup:Risk group:240:True" 'xRiskGroup
                    ColumnList(2) = "xRisk:Risk statement:160:True" 'xRisk
                    Return ColumnList
                ' Three entries. xParam is headed Selected value, and the True width is 160 + 160
                ' = 320.
                Case "DashTraces"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "xIDDashboard:ID:10:False" 'ID
                    ColumnList(1) = "xDashboard:Dashboard:160:True" 'xDashboard
                    ColumnList(2) = "xParam:Selected value:160:True" 'xParam
                    Return ColumnList
                ' Two entries are False at 10: the key xParagraph and xLink at index 2, which sits
                ' between True entries. The True width is 120 + 160 = 280.
                Case "AnswerLegals"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "xParagraph:ID:10:False" 'ID
                    ColumnList(1) = "xPara:Reference:120:True" 'xPara
                    ColumnList(2) = "xLink:Link:10:False" 'xLink
                    ColumnList(3) = "xText:Subject text:160:True" 'xText
                    Return ColumnList
                ' Four entries. The True width is 120 + 160 + 160 = 440.
                Case "AnswerComments"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "xIDComment:ID:10:False" 'ID
                    ColumnList(1) = "xDate:Date:120:True" 'xDate
                    ColumnList(2) = "xUser:Author:160:True" 'xUser
                    ColumnList(3) = "xComment:Comment:160:True" 'xComment
                    Return ColumnList
                ' ComplianceIssueSections and ComplianceIssues share the 10, 240, 80 widths and
                ' the xIssues field, and differ only in their key and title fields.
                Case "ComplianceIssueSections"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "xIDSection:ID:10:False" 'ID
                    ColumnList(1) = "xSection:Section:240:True" 'xSection
                    ColumnList(2) = "xIssues:Issues:80:True" 'xIssues
                    Return ColumnList
                ' This has the same shape as ComplianceIssueSections, with xIDAssessment and
                ' xAssessment as the key and title fields.
                Case "ComplianceIssues"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "xIDAssessment:ID:10:False" 'ID
                    ColumnList(1) = "xAssessment:Assessments:240:True" 'xAssessment
                    ColumnList(2) = "xIssues:Issues:80:True" 'xIssues
                    Return ColumnList
                ' Nine entries. xSuccess and xFailed are False at 80, while xDeclined, headed
                ' Status, is True. The True width is 80 + 80 + 200 + 280 + 320 + 80 = 1040.
                Case "ObservationManagerActions"
                    Dim ColumnList(8) As String
                    ColumnList(0) = "xIDExec:ID:10:False" 'ID
                    ColumnList(1) = "xExec:Allocated date:80:True" 'xExec
                    ColumnList(2) = "xDeadline:Deadline date:80:True" 'xDeadline
                    ColumnList(3) = "xFullname:Allocated to:200:True" 'xFullname
                    ColumnList(4) = "xAction:Action to complete:280:True" 'xAction
                    ColumnList(5) = "xInstruction:Instruction:320:True" 'xInstruction
                    ColumnList(6) = "xSuccess:Succeeded:80:False" 'xSuccess
                    ColumnList(7) = "xFailed:Failed:80:False" 'xFailed
                    ColumnList(8) = "xDeclined:Status:80:True" 'xDeclined
                    Return ColumnList
                ' Eleven entries. xID is True at 80, and the four entries at indices 4 to 7
                ' (xEvent, xInvalid, xActioned, xIDEvent) are False at width 1. The True width is
                ' 80 + 80 + 200 + 320 + 180 + 80 + 120 = 1060.
                Case "ObservationManager"
                    Dim ColumnList(10) As String
                    ColumnList(0) = "xID:ID:80:True" 'ID
                    ColumnList(1) = "xDate:Date:80:True" 'xDate
                    ColumnList(2) = "xWorkplace:Workplace:200:True" 'xWorkplace
                    ColumnList(3) = "xDescription:Description:320:True" 'xDescription
                    ColumnList(4) = "xEvent:Event:1:False" 'xEvent
                    ColumnList(5) = "xInvalid:Invalid:1:False" 'xInvalid
                    ColumnList(6) = "xActioned:Actioned:1:False" 'xActioned
                    ColumnList(7) = "xIDEvent:IDEvent:1:False" 'xIDEvent
                    ColumnList(8) = "xStatus:Status:180:True" 'xStatus
                    ColumnList(9) = "xCompliance:Comply?:80:True" 'xCompliance
                    ColumnList(10) = "xSeverity:Severity:120:True" 'xSeverity
                    Return ColumnList
                ' Ten entries. The False key is xIDExec, and xID is a True entry at 80. The
                ' Succeeded and Failed pair is False as in ObservationManagerActions, but this
                ' list ends with xStatus instead of xDeclined.
                Case "ObservationActions"
                    Dim ColumnList(9) As String
                    ColumnList(0) = "xIDExec:ID:10:False" 'ID
                    ColumnList(1) = "xID:ID:80:True" 'xID
                    ColumnList(2) = "xExec:Allocated date:80:True" 'xExec
                    ColumnList(3) = "xDeadline:Deadline date:80:True" 'xDeadline
                    ColumnList(4) = "xFullname:Allocated to:130:True" 'xFullname
                    ColumnList(5) = "xAction:Action to complete:130:True" 'xAction
                    ColumnList(6) = "xInstruction:Instruction:160:True" 'xInstruction
                    ColumnList(7) = "xSuccess:Succeeded:80:False" 'xSuccess
                    ColumnList(8) = "xFailed:Failed:80:False" 'xFailed
                    ColumnList(9) = "xStatus:Status:80:True" 'xStatus
                    Return ColumnList
                ' Two leading ids are False at 10. xWorkplaceType is 900 wide, so the True width
                ' is 900 + 160 + 120 = 1180.
                Case "InspectionPeriod"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "xIDWorkplaceType:IDWorkplaceType:10:False" 'xIDWorkplaceType
                    ColumnList(1) = "xIDStructureType:IDStructureType:10:False" 'xIDStructureType
                    ColumnList(2) = "xWorkplaceType:Workplace Type:900:True" 'xWorkplaceType
                    ColumnList(3) = "xWorkplaceCode:Workplace Code:160:True" 'xWorkplaceCode
                    ColumnList(4) = "xInspectionPeriod:Inspection Period:120:True" 'xInspectionPeriod
                    Return ColumnList
                ' Nine entries with only xIDScript False. The True widths are 120 + 200 + 120 +
                ' 120 + 200 + 120 + 200 + 120 = 1200.
                Case "EventDataRules"
                    Dim ColumnList(8) As String
                    ColumnList(0) = "xIDScript:IDScript:10:False" 'xIDScript
                    ColumnList(1) = "xScriptName:Required information:120:True" 'xScriptName
                    ColumnList(2) = "xScript:Test script:200:True" 'xScript
                    ColumnList(3) = "xDataGroup:Data group:120:True" 'xDataGroup
                    ColumnList(4) = "xEventGroup:Event group:120:True" 'xEventGroup
                    ColumnList(5) = "xDescription:Description:200:True" 'xDescription
                    ColumnList(6) = "xTabName:Tab to use:120:True" 'xTabName
                    ColumnList(7) = "xPreparation:Things you need to do first:200:True" 'xPreparation
                    ColumnList(8) = "xPrepTab:Tab to use for prep:120:True" 'xPrepTab
                    Return ColumnList
                ' This keeps six of the EventDataRules fields in the same order and drops xScript,
                ' xDataGroup and xEventGroup. The True width is 140 + 260 + 110 + 240 + 110 = 860.
                Case "EventHelp"
                    Dim ColumnList(5) As String
                    ColumnList(0) = "xIDScript:IDScript:10:False" 'xIDScript
                    ColumnList(1) = "xScriptName:Required information:140:True" 'xScriptName
                    ColumnList(2) = "xDescription:Description:260:True" 'xDescription
                    ColumnList(3) = "xTabName:Tab to use:110:True" 'xTabName
                    ColumnList(4) = "xPreparation:Things you need to do first:240:True" 'xPreparation
                    ColumnList(5) = "xPrepTab:Tab to use for prep:110:True" 'xPrepTab
                    Return ColumnList
                ' Eight entries. xDate appears twice, as Assess date at index 1 and as Next Date
                ' at index 5, both True at 75, while xPerson is False at 10. The True width is 75
                ' + 60 + 90 + 75 + 110 + 500 = 910.
                Case "MedicalSlip"
                    Dim ColumnList(7) As String
                    ColumnList(0) = "xConsultation:IDConsultation:10:False" 'xConsultation
                    ColumnList(1) = "xDate:Assess date:75:True" 'xDate
                    ColumnList(2) = "xPresent:Attended:60:True" 'xPresent
                    ColumnList(3) = "xReport:Report type:90:True" 'xReport
                    ColumnList(4) = "xPerson:Entered by:10:False" 'xPerson
                    ColumnList(5) = "xDate:Next Date:75:True" 'xDate
                    ColumnList(6) = "xWhere:Next assessment at:110:True" 'xWhere
                    ColumnList(7) = "xEntry:Entry:500:True" 'xEntry
                    Return ColumnList
                ' Three entries. The True width is 120 + 120 = 240.
                Case "CompliancePerson"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "xUser:IDUser:10:False" 'xUser
                    ColumnList(1) = "xFullname:Name:120:True" 'xFullname
                    ColumnList(2) = "xFunction:Function:120:True" 'xFunction
                    Return ColumnList
                ' The key field xStructure is headed IDUser, and nothing here checks a header
                ' against its field. The True width is 120 + 100 + 80 + 80 = 380.
                Case "ComplianceWork"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "xStructure:IDUser:10:False" 'xStructure
                    ColumnList(1) = "xUnitName:Workplace:120:True" 'xUnitName
                    ColumnList(2) = "xType:Workplace type:100:True" 'xType
                    ColumnList(3) = "xViewed:Viewed:80:True" 'xViewed
                    ColumnList(4) = "xCompleted:Done:80:True" 'xCompleted
                    Return ColumnList
                ' This has the same key entry as ComplianceWork. xDate is False at 120 between
                ' True entries, and the True width is 140 + 140 + 120 = 400.
                Case "ComplianceWorkplaces"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "xStructure:IDUser:10:False" 'xStructure
                    ColumnList(1) = "xUnitName:Workplace:140:True" 'xUnitName
                    ColumnList(2) = "xType:Workplace type:140:True" 'xType
                    ColumnList(3) = "xDate:Date:120:False" 'xDate
                    ColumnList(4) = "xStatus:Status:120:True" 'xStatus
                    Return ColumnList
                ' CompliancePersons and ComplianceUsers list the same fields, headers and flags,
                ' and differ only in the Name width: 150 here and 140 below.
                Case "CompliancePersons"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "xUser:IDUser:10:False" 'xUser
                    ColumnList(1) = "xFullname:Name:150:True" 'xFullname
                    ColumnList(2) = "xEmployee:Employee number:100:True" 'xEmployee
                    ColumnList(3) = "xFunction:Function:120:True" 'xFunction
                    Return ColumnList
                ' This matches CompliancePersons except that xFullname is 140 wide, giving 140 +
                ' 100 + 120 = 360 of True width.
                Case "ComplianceUsers"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "xUser:IDUser:10:False" 'xUser
                    ColumnList(1) = "xFullname:Name:140:True" 'xFullname
                    ColumnList(2) = "xEmployee:Employee number:100:True" 'xEmployee
                    ColumnList(3) = "xFunction:Function:120:True" 'xFunction
                    Return ColumnList
                ' Eleven entries. IDCreator and IDAssigned are False at 120 and xIDItemType is
                ' False at 10, each next to a True entry: Creator, Assignee and xItemType. The
                ' True width is 80 + 80 + 120 + 120 + 120 + 120 + 140 = 780.
                Case "ToDoList"
                    Dim ColumnList(10) As String
                    ColumnList(0) = "IDToDo:IDToDo:10:False"
                    ColumnList(1) = "Created:Created:80:True"
                    ColumnList(2) = "Deadline:Deadline:80:True"
                    ColumnList(3) = "IDCreator:IDCreator:120:False"
                    ColumnList(4) = "IDAssigned:IDAssigned:120:False"
                    ColumnList(5) = "Creator:Created by:120:True"
                    ColumnList(6) = "Assignee:Assigned to:120:True"
                    ColumnList(7) = "xIDItemType:IDItemType:10:False"
                    ColumnList(8) = "xItemType:Type of issue:120:True"
                    ColumnList(9) = "xStatus:Status:120:True"
                    ColumnList(10) = "xDescription:Description:140:True"
                    Return ColumnList
                ' IDToDo is False here too, at 10, next to IDDiary, while IDEnteredBy is True
                ' under the header Entered By. The True width is 180 + 140 + 180 = 500.
                Case "ToDoDiary"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "IDDiary:IDDiary:10:False"
                    ColumnList(1) = "IDToDo:IDToDo:10:False"
                    ColumnList(2) = "EntryDate:Entry Date:180:True"
                    ColumnList(3) = "IDEnteredBy:Entered By:140:True"
                    ColumnList(4) = "DiaryEntry:Entry:180:True"
                    Return ColumnList
                ' Seven entries. The True width is 250 + 250 + 100 + 100 + 60 + 60 = 820.
                Case "RiskProfiling"
                    Dim ColumnList(6) As String
                    ColumnList(0) = "xProfiles:ID:10:False"
                    ColumnList(1) = "xRisk:Risk statement:250:True"
                    ColumnList(2) = "xControl:Control:250:True"
                    ColumnList(3) = "xSeverity:Severity:100:True"
                    ColumnList(4) = "xLikelihood:Likelihood:100:True"
                    ColumnList(5) = "xRR:RR:60:True"
                    ColumnList(6) = "xCR:CR:60:True"
                    Return ColumnList
                ' Three entries. dUser is the False key at 10, and the other two are True at 110
                ' each.
                Case "Marten" 'dUser
                    Dim ColumnList(2) As String
                    ColumnList(0) = "dUser:ID:10:False"
                    ColumnList(1) = "dUsername:Username:110:True"
                    ColumnList(2) = "dPassword:Password:110:True"
                    Return ColumnList
                ' Five entries. The True width is 110 + 110 + 210 + 266 = 696.
                Case "StoppageAdmin"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "xIDStoppage:ID:10:False"
                    ColumnList(1) = "xStoppageDate:Stoppage date:110:True"
                    ColumnList(2) = "xStoppageTime:Stoppage time:110:True"
                    ColumnList(3) = "xWorkplace:Workplace:210:True"
                    ColumnList(4) = "xReason:Reason:266:True"
                    Return ColumnList
                ' Three entries. The True width is 260 + 80 = 340.
                Case "CorporateTasks"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "dTask:ID:10:False"
                    ColumnList(1) = "xInstruction:Instruction:260:True"
                    ColumnList(2) = "xDeadline:Deadline:80:True"
                    Return ColumnList
                ' Three entries. The True width is 280 + 80 = 360.
                Case "CorporateControls"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "dControls:ID:10:False"
                    ColumnList(1) = "xControl:Control:280:True"
                    ColumnList(2) = "xRR:RR:80:True"
                    Return ColumnList
                ' Seven entries. The True width is 160 + 240 + 120 + 120 + 80 + 80 = 800.
                Case "CorporateRisks"
                    Dim ColumnList(6) As String
                    ColumnList(0) = "dCorporate:ID:10:False"
                    ColumnList(1) = "xRisk:Risk:160:True"
                    ColumnList(2) = "xDescription:Description:240:True"
                    ColumnList(3) = "xLikelihood:Likelihood:120:True"
                    ColumnList(4) = "xSeverity:Severity:120:True"
                    ColumnList(5) = "xIR:IR:80:True"
                    ColumnList(6) = "xCR:CR:80:True"
                    Return ColumnList
                ' Six entries. The True width is 180 + 180 + 140 + 180 + 140 = 820.
                Case "Deliveries"
                    Dim ColumnList(5) As String
                    ColumnList(0) = "dDelivery:ID:10:False"
                    ColumnList(1) = "xClient:Client:180:True"
                    ColumnList(2) = "xDescription:Description:180:True"
                    ColumnList(3) = "xItemCode:Item code:140:True"
                    ColumnList(4) = "xAllocated:Allocated to:180:True"
                    ColumnList(5) = "xDelivered:Delivered:140:True"
                    Return ColumnList
                ' Four entries. The True width is 200 + 200 + 140 = 540.
                Case "ScheduleStatuses"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "dStructure:ID:10:False"
                    ColumnList(1) = "xWorkplace:Workplace:200:True"
                    ColumnList(2) = "xAllocated:Allocated to:200:True"
                    ColumnList(3) = "xAnswered:Answered?:140:True"
                    Return ColumnList
                ' Seven entries. After the False key, Fullname is 160 and the other five are 140
                ' each, so the True width is 160 + 140 × 5 = 860.
                Case "Additional"
                    Dim ColumnList(6) As String
                    ColumnList(0) = "dAdditional:ID:10:False"
                    ColumnList(1) = "xFullname:Fullname:160:True"
                    ColumnList(2) = "xActivity:Activity:140:True"
                    ColumnList(3) = "xTask:Task:140:True"
                    ColumnList(4) = "xOccupation:Occupation:140:True"
                    ColumnList(5) = "xLocation:Workplace location:140:True"
                    ColumnList(6) = "xWorkplaceType:Workplace type:140:True"
                    Return ColumnList
                ' UnmappedControls, UnmappedRisks and UnmappedAssess share one shape: a 10-wide
                ' False key and one 200-wide True text entry.
                Case "UnmappedControls"
                    Dim ColumnList(1) As String
                    ColumnList(0) = "dControl:ID:10:False"
                    ColumnList(1) = "xControl:Control:200:True"
                    Return ColumnList
                Case "UnmappedRisks"
                    Dim ColumnList(1) As String
                    ColumnList(0) = "dRisk:ID:10:False"
                    ColumnList(1) = "xRisk:Risk:200:True"
                    Return ColumnList
                Case "UnmappedAssess"
                    Dim ColumnList(1) As String
                    ColumnList(0) = "IDAssess:ID:10:False"
                    ColumnList(1) = "xStatement:Statement:200:True"
                    Return ColumnList
                ' Nine entries. After the False IDRisk, Risk is 200 and the other seven are 140
                ' each, so the True width is 200 + 140 × 7 = 1180.
                Case "Baselines"
                    Dim ColumnList(8) As String
                    ColumnList(0) = "IDRisk:ID:10:False"
                    ColumnList(1) = "xRisk:Risk:200:True"
                    ColumnList(2) = "xRiskGroup:Risk group:140:True"
                    ColumnList(3) = "xHazard:Hazard:140:True"
                    ColumnList(4) = "xCategory:Hazard category:140:True"
                    ColumnList(5) = "xEnergy:Energy:140:True"
                    ColumnList(6) = "xConsequence:Consequence:140:True"
                    ColumnList(7) = "xLikelihood:Likelihood:140:True"
                    ColumnList(8) = "xSeverity:Severity:140:True"
                    Return ColumnList
                ' Four entries. The True width is 100 + 160 + 160 = 420.
                Case "Triage"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDTriage:ID:10:False"
                    ColumnList(1) = "xDate:Triage date:100:True"
                    ColumnList(2) = "xTEWS:TEWS:160:True"
                    ColumnList(3) = "xTtT:Time to treat:160:True"
                    Return ColumnList
                ' Thirteen entries. Besides the IDBooking key, only xDocument at index 10 is
                ' False, at 10. The True width is 80 + 160 + 80 + 80 + 80 + 120 + 80 + 80 + 80 +
                ' 120 + 304 = 1264.
                Case "MedicalBookings"
                    Dim ColumnList(12) As String
                    ColumnList(0) = "IDBooking:ID:10:False"
                    ColumnList(1) = "xDate:Booking date:80:True"
                    ColumnList(2) = "Fullname:Name:160:True"
                    ColumnList(3) = "ID:ID:80:True"
                    ColumnList(4) = "EmployeeNumber:Empl. number:80:True"
                    ColumnList(5) = "Cell:Cell:80:True"
                    ColumnList(6) = "xWorkplace:Workplace:120:True"
                    ColumnList(7) = "xClosed:Closed:80:True"
                    ColumnList(8) = "xAttended:Attended:80:True"
                    ColumnList(9) = "xOutcome:Outcome:80:True"
                    ColumnList(10) = "xDocument:IDDocument:10:False"
                    ColumnList(11) = "xBookingType:Booking type:120:True"
                    ColumnList(12) = "xAddress:Home Address:304:True"
                    Return ColumnList
                ' This repeats the Fullname, ID and EmployeeNumber fields of MedicalBookings
                ' behind an IDPerson key, with ID widened to 100. The True width is 160 + 100 + 80
                ' = 340.
                Case "BookingPersons"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDPerson:ID:10:False"
                    ColumnList(1) = "Fullname:Name:160:True"
                    ColumnList(2) = "ID:ID:100:True"
                    ColumnList(3) = "EmployeeNumber:Empl. number:80:True"
                    Return ColumnList
                ' Six entries. The key is False at 60, and the True width is 500 + 80 × 4 = 820.
                Case "HighLows"
                    Dim ColumnList(5) As String
                    ColumnList(0) = "IDHiLow:IDHiLow:60:False"
                    ColumnList(1) = "xRemark:Remark:500:True"
                    ColumnList(2) = "xHigh:Highlight:80:True"
                    ColumnList(3) = "xLow:Lowlight:80:True"
                    ColumnList(4) = "xEmerging:Emerging issue:80:True"
                    ColumnList(5) = "xPriority:Priority:80:True"
                    Return ColumnList
                ' Three entries. The True width is 300 + 80 = 380.
                Case "Billing"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDBilling:IDBilling:60:False"
                    ColumnList(1) = "xMedication:Medication:300:True"
                    ColumnList(2) = "xUsed:Used:80:True"
                    Return ColumnList
                ' Eight entries. After the 60-wide False key, seven True entries are each 80 wide,
                ' 560 in all.
                Case "VitalSigns"
                    Dim ColumnList(7) As String
                    ColumnList(0) = "IDVital:IDVital:60:False"
                    ColumnList(1) = "xDate:Date:80:True"
                    ColumnList(2) = "xPressure:Pressure:80:True"
                    ColumnList(3) = "xPulse:Pulse:80:True"
                    ColumnList(4) = "xRespiration:Respiration:80:True"
                    ColumnList(5) = "xTemp:Temperature:80:True"
                    ColumnList(6) = "xSugar:Sugar:80:True"
                    ColumnList(7) = "xUrine:Urine:80:True"
                    Return ColumnList
                ' Four entries. The True width is 120 + 120 + 80 = 320.
                Case "GenericDiary"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDEntry:IDEntry:60:False"
                    ColumnList(1) = "xDate:Date:120:True"
                    ColumnList(2) = "xPerson:Entered by:120:True"
                    ColumnList(3) = "xEntry:Entry:80:True"
                    Return ColumnList
                ' Six entries. The True width is 120 + 120 + 80 + 80 + 100 = 500.
                Case "InjuryTimeline"
                    Dim ColumnList(5) As String
                    ColumnList(0) = "IDTime:IDTime:60:False"
                    ColumnList(1) = "xResource:Resource:120:True"
                    ColumnList(2) = "xPerson:Person:120:True"
                    ColumnList(3) = "xNotified:Notified:80:True"
                    ColumnList(4) = "xArrived:Arrived:80:True"
                    ColumnList(5) = "xDeparted:Departed:100:True"
                    Return ColumnList
                ' Six entries. The True width is 120 + 160 + 120 + 80 + 200 = 680.
                Case "MedicalEvents"
                    Dim ColumnList(5) As String
                    ColumnList(0) = "IDMed:IDMed:60:False"
                    ColumnList(1) = "xDate:Date:120:True"
                    ColumnList(2) = "xPerson:Person injured:160:True"
                    ColumnList(3) = "xWorkplace:Workplace:120:True"
                    ColumnList(4) = "xProcessed:Processed:80:True"
                    ColumnList(5) = "xInjury:Description of injury:200:True"
                    Return ColumnList
                ' Three entries. The True width is 140 + 160 = 300.
                Case "PersonSnapshot"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDPerson:IDPerson:60:False"
                    ColumnList(1) = "Fullname:Fullname:140:True"
                    ColumnList(2) = "Function:Function:160:True"
                    Return ColumnList
                ' Three False entries (IDMedicalDocument, IDDocument and Extension, each 10 wide)
                ' sit among three True ones. The True width is 120 + 120 + 200 = 440.
                Case "MedicalDocuments"
                    Dim ColumnList(5) As String
                    ColumnList(0) = "IDMedicalDocument:ID:10:False"
                    ColumnList(1) = "IDDocument:IDDoc:10:False"
                    ColumnList(2) = "RegisteredDate:Date:120:True"
                    ColumnList(3) = "Title:Title:120:True"
                    ColumnList(4) = "Extension:Ext:10:False"
                    ColumnList(5) = "DocumentType:Type:200:True"
                    Return ColumnList
                ' xURL is False at 20 between True entries. The True width is 160 + 160 + 120 =
                ' 440.
                Case "RARPacks"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "IDPack:IDPack:20:False"
                    ColumnList(1) = "xRAR:RAR date:160:True"
                    ColumnList(2) = "xDate:Printed date:160:True"
                    ColumnList(3) = "xURL:URL:20:False"
                    ColumnList(4) = "xUser:Printed by:120:True"
                    Return ColumnList
                ' Upper bound 0 gives a one-element array with a single True Marker entry at 120.
                Case "Comparisons"
                    Dim ColumnList(0) As String
                    ColumnList(0) = "Marker:Marker:120:True"
                    Return ColumnList
                ' Three entries. The True width is 100 + 180 = 280.
                Case "KPIHistory"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDValue:ID:10:False"
                    ColumnList(1) = "xDate:Date:100:True"
                    ColumnList(2) = "xValue:Value:180:True"
                    Return ColumnList
                ' Six entries. The True width is 100 + 180 + 140 + 80 + 120 = 620.
                Case "Messaging"
                    Dim ColumnList(5) As String
                    ColumnList(0) = "IDMessage:ID:10:False"
                    ColumnList(1) = "xDate:Date:100:True"
                    ColumnList(2) = "xRecipient:Address/cell:180:True"
                    ColumnList(3) = "xFullname:Full name:140:True"
                    ColumnList(4) = "xSent:Sent:80:True"
                    ColumnList(5) = "xMessage:Message:120:True"
                    Return ColumnList
                ' dCorrect and dWrong are False at 20, between xDate and xValue. The True width is
                ' 100 + 120 = 220.
                Case "KPIData"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "IDKPI:ID:10:False"
                    ColumnList(1) = "xDate:Date:100:True"
                    ColumnList(2) = "dCorrect:Correct:20:False"
                    ColumnList(3) = "dWrong:Wrong:20:False"
                    ColumnList(4) = "xValue:Value:120:True"
                    Return ColumnList
                ' Three entries. The True width is 100 + 120 = 220.
                Case "KPILimited"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDKPI:ID:10:False"
                    ColumnList(1) = "xKPICode:KPI Code:100:True"
                    ColumnList(2) = "xKPI:KPI Name:120:True"
                    Return ColumnList
                ' Three entries. The True width is 230 + 120 = 350.
                Case "MedicalPersons"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDPerson:ID:10:False"
                    ColumnList(1) = "Fullname:Name:230:True"
                    ColumnList(2) = "xDays:Total days off:120:True"
                    Return ColumnList
                ' Ten entries. IDPerson is False at 100 and xPosition is False at 120. The seven
                ' entries after them are 70 each, so the True width is 180 + 70 × 7 = 670.
                Case "PlanManagement"
                    Dim ColumnList(9) As String
                    ColumnList(0) = "IDPerson:ID:100:False"
                    ColumnList(1) = "xFullname:Name:180:True"
                    ColumnList(2) = "xPosition:Position:120:False"
                    ColumnList(3) = "xM2:Total m2:70:True"
                    ColumnList(4) = "xDev:Dev. meters:70:True"
                    ColumnList(5) = "xStoping:Avg stoping width:70:True"
                    ColumnList(6) = "xFace:Stoping F.L.:70:True"
                    ColumnList(7) = "xPrimDev:Prim Dev F.L.:70:True"
                    ColumnList(8) = "xRD:Avg RD:70:True"
                    ColumnList(9) = "xAdvance:Avg Advance:70:True"
                    Return ColumnList
                ' Eight entries, and only UnitName is True. The six fields from xGroup to
                ' xActivity are False at 10, with d-prefixed headers.
                Case "Workplaces"
                    Dim ColumnList(7) As String
                    ColumnList(0) = "IDStructure:ID:100:False"
                    ColumnList(1) = "UnitName:Workplace:120:True"
                    ColumnList(2) = "xGroup:dGroup:10:False"
                    ColumnList(3) = "xPeriod:dPeriod:10:False"
                    ColumnList(4) = "xMethod:dMiningMethod:10:False"
                    ColumnList(5) = "xType:dMiningType:10:False"
                    ColumnList(6) = "xOre:dOre:10:False"
                    ColumnList(7) = "xActivity:dActivity:10:False"
                    Return ColumnList

                ' Nine entries, all True, with no key. dValue1 with xValue1 and dValue2 with
                ' xValue2 sit on either side of dFunction. The total width is 100 + 60 + 210 + 210
                ' + 100 + 120 + 210 + 100 + 100 = 1210.
                Case "FormulaTester"
                    Dim ColumnList(8) As String
                    ColumnList(0) = "ValueDate:Date:100:True"
                    ColumnList(1) = "IDStep:Step:60:True"
                    ColumnList(2) = "dKPI:KPI:210:True"
                    ColumnList(3) = "dValue1:Value 1:210:True"
                    ColumnList(4) = "xValue1:Value:100:True"
                    ColumnList(5) = "dFunction:Process:120:True"
                    ColumnList(6) = "dValue2:Value 2:210:True"
                    ColumnList(7) = "xValue2:Value:100:True"
                    ColumnList(8) = "sResult:Result:100:True"
                    Return ColumnList
                ' Five entries. The True width is 240 + 200 + 100 + 160 = 700.
                Case "Formula"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "ID:ID:60:False"
                    ColumnList(1) = "dVariable:Variable:240:True"
                    ColumnList(2) = "dValue1:Value 1:200:True"
                    ColumnList(3) = "dOperator:Process:100:True"
                    ColumnList(4) = "dValue2:Value 2:160:True"
                    Return ColumnList
                ' Three entries. The True width is 260 + 160 = 420.
                Case "CostReporting"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "ID:ID:60:False"
                    ColumnList(1) = "Cost:Costing group:260:True"
                    ColumnList(2) = "gReport:Report:160:True"
                    Return ColumnList
                ' Six entries. The True width is 100 + 160 × 4 = 740.
                Case "RiskMatrices"
                    Dim ColumnList(5) As String
                    ColumnList(0) = "ID:ID:60:False"
                    ColumnList(1) = "xDate:Date:100:True"
                    ColumnList(2) = "UnitName:Workplace:160:True"
                    ColumnList(3) = "Peg:Peg number:160:True"
                    ColumnList(4) = "Department:Department:160:True"
                    ColumnList(5) = "xUser:Assessor:160:True"
                    Return ColumnList
                ' The True dFullname entry is only 60 wide, the same width as the False ID.
                Case "SmallPerson"
                    Dim ColumnList(1) As String
                    ColumnList(0) = "ID:ID:60:False"
                    ColumnList(1) = "dFullname:Fullname:60:True"
                    Return ColumnList
                ' The ID key here has width 0, and the other fields all use a z prefix. The True
                ' width is 80 + 160 + 160 + 80 + 80 = 560.
                Case "Medical"
                    Dim ColumnList(5) As String
                    ColumnList(0) = "ID:ID:0:False"
                    ColumnList(1) = "zDate:Date:80:True"
                    ColumnList(2) = "zFullname:Full name:160:True"
                    ColumnList(3) = "zActivity:Activity:160:True"
                    ColumnList(4) = "zBooked:Booked off:80:True"
                    ColumnList(5) = "zDays:Days off:80:True"
                    Return ColumnList
                ' Four entries. The True width is 140 + 120 + 100 = 360.
                Case "LimitedInjuries"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDInjury:ID:60:False"
                    ColumnList(1) = "zFullname:Full name:140:True"
                    ColumnList(2) = "zInjury:Injury:120:True"
                    ColumnList(3) = "zSeverity:Severity:100:True"
                    Return ColumnList
                ' Two entries are False, IDValue at 60 and IDKPI at 120. The True width is 160 +
                ' 160 = 320.
                Case "DelegateGrid"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDValue:IDValue:60:False"
                    ColumnList(1) = "IDKPI:IDKPI:120:False"
                    ColumnList(2) = "Name:Name:160:True"
                    ColumnList(3) = "KPI:Indicator:160:True"
                    Return ColumnList
                ' The False ID is 200 wide. KPIDate at 500 and sValue at 80 give 580 of True
                ' width.
                Case "MOHistory"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "ID:ID:200:False"
                    ColumnList(1) = "KPIDate:Date:500:True"
                    ColumnList(2) = "sValue:Value:80:True"
                    Return ColumnList
                ' Five entries. The True width is 180 + 80 + 80 + 80 = 420.
                Case "Assigned"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "ID:ID:200:False"
                    ColumnList(1) = "dWorkplace:Workplace:180:True"
                    ColumnList(2) = "Stope:Stope width:80:True"
                    ColumnList(3) = "RD:RD:80:True"
                    ColumnList(4) = "FaceLength:Face length:80:True"
                    Return ColumnList
                ' dPerson is False at 80 next to the 200-wide False ID. The True width is 160 + 80
                ' = 240.
                Case "ChecklistAppointments"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "ID:ID:200:False"
                    ColumnList(1) = "dPerson:IDPerson:80:False"
                    ColumnList(2) = "dPost:Description:160:True"
                    ColumnList(3) = "dName:Person:80:True"
                    Return ColumnList
                ' Two True entries, Variable at 200 and Value at 80, with no key entry.
                Case "RARDash"
                    Dim ColumnList(1) As String
                    ColumnList(0) = "Variable:Variable:200:True"
                    ColumnList(1) = "Value:Value:80:True"
                    Return ColumnList
                ' Ten entries, four of them False (IDTasks at 10, IDArea at 10, xExecution at 60,
                ' Failed at 10), spread through the list rather than grouped at the start. The
                ' True width is 90 + 130 + 80 + 80 + 65 + 130 = 575.
                Case "RARActions"
                    Dim ColumnList(9) As String
                    ColumnList(0) = "IDTasks:ID:10:False"
                    ColumnList(1) = "Area:Area:90:True"
                    ColumnList(2) = "IDArea:IDArea:10:False"
                    ColumnList(3) = "xExecution:Execution:60:False"
                    ColumnList(4) = "Instruction:Instruction:130:True"
                    ColumnList(5) = "Deadline:Deadline:80:True"
                    ColumnList(6) = "RevisedDate:Original date:80:True"
                    ColumnList(7) = "Completed:Completed:65:True"
                    ColumnList(8) = "Failed:Failed:10:False"
                    ColumnList(9) = "Remark:Remark:130:True"
                    Return ColumnList
                ' Serial backs two True entries, Sequence at 80 and Period at 100, so one field
                ' name sits under two headers. sFunction is True, and dFunction is the False one
                ' at 60.
                Case "ExcProcess"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "IDProcess:IDProcess:60:False"
                    ColumnList(1) = "sFunction:Function:260:True"
                    ColumnList(2) = "dFunction:IDFunction:60:False"
                    ColumnList(3) = "Serial:Sequence:80:True"
                    ColumnList(4) = "Serial:Period:100:True"
                    Return ColumnList
                ' Unlike the KPI layout, IDValue and IDKPI are True here, at 60 and 120. Only Unit
                ' is False, at width 1, and the True width is 60 + 120 + 120 + 100 + 160 + 80 =
                ' 640.
                Case "KPIGrid"
                    Dim ColumnList(6) As String
                    ColumnList(0) = "IDValue:IDValue:60:True"
                    ColumnList(1) = "IDKPI:IDKPI:120:True"
                    ColumnList(2) = "KPIDate:Date:120:True"
                    ColumnList(3) = "Period:Period:100:True"
                    ColumnList(4) = "KPI:Indicator:160:True"
                    ColumnList(5) = "Unit:Unit:1:False"
                    ColumnList(6) = "Value:Value:80:True"
                    Return ColumnList
                ' Thirteen entries, nine of them False: IDKPI at 60 and eight 10-wide entries
                ' between Entry and Description. The four True entries are 160 each, 640 in all.
                Case "KPI"
                    Dim ColumnList(12) As String
                    ColumnList(0) = "IDKPI:IDKPI:60:False"
                    ColumnList(1) = "KPI:Indicator:160:True"
                    ColumnList(2) = "KPIType:Type of Indicator:160:True"
                    ColumnList(3) = "Entry:Type of Entry:160:True"
                    ColumnList(4) = "Detail:Detail:10:False"
                    ColumnList(5) = "Dash:Dash:10:False"
                    ColumnList(6) = "KPICode:KPICode:10:False"
                    ColumnList(7) = "Trend:Trend:10:False"
                    ColumnList(8) = "Units:Unit:10:False"
                    ColumnList(9) = "dUnit:IDUnit:10:False"
                    ColumnList(10) = "xValue:Value:10:False"
                    ColumnList(11) = "xCalc:Calc:10:False"
                    ColumnList(12) = "Description:Description:160:True"
                    Return ColumnList
                ' Nine entries, with Trend False at 10. The True width is 140 + 120 + 120 + 80 +
                ' 80 + 80 + 80 = 700.
                Case "KPIPersons"
                    Dim ColumnList(8) As String
                    ColumnList(0) = "IDKPI:IDKPI:60:False"
                    ColumnList(1) = "KPI:Indicator:140:True"
                    ColumnList(2) = "KPIType:Type of Indicator:120:True"
                    ColumnList(3) = "Entry:Type of Entry:120:True"
                    ColumnList(4) = "Trend:Trend:10:False"
                    ColumnList(5) = "Planned:Planned:80:True"
                    ColumnList(6) = "Actual:Actual:80:True"
                    ColumnList(7) = "Variance:Variance:80:True"
                    ColumnList(8) = "xUnit:Unit:80:True"
                    Return ColumnList
                ' Three entries. The True width is 200 + 160 = 360.
                Case "RARPersons"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDPerson:IDPerson:60:False"
                    ColumnList(1) = "Fullname:Fullname:200:True"
                    ColumnList(2) = "Function:Function:160:True"
                    Return ColumnList
                ' Four entries. The three True entries are 100 each, 300 in all.
                Case "AnswerActions"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDExec:IDExec:60:False"
                    ColumnList(1) = "Deadline:Deadline:100:True"
                    ColumnList(2) = "Fullname:Fullname:100:True"
                    ColumnList(3) = "sAction:Action:100:True"
                    Return ColumnList
                ' dLoaded and dAnswerList are False at 100, while dCleared is True at 60. The True
                ' width is 100 + 180 + 60 + 100 = 440.
                Case "AnswerExceptions"
                    Dim ColumnList(6) As String
                    ColumnList(0) = "IDAnswer:IDAnswer:60:False"
                    ColumnList(1) = "xDate:Date:100:True"
                    ColumnList(2) = "Statement:Statement:180:True"
                    ColumnList(3) = "dLoaded:Loaded:100:False"
                    ColumnList(4) = "dAnswerList:IDAnswerList:100:False"
                    ColumnList(5) = "dCleared:Cleared:60:True"
                    ColumnList(6) = "Comment:Comment:100:True"
                    Return ColumnList
                ' Seven entries. ColourKey at 160, dUser at 80 and IDRisk at 10 are False along
                ' with IDNode, and the True width is 160 + 500 + 80 = 740.
                Case "RiskMatrix"
                    Dim ColumnList(6) As String
                    ColumnList(0) = "IDNode:IDNode:60:False"
                    ColumnList(1) = "RiskGroup:RiskGroup:160:True"
                    ColumnList(2) = "ColourKey:ColourKey:160:False"
                    ColumnList(3) = "Risk:Risk:500:True"
                    ColumnList(4) = "dUser:User:80:False"
                    ColumnList(5) = "IDRisk:IDRisk:10:False"
                    ColumnList(6) = "RiskRating:Risk rating:80:True"
                    Return ColumnList
                ' Two entries. Only the 200-wide Statement is True.
                Case "FailedAnswers"
                    Dim ColumnList(1) As String
                    ColumnList(0) = "IDAnswer:ID:60:False"
                    ColumnList(1) = "Statement:Statement:200:True"
                    Return ColumnList
                ' Three entries. The True width is 200 + 80 = 280.
                Case "LostBlasts"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDLost:ID:60:False"
                    ColumnList(1) = "Reason:Lost blast reason:200:True"
                    ColumnList(2) = "Loss:Loss:80:True"
                    Return ColumnList
                ' Four entries. The True width is 200 + 280 + 80 = 560.
                Case "Actuals"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "ID:ID:60:False"
                    ColumnList(1) = "xDate:Date:200:True"
                    ColumnList(2) = "Workplaces:Workplace:280:True"
                    ColumnList(3) = "Captured:Captured:80:True"
                    Return ColumnList
                ' dPerson and dStructure are False at 80. Mine overseer at 420 and Gang/crew at
                ' 200 give 620 of True width.
                Case "Plans"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "ID:ID:60:False"
                    ColumnList(1) = "dPerson:IDPerson:80:False"
                    ColumnList(2) = "dStructure:IDStructure:80:False"
                    ColumnList(3) = "MineOverseer:Mine overseer:420:True"
                    ColumnList(4) = "Gang:Gang/crew:200:True"
                    Return ColumnList
                ' All five entries are True, the ID included: 60 + 240 + 100 + 100 + 240 = 740.
                Case "DataAudit"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "ID:ID:60:True"
                    ColumnList(1) = "Current:Current value:240:True"
                    ColumnList(2) = "Replacement:Replace:100:True"
                    ColumnList(3) = "Deletion:Delete:100:True"
                    ColumnList(4) = "Correction:Correction:240:True"
                    Return ColumnList
                ' Four entries. The True width is 620 + 100 + 160 = 880.
                Case "AnswerProgress"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDWork:ID:60:False"
                    ColumnList(1) = "UnitName:Workplace:620:True"
                    ColumnList(2) = "Viewed:Viewed:100:True"
                    ColumnList(3) = "Answered:Answered:160:True"
                    Return ColumnList
                ' Six entries. The True width is 240 + 160 + 160 + 60 + 160 = 780.
                Case "Accounts"
                    Dim ColumnList(5) As String
                    ColumnList(0) = "IDAccount:ID:60:False"
                    ColumnList(1) = "UnitName:Account owner:240:True"
                    ColumnList(2) = "Account:Account number:160:True"
                    ColumnList(3) = "sCode:Account code:160:True"
                    ColumnList(4) = "sActive:Active:60:True"
                    ColumnList(5) = "sType:Account type:160:True"
                    Return ColumnList
                ' The ID is True here, so all five entries are True: 60 + 100 + 160 × 3 = 640.
                Case "Occurrences"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "IDOccurrence:ID:60:True"
                    ColumnList(1) = "OccDate:Date:100:True"
                    ColumnList(2) = "sLocation:Location:160:True"
                    ColumnList(3) = "EventType:Event:160:True"
                    ColumnList(4) = "Entry:Entry:160:True"
                    Return ColumnList
                ' Four entries. The True width is 160 + 80 + 80 = 320.
                Case "Progression"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDTape:ID:60:False"
                    ColumnList(1) = "Marker:Period:160:True"
                    ColumnList(2) = "dValue:Events:80:True"
                    ColumnList(3) = "sChange:Change:80:True"
                    Return ColumnList
                ' The ID is True, so all three entries are True: 60 + 220 + 80 = 360.
                Case "SearchQuestions"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDAssess:ID:60:True"
                    ColumnList(1) = "Risk:Risk:220:True"
                    ColumnList(2) = "Question:Question:80:True"
                    Return ColumnList
                ' Seven entries, and only sInidicator and sMeasure are True (220 + 80 = 300).
                ' sInjuryType, sEventClass, Thresh and sFail are False at 80, along with the IDKPI
                ' key.
                Case "BonusGrid"
                    Dim ColumnList(6) As String
                    ColumnList(0) = "IDKPI:IDKPI:60:False"
                    ColumnList(1) = "sInidicator:Indicator name:220:True"
                    ColumnList(2) = "sInjuryType:InjuryType:80:False"
                    ColumnList(3) = "sEventClass:Event class:80:False"
                    ColumnList(4) = "Thresh:ThreshHold:80:False"
                    ColumnList(5) = "sFail:Fail:80:False"
                    ColumnList(6) = "sMeasure:Measured:80:True"
                    Return ColumnList
                ' Equipment and Manpower share the 60, 400, 80, 80 widths and the sCount and
                ' sComply fields. sComply is headed Required here and Compliance in Manpower.
                Case "Equipment"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDResourceType:IDResourceType:60:False"
                    ColumnList(1) = "sType:Resource type:400:True"
                    ColumnList(2) = "sCount:Count:80:True"
                    ColumnList(3) = "sComply:Required:80:True"
                    Return ColumnList
                ' This has the same shape as Equipment, with IDFunction and sFunction in place of
                ' the resource-type fields.
                Case "Manpower"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDFunction:IDFunction:60:False"
                    ColumnList(1) = "sFunction:Function:400:True"
                    ColumnList(2) = "sCount:Count:80:True"
                    ColumnList(3) = "sComply:Compliance:80:True"
                    Return ColumnList
                ' Six entries. The True width is 120 + 160 + 80 + 80 + 120 = 560.
                Case "Progress"
                    Dim ColumnList(5) As String
                    ColumnList(0) = "IDSchedule:IDSchedule:60:False"
                    ColumnList(1) = "PlannedDate:Date:120:True"
                    ColumnList(2) = "Gang:Gang:160:True"
                    ColumnList(3) = "FaceLength:Face length:80:True"
                    ColumnList(4) = "Advance:Advance:80:True"
                    ColumnList(5) = "Status:Status:120:True"
                    Return ColumnList
                ' Six entries. The True width is 200 × 3 + 120 + 120 = 840.
                Case "ChecklistSchedule"
                    Dim ColumnList(5) As String
                    ColumnList(0) = "IDSchedule:IDShcedule:60:False"
                    ColumnList(1) = "Assessment:Assessment:200:True"
                    ColumnList(2) = "sStructure:Unit name:200:True"
                    ColumnList(3) = "Person:Person:200:True"
                    ColumnList(4) = "sWeekDay:Week day:120:True"
                    ColumnList(5) = "sMonthday:Day of month:120:True"
                    Return ColumnList
                ' All five entries are True, IDSicknote included: 60 + 70 + 70 + 120 + 120 = 440.
                Case "Sicknotes"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "IDSicknote:Sicknote:60:True"
                    ColumnList(1) = "Start:Start:70:True"
                    ColumnList(2) = "End:End:70:True"
                    ColumnList(3) = "Fullname:Person:120:True"
                    ColumnList(4) = "MedicalClass:Medical class:120:True"
                    Return ColumnList
                ' The False key is 160 wide. The True width is 140 + 140 + 140 + 120 = 540.
                Case "AssetAllocation"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "IDAllocation:ID:160:False"
                    ColumnList(1) = "Surname:Surname:140:True"
                    ColumnList(2) = "Name:Name:140:True"
                    ColumnList(3) = "Asset:Asset:140:True"
                    ColumnList(4) = "AssetNumber:Asset number:120:True"
                    Return ColumnList
                ' Four entries. The True width is 120 + 160 + 160 = 440.
                Case "SmallEvents"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDEvent:ID:160:False"
                    ColumnList(1) = "ThreatDate:Date:120:True"
                    ColumnList(2) = "UnitName:Workplace:160:True"
                    ColumnList(3) = "Description:Description:160:True"
                    Return ColumnList
                ' Two entries. Only the 200-wide Dashboard entry is True.
                Case "MultiDashboards"
                    Dim ColumnList(1) As String
                    ColumnList(0) = "IDDashboard:ID:160:False"
                    ColumnList(1) = "Dashboard:Dashboard:200:True"
                    Return ColumnList
                ' Six entries. The True width is 200 + 200 + 150 + 150 + 120 = 820.
                Case "RatioTickers"
                    Dim ColumnList(5) As String
                    ColumnList(0) = "IDTicker:ID:160:False"
                    ColumnList(1) = "RatioMonth:Ratio month:200:True"
                    ColumnList(2) = "RatioYear:Ratio year:200:True"
                    ColumnList(3) = "Antecedent:Antecedent:150:True"
                    ColumnList(4) = "Consequent:Consequent:150:True"
                    ColumnList(5) = "Ratio:Ratio:120:True"
                    Return ColumnList
                ' Nine entries, and indices 2 to 6 are False. The header Antecedent name appears
                ' on the False AntecedentScript and on the True Antecedent, and Consequent name
                ' likewise. The True width is 240 + 240 + 160 = 640.
                Case "Ratios"
                    Dim ColumnList(8) As String
                    ColumnList(0) = "IDRatio:ID:160:False"
                    ColumnList(1) = "RatioName:Ratio name:240:True"
                    ColumnList(2) = "AntecedentScript:Antecedent name:240:False"
                    ColumnList(3) = "ConsequentScript:Consequent name:160:False"
                    ColumnList(4) = "RatioMin:Min:160:False"
                    ColumnList(5) = "RatioMax:Max:160:False"
                    ColumnList(6) = "Active:Active:160:False"
                    ColumnList(7) = "Antecedent:Antecedent name:240:True"
                    ColumnList(8) = "Consequent:Consequent name:160:True"
                    Return ColumnList
                ' Ten entries. Four ids at indices 3 to 6 are False at 20, besides the 160-wide
                ' key. The True width is 250 + 250 + 250 + 80 + 250 = 1080.
                Case "ExposureAssessment"
                    Dim ColumnList(9) As String
                    ColumnList(0) = "IDLoaded:ID:160:False"
                    ColumnList(1) = "ScheduledDate:Deadline:250:True"
                    ColumnList(2) = "UnitName:Structure/workplace name:250:True"
                    ColumnList(3) = "IDAnswerList:IDAnswerList:20:False"
                    ColumnList(4) = "IDStructure:IDStructure:20:False"
                    ColumnList(5) = "IDUser:IDUser:20:False"
                    ColumnList(6) = "IDAssessment:IDAssessment:20:False"
                    ColumnList(7) = "Assessment:Assessment title:250:True"
                    ColumnList(8) = "Active:Active:80:True"
                    ColumnList(9) = "Username:Allocated resource:250:True"
                    Return ColumnList
                ' Installed and UserProcesses are one-element arrays, upper bound 0, each with a
                ' single True entry at 120.
                Case "Installed"
                    Dim ColumnList(0) As String
                    ColumnList(0) = "Installed:Software:120:True"
                    Return ColumnList
                ' This has the same single-entry shape as Installed, with field ProcessName.
                Case "UserProcesses"
                    Dim ColumnList(0) As String
                    ColumnList(0) = "ProcessName:Process name:120:True"
                    Return ColumnList
                ' The key is 0 wide and False. The True width is 120 + 160 + 100 = 380.
                Case "UserActivity"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDState:ID:0:False"
                    ColumnList(1) = "SystemDate:Date:120:True"
                    ColumnList(2) = "Username:Active user:160:True"
                    ColumnList(3) = "Current:Window active on user's screen:100:True"
                    Return ColumnList
                ' ReportSchedules repeats this layout with ActionTime replaced by ReportTime. The
                ' True width is 100 + 100 + 120 = 320.
                Case "ActionSchedules"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDScheduled:ID:0:False"
                    ColumnList(1) = "MonthDay:Day of the month:100:True"
                    ColumnList(2) = "WeekDay:Day of the week:100:True"
                    ColumnList(3) = "ActionTime:Time:120:True"
                    Return ColumnList
                ' Two entries. Only Action, at 100, is True.
                Case "ScheduledActions"
                    Dim ColumnList(1) As String
                    ColumnList(0) = "IDSchedule:IDSchedule:100:False"
                    ColumnList(1) = "Action:Action:100:True"
                    Return ColumnList
                ' There is no key entry. All four entries are True, 100 + 100 + 120 + 160 = 480.
                Case "RiskStructures"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "sType:Source:100:True"
                    ColumnList(1) = "Ref:Ref:100:True"
                    ColumnList(2) = "xDate:Date:120:True"
                    ColumnList(3) = "Commant:Comment:160:True"
                    Return ColumnList
                ' Success and Failed are True here at 80 each. The True width is 100 + 120 + 160 +
                ' 80 + 80 + 100 = 640.
                Case "AdvisoryActions"
                    Dim ColumnList(6) As String
                    ColumnList(0) = "IDExec:IDExec:0:False"
                    ColumnList(1) = "AllocatedDate:Date:100:True"
                    ColumnList(2) = "xPerson:Full name:120:True"
                    ColumnList(3) = "xAction:Action:160:True"
                    ColumnList(4) = "Success:Success:80:True"
                    ColumnList(5) = "Failed:Failed:80:True"
                    ColumnList(6) = "Instruction:Instruction:100:True"
                    Return ColumnList
                ' Eight entries. The True width is 120 + 200 + 60 + 100 × 4 = 780.
                Case "AdvisoryReactions"
                    Dim ColumnList(7) As String
                    ColumnList(0) = "IDExec:IDExec:0:False"
                    ColumnList(1) = "AllocatedDate:Date:120:True"
                    ColumnList(2) = "xPerson:Full name:200:True"
                    ColumnList(3) = "Tier:Tier:60:True"
                    ColumnList(4) = "Viewed:Viewed:100:True"
                    ColumnList(5) = "Accept:Accept:100:True"
                    ColumnList(6) = "Decline:Decline:100:True"
                    ColumnList(7) = "Timeout:Timeout:100:True"
                    Return ColumnList
                ' This has the same seven fields as AnalyticAdvisories, but xPerson, ID,
                ' EmployeeNumber and UnitName are False here. That leaves Date at 120 and Comments
                ' at 160 as True, 280 together.
                Case "FullAnalyticAdvisories"
                    Dim ColumnList(6) As String
                    ColumnList(0) = "IDAdvisory:IDAdvisory:0:False"
                    ColumnList(1) = "AdviceDate:Date:120:True"
                    ColumnList(2) = "xPerson:Full name:140:False"
                    ColumnList(3) = "ID:ID number:100:False"
                    ColumnList(4) = "EmployeeNumber:Employee number:100:False"
                    ColumnList(5) = "UnitName:Workplace:120:False"
                    ColumnList(6) = "Comments:Comments:160:True"
                    Return ColumnList
                ' All entries except the key are True: 100 + 120 + 100 + 100 + 120 + 160 = 700.
                Case "AnalyticAdvisories"
                    Dim ColumnList(6) As String
                    ColumnList(0) = "IDAdvisory:IDAdvisory:0:False"
                    ColumnList(1) = "AdviceDate:Date:100:True"
                    ColumnList(2) = "xPerson:Full name:120:True"
                    ColumnList(3) = "ID:ID number:100:True"
                    ColumnList(4) = "EmployeeNumber:Employee number:100:True"
                    ColumnList(5) = "UnitName:Workplace:120:True"
                    ColumnList(6) = "Comments:Comments:160:True"
                    Return ColumnList
                ' Three entries. The True width is 160 + 140 = 300.
                Case "LogUsers"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDUser:IDUser:0:False"
                    ColumnList(1) = "xPerson:Full name:160:True"
                    ColumnList(2) = "xUser:Username:140:True"
                    Return ColumnList
                ' Six entries. The True width is 100 + 140 × 3 + 120 = 640.
                Case "SoftwareLogs"
                    Dim ColumnList(5) As String
                    ColumnList(0) = "IDLog:IDLog:0:False"
                    ColumnList(1) = "xDate:Date/time:100:True"
                    ColumnList(2) = "xUser:User:140:True"
                    ColumnList(3) = "xModule:Module:140:True"
                    ColumnList(4) = "xActivity:Activity:140:True"
                    ColumnList(5) = "xDescription:Description:120:True"
                    Return ColumnList
                ' Immediate and Reporting are False at 10. The True width is 200 + 140 + 200 =
                ' 540.
                Case "AnalyticRules"
                    Dim ColumnList(5) As String
                    ColumnList(0) = "IDRule:IDRule:0:False"
                    ColumnList(1) = "RuleName:Rule name:200:True"
                    ColumnList(2) = "RuleValue:Rule value:140:True"
                    ColumnList(3) = "Immediate:Immediate:10:False"
                    ColumnList(4) = "Reporting:Reporting:10:False"
                    ColumnList(5) = "RuleDescription:Description:200:True"
                    Return ColumnList
                ' Five entries. The True width is 100 + 110 + 110 + 200 = 520.
                Case "Presence"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "IDPresence:IDPresence:0:False"
                    ColumnList(1) = "PresenceDate:Timesheet date:100:True"
                    ColumnList(2) = "TimeLast:Days from previous:110:True"
                    ColumnList(3) = "TimeEvent:Days from event:110:True"
                    ColumnList(4) = "Advisory:Advisory:200:True"
                    Return ColumnList
                ' Four entries. The True width is 140 + 60 + 60 = 260.
                Case "InjuryPersons"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDPerson:IDPerson:0:False"
                    ColumnList(1) = "Fullname:Fullname:140:True"
                    ColumnList(2) = "InjuryType:Injury severity:60:True"
                    ColumnList(3) = "xFunction:Function:60:True"
                    Return ColumnList
                ' IDReaction is False at 120 and IDStructure is False at 60. The True width is 200
                ' + 60 = 260.
                Case "Advisories"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "IDAdvisory:IDAdvisory:0:False"
                    ColumnList(1) = "IDReaction:IDReaction:120:False"
                    ColumnList(2) = "IDStructure:IDStructure:60:False"
                    ColumnList(3) = "xStructure:Unit name:200:True"
                    ColumnList(4) = "xReaction:Reaction rule:60:True"
                    Return ColumnList
                ' Four entries. The True width is 140 + 80 + 100 = 320.
                Case "Bonuses"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDBonus:IDBonus:0:False"
                    ColumnList(1) = "Rulename:Rule name:140:True"
                    ColumnList(2) = "Production:Production:80:True"
                    ColumnList(3) = "KPI:KPI:100:True"
                    Return ColumnList
                ' ModelResources and ModelFunctions share the 0, 180, 100 widths and the Number
                ' field.
                Case "ModelResources"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDResourceType:IDResourceType:0:False"
                    ColumnList(1) = "Resource:Resource type:180:True"
                    ColumnList(2) = "Number:Number:100:True"
                    Return ColumnList
                ' This has the same shape as ModelResources, with IDFunction and Function in place
                ' of the resource-type fields.
                Case "ModelFunctions"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDFunction:IDFunction:0:False"
                    ColumnList(1) = "Function:Function:180:True"
                    ColumnList(2) = "Number:Number:100:True"
                    Return ColumnList
                ' IDExplosive is False at 80, between Depth and Diameter. The True width is 120 +
                ' 100 + 60 + 60 + 80 + 80 = 500.
                Case "Blasting"
                    Dim ColumnList(7) As String
                    ColumnList(0) = "IDPattern:IDPattern:0:False"
                    ColumnList(1) = "PatternName:Pattern name:120:True"
                    ColumnList(2) = "Explosive:Explosive:100:True"
                    ColumnList(3) = "Holes:Holes:60:True"
                    ColumnList(4) = "xRows:Rows:60:True"
                    ColumnList(5) = "HoleDepth:Depth:80:True"
                    ColumnList(6) = "IDExplosive:IDExplosive:80:False"
                    ColumnList(7) = "HoleDiameter:Diameter:80:True"
                    Return ColumnList
                ' Three entries. The True width is 200 + 80 = 280.
                Case "Explosives"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDExplosive:IDExplosive:0:False"
                    ColumnList(1) = "Explosive:Explosive:200:True"
                    ColumnList(2) = "WeightVolume:WpV:80:True"
                    Return ColumnList
                ' Four entries. The True width is 120 + 240 + 240 = 600.
                Case "TaskDiary"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDDiary:IDDiary:0:False"
                    ColumnList(1) = "EntryDate:Date:120:True"
                    ColumnList(2) = "Username:User:240:True"
                    ColumnList(3) = "Entry:Entry:240:True"
                    Return ColumnList
                ' Five entries. The True width is 120 + 240 × 3 = 840.
                Case "ManHours"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "IDHours:IDHours:0:False"
                    ColumnList(1) = "ManDate:Date:120:True"
                    ColumnList(2) = "Entity:Contractor:240:True"
                    ColumnList(3) = "Workplace:Workplace:240:True"
                    ColumnList(4) = "Manager:Manager:240:True"
                    Return ColumnList

                ' Ten entries. The six entries at indices 3 to 8 are False: four at 10 and
                ' xArtisan and xCSO at 120. The header Result appears on three of those False
                ' entries and on the True Progress entry. The True width is 460 + 100 + 120 = 680.
                Case "ImportPass"
                    Dim ColumnList(9) As String
                    ColumnList(0) = "IDStructure:IDStructure:0:False"
                    ColumnList(1) = "UnitName:Workplace name:460:True"
                    ColumnList(2) = "xDate:Date:100:True"
                    ColumnList(3) = "xMineManager:Result:10:False"
                    ColumnList(4) = "xMineOverseer:Result:10:False"
                    ColumnList(5) = "xShiftSupervisor:Result:10:False"
                    ColumnList(6) = "xMiner:Artisan:10:False"
                    ColumnList(7) = "xArtisan:Artisan:120:False"
                    ColumnList(8) = "xCSO:CSO:120:False"
                    ColumnList(9) = "Progress:Result:120:True"
                    Return ColumnList
                ' Two entries. Only UnitName, at 120, is True.
                Case "ImportFail"
                    Dim ColumnList(1) As String
                    ColumnList(0) = "IDStructure:IDStructure:0:False"
                    ColumnList(1) = "UnitName:Workplace name:120:True"
                    Return ColumnList
                ' IDWorkplaceType is True but has width 0, another sign that the flag and the
                ' width are set independently. The True width is 0 + 160 = 160.
                Case "ChecklistWorkplaces"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDStructure:IDStructure:0:False"
                    ColumnList(1) = "IDWorkplaceType:IDWorkplaceType:0:True"
                    ColumnList(2) = "UnitName:UnitName:160:True"
                    Return ColumnList
                ' Four entries. The True width is 120 + 320 + 160 = 600.
                Case "EntitySchedules"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDSchedule:IDSchedule:0:False"
                    ColumnList(1) = "Date:Period:120:True"
                    ColumnList(2) = "Entity:Company or legal entity:320:True"
                    ColumnList(3) = "dStructures:Workplace:160:True"
                    Return ColumnList
                ' dStructures is False here at 10, but it is True under the header Workplace in
                ' EntitySchedules. The True width is 120 + 140 + 160 = 420.
                Case "ProductionSchedule"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "IDSchedule:IDSchedule:0:False"
                    ColumnList(1) = "Date:Date:120:True"
                    ColumnList(2) = "Shift:Shift:140:True"
                    ColumnList(3) = "dStructures:IDStructure:10:False"
                    ColumnList(4) = "Workplace:Workplace:160:True"
                    Return ColumnList
                ' Four entries. The True width is 120 + 240 + 160 = 520.
                Case "Production"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDProduction:IDProduction:0:False"
                    ColumnList(1) = "Period:Period:120:True"
                    ColumnList(2) = "Ref:Allocated gang/crew:240:True"
                    ColumnList(3) = "Workplace:Workplace:160:True"
                    Return ColumnList
                ' Thirteen entries. The seven weekdays are 60 wide except Wednesday at 65, and the
                ' field named Workplace is headed Person. Only IDRule and dStructure are False, so
                ' the True width is 180 + 65 + 60 × 9 = 785.
                Case "ChecklistScheduleRules"
                    Dim ColumnList(12) As String
                    ColumnList(0) = "IDRule:ID:0:False"
                    ColumnList(1) = "Workplace:Person:180:True"
                    ColumnList(2) = "Monday:Monday:60:True"
                    ColumnList(3) = "Tuesday:Tuesday:60:True"
                    ColumnList(4) = "Wednesday:Wednesday:65:True"
                    ColumnList(5) = "Thursday:Thursday:60:True"
                    ColumnList(6) = "Friday:Friday:60:True"
                    ColumnList(7) = "Saturday:Saturday:60:True"
                    ColumnList(8) = "Sunday:Sunday:60:True"
                    ColumnList(9) = "Deadline:Deadline:60:True"
                    ColumnList(10) = "Maximum:Maximum:60:True"
                    ColumnList(11) = "dStructure:dStructure:60:False"
                    ColumnList(12) = "Active:Active:60:True"
                    Return ColumnList
                ' Three entries. The True width is 180 + 100 = 280.
                Case "ReportUsers"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDUser:ID:0:False"
                    ColumnList(1) = "Fullname:Fullname:180:True"
                    ColumnList(2) = "UserGroups:User group:100:True"
                    Return ColumnList
                ' This matches ActionSchedules except for the time field, ReportTime here. The
                ' True width is again 320.
                Case "ReportSchedules"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDScheduled:ID:0:False"
                    ColumnList(1) = "MonthDay:Day of the month:100:True"
                    ColumnList(2) = "WeekDay:Day of the week:100:True"
                    ColumnList(3) = "ReportTime:Time:120:True"
                    Return ColumnList
                ' Three entries. The True width is 160 + 280 = 440.
                Case "ScheduledReports"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDSchedule:ID:0:False"
                    ColumnList(1) = "ReportClass:Report class:160:True"
                    ColumnList(2) = "Report:Report:280:True"
                    Return ColumnList
                ' All six entries are True, the ID included at 80: 80 + 120 × 3 + 160 + 160 = 760.
                Case "MySiloObservations"
                    Dim ColumnList(5) As String
                    ColumnList(0) = "IDObservation:ID:80:True"
                    ColumnList(1) = "ObservationDate:Date:120:True"
                    ColumnList(2) = "Workplace:Workplace:120:True"
                    ColumnList(3) = "Severity:Severity:120:True"
                    ColumnList(4) = "Observation:Observation:160:True"
                    ColumnList(5) = "Actions:Immediate actions taken:160:True"
                    Return ColumnList
                ' Thirteen entries. eName, eMail and eCell are False at 10 and share the header
                ' Logged by with the True Logged entry, and Invalid is False at 120. The True
                ' width is 80 + 120 + 160 + 160 + 120 + 160 + 160 + 120 + 120 = 1200.
                Case "Observations"
                    Dim ColumnList(12) As String
                    ColumnList(0) = "IDObservation:ID:80:True"
                    ColumnList(1) = "ObservationDate:Date:120:True"
                    ColumnList(2) = "Workplace:Workplace:160:True"
                    ColumnList(3) = "Observation:Observation:160:True"
                    ColumnList(4) = "Severity:Severity:120:True"
                    ColumnList(5) = "Actions:Actions:160:True"
                    ColumnList(6) = "eName:Logged by:10:False"
                    ColumnList(7) = "eMail:Logged by:10:False"
                    ColumnList(8) = "eCell:Logged by:10:False"
                    ColumnList(9) = "Logged:Logged by:160:True"
                    ColumnList(10) = "Mail:E-mail address:120:True"
                    ColumnList(11) = "Invalid:Invalid:120:False"
                    ColumnList(12) = "Cell:Cell number:120:True"
                    Return ColumnList
                ' Two entries. Only UnitName, at 120, is True.
                Case "aStructures"
                    Dim ColumnList(1) As String
                    ColumnList(0) = "IDStructure:ID:0:False"
                    ColumnList(1) = "UnitName:Workplace name:120:True"
                    Return ColumnList
                ' IssueDiary and DataBuffer are identical entry for entry, so changing one layout
                ' does not change the other.
                Case "IssueDiary"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDBuffer:ID:0:False"
                    ColumnList(1) = "BufferDate:Buffer date:120:True"
                    ColumnList(2) = "Processed:Processed:100:True"
                    ColumnList(3) = "StringData:Raw data:120:True"
                    Return ColumnList
                ' This is the same four-entry list as IssueDiary. The True width is 120 + 100 +
                ' 120 = 340.
                Case "DataBuffer"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDBuffer:ID:0:False"
                    ColumnList(1) = "BufferDate:Buffer date:120:True"
                    ColumnList(2) = "Processed:Processed:100:True"
                    ColumnList(3) = "StringData:Raw data:120:True"
                    Return ColumnList
                ' Nine entries. The True width is 120 + 120 + 140 + 120 + 60 × 4 = 740.
                Case "ReactionTasks"
                    Dim ColumnList(8) As String
                    ColumnList(0) = "IDTask:ID:0:False"
                    ColumnList(1) = "ReactionDate:Reaction Date:120:True"
                    ColumnList(2) = "Deadline:Deadline:120:True"
                    ColumnList(3) = "Reaction:Reaction:140:True"
                    ColumnList(4) = "Person:Allocated to:120:True"
                    ColumnList(5) = "Tier:Tier:60:True"
                    ColumnList(6) = "Accept:Accept:60:True"
                    ColumnList(7) = "Decline:Decline:60:True"
                    ColumnList(8) = "Timeout:Timeout:60:True"
                    Return ColumnList
                ' Twelve entries. The field Person backs three True entries headed Name, Surname
                ' and Employee Number, and IDExec and Task are False at 0. The ten True entries
                ' are 140 each, 1400 in all.
                Case "ReactionTaskExecution"
                    Dim ColumnList(11) As String
                    ColumnList(0) = "IDExec:ID:0:False"
                    ColumnList(1) = "Task:Task:0:False"
                    ColumnList(2) = "AllocatedDate:Allocated Date:140:True"
                    ColumnList(3) = "ViewedDate:Viewed Date:140:True"
                    ColumnList(4) = "Person:Name:140:True"
                    ColumnList(5) = "Person:Surname:140:True"
                    ColumnList(6) = "Person:Employee Number:140:True"
                    ColumnList(7) = "Tier:Tier:140:True"
                    ColumnList(8) = "Viewed:Viewed:140:True"
                    ColumnList(9) = "Timeout:Time Out:140:True"
                    ColumnList(10) = "Accept:Accept:140:True"
                    ColumnList(11) = "Decline:Decline:140:True"
                    Return ColumnList
                ' Five entries. The True width is 100 + 480 + 100 + 100 = 780.
                Case "AssetSchedules"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "IDSchedule:IDSchedule:10:False"
                    ColumnList(1) = "ScheduleDate:Date:100:True"
                    ColumnList(2) = "TechnicalActivity:Technical activity:480:True"
                    ColumnList(3) = "Warned:Warned:100:True"
                    ColumnList(4) = "IDIssue:Issue ID:100:True"
                    Return ColumnList
                ' Four ids are False at 10. The True width is 180 + 100 = 280.
                Case "ContractReactions"
                    Dim ColumnList(5) As String
                    ColumnList(0) = "IDRule:IDRule:10:False"
                    ColumnList(1) = "IDStructure:IDStructure:10:False"
                    ColumnList(2) = "IDAssetClass:IDAssetClass:10:False"
                    ColumnList(3) = "IDReaction:IDReaction:10:False"
                    ColumnList(4) = "UnitName:Organisational structure:180:True"
                    ColumnList(5) = "AssetClass:Asset class:100:True"
                    Return ColumnList
                ' Four entries. The True width is 180 + 100 + 160 = 440.
                Case "ContractScopes"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDAssetClass:IDAssetClass:10:False"
                    ColumnList(1) = "AssetClass:Asset class:180:True"
                    ColumnList(2) = "Reaction:Reaction time:100:True"
                    ColumnList(3) = "Down:Down time:160:True"
                    Return ColumnList
                ' IDEntity is False at 10 next to the key. The True width is 200 + 160 + 100 + 100
                ' + 120 = 680.
                Case "Contracts"
                    Dim ColumnList(6) As String
                    ColumnList(0) = "IDContract:IDContract:10:False"
                    ColumnList(1) = "IDEntity:IDEntity:10:False"
                    ColumnList(2) = "Entity:Entity:200:True"
                    ColumnList(3) = "ContractNumber:Contract number:160:True"
                    ColumnList(4) = "DateFrom:Start date:100:True"
                    ColumnList(5) = "DateTo:End date:100:True"
                    ColumnList(6) = "ContractClass:Contract classification:120:True"
                    Return ColumnList
                ' Five entries. The True width is 280 + 100 + 100 = 480.
                Case "ReactionRules"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "IDRule:IDRule:10:False"
                    ColumnList(1) = "IDGroup:IDGroup:10:False"
                    ColumnList(2) = "ReactionGroup:Reaction group:280:True"
                    ColumnList(3) = "ReactionPeriod:Reaction period:100:True"
                    ColumnList(4) = "Tier:Tier:100:True"
                    Return ColumnList
                ' Both this layout and Actions use IDExec as the False key and a True xID at 60.
                ' The True width here is 60 + 100 + 60 + 100 + 100 + 100 + 100 + 50 = 670.
                Case "MySiloActions"
                    Dim ColumnList(8) As String
                    ColumnList(0) = "IDExec:ID:60:False"
                    ColumnList(1) = "xID:ID:60:True"
                    ColumnList(2) = "Deadline:Deadline:100:True"
                    ColumnList(3) = "Remain:Remain:60:True"
                    ColumnList(4) = "Surname:Surname:100:True"
                    ColumnList(5) = "Name:Name:100:True"
                    ColumnList(6) = "xStructure:Workplace:100:True"
                    ColumnList(7) = "xAction:Action:100:True"
                    ColumnList(8) = "xInstruction:Instruction:50:True"
                    Return ColumnList
                ' Eleven entries. PassSuccess at 10 and PassFail at 50 are False. The True width
                ' is 60 + 100 + 60 + 100 + 100 + 100 + 50 + 50 = 620.
                Case "Actions"
                    Dim ColumnList(10) As String
                    ColumnList(0) = "IDExec:ID:60:False"
                    ColumnList(1) = "xID:ID:60:True"
                    ColumnList(2) = "Deadline:Deadline:100:True"
                    ColumnList(3) = "Remain:Remain:60:True"
                    ColumnList(4) = "xAction:Action:100:True"
                    ColumnList(5) = "Surname:Surname:100:True"
                    ColumnList(6) = "Name:Name:100:True"
                    ColumnList(7) = "Viewed:Viewed:50:True"
                    ColumnList(8) = "PassSuccess:PassFailSuccess:10:False"
                    ColumnList(9) = "PassFail:PassFail:50:False"
                    ColumnList(10) = "Status:Status:50:True"
                    Return ColumnList
                ' This has the same fields as Retask, with Surname and Name narrowed to 100. The
                ' True width is 100 + 100 + 160 = 360.
                Case "TaskUsers"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDUser:IDUser:10:False"
                    ColumnList(1) = "Surname:Surname:100:True"
                    ColumnList(2) = "Name:Name:100:True"
                    ColumnList(3) = "Usergroup:User group:160:True"
                    Return ColumnList
                ' FieldName and FieldType are False at 60, so only Field title, at 160, is True.
                Case "DFields"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDField:IDField:10:False"
                    ColumnList(1) = "FieldName:FieldName:60:False"
                    ColumnList(2) = "FieldType:FieldType:60:False"
                    ColumnList(3) = "FieldTitle:Field title:160:True"
                    Return ColumnList
                ' FieldName is False at 60, as in DFields, but there is no FieldType entry. The
                ' True width is 100 + 60 + 160 = 320.
                Case "DCriteria"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "IDField:IDField:10:False"
                    ColumnList(1) = "FieldName:FieldName:60:False"
                    ColumnList(2) = "FieldTitle:Field title:100:True"
                    ColumnList(3) = "sMath:Math:60:True"
                    ColumnList(4) = "Criteria:Criteria:160:True"
                    Return ColumnList
                ' Ext is False at 80. The True width is 100 + 60 + 140 + 80 + 80 = 460.
                Case "Documents"
                    Dim ColumnList(6) As String
                    ColumnList(0) = "IDDocument:ID:10:False"
                    ColumnList(1) = "DocumentType:Type of document:100:True"
                    ColumnList(2) = "Ext:Ext:80:False"
                    ColumnList(3) = "Version:Version:60:True"
                    ColumnList(4) = "Title:Title:140:True"
                    ColumnList(5) = "xDate:Date:80:True"
                    ColumnList(6) = "xName:Submitted by:80:True"
                    Return ColumnList
                ' This uses the fields of Documents in a new order, with Title moved to index 1,
                ' and adds xPhotograph headed Display. Ext is False at 80 here too, and the True
                ' width is 140 + 100 + 60 + 60 + 80 + 80 = 520.
                Case "EventDocuments"
                    Dim ColumnList(7) As String
                    ColumnList(0) = "IDDocument:ID:10:False"
                    ColumnList(1) = "Title:Title:140:True"
                    ColumnList(2) = "DocumentType:Type of document:100:True"
                    ColumnList(3) = "Version:Version:60:True"
                    ColumnList(4) = "Ext:Ext:80:False"
                    ColumnList(5) = "xPhotograph:Display:60:True"
                    ColumnList(6) = "xDate:Date:80:True"
                    ColumnList(7) = "xName:Submitted by:80:True"
                    Return ColumnList
                ' LegislationParagraphs and StandardsParagraphs are identical, a 10-wide False key
                ' and a 160-wide Paragraph.
                Case "LegislationParagraphs"
                    Dim ColumnList(1) As String
                    ColumnList(0) = "IDParagraph:IDParagraph:10:False"
                    ColumnList(1) = "Paragraph:Paragraph:160:True"
                    Return ColumnList
                ' This is the same two-entry list as LegislationParagraphs.
                Case "StandardsParagraphs"
                    Dim ColumnList(1) As String
                    ColumnList(0) = "IDParagraph:IDParagraph:10:False"
                    ColumnList(1) = "Paragraph:Paragraph:160:True"
                    Return ColumnList
                ' IDHRAction and IDPerson are False at 80. The True width is 100 + 100 + 120 + 80
                ' = 400.
                Case "HR"
                    Dim ColumnList(6) As String
                    ColumnList(0) = "IDHREvent:IDHREvent:10:False"
                    ColumnList(1) = "Surname:Surname:100:True"
                    ColumnList(2) = "Name:Name:100:True"
                    ColumnList(3) = "IDHRAction:IDHRAction:80:False"
                    ColumnList(4) = "IDPerson:IDPerson:80:False"
                    ColumnList(5) = "HRAction:HR Action:120:True"
                    ColumnList(6) = "Complaint:Complaint:80:True"
                    Return ColumnList
                ' Three entries. The True width is 100 + 180 = 280.
                Case "Assessments"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDAssessment:IDAssessment:10:False"
                    ColumnList(1) = "AssessmentClass:Assessment type:100:True"
                    ColumnList(2) = "dTitle:Title:180:True"
                    Return ColumnList
                ' Three entries. The True width is 180 + 180 = 360.
                Case "Translations"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDTranslation:IDTranslation:160:False"
                    ColumnList(1) = "dBasic:Reference word:180:True"
                    ColumnList(2) = "dTranslated:Translated word:180:True"
                    Return ColumnList
                ' Three entries. The True width is 180 + 180 = 360.
                Case "PersonLimited"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDPerson:IDPerson:160:False"
                    ColumnList(1) = "xSurname:Surname:180:True"
                    ColumnList(2) = "xName:Name:180:True"
                    Return ColumnList
                ' Three entries. The True width is 200 + 200 = 400.
                Case "StructurePersons"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDStructFunction:ID:10:False"
                    ColumnList(1) = "Fullname:Full name:200:True"
                    ColumnList(2) = "sFunction:Function:200:True"
                    Return ColumnList
                ' Fourteen entries. This is the BasicInjuries set with IDInjured in place of
                ' dPerson, plus ID, EmployeeNumber, Present, Absent and xWPR. Eight entries are
                ' False, and the True width is 150 + 100 + 80 + 140 + 140 + 80 = 690.
                Case "Injuries"
                    Dim ColumnList(13) As String
                    ColumnList(0) = "IDInjury:ID:10:False"
                    ColumnList(1) = "Fullname:Name:150:True"
                    ColumnList(2) = "ID:ID:100:True"
                    ColumnList(3) = "EmployeeNumber:Empl. number:80:True"
                    ColumnList(4) = "Bodypart:Body part:140:True"
                    ColumnList(5) = "InjuryClass:Injury class:140:True"
                    ColumnList(6) = "IDInjuryClass:IDInjuryClass:80:False"
                    ColumnList(7) = "IDInjuryType:IDInjuryType:80:False"
                    ColumnList(8) = "IDLimb:IDLimb:80:False"
                    ColumnList(9) = "IDInjured:IDInjured:80:False"
                    ColumnList(10) = "Present:Present:10:False"
                    ColumnList(11) = "Absent:Absent:10:False"
                    ColumnList(12) = "xWPR:WPR:60:False"
                    ColumnList(13) = "InjuryType:Injury severity:80:True"
                    Return ColumnList
                ' Four entries. The True width is 200 + 100 + 80 = 380.
                Case "EventPersons"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDPerson:ID:10:False"
                    ColumnList(1) = "Fullname:Name:200:True"
                    ColumnList(2) = "ID:ID:100:True"
                    ColumnList(3) = "EmployeeNumber:Empl. number:80:True"
                    Return ColumnList
                ' Five entries. The True width is 530 + 80 × 3 = 770.
                Case "Assess"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "IDAssess:ID:10:False"
                    ColumnList(1) = "Statement:Statement:530:True"
                    ColumnList(2) = "IsBoolean:True/False:80:True"
                    ColumnList(3) = "IsValue:Value:80:True"
                    ColumnList(4) = "IsComment:Comment:80:True"
                    Return ColumnList
                ' Two entries. Only Risk, at 360, is True.
                Case "AssessRisks"
                    Dim ColumnList(1) As String
                    ColumnList(0) = "IDRisk:ID:10:False"
                    ColumnList(1) = "Risk:Risk:360:True"
                    Return ColumnList
                ' Path and Extension are False at 100. The True width is 360 + 100 = 460.
                Case "TaskDocuments"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "IDDocument:ID:10:False"
                    ColumnList(1) = "Title:Title:360:True"
                    ColumnList(2) = "Path:Path:100:False"
                    ColumnList(3) = "Extension:Extension:100:False"
                    ColumnList(4) = "Progress:Progress:100:True"
                    Return ColumnList
                ' Eleven entries. UserGroup is False at 10, and Viewed, PassSuccess and PassFailed
                ' are False at 50. The True width is 80 × 5 + 100 = 500.
                Case "TaskingProgress"
                    Dim ColumnList(10) As String
                    ColumnList(0) = "IDExec:ID:10:False"
                    ColumnList(1) = "xID:ID:80:True"
                    ColumnList(2) = "ExecDate:Date:80:True"
                    ColumnList(3) = "Deadline:Deadline:80:True"
                    ColumnList(4) = "Username:Allocated to:80:True"
                    ColumnList(5) = "UserGroup:UserGroup:10:False"
                    ColumnList(6) = "Viewed:Viewed:50:False"
                    ColumnList(7) = "PassSuccess:Success:50:False"
                    ColumnList(8) = "PassFailed:Failed:50:False"
                    ColumnList(9) = "Status:Status:80:True"
                    ColumnList(10) = "Action:Action:100:True"
                    Return ColumnList
                ' This is like TaskingProgress, but Viewed, Success and Failed are True at 60. The
                ' True width is 100 + 100 + 180 + 180 + 60 × 3 + 160 = 900.
                Case "TaskProgress"
                    Dim ColumnList(8) As String
                    ColumnList(0) = "IDExec:ID:10:False"
                    ColumnList(1) = "ExecDate:Date:100:True"
                    ColumnList(2) = "Deadline:Deadline:100:True"
                    ColumnList(3) = "Username:Username:180:True"
                    ColumnList(4) = "UserGroup:UserGroup:180:True"
                    ColumnList(5) = "Viewed:Viewed:60:True"
                    ColumnList(6) = "Success:Success:60:True"
                    ColumnList(7) = "Failed:Failed:60:True"
                    ColumnList(8) = "Action:Action:160:True"
                    Return ColumnList
                ' Four entries. The True width is 100 + 120 + 76 = 296.
                Case "Tasks"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDExecution:ID:10:False"
                    ColumnList(1) = "ExecDate:Date:100:True"
                    ColumnList(2) = "Username:Username:120:True"
                    ColumnList(3) = "ProcedureName:Procedure name:76:True"
                    Return ColumnList
                ' RiskStandards and RiskLegislation differ only in the key field name. Both have
                ' IDParagraph False at 10 and one 76-wide True Description.
                Case "RiskStandards"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDControlStandard:ID:10:False"
                    ColumnList(1) = "IDParagraph:IDParagraph:10:False"
                    ColumnList(2) = "Description:Description:76:True"
                    Return ColumnList
                ' This is the same shape as RiskStandards, with the key field
                ' IDControlLegislation.
                Case "RiskLegislation"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDControlLegislation:ID:10:False"
                    ColumnList(1) = "IDParagraph:IDParagraph:10:False"
                    ColumnList(2) = "Description:Description:76:True"
                    Return ColumnList
                ' Twelve entries. Field ER is headed EF and field SR is headed IR. The True width
                ' is 110 + 76 × 4 + 38 × 3 + 30 = 558.
                Case "RiskControls"
                    Dim ColumnList(11) As String
                    ColumnList(0) = "IDControl:IDControl:10:False"
                    ColumnList(1) = "sControl:Control:110:True"
                    ColumnList(2) = "ControlCategory:Category:76:True"
                    ColumnList(3) = "ControlType:Control type:76:True"
                    ColumnList(4) = "Severity:Severity:76:True"
                    ColumnList(5) = "Likelihood:Likelihood:76:True"
                    ColumnList(6) = "IDType:IDType:10:False"
                    ColumnList(7) = "IDCategory:IDCategory:10:False"
                    ColumnList(8) = "ER:EF:38:True"
                    ColumnList(9) = "SR:IR:38:True"
                    ColumnList(10) = "RR:RR:38:True"
                    ColumnList(11) = "CR:CR:30:True"
                    Return ColumnList
                ' RiskRegister and CorporateRiskRegister share the widths 10, 260, 210, 210, 210,
                ' 80, 80, 80. Each has 1130 of True width.
                Case "RiskRegister"
                    Dim ColumnList(7) As String
                    ColumnList(0) = "IDRisk:IDRisk:10:False"
                    ColumnList(1) = "Risk:Risk:260:True"
                    ColumnList(2) = "Hazard:Hazard:210:True"
                    ColumnList(3) = "Energy:Energy:210:True"
                    ColumnList(4) = "Consequence:Consequence:210:True"
                    ColumnList(5) = "Severity:Severity:80:True"
                    ColumnList(6) = "Likelihood:Likelihood:80:True"
                    ColumnList(7) = "RiskRating:RiskRating:80:True"
                    Return ColumnList
                ' This matches RiskRegister's widths and flags, with RiskType and RiskObjective in
                ' place of Hazard and Energy.
                Case "CorporateRiskRegister"
                    Dim ColumnList(7) As String
                    ColumnList(0) = "IDRisk:IDRisk:10:False"
                    ColumnList(1) = "Risk:Risk:260:True"
                    ColumnList(2) = "RiskType:Risk category:210:True"
                    ColumnList(3) = "RiskObjective:Risk objective:210:True"
                    ColumnList(4) = "Consequence:Consequence:210:True"
                    ColumnList(5) = "Severity:Severity:80:True"
                    ColumnList(6) = "Likelihood:Likelihood:80:True"
                    ColumnList(7) = "RiskRating:RiskRating:80:True"
                    Return ColumnList
                ' Six entries. The True width is 180 + 180 + 120 + 120 + 120 = 720.
                Case "Person"
                    Dim ColumnList(5) As String
                    ColumnList(0) = "IDPerson:IDPerson:160:False"
                    ColumnList(1) = "xSurname:Surname:180:True"
                    ColumnList(2) = "xName:Name:180:True"
                    ColumnList(3) = "xID:ID number:120:True"
                    ColumnList(4) = "xEmployee:Employee number:120:True"
                    ColumnList(5) = "PersonGroup:Gang number:120:True"
                    Return ColumnList
                ' Severities, Likelihoods and HazardCategories share the widths 1, 240, 180 and
                ' the Description field.
                Case "Severities"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDDescription:IDDescription:1:False"
                    ColumnList(1) = "Severity:Severity:240:True"
                    ColumnList(2) = "Description:Description:180:True"
                    Return ColumnList
                ' This has the same shape as Severities, with the IDLikelihood key.
                Case "Likelihoods"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDLikelihood:IDLIkelihood:1:False"
                    ColumnList(1) = "Likelihood:Likelihood:240:True"
                    ColumnList(2) = "Description:Description:180:True"
                    Return ColumnList
                ' This has the same shape as Severities, with the IDCategory key.
                Case "HazardCategories"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDCategory:IDCategory:1:False"
                    ColumnList(1) = "HazardCategory:Category:240:True"
                    ColumnList(2) = "Description:Description:180:True"
                    Return ColumnList
                ' IDUser and dPerson are False at width 1. The four True entries are 180 each, 720
                ' in all.
                Case "Users"
                    Dim ColumnList(5) As String
                    ColumnList(0) = "IDUser:IDUser:1:False"
                    ColumnList(1) = "dPerson:IDPerson:1:False"
                    ColumnList(2) = "Surname:Surname:180:True"
                    ColumnList(3) = "Name:Name:180:True"
                    ColumnList(4) = "Username:Username:180:True"
                    ColumnList(5) = "UserGroup:User group:180:True"
                    Return ColumnList
                ' Six entries. The True width is 160 + 160 + 100 + 100 + 320 = 840.
                Case "ReportPersons"
                    Dim ColumnList(5) As String
                    ColumnList(0) = "IDPerson:IDPerson:1:False"
                    ColumnList(1) = "Surname:Surname:160:True"
                    ColumnList(2) = "Name:Name:160:True"
                    ColumnList(3) = "IDNumber:ID Number:100:True"
                    ColumnList(4) = "Employment:Employee number:100:True"
                    ColumnList(5) = "Function:Function:320:True"
                    Return ColumnList
                ' Controls, Consequences, Risks, Energies and Hazards share one shape: a False key
                ' of width 1 and one 320-wide True entry.
                Case "Controls"
                    Dim ColumnList(1) As String
                    ColumnList(0) = "IDControl:IDControl:1:False"
                    ColumnList(1) = "Control:Control:320:True"
                    Return ColumnList
                ' This is the same two-entry shape as Controls, with the IDConsequence key.
                Case "Consequences"
                    Dim ColumnList(1) As String
                    ColumnList(0) = "IDConsequence:IDConsequence:1:False"
                    ColumnList(1) = "Consequence:Consequence:320:True"
                    Return ColumnList
                ' This is the same two-entry shape as Controls, with the IDRisk key.
                Case "Risks"
                    Dim ColumnList(1) As String
                    ColumnList(0) = "IDRisk:IDRisk:1:False"
                    ColumnList(1) = "Risk:Risk:320:True"
                    Return ColumnList
                ' This is the same two-entry shape as Controls, with the IDEnergy key.
                Case "Energies"
                    Dim ColumnList(1) As String
                    ColumnList(0) = "IDEnergy:IDEnergy:1:False"
                    ColumnList(1) = "Energy:Energy:320:True"
                    Return ColumnList
                ' This is the same two-entry shape as Controls, with the IDHazard key.
                Case "Hazards"
                    Dim ColumnList(1) As String
                    ColumnList(0) = "IDHazard:IDHazard:1:False"
                    ColumnList(1) = "Hazard:Hazard:320:True"
                    Return ColumnList
                ' ReportPath, ReportTag and dSchedule are False at 20. The True width is 480 + 200
                ' = 680.
                Case "Reports"
                    Dim ColumnList(5) As String
                    ColumnList(0) = "IDReport:IDReport:1:False"
                    ColumnList(1) = "Report:Report:480:True"
                    ColumnList(2) = "ReportPath:Report path:20:False"
                    ColumnList(3) = "ReportTag:Report tag:20:False"
                    ColumnList(4) = "dSchedule:Schedule:20:False"
                    ColumnList(5) = "ReportClass:Report class:200:True"
                    Return ColumnList
                ' Only Dashboard is True, and it is 10 wide. xSQL, xRender, SubScript and
                ' Algorithm are False at 10.
                Case "Dashboards"
                    Dim ColumnList(5) As String
                    ColumnList(0) = "IDDashboard:IDDashboard:1:False"
                    ColumnList(1) = "xSQL:SQL:10:False"
                    ColumnList(2) = "xRender:Render:10:False"
                    ColumnList(3) = "SubScript:SubScript:10:False"
                    ColumnList(4) = "Algorithm:Algorithm:10:False"
                    ColumnList(5) = "Dashboard:Dashboard:10:True"
                    Return ColumnList
                ' Unlike Dashboards, this layout has xRender and xSQL True, at 100 and 10. The
                ' True width is 160 + 100 + 10 = 270.
                Case "Dashes"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDDashboard:IDDashboard:1:False"
                    ColumnList(1) = "Dashboard:Dashboard:160:True"
                    ColumnList(2) = "xRender:Render:100:True"
                    ColumnList(3) = "xSQL:SQL:10:True"
                    Return ColumnList
                ' dHazard and dEnergy are False at 10. The True width is 240 + 160 = 400.
                Case "Detected"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "IDSurveyHazard:IDSurveyHazard:1:False"
                    ColumnList(1) = "dHazard:Hazard:10:False"
                    ColumnList(2) = "dEnergy:Energy:10:False"
                    ColumnList(3) = "Hazard:Hazard:240:True"
                    ColumnList(4) = "Energy:Energy:160:True"
                    Return ColumnList
                ' Level is False at 10. Only Risk, at 160, is True.
                Case "SurveyRisks"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDRisk:IDRisk:1:False"
                    ColumnList(1) = "Level:Level:10:False"
                    ColumnList(2) = "Risk:Risk:160:True"
                    Return ColumnList
                ' Six entries. The True width is 100 + 100 + 160 + 200 + 320 = 880.
                Case "Surveys"
                    Dim ColumnList(5) As String
                    ColumnList(0) = "IDSurvey:IDSurvey:1:False"
                    ColumnList(1) = "Date:Date:100:True"
                    ColumnList(2) = "Ref:Ref:100:True"
                    ColumnList(3) = "Facility:Area being assessed:160:True"
                    ColumnList(4) = "Objective:Objective:200:True"
                    ColumnList(5) = "Description:Description:320:True"
                    Return ColumnList
                ' All seven entries are True, the ID included: 80 + 100 × 5 + 500 = 1080.
                Case "MySiloEvents"
                    Dim ColumnList(6) As String
                    ColumnList(0) = "IDEvent:ID:80:True"
                    ColumnList(1) = "ThreadDate:Date:100:True"
                    ColumnList(2) = "UnitName:Facility:100:True"
                    ColumnList(3) = "EventType:Event Type:100:True"
                    ColumnList(4) = "EventClass:Event Class:100:True"
                    ColumnList(5) = "xInvolvement:Involvement:100:True"
                    ColumnList(6) = "Description:Description:500:True"
                    Return ColumnList
                ' This drops xInvolvement from MySiloEvents and widens the other entries. All six
                ' are True: 80 + 150 + 200 × 3 + 500 = 1330.
                Case "EventsDiary"
                    Dim ColumnList(5) As String
                    ColumnList(0) = "IDEvent:ID:80:True"
                    ColumnList(1) = "ThreadDate:Date:150:True"
                    ColumnList(2) = "UnitName:Facility:200:True"
                    ColumnList(3) = "EventType:Event Type:200:True"
                    ColumnList(4) = "EventClass:Event Class:200:True"
                    ColumnList(5) = "Description:Description:500:True"
                    Return ColumnList
                ' Three entries. The True width is 100 + 320 = 420.
                Case "Analysis"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDAnalysis:IDAnalysis:1:False"
                    ColumnList(1) = "Ref:Ref:100:True"
                    ColumnList(2) = "aLocation:Location:320:True"
                    Return ColumnList
                ' dIDThreat is False at width 1. The True width is 450 + 320 = 770.
                Case "ThreatAnalyis"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "dIDThreat:IDThreat:1:False"
                    ColumnList(1) = "dThreat:Threat:450:True"
                    ColumnList(2) = "dTF:TF:320:True"
                    Return ColumnList
                ' Five entries. The True width is 160 + 180 + 470 + 320 = 1130.
                Case "Costs"
                    Dim ColumnList(4) As String
                    ColumnList(0) = "IDEventCost:IDEventCost:1:False"
                    ColumnList(1) = "Ref:Ref:160:True"
                    ColumnList(2) = "CostClass:Cost class:180:True"
                    ColumnList(3) = "xDescription:Description:470:True"
                    ColumnList(4) = "Cost:Cost:320:True"
                    Return ColumnList
                ' Four entries. The True width is 120 + 160 + 320 = 600.
                Case "Diary"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDDiary:IDDiary:1:False"
                    ColumnList(1) = "DiaryDate:Date:120:True"
                    ColumnList(2) = "sUser:User:160:True"
                    ColumnList(3) = "Entry:Entry:320:True"
                    Return ColumnList
                ' There is no key entry. All three entries are True: 160 + 280 + 100 = 540.
                Case "Impact"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "sImpact:Impact:160:True"
                    ColumnList(1) = "sDescription:Description:280:True"
                    ColumnList(2) = "sSeverity:Severity:100:True"
                    Return ColumnList
                ' Three entries. The True width is 160 + 100 = 260.
                Case "PlanLocations"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDPlanLocation:IDPlanLocation:160:False"
                    ColumnList(1) = "sFacility:Facility:160:True"
                    ColumnList(2) = "sLocation:Location:100:True"
                    Return ColumnList
                ' Three entries. The True width is 300 + 60 = 360.
                Case "TF"
                    Dim ColumnList(2) As String
                    ColumnList(0) = "IDObjective:IDObjective:160:False"
                    ColumnList(1) = "aAgency:Agency:300:True"
                    ColumnList(2) = "Target:Target:60:True"
                    Return ColumnList
                ' This has the same fields as Person up to xEmployee, but xID and xEmployee are
                ' False here, and the last entry is xFunction rather than PersonGroup. The True
                ' width is 180 + 180 + 120 = 480.
                Case "PersonsLimited"
                    Dim ColumnList(5) As String
                    ColumnList(0) = "IDPerson:IDPerson:160:False"
                    ColumnList(1) = "xSurname:Surname:180:True"
                    ColumnList(2) = "xName:Name:180:True"
                    ColumnList(3) = "xID:ID number:120:False"
                    ColumnList(4) = "xEmployee:Employee number:120:False"
                    ColumnList(5) = "xFunction:Function:120:True"
                    Return ColumnList
                ' Seven entries. xIDUser is False at 120 between True entries, and the five True
                ' entries are 120 each, 600 in all.
                Case "AssessPersons"
                    Dim ColumnList(6) As String
                    ColumnList(0) = "IDPerson:IDPerson:160:False"
                    ColumnList(1) = "xSurname:Surname:120:True"
                    ColumnList(2) = "xName:Name:120:True"
                    ColumnList(3) = "xID:ID number:120:True"
                    ColumnList(4) = "xEmployee:Employee number:120:True"
                    ColumnList(5) = "xIDUser:IDUser:120:False"
                    ColumnList(6) = "xFunction:Function:120:True"
                    Return ColumnList
                ' The fields here use an i prefix. The True width is 180 + 180 + 120 + 120 + 120 =
                ' 720.
                Case "AssPerson"
                    Dim ColumnList(5) As String
                    ColumnList(0) = "IDPerson:IDPerson:160:False"
                    ColumnList(1) = "iSurname:Surname:180:True"
                    ColumnList(2) = "iName:Name:180:True"
                    ColumnList(3) = "iID:ID number:120:True"
                    ColumnList(4) = "iEmployee:Employee number:120:True"
                    ColumnList(5) = "iAssociation:Association:120:True"
                    Return ColumnList
                ' Four entries. The three True entries are 120 each, 360 in all.
                Case "Recommendations"
                    Dim ColumnList(3) As String
                    ColumnList(0) = "IDRecommendation:IDRecommendation:160:False"
                    ColumnList(1) = "sDate:Date:120:True"
                    ColumnList(2) = "sUser:User name:120:True"
                    ColumnList(3) = "sRecommendation:Recommendations:120:True"
                    Return ColumnList
                ' Two entries. Only Action, at 120, is True.
                Case "ChecklistProcedureSteps"
                    Dim ColumnList(1) As String
                    ColumnList(0) = "IDStep:IDStep:160:False"
                    ColumnList(1) = "Action:Action:120:True"
                    Return ColumnList
                ' This repeats the ExposureAssessment list and adds Status at index 9, with
                ' ScheduledDate narrowed to 120 and UnitName to 160. The True width is 120 + 160 +
                ' 250 + 80 + 120 + 250 = 980.
                Case "LoadedChecklists"
                    Dim ColumnList(10) As String
                    ColumnList(0) = "IDLoaded:ID:160:False"
                    ColumnList(1) = "ScheduledDate:Deadline:120:True"
                    ColumnList(2) = "UnitName:Structure/workplace name:160:True"
                    ColumnList(3) = "IDAnswerList:IDAnswerList:20:False"
                    ColumnList(4) = "IDStructure:IDStructure:20:False"
                    ColumnList(5) = "IDUser:IDUser:20:False"
                    ColumnList(6) = "IDAssessment:IDAssessment:20:False"
                    ColumnList(7) = "Assessment:Assessment title:250:True"
                    ColumnList(8) = "Active:Active:80:True"
                    ColumnList(9) = "Status:Status:120:True"
                    ColumnList(10) = "Username:Allocated resource:250:True"
                    Return ColumnList
                ' Upper bound 17 gives eighteen entries. IDAnswer, IDAssess, IDPoint and
                ' PassBoolean are False at width 0, and the other fourteen are True. The True
                ' width is 200 × 11 + 100 + 120 + 100 = 2520.
                Case "Answer"
                    Dim ColumnList(17) As String
                    ColumnList(0) = "IDAnswer:IDAnswer:0:False"
                    ColumnList(1) = "IDAssess:IDAssess:0:False"
                    ColumnList(2) = "IDPoint:IDPoint:0:False"
                    ColumnList(3) = "AnswerDate:Answer Date:200:True"
                    ColumnList(4) = "Statement:Statement:200:True"
                    ColumnList(5) = "PassBoolean:PassBoolean:0:False"
                    ColumnList(6) = "PassValueMin:PassValueMin:100:True"
                    ColumnList(7) = "PassValueMax:PassValueMax:120:True"
                    ColumnList(8) = "Risk:Risk:200:True"
                    ColumnList(9) = "Consequence:Consequence:200:True"
                    ColumnList(10) = "Hazard:Hazard:200:True"
                    ColumnList(11) = "Energy:Energy:200:True"
                    ColumnList(12) = "ProcedureName:Procedure Name:200:True"
                    ColumnList(13) = "AssessmentSection:Assessment Section:100:True"
                    ' The header Yes\No holds a backslash, which a VB string literal keeps as
                    ' written, since VB has no backslash escapes.
                    ColumnList(14) = "ReturnedBoolean:Yes\No:200:True"
                    ColumnList(15) = "ReturnedValue:Value:200:True"
                    ColumnList(16) = "ReturnedComment:Comment:200:True"
                    ColumnList(17) = "UserName:Username:200:True"
                    Return ColumnList
                ' Nine entries. Five are False at width 0: IDAssess, IDPoint, IsValue, IsComment
                ' and IsBoolean. The True width is 480 + 120 + 120 + 240 = 960.
                Case "Answers"
                    Dim ColumnList(8) As String
                    ColumnList(0) = "IDAssess:ID:0:False"
                    ' This flag is written in lower case, false, where every other entry uses
                    ' False. An exact text comparison treats the two as different, while
                    ' Boolean.Parse reads both the same way.
                    ColumnList(1) = "IDPoint:IDPoint:0:false"
                    ColumnList(2) = "Statement:Statement:480:True"
                    ColumnList(3) = "ReturnedBoolean:Yes/No answer:120:True"
                    ColumnList(4) = "ReturnedValue:Value recorded:120:True"
                    ColumnList(5) = "IsValue:IsValue:0:False"
                    ColumnList(6) = "IsComment:IsComment:0:False"
                    ColumnList(7) = "IsBoolean:IsBoolean:0:False"
                    ColumnList(8) = "ReturnedComment:Comment:240:True"
                    Return ColumnList
            End Select
        Catch ex As Exception

        End Try
    End Function

End Module

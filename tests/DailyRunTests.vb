Imports Npgsql

<TestFixture>
Public Class DailyRunTests

    <SetUp>
    Public Sub ClearData()
        Reset()
    End Sub

    <TearDown>
    Public Sub StopStandIns()
        StopService()
    End Sub

    <Test>
    Public Sub StartOpensTheWindowAndMakesTheVelraNoFolder()
        ' Removed first so the last assertion passes only if the engine itself made the folder.
        If Directory.Exists(VelraNoPath) Then Directory.Delete(VelraNoPath, True)
        ' The lock holds the first run's query, so the window stays open while it is looked for.
        Using Connection As New NpgsqlConnection(ConnectionString)
            Connection.Open()
            Dim Lock As NpgsqlTransaction = Connection.BeginTransaction()
            Call New NpgsqlCommand("LOCK TABLE ReportRuns IN ACCESS EXCLUSIVE MODE", Connection, Lock).ExecuteNonQuery()
            Dim Engine As Process = StartEngine()
            Dim Windows As String = ""
            Dim Waited As Stopwatch = Stopwatch.StartNew()
            ' Polls the X window tree every 200 ms for up to 30 seconds; the title is matched with
            ' its quotes because xwininfo prints window names quoted.
            While Not Windows.Contains("""PelleRio:PDF engine 4""") AndAlso Waited.Elapsed.TotalSeconds < 30
                Threading.Thread.Sleep(200)
                Dim Listed As New List(Of String)
                StartProcess("xwininfo", "-root -tree", Listed).WaitForExit()
                Windows = String.Join(vbLf, Listed)
            End While
            ' The table is released before waiting: while the lock is held the engine cannot
            ' finish its query, so WaitForClose would kill it and fail after a minute.
            Lock.Commit()
            WaitForClose(Engine)
            StringAssert.Contains("""PelleRio:PDF engine 4""", Windows)
        End Using
        Assert.IsTrue(Directory.Exists(VelraNoPath))
    End Sub

    <Test>
    Public Sub RunWritesStatisticsStoresTheReportUrlsAndStartsTheTool()
        AddSite(1, 4)
        AddSite(2, 4)
        AddPatrol(101, 1, 8, 9, "COMPLETE PATROL")
        AddPatrol(201, 2, 20, 21, "FAILED PATROL")
        StartService()
        RunEngine()

        Dim Runs As List(Of String) = Rows("SELECT IDSite, IDAsset, URL FROM ReportRuns ORDER BY IDSite")
        ' The window runs from yesterday 06:00:00 to today 05:59:59; the file name carries site
        ' id, asset id (IDSite*10, from AddSite), then today's date with 060000.
        Dim Stamp As String = Date.Today.ToString("ddMMyyyy") & "060000"
        Assert.AreEqual({"1|10|http://127.0.0.1:8099/reports/VELRANO_REPORT_1_10_" & Stamp & ".txt",
                         "2|20|http://127.0.0.1:8099/reports/VELRANO_REPORT_2_20_" & Stamp & ".txt"}, Runs)
        ' Fetches site 1's report back through the service's GET branch; carriage returns are
        ' stripped so the expected lines match either line ending.
        Dim Report As String = New Net.WebClient().DownloadString(Runs(0).Split("|"c)(2))
        StringAssert.Contains("IDSite = 1" & vbLf & "FromDate = " & Yesterday.ToString("yyyy-MM-dd") & " 06:00:00" & vbLf &
                              "EndDate = " & Date.Today.ToString("yyyy-MM-dd") & " 05:59:59" & vbLf & "IDAsset = 10", Report.Replace(vbCr, ""))
        ' Both patrols had all ten tags scanned, yet the complete one is expected as 100 and the
        ' failed one as 0.
        Assert.AreEqual({"1|1|100", "2|1|0"}, Rows("SELECT IDSite, TotalPatrols, Performance FROM ReportStats ORDER BY IDSite"))
        ' Site 2 has no alert rows, so this PATROL FAILED figure of 1 is expected to come from its
        ' failed patrol alone.
        Assert.AreEqual({"2|PATROL FAILED|1"}, Rows("SELECT IDSite, AlertType, Value FROM AlertStats"))
        Assert.AreEqual(1, File.ReadAllLines(ToolLog).Length)
    End Sub

    <Test>
    Public Sub EachAssetOfASiteGetsItsOwnReportAndAlertFigures()
        AddSite(1, 4)
        AddPatrol(101, 1, 8, 9, "COMPLETE PATROL")
        AddAlert(1, "INTRUSION", 14)
        ' Asset 11 gets its own patrol at 10:00-11:00, a scan in it and an alert at 15:00, beside
        ' asset 10 from AddSite and AddPatrol.
        Execute("INSERT INTO Assets VALUES (11, 1, 'DEV-11')")
        Execute("INSERT INTO Patrols VALUES (102, 1, 11, @p0, @p1, 'COMPLETE PATROL', 10, 10, 0)", Yesterday.AddHours(10), Yesterday.AddHours(11))
        Execute("INSERT INTO Scans VALUES (1, 11, 102, @p0)", Yesterday.AddHours(10))
        Execute("INSERT INTO Alerts (IDSite, IDAsset, AlertType, Started) VALUES (1, 11, 'INTRUSION', @p0)", Yesterday.AddHours(15))
        StartService()
        RunEngine()

        Dim Runs As List(Of String) = Rows("SELECT IDAsset, URL FROM ReportRuns")
        Assert.AreEqual(2, Runs.Count)
        For Each Run As String In Runs
            StringAssert.Contains("IDAsset = " & Run.Split("|"c)(0), New Net.WebClient().DownloadString(Run.Split("|"c)(1)))
        Next
        Assert.AreEqual({"10|INTRUSION|1", "11|INTRUSION|1"}, Rows("SELECT IDAsset, AlertType, Value FROM AlertStats ORDER BY IDAsset"))
    End Sub

    <Test>
    Public Sub ADayMonthCultureStillFindsThePatrolsOfTheWindow()
        AddSite(1, 4)
        AddPatrol(101, 1, 8, 9, "COMPLETE PATROL")
        StartService()
        Dim Culture As String = Environment.GetEnvironmentVariable("LC_ALL")
        ' The engine, started after this, inherits the variable and so runs with a day-month
        ' culture; Finally puts the old value back, and a Nothing value removes a variable that
        ' was not set before.
        Environment.SetEnvironmentVariable("LC_ALL", "en_GB.UTF-8")
        Try
            RunEngine()
        Finally
            Environment.SetEnvironmentVariable("LC_ALL", Culture)
        End Try

        Assert.AreEqual({"1"}, Rows("SELECT IDSite FROM ReportRuns"))
    End Sub

    <Test>
    Public Sub OnlyThisBatchActiveRecipientsAndDevicesOutOfStagingAreReportedOncePerDay()
        ' Only site 1 qualifies: site 2 is in batch 3, site 3's recipient is inactive and site 4's
        ' device DEV-4 is in Staging, though each has a patrol of the window.
        AddSite(1, 4)
        AddSite(2, 3)
        AddSite(3, 4, Active:=0)
        AddSite(4, 4)
        Execute("INSERT INTO Staging VALUES ('DEV-4')")
        For IDSite As Integer = 1 To 4
            AddPatrol(IDSite * 100, IDSite, 8, 9, "COMPLETE PATROL")
        Next
        ' Scans off a patrol or outside the window bring no report.
        AddSite(5, 4)
        Execute("INSERT INTO Scans VALUES (5, 50, 0, @p0)", Yesterday.AddHours(8))
        AddSite(6, 4)
        AddPatrol(600, 6, 4, 5, "COMPLETE PATROL")
        StartService()
        RunEngine()
        ' The second run on the same day must add no run row and must not call the service again,
        ' as the RenderReport count below checks.
        RunEngine()

        Assert.AreEqual({"1"}, Rows("SELECT IDSite FROM ReportRuns"))
        Assert.AreEqual(1, ServiceOutput.Where(Function(Line) Line.StartsWith("RenderReport")).Count())
    End Sub

    <Test>
    Public Sub AnErrorAnswerIsAskedTwiceAndLeavesNoReportRun()
        AddSite(1, 4)
        AddPatrol(101, 1, 8, 9, "COMPLETE PATROL")
        ' An empty templates folder makes the service answer every call with an ERROR result.
        Dim NoTemplates As String = Path.Combine(Reports, "NoTemplates")
        Directory.CreateDirectory(NoTemplates)
        StartService(NoTemplates)
        RunEngine()

        ' Comparing with two Trues checks both that there were two calls and that each answer was
        ' an error.
        Assert.AreEqual({True, True}, ServiceOutput.Where(Function(Line) Line.StartsWith("RenderReport")).Select(Function(Line) Line.Contains("-> ERROR")))
        CollectionAssert.IsEmpty(Rows("SELECT * FROM ReportRuns"))
        Assert.AreEqual({"1"}, Rows("SELECT IDSite FROM ReportStats"))
    End Sub

    <Test>
    Public Sub StatisticsCountTagsPatrolsAndAlertsOfTheWindow()
        AddSite(1, 4)
        AddPatrol(101, 1, 8, 9, "COMPLETE PATROL", 10, 10, 0)
        AddPatrol(102, 1, 12, 13, "ACCEPTABLE PATROL", 10, 8, 2)
        AddPatrol(103, 1, 20, 21, "FAILED PATROL", 10, 2, 8)
        ' Hours 2 to 3 lie before the 06:00 start, so this patrol enters no figure.
        AddPatrol(104, 1, 2, 3, "COMPLETE PATROL", 10, 10, 0)
        AddAlert(1, "INTRUSION", 14)
        AddAlert(1, "INTRUSION", 15)
        AddAlert(1, "Patrol failed", 21)
        ' Hour 31 is today 07:00, after the window, so only the 14:00 and 15:00 intrusions count.
        AddAlert(1, "INTRUSION", 31)
        ' Site 2's only patrol runs past the window's end: the report is made, the patrol figures
        ' are not, the alert figures are.
        AddSite(2, 4)
        AddPatrol(201, 2, 29, 31, "COMPLETE PATROL")
        AddAlert(2, "LOW BATTERY", 16)
        StartService()
        RunEngine()

        ' From patrols 101-103: tags 10+10+10 = 30, scanned 10+8+2 = 20, missed 0+2+8 = 10; 20
        ' scanned over 3 patrols is expected as 6, and 67 matches two non-failed patrols of three.
        Assert.AreEqual({"1|10|30|20|10|6|3|1|0|1|1|67"}, Rows("SELECT IDSite, IDAsset, TotalTags, TotalScanned, TotalMissed, AvgScanned, TotalPatrols, FailedPatrols, IncompletePatrols, AcceptablePatrols, CompletePatrols, Performance FROM ReportStats"))
        Assert.AreEqual({"1|INTRUSION|2", "1|PATROL FAILED|1", "2|LOW BATTERY|1"}, Rows("SELECT IDSite, AlertType, Value FROM AlertStats ORDER BY IDSite, AlertType"))
        Assert.AreEqual({"1", "2"}, Rows("SELECT IDSite FROM ReportRuns ORDER BY IDSite"))
    End Sub

    <Test>
    Public Sub WithAnotherEngineRunningTheToolIsNotStartedAndTheProgramStillCloses()
        Dim Other As String = Path.Combine(Reports, "PDFEngine2")
        Directory.CreateDirectory(Reports)
        ' A copy of /bin/sleep named PDFEngine2 gives a running process of that name for 60
        ' seconds; Reports is made first because cp needs the target folder.
        StartProcess("cp", "/bin/sleep """ & Other & """").WaitForExit()
        Dim Engine2 As Process = StartProcess(Other, "60")
        Try
            RunEngine()
        Finally
            ' Killed in Finally so the sleep never outlives a failing run.
            Engine2.Kill()
        End Try
        ' No tool log means AVReporting was not started, and RunEngine returning means the engine
        ' still closed within a minute.
        Assert.IsFalse(File.Exists(ToolLog))
    End Sub

End Class

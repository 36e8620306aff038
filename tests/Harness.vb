Imports Npgsql

''' <summary>
''' Runs PDFEngine4, the stand-in report web service and the database the way the program meets
''' them: each in its own process, with the settings of the program's App.config.
''' </summary>
Module Harness

    ''' <summary>
    ''' Four folders above the test binaries, the level from which StartEngine and StartService
    ''' reach src and stubs.
    ''' </summary>
    Public ReadOnly Root As String = Path.GetFullPath(Path.Combine(TestContext.CurrentContext.TestDirectory, "../../../.."))
    Public Const ConnectionString As String = "Host=127.0.0.1;Port=5432;Database=velrano;Username=velrano;Password=velrano"
    Public Const VelraNoPath As String = "/tmp/VelraNo"
    ''' <summary>
    ''' The AVReporting stub started by the engine appends one line here per start, so its presence
    ''' and length show whether the tool ran.
    ''' </summary>
    Public Const ToolLog As String = "/VelraNo/Runtimes/AVReporting.log"
    Public ReadOnly Reports As String = Path.Combine(Path.GetTempPath(), "PDFEngine4Tests")
    Public ReadOnly Yesterday As Date = Date.Today.AddDays(-1)
    ''' <summary>
    ''' Replaced by each StartService and filled from the service's output on another thread.
    ''' </summary>
    Public ServiceOutput As New List(Of String)
    Private Service As Process

    Public Sub Reset()
        Execute("TRUNCATE Sites, Assets, Patrols, Scans, Alerts, ReportRecipients, ReportBatching, ReportRuns, Staging, ReportStats, AlertStats")
        File.Delete(ToolLog)
        If Directory.Exists(Reports) Then Directory.Delete(Reports, True)
    End Sub

    Public Sub Execute(Sql As String, ParamArray Values As Object())
        ' A new connection per call, so each statement is committed at once and is visible to the
        ' engine's own connection.
        Using Connection As New NpgsqlConnection(ConnectionString)
            Connection.Open()
            Using Command As New NpgsqlCommand(Sql, Connection)
                For i As Integer = 0 To Values.Length - 1
                    ' Values bind in order to @p0, @p1 and so on, the names the SQL strings use;
                    ' Npgsql picks each parameter's type from the .NET value.
                    Command.Parameters.AddWithValue("p" & i, Values(i))
                Next
                Command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>The rows of a query, each as its columns' text joined by "|".</summary>
    Public Function Rows(Sql As String) As List(Of String)
        Dim Result As New List(Of String)
        Using Connection As New NpgsqlConnection(ConnectionString)
            Connection.Open()
            Using Reader = New NpgsqlCommand(Sql, Connection).ExecuteReader()
                While Reader.Read()
                    ' A database null becomes an empty column, since DBNull's text is empty.
                    Result.Add(String.Join("|", Enumerable.Range(0, Reader.FieldCount).Select(Function(i) Reader.GetValue(i).ToString())))
                End While
            End Using
        End Using
        Return Result
    End Function

    ''' <summary>A site with one asset, its batch, its report recipient and the asset's device id.</summary>
    Public Sub AddSite(IDSite As Integer, Batch As Integer, Optional Active As Integer = 1)
        ' Site n gets asset n*10 with device DEV-n, so site 4's device is DEV-4.
        Execute("INSERT INTO Sites VALUES (@p0, @p1)", IDSite, "Site " & IDSite)
        Execute("INSERT INTO Assets VALUES (@p0, @p1, @p2)", IDSite * 10, IDSite, "DEV-" & IDSite)
        Execute("INSERT INTO ReportBatching VALUES (@p0, @p1)", IDSite, Batch)
        Execute("INSERT INTO ReportRecipients VALUES (@p0, @p1)", IDSite, Active)
    End Sub

    ''' <summary>A patrol of the site's asset, hours counted from yesterday 00:00, scanned ten minutes in.</summary>
    Public Sub AddPatrol(IDPatrol As Integer, IDSite As Integer, StartHour As Integer, EndHour As Integer, Status As String, Optional Required As Integer = 10, Optional Scanned As Integer = 10, Optional Missed As Integer = 0)
        Execute("INSERT INTO Patrols VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8)", IDPatrol, IDSite, IDSite * 10,
                Yesterday.AddHours(StartHour), Yesterday.AddHours(EndHour), Status, Required, Scanned, Missed)
        ' The scan ties the patrol to the asset; hours past 23 reach into today, so 29 gives today
        ' 05:00.
        Execute("INSERT INTO Scans VALUES (@p0, @p1, @p2, @p3)", IDSite, IDSite * 10, IDPatrol, Yesterday.AddHours(StartHour).AddMinutes(10))
    End Sub

    Public Sub AddAlert(IDSite As Integer, AlertType As String, Hour As Integer)
        Execute("INSERT INTO Alerts (IDSite, IDAsset, AlertType, Started) VALUES (@p0, @p1, @p2, @p3)", IDSite, IDSite * 10, AlertType, Yesterday.AddHours(Hour))
    End Sub

    Public Function StartProcess(Program As String, Arguments As String, Optional Output As List(Of String) = Nothing) As Process
        Dim Info As New ProcessStartInfo(Program, Arguments) With {.UseShellExecute = False, .RedirectStandardOutput = Output IsNot Nothing}
        Dim Started As Process = Process.Start(Info)
        If Output IsNot Nothing Then
            AddHandler Started.OutputDataReceived, Sub(sender, e)
                                                       ' Lines arrive on another thread, so adds are locked
                                                       ' on the list; a null Data marks the end of the
                                                       ' stream and is skipped.
                                                       If e.Data IsNot Nothing Then SyncLock Output : Output.Add(e.Data) : End SyncLock
                                                   End Sub
            Started.BeginOutputReadLine()
        End If
        Return Started
    End Function

    ''' <summary>Starts the stand-in report web service at the address of the API setting.</summary>
    Public Sub StartService(Optional Templates As String = Nothing)
        If Templates Is Nothing Then Templates = Path.Combine(Root, "stubs/ReportService/Templates")
        ServiceOutput = New List(Of String)
        Service = StartProcess("mono", """" & Path.Combine(Root, "stubs/ReportService/bin/Debug/net48/ReportService.exe") & """ http://127.0.0.1:8099/ """ & Templates & """ """ & Reports & """", ServiceOutput)
        Dim Waited As Stopwatch = Stopwatch.StartNew()
        ' Waits up to 30 seconds for the service's first line, printed only once it listens; after
        ' that it carries on without failing.
        While ServiceOutput.Count = 0 AndAlso Waited.Elapsed.TotalSeconds < 30
            Threading.Thread.Sleep(100)
        End While
    End Sub

    Public Sub StopService()
        ' Killed and then waited for, so the listener is gone before the next test starts another.
        If Service IsNot Nothing AndAlso Not Service.HasExited Then Service.Kill()
        If Service IsNot Nothing Then Service.WaitForExit()
        Service = Nothing
    End Sub

    Public Function StartEngine() As Process
        Return StartProcess("mono", """" & Path.Combine(Root, "src/bin/Debug/net48/PDFEngine4.exe") & """")
    End Function

    ''' <summary>Runs PDFEngine4 until it closes itself; fails when it is still open after a minute.</summary>
    Public Sub RunEngine()
        WaitForClose(StartEngine())
    End Sub

    Public Sub WaitForClose(Engine As Process)
        ' The engine is killed before the failure so a hung run does not outlive the test.
        If Not Engine.WaitForExit(60000) Then
            Engine.Kill()
            Assert.Fail("PDFEngine4 did not close")
        End If
    End Sub

End Module

' Renders one report per site and asset for this engine's batch each day, then hands off to a
' separate reporting executable and exits. On load it takes the batch number from the product name
' and starts a one-second timer. The tick calls GenerateReportDay, which finds scans from
' yesterday 06:00 to today 06:00, rebuilds the ReportStats and AlertStats rows through
' GenerateStats, asks the report service to render, and stores each returned URL in ReportRuns. A
' ReportRuns row stops that site from being picked again the same day. SendMail downloads a
' rendered PDF, mails it and logs the outcome in Messaging.
Imports ADODB
Imports System.Net.Mail
Imports System.IO


Public Class fDetection
    ''' <summary>
    ''' Each tick runs one report pass. The tick handler disables the timer while that pass runs.
    ''' </summary>
    Dim WithEvents tCycle As New Timer
    ''' <summary>
    ''' Stays 0 when the product name holds none of the digits 1 to 5, so the ReportBatching filter
    ''' then matches only sites with Batch = 0.
    ''' </summary>
    Dim Batch As Integer = 0

    ''' <summary>
    ''' Every exception here is swallowed. If any step fails before the last two lines, the timer is
    ''' never enabled and the form does nothing.
    ''' </summary>
    Private Sub fDetection_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ConnectServer()
            If Not Directory.Exists(My.Settings.VelraNoPath) Then
                Directory.CreateDirectory(My.Settings.VelraNoPath)
            End If
            ' The checks run in order and a later match overwrites an earlier one, so a product
            ' name holding both 1 and 2 gives Batch 2.
            If Application.ProductName.Contains("1") Then Batch = 1
            If Application.ProductName.Contains("2") Then Batch = 2
            If Application.ProductName.Contains("3") Then Batch = 3
            If Application.ProductName.Contains("4") Then Batch = 4
            If Application.ProductName.Contains("5") Then Batch = 5
            Text = "PelleRio:PDF engine " & Batch
            tCycle.Interval = 1000
            tCycle.Enabled = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GenerateReportDay()
        Try
            If ConnectServer() Then
                ' The window is always the fixed 24 hours ending at 06:00 today. Run at 14:00, it
                ' spans yesterday 06:00:00 to today 06:00:00.
                Dim RunDate As Date = Format(Now.Date.AddDays(-1), "yyyy-MM-dd") & " 06:00:00"
                Dim RunDateEnd As Date = Format(Now(), "yyyy-MM-dd") & " 06:00:00"
                ' DISTINCT gives one row per site and asset. It keeps only scans with a patrol,
                ' sites with an active recipient, sites in this batch, sites with no ReportRuns
                ' row registered today, and assets whose device is not in Staging.
                Dim RS As Recordset = RecordsetCreator("SELECT DISTINCT Scans.IDSite, Scans.IDAsset FROM Scans INNER JOIN " & _
                                                       "Assets ON Scans.IDAsset = Assets.IDAsset INNER JOIN ReportRecipients ON Assets.IDSite = ReportRecipients.IDSite WHERE (Scans.IDPatrol > 0) AND (ReportRecipients.Active = 1) AND Scanned > '" & Format(RunDate, "yyyy-MM-dd HH:mm:ss") _
                                                        & "' AND Scanned < '" & Format(RunDateEnd, "yyyy-MM-dd HH:mm") & ":01' AND Assets.IDSite IN (Select IDSite FROM ReportBatching WHERE Batch = " & Batch & ") AND Assets.IDSite NOT IN (Select IDSite FROM ReportRuns WHERE FORMAT(Registered, 'yyyy-MM-dd') = FORMAT(GETDATE(), 'yyyy-MM-dd')) AND Assets.[Device id] NOT IN (Select DISTINCT [Device id] FROM Staging)")
                If Not RS.EOF Then
                    While Not RS.EOF
                        Dim IDSite As Double = RS.Fields("IDSite").Value
                        Dim IDAsset As Double = RS.Fields("IDAsset").Value
                        ' A report is made only when a patrol for this asset started inside the
                        ' window. The upper bound 06:00:01 lets a patrol starting exactly at
                        ' 06:00:00 count.
                        Dim IDPatrol As Double = RetrieveData("Select IDPatrol FROM PatrolAuditView WHERE IDAsset = " & RS.Fields("IDAsset").Value & " AND IDSite = " & RS.Fields("IDSite").Value & " AND PatrolStart > '" & Format(RunDate, "yyyy-MM-dd HH:mm:ss") & "' AND PatrolStart < '" & Format(RunDateEnd, "yyyy-MM-dd") & " 06:00:01'", "IDPatrol", False, False)
                        If IDPatrol > 0 Then
                            'We dont want a older report generated then required....
                            GenerateStats(RS.Fields("IDSite").Value, RS.Fields("IDAsset").Value, RunDate, RunDateEnd)
                            'Create Report:
                            Dim sCustomer As String = RetrieveValue("Sites", "IDSite", "Site", RS.Fields("IDSite").Value)
                            sCustomer = CleanString(sCustomer, False, False, False, True)
                            Dim RS2 As New ReportService.SiloFunctions
                            ' The report service matches parameter names to values by index, so
                            ' both arrays must keep the same order and length.
                            Dim TypeArray(3) As String
                            Dim ValueArray(3) As String
                            TypeArray(0) = "IDSite"
                            TypeArray(1) = "FromDate"
                            TypeArray(2) = "EndDate"
                            TypeArray(3) = "IDAsset"
                            ValueArray(0) = IDSite
                            ValueArray(1) = Format(RunDate, "yyyy-MM-dd HH:mm:ss")
                            ' The end passed to the report is one second before the window end, so
                            ' it covers yesterday 06:00:00 to today 05:59:59.
                            ValueArray(2) = Format(DateAdd(DateInterval.Second, -1, RunDateEnd), "yyyy-MM-dd HH:mm:ss")
                            ValueArray(3) = IDAsset
                            Dim ReportTemplate As String = "C:\Reports\VelraNo\SiteReport.rpt"
                            ' The name holds the site and the asset, and ends in the window end as
                            ' ddMMyyyyHHmmss, so it always finishes with 060000.
                            Dim ReportName As String = "VELRANO_REPORT_" & IDSite & "_" & IDAsset & "_" & Format(RunDateEnd, "ddMMyyyyHHmmss")
                            Dim sResult As String = RS2.RenderReport(ReportTemplate, ReportName, TypeArray, ValueArray)
                            ' One retry is made when the reply holds "invalid" in any case, or
                            ' "ERROR" in upper case only.
                            If sResult.ToLower.Contains("invalid") Or sResult.Contains("ERROR") Then sResult = RS2.RenderReport(ReportTemplate, ReportName, TypeArray, ValueArray)
                            ' A reply holding "http" in any case is treated as the report URL.
                            ' Storing it in ReportRuns removes the site from the selection query
                            ' for the rest of today. Any other reply leaves the site eligible on
                            ' the next run.
                            If sResult.ToUpper.Contains("HTTP") Then ExecuteCommand("Insert Into ReportRuns (IDSite, IDAsset, URL) Values (" & IDSite & "," & IDAsset & ", '" & sResult.Replace("'", "''") & "')")
                        End If
                        RS.MoveNext()
                    End While
                End If
                RS.Close()
            End If
            ' The executable is started only when no processes named for engines 1, 2, 3 or 5 are
            ' running.
            Dim bRun As Boolean = True
            Dim allProcesses() As Process
            allProcesses = Process.GetProcessesByName("PDFEngine2")
            If allProcesses.Length > 0 Then
                bRun = False
            End If
            allProcesses = Process.GetProcessesByName("PDFEngine3")
            If allProcesses.Length > 0 Then
                bRun = False
            End If
            allProcesses = Process.GetProcessesByName("PDFEngine1")
            If allProcesses.Length > 0 Then
                bRun = False
            End If
            allProcesses = Process.GetProcessesByName("PDFEngine5")
            If allProcesses.Length > 0 Then
                bRun = False
            End If
            ' The End that follows stops the whole application after this pass, so each launch
            ' normally runs the timer's work once. An exception thrown earlier skips End and lets
            ' the timer fire again.
            If bRun = True Then Process.Start("C:\VelraNo\Runtimes\AVReporting.exe")
            End
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the ReportStats and AlertStats rows for one site and asset. The rendered report
    ''' reads these rows.
    ''' </summary>
    Private Sub GenerateStats(IDSite As Double, IDAsset As Double, StartDate As Date, EndDate As Date)
        ' Old rows are cleared first, so only the latest window's figures remain. These deletes
        ' run outside the Try blocks, so their failures reach the caller's handler.
        ExecuteCommand("Delete FROM ReportStats WHERE IDSite = " & IDSite & " AND IDAsset = " & IDAsset)
        ExecuteCommand("Delete FROM AlertStats WHERE IDSite = " & IDSite & " AND IDAsset = " & IDAsset)
        ' The window is widened by one second on each side because the queries below use strict >
        ' and <. Yesterday 06:00:00 to today 06:00:00 becomes 05:59:59 to 06:00:01.
        StartDate = DateAdd(DateInterval.Second, -1, StartDate)
        EndDate = DateAdd(DateInterval.Second, 1, EndDate)
        Dim FromDate As String = Format(StartDate, "yyyy-MM-dd HH:mm:ss")
        Dim EndDateS As String = Format(EndDate, "yyyy-MM-dd HH:mm:ss")
        Try

            Dim TotalTags As Integer = 0
            Dim TotalTagsScanned As Integer = 0
            Dim TotalTagsMissed As Integer = 0
            Dim AvgTaggedScanned As Integer = 0
            ' When no patrols match, SUM and AVG return NULL. Assigning NULL to an Integer throws,
            ' the catch below runs, and no ReportStats row is written.
            Dim RS As Recordset = RecordsetCreator("SELECT SUM(Required) AS TotalTags, SUM(Scanned) AS TotalScanned, SUM(Missed) AS TotalMissed, AVG(Scanned) As AvgScanned FROM Patrols WHERE IDPatrol In (SELECT DISTINCT IDPatrol FROM PatrolAuditView WHERE PatrolAuditView.IDAsset = " & IDAsset & " AND PatrolAuditView.IDSite = " & IDSite & " AND PatrolAuditView.PatrolStart > '" & FromDate & "' AND PatrolAuditView.PatrolEnd < '" & EndDateS & "')")
            If Not RS.EOF Then
                TotalTags = RS.Fields("TotalTags").Value
                TotalTagsScanned = RS.Fields("TotalScanned").Value
                TotalTagsMissed = RS.Fields("TotalMissed").Value
                AvgTaggedScanned = RS.Fields("AvgScanned").Value
            End If
            RS.Close()
            'Patrol status breakdown: FAILED PATROL, COMPLETE PATROL, ACCEPTABLE PATROL, INCOMPLETE PATROL:
            Dim TotalPatrols As Integer = RetrieveData("SELECT COUNT(DISTINCT IDPatrol) As Value FROM Patrols WHERE Patrols.IDAsset = " & IDAsset & " AND Patrols.IDSite = " & IDSite & " AND Patrols.PatrolStart > '" & FromDate & "' AND Patrols.PatrolEnd < '" & EndDateS & "' GROUP BY Patrols.IDSite", "Value", False, False)
            ' Each status count repeats the filter used for the total, so the four status counts
            ' are parts of TotalPatrols.
            Dim FailedPatrols As Integer = RetrieveData("SELECT COUNT(DISTINCT IDPatrol) As Value FROM Patrols WHERE Status = 'FAILED PATROL' AND Patrols.IDAsset = " & IDAsset & " AND Patrols.IDSite = " & IDSite & " AND Patrols.PatrolStart > '" & FromDate & "' AND Patrols.PatrolEnd < '" & EndDateS & "' GROUP BY Patrols.IDSite", "Value", False, False)
            Dim IncompletePatrols As Integer = RetrieveData("SELECT COUNT(DISTINCT IDPatrol) As Value FROM Patrols WHERE Status = 'INCOMPLETE PATROL' AND Patrols.IDAsset = " & IDAsset & " AND Patrols.IDSite = " & IDSite & " AND Patrols.PatrolStart > '" & FromDate & "' AND Patrols.PatrolEnd < '" & EndDateS & "' GROUP BY Patrols.IDSite", "Value", False, False)
            Dim AcceptablePatrols As Integer = RetrieveData("SELECT COUNT(DISTINCT IDPatrol) As Value FROM Patrols WHERE Status = 'ACCEPTABLE PATROL' AND Patrols.IDAsset = " & IDAsset & " AND Patrols.IDSite = " & IDSite & " AND Patrols.PatrolStart > '" & FromDate & "' AND Patrols.PatrolEnd < '" & EndDateS & "' GROUP BY Patrols.IDSite", "Value", False, False)
            Dim CompletePatrols As Integer = RetrieveData("SELECT COUNT(DISTINCT IDPatrol) As Value FROM Patrols WHERE Status = 'COMPLETE PATROL' AND Patrols.IDAsset = " & IDAsset & " AND Patrols.IDSite = " & IDSite & " AND Patrols.PatrolStart > '" & FromDate & "' AND Patrols.PatrolEnd < '" & EndDateS & "' GROUP BY Patrols.IDSite", "Value", False, False)
            ' Complete plus acceptable patrols, as a percentage of the total. For example, 6
            ' complete and 2 acceptable out of 10 gives 80. When the total is 0 the division gives
            ' NaN or Infinity, CInt throws, and the ReportStats insert is skipped.
            Dim Performance As Integer = CInt(((CompletePatrols + AcceptablePatrols) / TotalPatrols) * 100)
            ExecuteCommand("Insert Into ReportStats (IDSite, IDAsset, TotalTags, TotalScanned, TotalMissed, AvgScanned, TotalPatrols, FailedPatrols, IncompletePatrols, AcceptablePatrols, CompletePatrols, Performance) Values (" & IDSite & ", " & IDAsset & ", " & TotalTags & ", " & TotalTagsScanned & ", " & TotalTagsMissed & ", " & AvgTaggedScanned & ", " & TotalPatrols & ", " & FailedPatrols & ", " & IncompletePatrols & ", " & AcceptablePatrols & ", " & CompletePatrols & ", " & Performance & ")")
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
        Try
            ' This block runs even when the statistics block failed. Failed patrols become a
            ' single 'PATROL FAILED' alert row, which is written only when the count is above
            ' zero.
            Dim FailedAlerts As Integer = RetrieveData("SELECT COUNT(DISTINCT IDPatrol) As Value FROM Patrols WHERE Status = 'FAILED PATROL' AND IDAsset = " & IDAsset & " AND IDSite = " & IDSite & " AND PatrolStart > '" & FromDate & "' AND PatrolEnd < '" & EndDateS & "' GROUP BY IDSite, IDAsset", "Value", False, False)
            If FailedAlerts > 0 Then ExecuteCommand("Insert Into AlertStats (IDSite, IDAsset, AlertType, Value) Values (" & IDSite & ", " & IDAsset & ", 'PATROL FAILED', " & FailedAlerts & ")")
            ' Failed-type alerts are left out here; failed patrols are recorded above as 'PATROL
            ' FAILED'.
            ExecuteCommand("Insert Into AlertStats (IDSite, IDAsset, AlertType, Value) SELECT IDSite, IDAsset, AlertType, COUNT(IDAlert) AS Value FROM AlertsView WHERE IDSite = " & IDSite & " AND IDAsset = " & IDAsset & " AND (NOT (AlertType LIKE '%failed%')) AND Started > '" & FromDate & "' AND Started < '" & EndDateS & "' GROUP BY IDSite, IDAsset, AlertType")
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the PDF from the Attach URL and saves it under C:\Exports using FileName. It mails
    ''' the PDF to one recipient and records the result against IDPerson.
    ''' </summary>
    Private Sub SendMail(Recipient As String, Title As String, Body As String, Attach As String, FileName As String, IDPerson As Double)
        Try
            ' URLs containing "maestro" have their public host name swapped for another address
            ' before the download.
            If Attach.Contains("maestro") Then
                Attach = Attach.Replace("www.ralvator.com", "192.168.10.21")
            End If
            Try
                ' A failed download is ignored. The file check below decides whether a mail is
                ' sent.
                My.Computer.Network.DownloadFile(Attach, "C:\Exports\" & FileName & ".pdf")
            Catch ex As Exception
            End Try
            Dim Result As String = "OK"
            ' Sending depends only on the file existing. A PDF left from an earlier call with the
            ' same FileName is sent if this download failed, and no Messaging row is written when
            ' no file exists.
            If File.Exists("C:\Exports\" & FileName & ".pdf") Then
                Dim Attachment = New Attachment("C:\Exports\" & FileName & ".pdf")
                ' The account's user name and password come from the mail settings of App.config.
                Dim SmtpMail As New SmtpClient()
                SmtpMail.Host = "mail.velrano.co.za"
                SmtpMail.Port = 587
                SmtpMail.EnableSsl = True
                Dim Mail As New MailMessage
                With Mail
                    .To.Add(Recipient)
                    .IsBodyHtml = True
                    .Body = Body
                    .Subject = Title
                    .Attachments.Add(Attachment)
                    .From = New MailAddress("reports@velrano.co.za")
                End With
                Try
                    SmtpMail.Send(Mail)
                    Debug.Print(Format(Now, "dd/MM/yyyy HH:mm:ss") & vbTab & Recipient & " Mailed")
                Catch ex As Exception
                    ' Result stays "OK" on success. Otherwise it holds the exception message,
                    ' which goes into Messaging.
                    Result = ex.Message
                End Try
                Mail.Dispose()
                SmtpMail.Dispose()
                ' Title, Body and Result pass through CleanString. In Recipient, single quotes are
                ' doubled so they fit inside the SQL literals.
                ExecuteCommand("Insert Into Messaging (IDPerson, Title, Recipient, Message, Result) Values (" & IDPerson & ", '" & CleanString(Title, False, False, False, False) & "', '" & Recipient.Replace("'", "''") & "', '" & CleanString(Body, False, False, False, False) & "', '" & CleanString(Result, False, False, False, False) & "')")
            End If
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub

    Private Sub tCycle_Tick(sender As Object, e As EventArgs) Handles tCycle.Tick
        ' The timer is disabled while the pass runs, so a slow pass cannot start another one. It
        ' is re-enabled afterwards even if the pass throws.
        tCycle.Enabled = False
        Try
            GenerateReportDay()
        Catch ex As Exception
        End Try
        tCycle.Enabled = True
    End Sub


End Class

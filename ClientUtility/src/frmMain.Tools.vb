' Draws the main form's status graphics, shows or hides tool links and menus, and runs the
' monitoring tools on a schedule. UpdateLinks sets the f_ flags from which executables exist under
' the startup folder. RunTools, called from ToolsTimer or the refresh menu, launches each tool
' whose e_ and f_ flags are set and that CallNow reports as due, then stamps its Last Check value
' with retDate and rebuilds its page. CallNow parses that stamp back, so retDate's output format
' and CallNow's parsing must stay in step. DrawStatusPie reads the s_, f_ and e_ flags and
' numtools to draw red wedges and set the percentage label and problem bars.
Imports System.IO
Imports Microsoft.Win32

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Status Drawing, Links and Menus "

    ''' <summary>
    ''' Draws one red wedge for each tool in problem state and sets the percentage label and the
    ''' five problem bars. Wedges sit side by side, each starting where the last ended, so their
    ''' order follows the If blocks below. A tool counts only when its s_ value is 255 and it is
    ''' both installed (f_) and enabled (e_).
    ''' </summary>
    Private Function DrawStatusPie(ByVal gr As Graphics, ByVal x As Single, ByVal y As Single, ByVal w As Single)
        If numtools > 0 Then

            ' Division with / is floating point and the result is rounded into an Integer. With 6
            ' tools each wedge spans 60 degrees. With 7 tools 51.43 rounds to 51, so the wedges
            ' leave a small gap.
            Dim interval As Integer = 360 / numtools
            Dim probpercent As Single
            Dim num As Integer
            Dim probcount As Integer = 0

            ' GDI+ measures angles clockwise from the positive x axis, so 270 puts the first wedge
            ' at the top of the circle.
            If s_filescanner = 255 And f_filescanner And e_filescanner Then
                gr.FillPie(Brushes.Red, x, y, w, w, 270 + (interval * probcount), interval)
                gr.DrawPie(Pens.Red, x, y, w, w, 270 + (interval * probcount), interval)
                probcount = probcount + 1
            End If
            If s_ugmon = 255 And f_ugmon And e_ugmon Then
                gr.FillPie(Brushes.Red, x, y, w, w, 270 + (interval * probcount), interval)
                gr.DrawPie(Pens.Red, x, y, w, w, 270 + (interval * probcount), interval)
                probcount = probcount + 1
            End If
            If s_eventlogmon = 255 And f_eventlogmon And e_eventlogmon Then
                gr.FillPie(Brushes.Red, x, y, w, w, 270 + (interval * probcount), interval)
                gr.DrawPie(Pens.Red, x, y, w, w, 270 + (interval * probcount), interval)
                probcount = probcount + 1
            End If
            If s_procmon = 255 And f_procmon And e_procmon Then
                gr.FillPie(Brushes.Red, x, y, w, w, 270 + (interval * probcount), interval)
                gr.DrawPie(Pens.Red, x, y, w, w, 270 + (interval * probcount), interval)
                probcount = probcount + 1
            End If
            If s_regmon = 255 And f_regmon And e_regmon Then
                gr.FillPie(Brushes.Red, x, y, w, w, 270 + (interval * probcount), interval)
                gr.DrawPie(Pens.Red, x, y, w, w, 270 + (interval * probcount), interval)
                probcount = probcount + 1
            End If
            If s_portmon = 255 And f_portmon And e_portmon Then
                gr.FillPie(Brushes.Red, x, y, w, w, 270 + (interval * probcount), interval)
                gr.DrawPie(Pens.Red, x, y, w, w, 270 + (interval * probcount), interval)
                probcount = probcount + 1
            End If

            probpercent = 100 / numtools
            ' Int drops the fraction. With 6 tools and 2 problems, 16.67 * 2 = 33.33 gives "33%".
            num = Int(probpercent * probcount)
            Label3.Text = num & "%"

            ' Bar thresholds split 100 into numtools + 1 steps. With 6 tools the step is 14.29, so
            ' 33% passes 14.29 and 28.57 but not 42.86, and bars 1 and 2 show. At 100% every bar
            ' passes, since the fifth threshold is below 100 whenever numtools is at least 5.
            probpercent = 100 / (numtools + 1)

            If num >= probpercent * 1 Then
                problembar1.Visible = True
            Else
                problembar1.Visible = False
            End If

            If num >= probpercent * 2 Then
                problembar2.Visible = True
            Else
                problembar2.Visible = False
            End If

            If num >= probpercent * 3 Then
                problembar3.Visible = True
            Else
                problembar3.Visible = False
            End If

            If num >= probpercent * 4 Then
                problembar4.Visible = True
            Else
                problembar4.Visible = False
            End If

            If num >= probpercent * 5 Then
                problembar5.Visible = True
            Else
                problembar5.Visible = False
            End If

            Label5.Text = "Tools Used:  " & numtools
            Label5.Visible = True
            Label4.Visible = True
            Label3.Visible = True
        Else
            ' With no tools in use the whole status display is hidden. The If above also keeps
            ' numtools from ever being a divisor when it is zero.
            Label5.Visible = False
            Label4.Visible = False
            Label3.Visible = False

            problembar1.Visible = False
            problembar2.Visible = False
            problembar3.Visible = False
            problembar4.Visible = False
            problembar5.Visible = False
        End If

    End Function

    ''' <summary>
    ''' Fills a 66-pixel bclr circle 3 pixels up and left of a 60-pixel fclr circle. Both share a
    ''' centre at x + 30, y + 30, so bclr shows as a 3-pixel ring.
    ''' </summary>
    Private Function DrawMain(ByVal gr As Graphics, ByVal x As Single, ByVal y As Single, ByVal bclr As Brush, ByVal fclr As Brush)
        gr.FillEllipse(bclr, x - 3, y - 3, 66, 66)
        gr.FillEllipse(fclr, x, y, 60, 60)

    End Function

    ''' <summary>
    ''' Same ring pattern at a smaller size: a 39-pixel bclr circle behind a 35-pixel fclr circle,
    ''' both centred at x + 17.5, y + 17.5, leaving a 2-pixel ring.
    ''' </summary>
    Private Function DrawTool(ByVal gr As Graphics, ByVal x As Single, ByVal y As Single, ByVal bclr As Brush, ByVal fclr As Brush)
        gr.FillEllipse(bclr, x - 2, y - 2, 39, 39)
        gr.FillEllipse(fclr, x, y, 35, 35)

    End Function

    Private Function UpdateLinks()
        'this function hides all links to utilities that do not exist
        Dim testfile As Boolean

        ' The f_ flags set here gate both RunTools and DrawStatusPie. A tool copied into the tools
        ' folder is picked up only after this method runs again.
        testfile = File.Exists(Application.StartupPath & "\tools\filescanner.exe")
        f_filescanner = testfile
        testfile = File.Exists(Application.StartupPath & "\tools\ugmon.exe")
        f_ugmon = testfile
        testfile = File.Exists(Application.StartupPath & "\tools\eventlogmon.exe")
        f_eventlogmon = testfile
        testfile = File.Exists(Application.StartupPath & "\tools\procmon.exe")
        f_procmon = testfile
        testfile = File.Exists(Application.StartupPath & "\tools\regmon.exe")
        f_regmon = testfile
        testfile = File.Exists(Application.StartupPath & "\tools\portmon.exe")
        f_portmon = testfile

        testfile = File.Exists(Application.StartupPath & "\nms\urlexecute.exe")
        f_nms = testfile

        testfile = File.Exists(Application.StartupPath & "\reportproblem.exe")
        testfile = File.Exists(Application.StartupPath & "\maintenance.exe")
        testfile = File.Exists(Application.StartupPath & "\about.exe")

        ' testfile is overwritten by each of the three checks above, so MenuItem12 follows the
        ' result for about.exe.
        MenuItem12.Visible = testfile

        ' The report-problem program is looked for under the tools folder. The other menu programs
        ' here are looked for in the startup folder itself.
        testfile = File.Exists(Application.StartupPath & "\tools\reportproblem.exe")
        MenuItem5.Visible = testfile
        ReportProblemLink.Visible = testfile
        PictureBox1.Visible = testfile
        MenuItem15.Visible = testfile

        testfile = File.Exists(Application.StartupPath & "\register.exe")
        MenuItem10.Visible = testfile

        testfile = File.Exists(Application.StartupPath & "\update.exe")
        MenuItem11.Visible = testfile

        testfile = File.Exists(Application.StartupPath & "\tools\pcreport.exe")
        PCReportLink.Visible = testfile
        PictureBox2.Visible = testfile
        MenuItem16.Visible = testfile

        testfile = File.Exists(Application.StartupPath & "\customersupport.exe")
        CustomerServiceLink.Visible = testfile
        PictureBox3.Visible = testfile
        MenuItem7.Visible = testfile

        ' maintenance.exe is tested again here because testfile was reused for later checks after
        ' the first test.
        testfile = File.Exists(Application.StartupPath & "\maintenance.exe")
        MaintenanceToolsLink.Visible = testfile
        PictureBox4.Visible = testfile
        MenuItem2.Visible = testfile
    End Function

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Me.Hide()
    End Sub

    Private Sub MenuItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem28.Click
        ' Refresh order: run any due tools, rebuild every page, re-check which programs exist,
        ' then repaint. Doing UpdateLinks before the repaint lets the status drawing use the new
        ' f_ flags.
        RunTools()
        UpdateWWW()
        UpdateLinks()
        Me.Refresh()

        ' Navigating to its own LocationURL again reloads wb, so it shows the pages UpdateWWW just
        ' rebuilt.
        If wb.Visible Then
            wb.Navigate(wb.LocationURL)
        End If
    End Sub

    Private Sub MaintenanceToolsLink_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles MaintenanceToolsLink.LinkClicked
        EmergencyTools(sender, e)
    End Sub

    Private Sub PCReportLink_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles PCReportLink.LinkClicked
        LaunchPCReport(sender, e)
    End Sub

    Private Sub CustomerServiceLink_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles CustomerServiceLink.LinkClicked
        LaunchCustomerSupport(sender, e)
    End Sub

    Private Sub ReportProblemLink_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ReportProblemLink.LinkClicked
        RecordAnError(sender, e)
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        RecordAnError(sender, e)
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        LaunchCustomerSupport(sender, e)
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        ReRegister(sender, e)
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        Module1.Update(sender, e)
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        ShowAbout(sender, e)
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        ShowPreferences(sender, e)
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        EmergencyTools(sender, e)
    End Sub

    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        RecordAnError(sender, e)
    End Sub

    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        LaunchPCReport(sender, e)
    End Sub

    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LaunchCyraniaISP(sender, e)
    End Sub

    Public Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
        ' vbresult starts as Yes, so the exit steps below run on every click.
        Dim vbresult As MsgBoxResult = MsgBoxResult.Yes

        If vbresult = MsgBoxResult.Yes Then
            ' oktoexit is set first, and the remaining steps follow in order: ws.StopWebServer
            ' only when e_http is set, then bTI hidden, a log entry written, and Application.Exit.
            oktoexit = True

            If e_http Then
                ws.StopWebServer()
            End If

            bTI.Visible = False
            WriteLogEntry("Client Utility Stopped", EventLogEntryType.Information)
            Application.Exit()
        End If
    End Sub

    Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
        LaunchFileScanner(sender, e)
    End Sub

    Private Sub MenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem21.Click
        LaunchUGMon(sender, e)
    End Sub

    Private Sub MenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem25.Click
        LaunchPortMon(sender, e)
    End Sub

    Private Sub MenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem24.Click
        LaunchRegMon(sender, e)
    End Sub

    Private Sub MenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem23.Click
        LaunchProcMon(sender, e)
    End Sub

    Private Sub MenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem22.Click
        LaunchEventLogMon(sender, e)
    End Sub

#End Region

#Region " Timer Events "

    Private Sub MenuItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem26.Click
        ' Passes this form to ws.StartWebServer. The matching stop is MenuItem27 below, or the
        ' exit menu when e_http is set.
        ws.StartWebServer(Me)
    End Sub

    Private Sub MenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem27.Click
        ws.StopWebServer()
    End Sub

    ''' <summary>
    ''' Returns True when the tool named by prepend is enabled and due. The registry value
    ''' "&lt;prepend&gt; Enabled" must be exactly 1, because any other value or a missing key
    ''' returns False. Due means more than one day boundary, or at least the configured number of
    ''' minutes, since "&lt;prepend&gt; Last Check".
    ''' </summary>
    Private Function CallNow(ByVal prepend As String, ByVal definterval As Integer) As Boolean
        Dim regscan As Integer = Val(pRegistry.ReadRegValue(prepend & " Enabled", "0"))
        Dim msscan As Double
        Dim lastscan As Date
        Dim templine As String

        Dim temp() As String
        Dim halves() As String

        Dim pastday As Boolean
        Dim pastinterval As Boolean

        If regscan = 1 Then
            ' Val turns a non-numeric interval into 0. Since DateDiff is never negative for a past
            ' stamp, that makes the tool due on every call.
            msscan = Val(pRegistry.ReadRegValue(prepend & " Interval", Str(definterval))) 'interval in minutes ... definterval is the default value if it isn't found
            ' The default stamp lies far in the past, so a tool with no Last Check value yet is
            ' due at once.
            templine = pRegistry.ReadRegValue(prepend & " Last Check", "2003-01-01 01:00:00") 'the year 2003 is a filler
            'This code processes the date and time from the registry and converts it back into date format for program use

            temp = Split(templine)

            ' The stamp must look like retDate's output: a yyyy-mm-dd date, a space, then a time.
            ' Without the space temp(1) is out of range, and a bad number makes CInt throw.
            ' CallNow has no handler, so either exception reaches the caller.
            halves = Split(temp(0), "-")

            lastscan = DateSerial(CInt(halves(0)), CInt(halves(1)), CInt(halves(2))) + TimeSpan.Parse(temp(1))

            ' DateDiff by Day counts midnights crossed, not 24-hour periods. A check at 23:00
            ' becomes due by this test only after the second midnight, about 25 hours later.
            pastday = DateDiff(DateInterval.Day, lastscan, Now) > 1
            ' DateDiff by Minute counts minute boundaries crossed. With an interval of 30 and a
            ' last check at 10:00:00, the tool is still not due at 10:29:59 and becomes due at
            ' 10:30:00.
            pastinterval = DateDiff(DateInterval.Minute, lastscan, Now) >= msscan
            If pastday Or pastinterval Then
                CallNow = True
            Else
                CallNow = False
            End If
        Else
            Return False
        End If

    End Function

    Private Sub ToolsTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsTimer.Tick
        RunTools()
    End Sub

    ''' <summary>
    ''' Each tool block runs only when it is installed, enabled, due and stoptools is False. VB's
    ''' And does not short-circuit, so CallNow is still evaluated when stoptools is True. The
    ''' default interval argument is in minutes: 1440 (a day) for FileScanner, 720 for UGMon,
    ''' EventLogMon and NMS, 30 for PortMon and 5 for ProcMon and RegMon.
    ''' </summary>
    Private Function RunTools()
        '******Begins Running FileScanner from the Registry*******

        If e_filescanner And f_filescanner Then
            If CallNow("FileScanner", 1440) And (stoptools = False) Then
                Try
                    ' The tool is started from the program's own folder, whatever the working
                    ' directory, and waited for, so the Last Check stamp and the report page below
                    ' are written from its finished results.
                    Shell("""" & Application.StartupPath & "\tools\filescanner.exe"" /scannow /regpath=" & pRegistry.sRegPath, AppWinStyle.Hide, True)
                    ' The stamp is written only after Shell returns without an exception. A failed
                    ' launch leaves the old stamp, so the tool is due again on the next call.
                    pRegistry.WriteRegValue("FileScanner Last Check", retDate())
                    WriteLogEntry("Launched FileScanner.exe", EventLogEntryType.Information)
                    wwwFileScanner(Me, e_filescanner)
                Catch exp As Exception
                    WriteLogEntry("Failed to launch FileScanner.exe" & vbCrLf & exp.Message, EventLogEntryType.Error)
                End Try
            End If
        End If

        '******Begins Running UGMon from the Registry*******
        If e_ugmon And f_ugmon Then
            If CallNow("UGMon", 720) And (stoptools = False) Then
                Try
                    Shell("""" & Application.StartupPath & "\tools\ugmon.exe"" /scannow /regpath=" & pRegistry.sRegPath, AppWinStyle.Hide, True)
                    pRegistry.WriteRegValue("UGMon Last Check", retDate())
                    WriteLogEntry("Launched UGMon.exe", EventLogEntryType.Information)
                    wwwUGMon(Me, e_ugmon)
                Catch exp As Exception
                    WriteLogEntry("Failed to launch UGMon.exe" & vbCrLf & exp.Message, EventLogEntryType.Error)
                End Try
            End If
        End If

        '******Begins Running EventLogMon from the Registry*******

        If e_eventlogmon And f_eventlogmon Then
            If CallNow("EventLogMon", 720) And (stoptools = False) Then
                Try
                    Shell("""" & Application.StartupPath & "\tools\eventlogmon.exe"" /scannow /regpath=" & pRegistry.sRegPath, AppWinStyle.Hide, True)
                    pRegistry.WriteRegValue("EventLogMon Last Check", retDate())
                    WriteLogEntry("Launched EventLogMon.exe", EventLogEntryType.Information)
                    wwwEventLogMon(Me, e_eventlogmon)
                Catch exp As Exception
                    WriteLogEntry("Failed to launch EventLogMon.exe" & vbCrLf & exp.Message, EventLogEntryType.Error)
                End Try
            End If
        End If

        '******Begins Running ProcMon from the Registry*******

        If e_procmon And f_procmon Then
            ' Shell waits for each tool to exit, and this method runs from a timer tick and from a
            ' menu click, so the form does not respond while a tool is running.
            If CallNow("ProcMon", 5) And (stoptools = False) Then
                Try
                    Shell("""" & Application.StartupPath & "\tools\procmon.exe"" /scannow /regpath=" & pRegistry.sRegPath, AppWinStyle.Hide, True)
                    pRegistry.WriteRegValue("ProcMon Last Check", retDate())
                    WriteLogEntry("Launched ProcMon.exe", EventLogEntryType.Information)
                    wwwProcMon(Me, e_procmon)
                Catch exp As Exception
                    WriteLogEntry("Failed to launch ProcMon.exe" & vbCrLf & exp.Message, EventLogEntryType.Error)
                End Try
            End If
        End If

        '******Begins Running RegMon from the Registry*******

        If e_regmon And f_regmon Then
            If CallNow("RegMon", 5) And (stoptools = False) Then
                Try
                    Shell("""" & Application.StartupPath & "\tools\regmon.exe"" /scannow /regpath=" & pRegistry.sRegPath, AppWinStyle.Hide, True)
                    pRegistry.WriteRegValue("RegMon Last Check", retDate())
                    WriteLogEntry("Launched RegMon.exe", EventLogEntryType.Information)
                    wwwRegMon(Me, e_regmon)
                Catch exp As Exception
                    WriteLogEntry("Failed to launch RegMon.exe" & vbCrLf & exp.Message, EventLogEntryType.Error)
                End Try
            End If
        End If

        '******Begins Running PortMon from the Registry*******

        If e_portmon And f_portmon Then
            If CallNow("PortMon", 30) And (stoptools = False) Then
                Try
                    Shell("""" & Application.StartupPath & "\tools\portmon.exe"" /scannow /regpath=" & pRegistry.sRegPath, AppWinStyle.Hide, True)
                    pRegistry.WriteRegValue("PortMon Last Check", retDate())
                    WriteLogEntry("Launched PortMon.exe", EventLogEntryType.Information)
                    wwwPortMon(Me, e_portmon)
                Catch exp As Exception
                    WriteLogEntry("Failed to launch PortMon.exe" & vbCrLf & exp.Message, EventLogEntryType.Error)
                End Try
            End If
        End If

        ' The index and HTTP pages are rebuilt on every call, even when no tool was due.
        wwwIndex(Me)
        wwwHTTP(Me, e_http)

        ' The NMS programs are gated only by CallNow here, not by f_nms.
        If CallNow("NMS", 720) And (stoptools = False) Then
            Dim nmsisonline As Boolean
            Dim nmss As String = pRegistry.ReadRegValue("Server Location", "monitoring.server.example")

            nmss = Replace(nmss, "http://", "")

            Try

                Dim Ping1 As New ICMPClass
                Dim dnsresolve As System.Net.IPHostEntry
                Dim ip As String
                Dim pstruct As ICMPClass.ICMPReplyStructure
                Dim presult As String

                dnsresolve = System.Net.Dns.Resolve(nmss)
                ' Only the first resolved address is pinged. A name that resolves to no address
                ' throws, which the Catch below logs as unable to ping.
                ip = dnsresolve.AddressList(0).ToString
                pstruct = Ping1.Ping(ip, 2000, 32, 32)
                presult = pstruct.Status.ToString()
                ' The reply status is compared by its text name, so only a status named Success
                ' counts as online.
                If presult = "Success" Then
                    nmsisonline = True
                Else
                    WriteLogEntry("Ping to Network Monitoring Server Timed out", EventLogEntryType.Error)
                    nmsisonline = False
                End If
            Catch exp As Exception
                WriteLogEntry("Unable to ping Network Monitoring Server" & vbCrLf & exp.Message, EventLogEntryType.Error)
                nmsisonline = False
            End Try

            If nmsisonline Then


                'Runs all NMS Applications.

                Try
                    ' Each NMS program has its own Try, so one failed launch does not stop the
                    ' rest. They run one after another, each waited for.
                    Shell("""" & Application.StartupPath & "\nms\generalinfo.exe"" /regpath=" & pRegistry.sRegPath, AppWinStyle.Hide, True)
                    WriteLogEntry("Launched generalinfo.exe", EventLogEntryType.Information)
                Catch exp As Exception
                    WriteLogEntry("Failed to launch generalinfo.exe" & vbCrLf & exp.Message, EventLogEntryType.Error)
                End Try

                Try
                    Shell("""" & Application.StartupPath & "\nms\drivesshares.exe"" /regpath=" & pRegistry.sRegPath, AppWinStyle.Hide, True)
                    WriteLogEntry("Launched drivesshares.exe", EventLogEntryType.Information)
                Catch exp As Exception
                    WriteLogEntry("Failed to launch drivesshares.exe" & vbCrLf & exp.Message, EventLogEntryType.Error)
                End Try

                Try
                    Shell("""" & Application.StartupPath & "\nms\ports.exe"" /regpath=" & pRegistry.sRegPath, AppWinStyle.Hide, True)
                    WriteLogEntry("Launched ports.exe", EventLogEntryType.Information)
                Catch exp As Exception
                    WriteLogEntry("Failed to launch ports.exe" & vbCrLf & exp.Message, EventLogEntryType.Error)
                End Try

                Try
                    Shell("""" & Application.StartupPath & "\nms\localusers.exe"" /regpath=" & pRegistry.sRegPath, AppWinStyle.Hide, True)
                    WriteLogEntry("Launched localusers.exe", EventLogEntryType.Information)
                Catch exp As Exception
                    WriteLogEntry("Failed to launch localusers.exe" & vbCrLf & exp.Message, EventLogEntryType.Error)
                End Try

                ' The NMS stamp is written whenever the server answered the ping, even if some
                ' programs failed to launch. When the ping fails, no stamp is written and NMS
                ' stays due.
                pRegistry.WriteRegValue("NMS Last Check", retDate())
            End If

        End If

    End Function

    ''' <summary>
    ''' Builds the Last Check stamp that CallNow parses: year-month-day, a space, then
    ''' hour:minute:second on a 24-hour clock. The year is not padded.
    ''' </summary>
    Function retDate() As String
        Dim tempyear As String = Year(Now)
        Dim tempmonth As String = Month(Now)
        Dim tempday As String = Now.Day
        Dim temphour As String = Hour(Now)
        Dim tempminute As String = Minute(Now)
        Dim tempseconds As String = Second(Now)

        ' Pads single-digit parts to two digits. Hour 9, minute 7, second 3 become "09:07:03", and
        ' month 3 becomes "03".
        If Len(tempmonth) < 2 Then
            tempmonth = "0" & tempmonth
        End If

        If Len(tempday) < 2 Then
            tempday = "0" & tempday
        End If


        If Len(temphour) < 2 Then
            temphour = "0" & temphour
        End If

        If Len(tempminute) < 2 Then
            tempminute = "0" & tempminute
        End If

        If Len(tempseconds) < 2 Then
            tempseconds = "0" & tempseconds
        End If
        retDate = tempyear & "-" & tempmonth & "-" & tempday & " " & temphour & ":" & tempminute & ":" & tempseconds
    End Function

#End Region

    Private Function UpdateWWW()
        ' Rebuilds every tool page from its current enabled flag without running any tools, then
        ' the HTTP and index pages.
        wwwFileScanner(Me, e_filescanner)
        wwwUGMon(Me, e_ugmon)
        wwwEventLogMon(Me, e_eventlogmon)
        wwwProcMon(Me, e_procmon)
        wwwRegMon(Me, e_regmon)
        wwwPortMon(Me, e_portmon)
        wwwHTTP(Me, e_http)
        wwwIndex(Me)
    End Function

    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Places wb at -2,-2 and makes it 4 pixels wider and taller than Panel1, so it extends 2
        ' pixels past each of Panel1's edges measured from that origin.
        wb.Left = -2
        wb.Top = -2
        wb.Width = Panel1.Width + 4
        wb.Height = Panel1.Height + 4
    End Sub

    Private Sub Tool1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool1.Click
        ' Each Tool click makes wb visible and loads one page from public_html under the user
        ' application data path. Tool1 through Tool4 load the filescanner, ugmon, eventlogmon and
        ' procmon pages in that order.
        wb.Visible = True
        wb.Navigate(Application.UserAppDataPath & "\public_html\filescanner.html")
    End Sub

    Private Sub Tool2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool2.Click
        wb.Visible = True
        wb.Navigate(Application.UserAppDataPath & "\public_html\ugmon.html")
    End Sub

    Private Sub Tool3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool3.Click
        wb.Visible = True
        wb.Navigate(Application.UserAppDataPath & "\public_html\eventlogmon.html")
    End Sub

    Private Sub Tool4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool4.Click
        wb.Visible = True
        wb.Navigate(Application.UserAppDataPath & "\public_html\procmon.html")
    End Sub

End Class

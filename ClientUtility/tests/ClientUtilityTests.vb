Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports Microsoft.Win32
Imports ClientUtility

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test gets a fresh instance, so the constructor below resets the registry key, the page
''' folder and the module-level form before every test; parallel runs are turned off for the
''' assembly because all tests share these and the fixed temporary folders.
''' </summary>
Public Class ClientUtilityTests

    ''' <summary>
    ''' The HKCU subkey the constructor deletes and recreates, so values one test writes are never
    ''' seen by the next.
    ''' </summary>
    Private Const TestPath As String = "Software\ClientUtilityTests"
    ''' <summary>
    ''' Ends with a separator because the tests build page paths by plain concatenation, as in pages
    ''' &amp; "menu.html".
    ''' </summary>
    Private ReadOnly pages As String = Path.Combine(Path.GetTempPath(), "clientutility-tests") & Path.DirectorySeparatorChar
    Private ReadOnly form As frmMain

    ' A status window as Main creates it, on the test's own registry key and page folder.
    Public Sub New()
        ' With throwOnMissingSubKey set to False, a key left absent by the first run is no error.
        Registry.CurrentUser.DeleteSubKeyTree(TestPath, False)
        ' The key and path are set before frmMain is built, so any registry reads during
        ' construction see the empty test key rather than the real one.
        pRegistry.RegLINK = Registry.CurrentUser.CreateSubKey(TestPath)
        pRegistry.sRegPath = TestPath
        Directory.CreateDirectory(pages)
        ' Pages the form writes land in the temporary folder, where the tests read them back.
        WWW.wwwpath = pages
        form = New frmMain()
        Module1.fm = form
    End Sub

    ''' <summary>
    ''' Finds a non-public instance method by name and runs it on the form; a wrong name leaves
    ''' GetMethod returning Nothing, and an exception inside the method arrives wrapped in
    ''' TargetInvocationException.
    ''' </summary>
    Private Function CallPrivate(ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return GetType(frmMain).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, args)
    End Function

    ''' <summary>
    ''' Returns the FieldInfo itself, so a test can both read a private field with GetValue and
    ''' preset it with SetValue.
    ''' </summary>
    Private Function PrivateField(ByVal name As String) As FieldInfo
        Return GetType(frmMain).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)
    End Function

    ' A control's own Visible flag, whatever its hidden window says.
    Private Shared Function OwnVisible(ByVal ctl As Control) As Boolean
        ' Visible reports False while any parent is hidden, and the test form is never shown;
        ' detaching the control exposes its own flag, but it also removes it from the form.
        ctl.Parent = Nothing
        Return ctl.Visible
    End Function

    Private Shared Function FreePort() As Integer
        ' Port 0 lets the system pick an unused port; the listener is stopped at once so the code
        ' under test can bind that same port.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        FreePort = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
    End Function

    Private Shared Function RunProcess(ByVal file As String, ByVal args As String, ByVal folder As String) As Process
        Dim info As New ProcessStartInfo(file, args)
        ' UseShellExecute must be False to set a working directory that the started program
        ' inherits and to pass environment variables.
        info.UseShellExecute = False
        info.WorkingDirectory = folder
        Return Process.Start(info)
    End Function

    <Fact>
    Public Sub UnregisteredStartLaunchesActivationAndExits()
        ' The registry path the program runs under; it reappears lowercased in the /regpath=
        ' argument the tests expect.
        Dim appPath As String = "Software\ClientUtility\ClientUtility\1.0.0"
        Dim folder As String = Path.Combine(Path.GetTempPath(), "clientutility-unregistered")
        Directory.CreateDirectory(folder)
        ' Old output is removed so the wait loop below only sees what this run writes; File.Delete
        ' ignores a missing file.
        File.Delete(Path.Combine(folder, "activation.args"))
        ' A shell script named activation.exe writes all its arguments, on one line, to
        ' activation.args in its working folder.
        File.WriteAllText(Path.Combine(folder, "activation.exe"), "#!/bin/sh" & vbLf & "printf '%s\n' ""$*"" > activation.args" & vbLf)
        ' The script needs the execute bit before the program can start it.
        RunProcess("chmod", "+x activation.exe", folder).WaitForExit()
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey(appPath)
        ' regnum and cuver are saved and then removed so the program starts unregistered; only
        ' values that existed are put back in the Finally block.
        Dim saved As Object = key.GetValue("regnum")
        Dim savedVersion As Object = key.GetValue("cuver")
        key.DeleteValue("regnum", False)
        key.DeleteValue("cuver", False)
        key.Flush()
        Dim app As Process = Nothing
        Try
            ' The program runs under mono with the scratch folder as its working directory, where
            ' activation.exe was written.
            app = RunProcess("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ClientUtility.exe") & """", folder)
            ' The program must end by itself within 60 seconds, with exit code 0.
            Assert.True(app.WaitForExit(60000))
            Assert.Equal(0, app.ExitCode)
            Dim x As Integer
            ' The script can finish after the program has exited, so this polls up to 50 times 100
            ' ms, about 5 seconds.
            For x = 1 To 50
                If File.Exists(Path.Combine(folder, "activation.args")) Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.Equal("/relaunch /regpath=software\clientutility\clientutility\1.0.0", File.ReadAllText(Path.Combine(folder, "activation.args")).Trim())
            ' The rest of startup did not run.
            Assert.Null(Registry.CurrentUser.OpenSubKey(appPath).GetValue("cuver"))
        Finally
            ' A hung program is killed so it does not outlive the test; restoring only non-null
            ' values keeps a missing value missing.
            If Not IsNothing(app) AndAlso Not app.HasExited Then app.Kill()
            If Not IsNothing(saved) Then key.SetValue("regnum", saved)
            If Not IsNothing(savedVersion) Then key.SetValue("cuver", savedVersion)
            key.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ScheduledToolRunsFromTheProgramsFolderAndItsPageWaitsForIt()
        Dim appPath As String = "Software\ClientUtility\ClientUtility\1.0.0"
        ' The tools folder lies beside the program's binaries, while the working folder is
        ' elsewhere, so the test only passes if the tool is found in the program's own folder.
        Dim tools As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "tools")
        Dim folder As String = Path.Combine(Path.GetTempPath(), "clientutility-elsewhere")
        Dim done As String = Path.Combine(folder, "procmon.args")
        ' The ProcMon page is written under the user's application data folder, not the test page
        ' folder.
        Dim page As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "ClientUtility", "ClientUtility", "1.0.0", "public_html", "procmon.html")
        Directory.CreateDirectory(tools)
        Directory.CreateDirectory(folder)
        File.Delete(done)
        ' The tool sleeps 2 seconds before recording its arguments, so the file's write time marks
        ' when it ended.
        File.WriteAllText(Path.Combine(tools, "procmon.exe"), "#!/bin/sh" & vbLf & "sleep 2" & vbLf & "printf '%s\n' ""$*"" > '" & done & "'" & vbLf)
        RunProcess("chmod", "+x procmon.exe", tools).WaitForExit()
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey(appPath)
        ' Every value in the key is saved, so the Finally block can restore the key exactly.
        Dim saved As New Hashtable()
        Dim name As String
        For Each name In key.GetValueNames()
            saved(name) = key.GetValue(name)
        Next
        ' regnum makes the program pass the registration check that ends the first test early;
        ' both ping targets are loopback, HTTP and NMS are off, and only ProcMon is on.
        key.SetValue("regnum", "1")
        key.SetValue("fname", "Test")
        key.SetValue("PingGateway", "127.0.0.1")
        key.SetValue("PingInternet", "127.0.0.1")
        key.SetValue("HTTP Enabled", "0")
        key.SetValue("NMS Enabled", "0")
        key.SetValue("ProcMon Enabled", "1")
        ' With no last check recorded, ProcMon is due at the first tools tick.
        key.DeleteValue("ProcMon Last Check", False)
        key.Flush()
        Dim info As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ClientUtility.exe") & """")
        info.UseShellExecute = False
        info.WorkingDirectory = folder
        ' Keeps any request that honours http_proxy on the local machine.
        info.EnvironmentVariables("http_proxy") = "http://127.0.0.1:9"
        Dim app As Process = Process.Start(info)
        Try
            ' The first tools tick comes 15 seconds after the start.
            Dim x As Integer
            ' 600 times 100 ms is 60 seconds, enough for the 15-second first tick plus the tool's
            ' 2 seconds.
            For x = 1 To 600
                ' Leaves once the tool has ended and the page is no older than its output; on
                ' timeout the asserts below fail.
                If File.Exists(done) AndAlso File.GetLastWriteTimeUtc(page) >= File.GetLastWriteTimeUtc(done) Then Exit For
                Threading.Thread.Sleep(100)
            Next
            ' The tool gets /scannow and the lowercased registry path.
            Assert.Equal("/scannow /regpath=software\clientutility\clientutility\1.0.0", File.ReadAllText(done).Trim())
            ' The page is rewritten once the tool has ended, not while it runs.
            Assert.True(File.GetLastWriteTimeUtc(page) >= File.GetLastWriteTimeUtc(done))
        Finally
            If Not app.HasExited Then app.Kill()
            ' The tools folder is removed so the script is not found by later runs.
            Directory.Delete(tools, True)
            ' All values are deleted before the saved ones are written back, so values this test
            ' added are gone too.
            For Each name In key.GetValueNames()
                key.DeleteValue(name)
            Next
            For Each name In saved.Keys
                key.SetValue(name, saved(name))
            Next
            key.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Rows: an interval of 60 minutes with a check 10 minutes ago is not due, 61 minutes ago is
    ''' due; an interval of 100000 minutes with a check 3 days ago is due because a day has passed;
    ''' a disabled tool is never due.
    ''' </summary>
    <Theory>
    <InlineData("1", "60", -10, False)>
    <InlineData("1", "60", -61, True)>
    <InlineData("1", "100000", -3 * 24 * 60, True)>
    <InlineData("0", "60", -3 * 24 * 60, False)>
    Public Sub CallNowRunsAToolWhenItsIntervalOrADayHasPassed(ByVal enabled As String, ByVal interval As String, ByVal minutesAgo As Integer, ByVal due As Boolean)
        pRegistry.WriteRegValue("PortMon Enabled", enabled)
        pRegistry.WriteRegValue("PortMon Interval", interval)
        ' The last check is stored as text in the "yyyy-MM-dd HH:mm:ss" form, offset from the
        ' current time.
        pRegistry.WriteRegValue("PortMon Last Check", Format(Now.AddMinutes(minutesAgo), "yyyy-MM-dd HH:mm:ss"))
        Assert.Equal(due, CallPrivate("CallNow", "PortMon", 30))
    End Sub

    <Fact>
    Public Sub RunWWWCmdTogglesAMonitorAndTheWebServer()
        ' The link shown for an enabled monitor carries "?PortMon-enabled", and following it
        ' disables the monitor, so each command flips the state named in its query.
        form.e_portmon = True
        RunWWWCmd(form, pages & "portmon.html?PortMon-enabled")
        Assert.False(form.e_portmon)
        Assert.Equal("0", pRegistry.ReadRegValue("PortMon Enabled", ""))
        ' The rewritten page now offers the opposite link.
        Assert.Contains("?PortMon-disabled>Disabled", File.ReadAllText(pages & "portmon.html"))

        RunWWWCmd(form, pages & "portmon.html?PortMon-disabled")
        Assert.True(form.e_portmon)
        Assert.Equal("1", pRegistry.ReadRegValue("PortMon Enabled", ""))

        ' A query that is no command changes nothing.
        RunWWWCmd(form, pages & "portmon.html?refresh")
        Assert.True(form.e_portmon)

        ' Turning HTTP on starts a server, so a WebServer on a free port and the page folder is
        ' set up first.
        form.ws = New WebServer
        form.ws.VirtualRoot = pages
        form.ws.ListenWebPort = FreePort()
        RunWWWCmd(form, pages & "http.html?HTTPServer-disabled")
        Assert.True(form.e_http)
        Assert.Equal("1", pRegistry.ReadRegValue("HTTP Enabled", ""))
        ' s_http is 0 while the server runs and 255 once it is stopped, as the later asserts show.
        Assert.Equal(0, form.s_http)
        Assert.True(form.MenuItem27.Enabled)
        RunWWWCmd(form, pages & "http.html?HTTPServer-enabled")
        Assert.False(form.e_http)
        Assert.Equal(255, form.s_http)
        Assert.True(form.MenuItem26.Enabled)
    End Sub

    <Fact>
    Public Sub StatusPieCountsOnlyEnabledPresentToolsWithProblems()
        ' numtools is set directly to 4, since the pie's denominator is taken from it.
        PrivateField("numtools").SetValue(form, 4)
        ' Filescanner and procmon are present, enabled and failing; regmon is disabled, portmon is
        ' absent and ugmon is fine, so 2 of 4 gives "50%".
        form.f_filescanner = True : form.e_filescanner = True : form.s_filescanner = 255
        form.f_procmon = True : form.e_procmon = True : form.s_procmon = 255
        form.f_regmon = True : form.e_regmon = False : form.s_regmon = 255
        form.f_portmon = False : form.e_portmon = True : form.s_portmon = 255
        form.f_ugmon = True : form.e_ugmon = True : form.s_ugmon = 0

        ' The bitmap only gives DrawStatusPie a surface to draw on; the test checks the labels and
        ' bars it sets.
        Using gr As Graphics = Graphics.FromImage(New Bitmap(64, 64))
            CallPrivate("DrawStatusPie", gr, 0.0F, 0.0F, 56.0F)
        End Using

        Assert.Equal("50%", form.Label3.Text)
        Assert.Equal("Tools Used:  4", form.Label5.Text)
        ' With two problems, the second problem bar is shown and the third is not.
        Assert.True(OwnVisible(form.problembar2))
        Assert.False(OwnVisible(form.problembar3))
        ' A system that the version list does not name still gets a version text.
        Assert.Equal("Unknown Windows Version", pWindowsVer.GetWinVer())
    End Sub

    <Fact>
    Public Sub MenuPageColoursEachIconByItsFlags()
        ' Expected icons: enabled with a problem is red, present but disabled is blue, enabled and
        ' fine is green, absent gets no icon at all.
        form.f_filescanner = True : form.e_filescanner = True : form.s_filescanner = 255
        form.f_ugmon = True : form.e_ugmon = False
        form.f_procmon = True : form.e_procmon = True : form.s_procmon = 0
        form.f_regmon = False : form.e_regmon = True
        ' HTTP enabled with status 255 gets the red icon too.
        form.e_http = True : form.s_http = 255

        WWW.wwwMENU(form)

        Dim menu As String = File.ReadAllText(pages & "menu.html")
        Assert.Contains("images/filescanner_red.png", menu)
        Assert.Contains("images/ugmon_blue.png", menu)
        Assert.Contains("images/procmon_green.png", menu)
        Assert.DoesNotContain("images/regmon_", menu)
        Assert.Contains("images/http_red.png", menu)
    End Sub

    <Fact>
    Public Sub WebServerServesThePagesTakesLinkCommandsAndStops()
        ' The server serves the page folder on a free port, with a known index page written into
        ' it.
        Dim port As Integer = FreePort()
        File.WriteAllText(pages & "index.html", "<html>index page</html>")
        form.ws = New WebServer
        form.ws.VirtualRoot = pages
        form.ws.ListenWebPort = port
        form.ws.StartWebServer(form)
        Dim web As New WebClient()
        ' A Nothing proxy makes WebClient connect straight to the local server.
        web.Proxy = Nothing
        Dim root As String = "http://127.0.0.1:" & port & "/"
        Try
            Assert.Equal("<html>index page</html>", web.DownloadString(root & "index.html"))
            Assert.Equal("text/html", web.ResponseHeaders("Content-Type"))

            form.e_portmon = False
            ' The query is run as a link command by the server itself: PortMon turns on, and the
            ' returned page already carries the enabled link.
            Assert.Contains("?PortMon-enabled", web.DownloadString(root & "portmon.html?PortMon-disabled"))
            Assert.True(form.e_portmon)
            Assert.Equal("1", pRegistry.ReadRegValue("PortMon Enabled", ""))

            ' A missing file comes back as 404, which WebClient raises as a WebException holding
            ' the HttpWebResponse.
            Dim missing As WebException = Assert.Throws(Of WebException)(Function() web.DownloadString(root & "nothere.html"))
            Assert.Equal(HttpStatusCode.NotFound, CType(missing.Response, HttpWebResponse).StatusCode)
        Finally
            ' Stopping in Finally frees the port even when an assert fails.
            form.ws.StopWebServer()
        End Try
        Assert.Equal(255, form.s_http)
        ' Once the server is stopped, a connection to its port is refused.
        Assert.Throws(Of SocketException)(Function() New TcpClient("127.0.0.1", port))
    End Sub

    <Fact>
    Public Sub PingingPaintsTheGatewayAndInternetNodesAndShowsTheBalloonOnlyOnAChange()
        ' Both targets answer locally, so both nodes turn Lime, the form is online and the tray
        ' shows the OK icon.
        form.PingGateway = "127.0.0.1"
        form.PingInternet = "localhost"
        CallPrivate("UpdatePinging")
        Assert.Same(Brushes.Lime, PrivateField("s_gateway").GetValue(form))
        Assert.Same(Brushes.Lime, PrivateField("s_internet").GetValue(form))
        Assert.True(PrivateField("online").GetValue(form))
        Assert.Same(mLockOKIcon, form.bTI.Icon)

        ' The same state again shows no balloon, so the click reason stays.
        form.balloonreason = frmMain.balloon_reason_click.newversion
        CallPrivate("UpdatePinging")
        Assert.Equal(frmMain.balloon_reason_click.newversion, form.balloonreason)

        ' A name that cannot resolve (an empty label: no DNS server is asked).
        form.PingInternet = "no..such-host"
        ' The internet node turns Red, the reason becomes "err" and the form goes offline; the
        ' state changed, so the reason is reset to noclicking.
        CallPrivate("UpdatePinging")
        Assert.Same(Brushes.Red, PrivateField("s_internet").GetValue(form))
        Assert.Equal("err", PrivateField("lastreason").GetValue(form))
        Assert.False(PrivateField("online").GetValue(form))
        Assert.Equal(frmMain.balloon_reason_click.noclicking, form.balloonreason)

        ' A gateway that fails while the internet answers is online, and the balloon says so.
        form.PingGateway = "no..such-host"
        form.PingInternet = "localhost"
        CallPrivate("UpdatePinging")
        Assert.Equal("ok", PrivateField("lastreason").GetValue(form))
        Assert.True(PrivateField("online").GetValue(form))
        Assert.Same(mLockOKIcon, form.bTI.Icon)
    End Sub

    <Theory>
    <InlineData("5.0.80", frmMain.balloon_reason_click.newversion)>
    <InlineData("5.0.75", frmMain.balloon_reason_click.noclicking)>
    Public Sub VersionCheckReadsTheCurrentVersionAndAnnouncesANewOne(ByVal version As String, ByVal reason As frmMain.balloon_reason_click)
        ' netstatus.exe is given the port to listen on and the version to report, and runs from
        ' the page folder.
        Dim port As Integer = FreePort()
        Dim server As Process = RunProcess("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "netstatus.exe") & """ " & port & " " & version, pages)
        Dim saved As IWebProxy = WebRequest.DefaultWebProxy
        Try
            Dim x As Integer
            ' Polls up to 100 times 100 ms, about 10 seconds, until the helper accepts
            ' connections.
            For x = 1 To 100
                Try
                    Call New TcpClient("127.0.0.1", port).Close()
                    Exit For
                Catch ex As SocketException
                    Threading.Thread.Sleep(100)
                End Try
            Next
            ' Every request without its own proxy now goes to the helper, whatever host it names;
            ' the previous default is restored in Finally.
            WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & port)
            ' curver is cleared and the form marked online before the ticks, so the assert sees
            ' the version these ticks read.
            curver = ""
            PrivateField("online").SetValue(form, True)
            ' The first tick counts, the next one checks.
            CallPrivate("curversion_Tick", Nothing, EventArgs.Empty)
            CallPrivate("curversion_Tick", Nothing, EventArgs.Empty)
            Assert.Equal(version, curver)
            ' Rows: 5.0.80 is announced as a new version, 5.0.75 is not and leaves the reason at
            ' noclicking.
            Assert.Equal(reason, form.balloonreason)
        Finally
            WebRequest.DefaultWebProxy = saved
            server.Kill()
        End Try
    End Sub

    ''' <summary>
    ''' Runs the protected OnClick through reflection; Invoke dispatches to the button's override,
    ''' raising Click as a user's click would, without showing the form.
    ''' </summary>
    Private Shared Sub ClickButton(ByVal btn As Button)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(btn, New Object() {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub PreferencesOKWritesAnUntickedMonitorDisabled()
        ' The preferences window takes its ticks from these flags when built, as the first assert
        ' shows.
        form.e_regmon = True
        form.e_procmon = True
        Dim prefs As New frmPreferences()
        Assert.True(prefs.chkRegMon.Checked)
        prefs.chkRegMon.Checked = False
        ' Only RegMon was unticked, so RegMon is written as "0", ProcMon stays "1" and the RegMon
        ' page is rewritten with its disabled link.
        ClickButton(prefs.btnOK)
        Assert.False(form.e_regmon)
        Assert.Equal("0", pRegistry.ReadRegValue("RegMon Enabled", ""))
        Assert.Equal("1", pRegistry.ReadRegValue("ProcMon Enabled", ""))
        Assert.Contains("?RegMon-disabled", File.ReadAllText(pages & "regmon.html"))
    End Sub

    <Fact>
    Public Sub NMSOKWritesParticipationAndServer()
        Dim nms As New frmNMS()
        ' The form reference is set before Load runs.
        nms.fm = form
        ' The window is never shown, so its Load handler is run directly to fill the controls.
        GetType(Form).GetMethod("OnLoad", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(nms, New Object() {EventArgs.Empty})
        Assert.False(nms.chkNMS.Checked)
        nms.chkNMS.Checked = True
        nms.txtServer.Text = "127.0.0.1"
        ClickButton(nms.btnOK)
        Assert.True(form.e_nms)
        Assert.Equal("1", pRegistry.ReadRegValue("NMS Enabled", ""))
        Assert.Equal("127.0.0.1", pRegistry.ReadRegValue("Server Location", ""))
    End Sub

End Class

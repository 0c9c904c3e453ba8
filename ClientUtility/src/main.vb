Imports Microsoft.Win32
Imports System.Threading
Imports HansBlomme.Windows.Forms.NotifyIcon


''' <summary>
''' Holds the program-wide state (icons, version strings, the main form) and the event handlers that
''' start tools and dialogs. It also loads and saves the monitor flags in the registry and acts on
''' command addresses.
''' </summary>
Friend Module Module1
    ''' <summary>
    ''' The four icons are read once, when the module is first used, from resources embedded in the
    ''' assembly, and each name must match an embedded resource's manifest name exactly.
    ''' </summary>
    Public mLockIcon As New System.Drawing.Icon(GetType(Module1).Assembly.GetManifestResourceStream("ClientUtility.lock.ico"))
    Public mLockInfoIcon As New System.Drawing.Icon(GetType(Module1).Assembly.GetManifestResourceStream("ClientUtility.lock_information.ico"))
    Public mLockErrorIcon As New System.Drawing.Icon(GetType(Module1).Assembly.GetManifestResourceStream("ClientUtility.lock_error.ico"))
    Public mLockOKIcon As New System.Drawing.Icon(GetType(Module1).Assembly.GetManifestResourceStream("ClientUtility.lock_ok.ico"))
    ''' <summary>
    ''' Set by frmWeb from the currentversion page's title, and only when that title is digits
    ''' separated by dots, such as 5.0.80. It stays Nothing until then.
    ''' </summary>
    Public curver As String
    ''' <summary>
    ''' The running version. frmWeb compares it to curver as plain strings, so any difference, older
    ''' as well as newer, raises the balloon.
    ''' </summary>
    Public cuver As String = "5.0.75"
    ''' <summary>
    ''' The main form. frmPreferences reads its flags while being built, and ShowNMS hands it to
    ''' frmNMS.
    ''' </summary>
    Public fm As frmMain
    Public oktoexit As Boolean
    Public stoptools As Boolean = False


    ''' <summary>
    ''' Every handler here that calls Shell first checks that the program exists under the startup
    ''' folder and does nothing if it does not. Shell then starts it with focus and returns at once,
    ''' since Wait is False and the 30 ms timeout applies only when waiting.
    ''' </summary>
    Public Sub ContactSupport(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If System.IO.File.Exists(Application.StartupPath & "\customersupport.exe") Then
            ' The path is wrapped in quotes so that a startup folder containing spaces still
            ' reaches Shell as one program path.
            Shell("""" & Application.StartupPath & "\customersupport.exe""", AppWinStyle.NormalFocus, False, 30)
        End If
    End Sub
    Public Sub RecordAnError(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If System.IO.File.Exists(Application.StartupPath & "\tools\reportproblem.exe") Then
            Shell("""" & Application.StartupPath & "\tools\reportproblem.exe""", AppWinStyle.NormalFocus, False, 30)
        End If
    End Sub

    Public Sub EmergencyTools(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If System.IO.File.Exists(Application.StartupPath & "\maintenance.exe") Then
            Shell("""" & Application.StartupPath & "\maintenance.exe""", AppWinStyle.NormalFocus, False, 30)
        End If
    End Sub

    ''' <summary>
    ''' Modal, so the handler returns only after the About box closes.
    ''' </summary>
    Public Sub ShowAbout(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim about As New frmAbout()
        about.ShowDialog()
    End Sub

    ''' <summary>
    ''' No fm is passed because frmPreferences uses Module1's fm directly.
    ''' </summary>
    Public Sub ShowPreferences(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim prefs As New frmPreferences()
        prefs.ShowDialog()
    End Sub

    ''' <summary>
    ''' fm is assigned before ShowDialog because frmNMS's OK handler writes through it.
    ''' </summary>
    Public Sub ShowNMS(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim nms As New frmNMS()
        nms.fm = fm
        nms.ShowDialog()
    End Sub

    ''' <summary>
    ''' The tools started with /regpath= get pRegistry's settings path after a lone slash argument.
    ''' </summary>
    Public Sub ReRegister(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If System.IO.File.Exists(Application.StartupPath & "\register.exe") Then
            Shell("""" & Application.StartupPath & "\register.exe"" / /regpath=" & pRegistry.sRegPath, AppWinStyle.NormalFocus, False, 30)
        End If
    End Sub

    Public Sub Update(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If System.IO.File.Exists(Application.StartupPath & "\update.exe") Then
            Shell("""" & Application.StartupPath & "\update.exe""", AppWinStyle.NormalFocus, False, 30)
        End If
    End Sub
    Public Sub LaunchCyraniaISP(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If System.IO.File.Exists(Application.StartupPath & "\tools\ispdialer.exe") Then
            Shell("""" & Application.StartupPath & "\tools\ispdialer.exe"" / /regpath=" & pRegistry.sRegPath, AppWinStyle.NormalFocus, False, 30)
        End If
    End Sub
    Public Sub LaunchInterview(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If System.IO.File.Exists(Application.StartupPath & "\tools\interview.exe") Then
            Shell("""" & Application.StartupPath & "\tools\interview.exe"" / /regpath=" & pRegistry.sRegPath, AppWinStyle.NormalFocus, False, 30)
        End If
    End Sub
    Public Sub LaunchPCReport(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If System.IO.File.Exists(Application.StartupPath & "\tools\pcreport.exe") Then
            Shell("""" & Application.StartupPath & "\tools\pcreport.exe"" / /regpath=" & pRegistry.sRegPath, AppWinStyle.NormalFocus, False, 30)
        End If
    End Sub
    Public Sub LaunchCustomerSupport(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If System.IO.File.Exists(Application.StartupPath & "\customersupport.exe") Then
            Shell("""" & Application.StartupPath & "\customersupport.exe""", AppWinStyle.NormalFocus, False, 30)
        End If
    End Sub
    Public Sub LaunchFileScanner(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If System.IO.File.Exists(Application.StartupPath & "\tools\filescanner.exe") Then
            Shell("""" & Application.StartupPath & "\tools\filescanner.exe"" / /regpath=" & pRegistry.sRegPath, AppWinStyle.NormalFocus, False, 30)
        End If
    End Sub

    Public Sub LaunchUGMon(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If System.IO.File.Exists(Application.StartupPath & "\tools\ugmon.exe") Then
            Shell("""" & Application.StartupPath & "\tools\ugmon.exe"" / /regpath=" & pRegistry.sRegPath, AppWinStyle.NormalFocus, False, 30)
        End If
    End Sub

    Public Sub LaunchEventLogMon(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If System.IO.File.Exists(Application.StartupPath & "\tools\eventlogmon.exe") Then
            Shell("""" & Application.StartupPath & "\tools\eventlogmon.exe"" / /regpath=" & pRegistry.sRegPath, AppWinStyle.NormalFocus, False, 30)
        End If
    End Sub
    Public Sub LaunchProcMon(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If System.IO.File.Exists(Application.StartupPath & "\tools\procmon.exe") Then
            Shell("""" & Application.StartupPath & "\tools\procmon.exe"" / /regpath=" & pRegistry.sRegPath, AppWinStyle.NormalFocus, False, 30)
        End If
    End Sub
    Public Sub LaunchRegMon(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If System.IO.File.Exists(Application.StartupPath & "\tools\regmon.exe") Then
            Shell("""" & Application.StartupPath & "\tools\regmon.exe"" / /regpath=" & pRegistry.sRegPath, AppWinStyle.NormalFocus, False, 30)
        End If
    End Sub

    Public Sub LaunchPortMon(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If System.IO.File.Exists(Application.StartupPath & "\tools\portmon.exe") Then
            Shell("""" & Application.StartupPath & "\tools\portmon.exe"" / /regpath=" & pRegistry.sRegPath, AppWinStyle.NormalFocus, False, 30)
        End If
    End Sub
    ''' <summary>
    ''' Loads each monitor's Enabled flag (e_, default 1 when absent) and whether its program is
    ''' present under tools (f_). It then writes the flags straight back, so every flag key exists
    ''' with its current value.
    ''' </summary>
    Function ReadSettings(ByVal fm As frmMain)
        ' The Users/Groups and EventLog monitors are read only on NT-family Windows.
        Dim isntplus As Boolean = pWindowsVer.IsNTPlus()

        fm.e_filescanner = CBool(pRegistry.ReadRegValue("FileScanner Enabled", 1))
        If Not IO.File.Exists(Application.StartupPath & "\tools\filescanner.exe") Then
            fm.f_filescanner = False
        Else
            fm.f_filescanner = True
        End If
        If isntplus Then
            fm.e_ugmon = CBool(pRegistry.ReadRegValue("UGMon Enabled", 1))
            If Not IO.File.Exists(Application.StartupPath & "\tools\ugmon.exe") Then
                fm.f_ugmon = False
            Else
                fm.f_ugmon = True
            End If
            fm.e_eventlogmon = CBool(pRegistry.ReadRegValue("EventLogMon Enabled", 1))
            If Not IO.File.Exists(Application.StartupPath & "\tools\eventlogmon.exe") Then
                fm.f_eventlogmon = False
            Else
                fm.f_eventlogmon = True
            End If
        Else
            ' On other systems both are forced off, and the WriteSettings call at the end stores 0
            ' for them. Their f_ flags are not touched here.
            fm.e_ugmon = False
            fm.e_eventlogmon = False
        End If
        fm.e_procmon = CBool(pRegistry.ReadRegValue("ProcMon Enabled", 1))
        If Not IO.File.Exists(Application.StartupPath & "\tools\procmon.exe") Then
            fm.f_procmon = False
        Else
            fm.f_procmon = True
        End If
        fm.e_regmon = CBool(pRegistry.ReadRegValue("RegMon Enabled", 1))
        If Not IO.File.Exists(Application.StartupPath & "\tools\regmon.exe") Then
            fm.f_regmon = False
        Else
            fm.f_regmon = True
        End If
        fm.e_portmon = CBool(pRegistry.ReadRegValue("PortMon Enabled", 1))
        If Not IO.File.Exists(Application.StartupPath & "\tools\portmon.exe") Then
            fm.f_portmon = False
        Else
            fm.f_portmon = True
        End If

        ' HTTP and NMS default to off, unlike the monitors.
        fm.e_http = CBool(pRegistry.ReadRegValue("HTTP Enabled", 0))

        fm.e_nms = CBool(pRegistry.ReadRegValue("NMS Enabled", 0))

        ' The ping targets are read but WriteSettings does not write them, so absent keys stay
        ' absent and the defaults apply on every start.
        fm.PingGateway = pRegistry.ReadRegValue("PingGateway", "127.0.0.1")
        fm.PingInternet = pRegistry.ReadRegValue("PingInternet", "ping.example")
        WriteSettings(fm)
    End Function
    ''' <summary>
    ''' Stores each of the eight flags as 1 or 0. The ping targets and the NMS server address are
    ''' not touched.
    ''' </summary>
    Function WriteSettings(ByVal fm As frmMain)
        Dim i As Integer
        If fm.e_filescanner Then i = 1 Else i = 0
        pRegistry.WriteRegValue("FileScanner Enabled", i)
        If fm.e_ugmon Then i = 1 Else i = 0
        pRegistry.WriteRegValue("UGMon Enabled", i)
        If fm.e_eventlogmon Then i = 1 Else i = 0
        pRegistry.WriteRegValue("EventLogMon Enabled", i)
        If fm.e_procmon Then i = 1 Else i = 0
        pRegistry.WriteRegValue("ProcMon Enabled", i)
        If fm.e_regmon Then i = 1 Else i = 0
        pRegistry.WriteRegValue("RegMon Enabled", i)
        If fm.e_portmon Then i = 1 Else i = 0
        pRegistry.WriteRegValue("PortMon Enabled", i)

        If fm.e_nms Then i = 1 Else i = 0
        pRegistry.WriteRegValue("NMS Enabled", i)
        If fm.e_http Then i = 1 Else i = 0
        pRegistry.WriteRegValue("HTTP Enabled", i)
    End Function

    ''' <summary>
    ''' Takes an address whose query names a command and the state the page currently shows, and
    ''' flips that state. For example, ...?portmon-enabled splits into portmon and enabled, so
    ''' enable becomes False and PortMon Enabled is written as 0.
    ''' </summary>
    Function RunWWWCmd(ByVal fm As frmMain, ByVal url As String)
        Dim enable As Boolean
        Dim en As String
        Dim cmd, strSplit

        ' The limit of 2 splits only at the first question mark, so a later one stays inside the
        ' query.
        strSplit = Split(url, "?", 2)

        ' Only a query of the form NAME-state is a command; any other address is left alone.
        If UBound(strSplit) > 0 AndAlso InStr(strSplit(1), "-") > 0 Then
            ' Split again at the first dash only, so httpserver-disabled gives httpserver and
            ' disabled.
            strSplit = Split(strSplit(1), "-", 2)
            Select Case strSplit(1)
                ' The query carries the current state, so enabled turns the item off and disabled
                ' turns it on. en holds the same choice as the registry string.
                Case "enabled"
                    enable = False
                    en = "0"
                Case "disabled"
                    enable = True
                    en = "1"
            End Select
            ' The command name is matched in lower case, so EventLogMon and eventlogmon act alike.
            ' An unknown name changes nothing.
            cmd = LCase(strSplit(0))
            Select Case cmd
                Case "eventlogmon"
                    fm.e_eventlogmon = enable
                    pRegistry.WriteRegValue("EventLogMon Enabled", en)
                    ' Each case updates memory, then the registry, then rebuilds that monitor's
                    ' page, so the page reflects the stored value.
                    WWW.wwwEventLogMon(fm, enable)
                Case "filescanner"
                    fm.e_filescanner = enable
                    pRegistry.WriteRegValue("FileScanner Enabled", en)
                    WWW.wwwFileScanner(fm, enable)
                Case "ugmon"
                    fm.e_ugmon = enable
                    pRegistry.WriteRegValue("UGMon Enabled", en)
                    WWW.wwwUGMon(fm, enable)
                Case "procmon"
                    fm.e_procmon = enable
                    pRegistry.WriteRegValue("ProcMon Enabled", en)
                    WWW.wwwProcMon(fm, enable)
                Case "regmon"
                    fm.e_regmon = enable
                    pRegistry.WriteRegValue("RegMon Enabled", en)
                    WWW.wwwRegMon(fm, enable)
                Case "portmon"
                    fm.e_portmon = enable
                    pRegistry.WriteRegValue("PortMon Enabled", en)
                    WWW.wwwPortMon(fm, enable)
                Case "httpserver"
                    fm.e_http = enable
                    pRegistry.WriteRegValue("HTTP Enabled", en)
                    WWW.wwwHTTP(fm, enable)
                    ' Unlike frmPreferences, this starts or stops the server on every httpserver
                    ' command, after its page is rebuilt.
                    If fm.e_http Then fm.ws.StartWebServer(fm) Else fm.ws.StopWebServer()
            End Select
            ' Both branches return False, whether or not a command ran.
            RunWWWCmd = False
        Else
            RunWWWCmd = False
        End If

    End Function

End Module

Friend Module MyGraphics
''' <summary>
''' Draws the logo at (logoleft, logotop) as three hollow squares, red, green and then blue, each
''' stepped down and sideways so they overlap, with two words of text to their right. Any brush or
''' pen not supplied falls back to a stock one.
''' </summary>
Public Function DrawCyraniaLOGO(ByVal gr As Graphics, ByVal logotop As Single, ByVal logoleft As Single, Optional ByVal redbrush As Brush = Nothing, Optional ByVal greenbrush As Brush = Nothing, Optional ByVal bluebrush As Brush = Nothing, Optional ByVal blackbrush As Brush = Nothing, Optional ByVal blackpen As Pen = Nothing)
    Dim r As Rectangle
    ' Every size is in design units times 1.3, so a 16-unit square is 20.8 wide and a 3-unit bar
    ' is 3.9.
    Dim scale As Single = 1.3
    If IsNothing(redbrush) Then redbrush = Brushes.Red
    If IsNothing(greenbrush) Then greenbrush = Brushes.Lime
    If IsNothing(bluebrush) Then bluebrush = Brushes.Blue
    If IsNothing(blackbrush) Then blackbrush = Brushes.Black
    If IsNothing(blackpen) Then blackpen = Pens.Black

    ' Rectangle holds integers, so each scaled value is rounded on assignment (13 * 1.3 = 16.9
    ' becomes 17), while the outlines below take the unrounded Singles.
    r.Y = logotop
    r.X = logoleft
    r.Width = 16 * scale
    r.Height = 3 * scale
    ' Four bars make a square frame: top and left from the corner, bottom 13 units down and right
    ' 13 units across, each 3 thick. This leaves a 10-unit hole, which the inner outline traces.
    gr.FillRectangle(redbrush, r)
    r.Width = 3 * scale
    r.Height = 16 * scale
    gr.FillRectangle(redbrush, r)
    r.Y = logotop + 13 * scale
    r.Width = 16 * scale
    r.Height = 3 * scale
    gr.FillRectangle(redbrush, r)
    r.Y = logotop
    r.X = logoleft + 13 * scale
    r.Width = 3 * scale
    r.Height = 16 * scale
    gr.FillRectangle(redbrush, r)
    gr.DrawRectangle(blackpen, logoleft, logotop, 16 * scale, 16 * scale)
    gr.DrawRectangle(blackpen, logoleft + (3 * scale), logotop + (3 * scale), 10 * scale, 10 * scale)


    ' The green square starts 9 units lower and 5 to the right of the red one, so they overlap by
    ' 7 units vertically and 11 horizontally.
    logotop += 9 * scale
    logoleft += 5 * scale
    r.Y = logotop
    r.X = logoleft
    r.Width = 16 * scale
    r.Height = 3 * scale
    gr.FillRectangle(greenbrush, r)
    r.Width = 3 * scale
    r.Height = 16 * scale
    gr.FillRectangle(greenbrush, r)
    r.Y = logotop + 13 * scale
    r.Width = 16 * scale
    r.Height = 3 * scale
    gr.FillRectangle(greenbrush, r)
    r.Y = logotop
    r.X = logoleft + 13 * scale
    r.Width = 3 * scale
    r.Height = 16 * scale
    gr.FillRectangle(greenbrush, r)
    gr.DrawRectangle(blackpen, logoleft, logotop, 16 * scale, 16 * scale)
    gr.DrawRectangle(blackpen, logoleft + (3 * scale), logotop + (3 * scale), 10 * scale, 10 * scale)

    logotop += 9 * scale
    ' The blue square is 9 lower again and 7 to the left of the green, so it starts 2 units left
    ' of the red and 18 below it.
    logoleft -= 7 * scale
    r.Y = logotop
    r.X = logoleft
    r.Width = 16 * scale
    r.Height = 3 * scale
    gr.FillRectangle(bluebrush, r)
    r.Width = 3 * scale
    r.Height = 16 * scale
    gr.FillRectangle(bluebrush, r)
    r.Y = logotop + 13 * scale
    r.Width = 16 * scale
    r.Height = 3 * scale
    gr.FillRectangle(bluebrush, r)
    r.Y = logotop
    r.X = logoleft + 13 * scale
    r.Width = 3 * scale
    r.Height = 16 * scale
    gr.FillRectangle(bluebrush, r)
    gr.DrawRectangle(blackpen, logoleft, logotop, 16 * scale, 16 * scale)
    gr.DrawRectangle(blackpen, logoleft + (3 * scale), logotop + (3 * scale), 10 * scale, 10 * scale)

    Dim fnt As New Font("Arial", 15 * scale, FontStyle.Bold, GraphicsUnit.Point)
    ' Text is placed from the blue square's corner. The first word starts 27 units to the right,
    ' with its top 16 units above the blue square, which is 2 units below the red square's top.
    Dim left As Single = logoleft + (27 * scale)
    Dim top As Single = logotop - (16 * scale)
    gr.DrawString("Example", fnt, bluebrush, left, top)
    ' Fonts made here are disposed here. The brushes and pen are stock ones or the caller's and
    ' are left alone.
    fnt.Dispose()
    fnt = New Font("Arial", 14 * scale, FontStyle.Regular, GraphicsUnit.Point)
    ' The second word starts 13 units further left, with its top 3 units above the blue square.
    left -= 13 * scale
    top = logotop - (3 * scale)
    gr.DrawString("Software", fnt, blackbrush, left, top)
    fnt.Dispose()
End Function
End Module

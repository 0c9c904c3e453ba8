' Runs the main window of a utility that lives in the notification area. On load it finds its
' per-user registry path and hands installs with no valid registration number to an activation
' program. It then loads settings, builds the tray menu, copies the web files into place, may
' start a local web server, and runs one interface refresh. A timer re-reads each monitor's status
' from the registry and refreshes the host, IP and labels. The paint handler draws these flags as
' a diagram of dotted links and coloured icons, and closing the window only hides it unless
' oktoexit is set.
Imports System.IO
Imports System.ComponentModel
Imports Microsoft.Win32
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fill brushes for the Main2 and Main3 icons in frmMain_Paint; both start blue.
    ''' </summary>
    Private s_gateway As Brush = Brushes.Blue
    Private s_internet As Brush = Brushes.Blue

    Private online As Boolean = False

    ''' <summary>
    ''' Tray icon whose context menu, icon and tooltip are built in frmMain_Load and whose tooltip
    ''' is rewritten on every interface tick.
    ''' </summary>
    Public WithEvents bTI As New HansBlomme.Windows.Forms.NotifyIcon

    ''' <summary>
    ''' Event log writer used by WriteLogEntry, which sets its Source on every call.
    ''' </summary>
    Public MyLog As New EventLog


    Private pm As Integer = 0
    Private stime As Integer = 0
    Private checkcurver As Integer = 1
    Private curvertime As Integer = 0

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Sub ExitSelect(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The tray menu's Exit item calls the same handler as MenuItem19, so both exit paths
        ' behave alike.
        MenuItem19_Click(sender, e)

    End Sub


    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            pRegistry.RegLINK = Application.UserAppDataRegistry
            ' The key's text starts with the hive name, so stripping "HKEY_CURRENT_USER\" leaves a
            ' path relative to the current-user hive, which is passed to the helper programs
            ' below.
            pRegistry.sRegPath = Replace(pRegistry.RegLINK.ToString, "HKEY_CURRENT_USER\", "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Application.Exit()
        End Try
        fm = Me
        Dim sIn1 As String()
        Try
            ' Anything from the first " [" onward is dropped, leaving only the key path; a failure
            ' here leaves sRegPath as it was.
            sIn1 = Split(pRegistry.sRegPath, " [", 2)
            pRegistry.sRegPath = sIn1(0)
        Catch

        End Try

        Dim aa As String = pRegistry.ReadRegValue("regnum", "Unknown")
        ' Val gives 0 for text that is not a number, so a missing value, "0", "-3" or "abc" all
        ' lead to activation, while "42" passes and becomes regnum 42.
        If StrComp(aa, "Unknown") = 0 Or Val(aa) <= 0 Then
            Try
                Dim cmd As String
                cmd = "activation.exe /relaunch /regpath=" & pRegistry.sRegPath
                Shell(cmd, AppWinStyle.NormalFocus, False)
            Catch ex As Exception
                MsgBox("ERROR:  Unable to launch activation program." & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            End Try
            ' End stops the program here, before the form is ever shown: Application.Exit would
            ' close the form from inside its own Load.
            End
            Exit Sub
        End If
        regnum = Val(aa)

        Dim sName As String
        sName = pRegistry.ReadRegValue("fname", "")

        If StrComp(sName, "") = 0 Then
            Try
                Dim cmd As String
                ' The executable path is quoted so that a start-up folder with spaces still runs;
                ' registration is launched without waiting, and startup continues either way.
                cmd = """" & Application.StartupPath & "\registrater.exe"" /regpath=" & pRegistry.sRegPath
                Shell(cmd, AppWinStyle.NormalFocus, False)
            Catch
            End Try
        End If

        accesscode = pRegistry.ReadRegValue("accesscode", "")

        ReadSettings(Me)

        ' Records where this executable lives and its current version (cuver) in the registry on
        ' every start.
        pRegistry.WriteRegValue("exe", Application.StartupPath & "\" & Application.ProductName & ".exe")

        pRegistry.WriteRegValue("cuver", cuver)


        ' A non-empty OverideIP replaces the detected address here and again at the end of every
        ' InterfaceTimer_Tick.
        OverideIP = pRegistry.ReadRegValue("OverideIP", "")
        If StrComp(OverideIP, "") <> 0 Then
            MyIP = OverideIP
        End If


        With bTI
            Dim mnuMenu As ContextMenu
            Dim mnuItem() As MenuItem
            Dim c As Integer = 0

            ' The array grows by one slot per item with ReDim Preserve, so c ends at 8 and the
            ' menu gets eight entries in this order.
            ReDim Preserve mnuItem(c)
            mnuItem(c) = New MenuItem("Record an Error", AddressOf RecordAnError)
            ' The default item is shown in bold on the tray menu.
            mnuItem(c).DefaultItem = True
            c += 1


            ReDim Preserve mnuItem(c)
            mnuItem(c) = New MenuItem("Tools")
            c += 1


            ReDim Preserve mnuItem(c)
            mnuItem(c) = New MenuItem("Help")
            mnuItem(c).MenuItems.Add("Emergency Tools", AddressOf EmergencyTools)
            c += 1

            ReDim Preserve mnuItem(c)
            ' A caption of "-" makes a separator line rather than a clickable item.
            mnuItem(c) = New MenuItem("-")
            c += 1


            ReDim Preserve mnuItem(c)
            mnuItem(c) = New MenuItem("NMS Participation", AddressOf ShowNMS)
            c += 1


            ReDim Preserve mnuItem(c)
            mnuItem(c) = New MenuItem("-")
            c += 1


            ReDim Preserve mnuItem(c)
            mnuItem(c) = New MenuItem("About", AddressOf ShowAbout)
            c += 1

            ReDim Preserve mnuItem(c)
            mnuItem(c) = New MenuItem("Exit", AddressOf ExitSelect)
            c += 1

            mnuMenu = New ContextMenu(mnuItem)
            .ContextMenu = mnuMenu
            .Icon = mLockIcon
            .Text = "Cyrania Client Utility"
            .Visible = True
        End With




        Try
            WWW.wwwpath = Application.UserAppDataPath & "\public_html\"
            Directory.CreateDirectory(WWW.wwwpath)
            ' lock.png serves as the marker that the bundled web files were already copied; when
            ' it is missing, the whole folder is copied quietly, overwriting same-named files.
            If Not File.Exists(Application.UserAppDataPath & "\public_html\images\lock.png") Then
                CopyDirectory(Application.StartupPath & "\public_html", Application.UserAppDataPath & "\public_html", True)
            End If

            UpdateWWW()

            ' 255 marks the web server as off, so the HTTP icon paints red until the WebServerOn
            ' event sets s_http to 0.
            s_http = 255

            ws = New WebServer
            ws.VirtualRoot = Application.UserAppDataPath & "\public_html\"

            ws.ListenWebPort = 65124


            ' The server is started only when e_http is set; any exception in this block is
            ' swallowed, and startup continues without the web server.
            If e_http Then
                ws.StartWebServer(Me)
            End If
        Catch ex As Exception

        End Try

        ' One tick is run at once so the labels, IP list and tray tooltip are filled before the
        ' timer's first interval passes.
        InterfaceTimer_Tick(sender, e)

        WriteLogEntry("Client Utility Started", EventLogEntryType.Information)
        UpdatePinging()

        Me.Refresh()



    End Sub

    ''' <summary>
    ''' Copies Src into Dest recursively. It returns True when done and False (Nothing for a
    ''' Boolean) when the user cancels the overwrite prompt, and it throws if Src does not exist.
    ''' </summary>
    Public Function CopyDirectory(Src As String, Dest As String, Optional bQuiet As Boolean = False) As Boolean
        Dim sDir As String

        If Not Directory.Exists(Src) Then
            Throw New DirectoryNotFoundException("The directory " & Src & " does not exists")
        End If

        ' Only the top-level call can ask for confirmation; recursive calls pass bQuiet True, so a
        ' copy is never interrupted partway through.
        If Directory.Exists(Dest) AndAlso Not bQuiet Then
            If MessageBox.Show("directory " & Dest & _
                               " already exists." & vbCrLf & _
                               "If you continue, any files with the same name will be overwritten", _
                               "Continue?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then
                Return Nothing
            End If
        End If

        'If last char in Dest is not a directory separator 
        'character then add it to the Dest string
        If Dest.Substring(Dest.Length - 1, 1) <> Path.DirectorySeparatorChar Then
            ' The separator is needed because targets are built by plain concatenation: with Dest
            ' "C:\a", the file "x.png" lands at "C:\a\x.png" rather than "C:\ax.png".
            Dest = Dest & Path.DirectorySeparatorChar
        End If

        'if the destination directory doesn't exist then create it
        If Not Directory.Exists(Dest) Then
            Directory.CreateDirectory(Dest)
        End If

        'Get a collection of sub directories in the current directory
        For Each sDir In Directory.GetFileSystemEntries(Src)

            If Directory.Exists(sDir) Then 'if the entry is a directory then recurse
                Me.CopyDirectory(sDir, (Dest & Path.GetFileName(sDir)), True)
            Else 'otherwise copy the file to Dest
                ' Existing files of the same name are overwritten.
                File.Copy(sDir, Dest & Path.GetFileName(sDir), True)
            End If

        Next
        CopyDirectory = True

    End Function


    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' While oktoexit is False and the window is shown, closing is cancelled and the window
        ' only hides to the tray; a hidden form or oktoexit True lets the close go through.
        If oktoexit = False And Me.Visible Then
            bTI.Visible = True
            Me.Hide()
            e.Cancel = True
        End If
    End Sub



    Private Sub ws_WebServerOn() Handles ws.WebServerOn
        s_http = 0


        ' MenuItem26 and MenuItem27 are toggled in opposite directions by these two events, so
        ' only one of them is enabled at a time.
        MenuItem26.Enabled = False
        MenuItem27.Enabled = True
        Me.Refresh()
    End Sub


    Private Sub ws_WebServerOff() Handles ws.WebServerOff
        s_http = 255

        MenuItem27.Enabled = False
        MenuItem26.Enabled = True
        Me.Refresh()
    End Sub

    Public balloonreason As balloon_reason_click = balloon_reason_click.noclicking
    Private Sub InterfaceTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles InterfaceTimer.Tick

        ' Label1 is shown for the length of the refresh and hidden again at the end, but only
        ' while the window is visible.
        If Me.Visible Then
            Label1.Visible = True
        End If
        ' numtools counts tools that are both present (f_) and enabled (e_); a present but
        ' disabled tool is not counted.
        numtools = 0
        If e_filescanner And f_filescanner Then
            numtools = numtools + 1
        End If
        If e_ugmon And f_ugmon Then
            numtools = numtools + 1
        End If
        If e_eventlogmon And f_eventlogmon Then
            numtools = numtools + 1
        End If
        If e_procmon And f_procmon Then
            numtools = numtools + 1
        End If
        If e_regmon And f_regmon Then
            numtools = numtools + 1
        End If
        If e_portmon And f_portmon Then
            numtools = numtools + 1
        End If


        ' A missing status value reads as 65535. The paint handler turns red only on 255, so a
        ' tool that has never reported paints lime.
        s_filescanner = pRegistry.ReadRegValue("FileScanner Status", 65535)
        s_ugmon = pRegistry.ReadRegValue("UGMon Status", 65535)
        s_eventlogmon = pRegistry.ReadRegValue("EventLogMon Status", 65535)
        s_procmon = pRegistry.ReadRegValue("ProcMon Status", 65535)
        s_regmon = pRegistry.ReadRegValue("RegMon Status", 65535)
        s_portmon = pRegistry.ReadRegValue("PortMon Status", 65535)

        s_nms = pRegistry.ReadRegValue("NMS Status", 65535)

        ListBox1.Items.Clear()

        MyName = System.Net.Dns.GetHostName()
        Dim MyList As System.Net.IPHostEntry
        MyList = System.Net.Dns.GetHostByName(MyName)
        Dim templist As System.Net.IPAddress() = MyList.AddressList
        Dim c As Integer
        For c = 0 To templist.GetUpperBound(0)
            Dim parts As String() = Split(templist(c).ToString, " ")
            ' Addresses whose text begins with "0" are left out of the list.
            If StrComp(Microsoft.VisualBasic.Left(parts(0), 1), "0") <> 0 Then
                ' With no override, MyIP follows the first resolved address, but only when that
                ' address passes the "0" filter; otherwise MyIP keeps its previous value.
                If c = 0 And StrComp(OverideIP, "") = 0 Then
                    If Not StrComp(templist(0).ToString, MyIP) = 0 Then
                        MyIP = templist(0).ToString
                    End If
                End If
                ListBox1.Items.Add(templist(c).ToString)
            End If
        Next
        If StrComp(OverideIP, "") <> 0 Then
            MyIP = OverideIP
        End If

        bTI.Text = "Cyrania Client Utility" & vbCrLf & MyName & " - " & MyIP

        Label6.Text = "PC Name:  " & MyName
        Label7.Text = "Asset #  " & regnum
        Label10.Text = "Current User:  " & pNetwork.retUserName
        Label11.Text = "Win Ver:  " & pWindowsVer.GetWinVer()
        UpdateLinks()
        If Me.Visible Then
            Me.Refresh()
            Label1.Visible = False

        End If
    End Sub
    ''' <summary>
    ''' Creates the "Client Utility" event source in its own log on first use, then writes the
    ''' entry; any failure, such as lacking rights to create the source, is silently ignored.
    ''' </summary>
    Function WriteLogEntry(ByVal msg As String, Optional ByVal evntype As EventLogEntryType = EventLogEntryType.Information)
        Try
            If Not EventLog.SourceExists("Client Utility") Then
                EventLog.CreateEventSource("Client Utility", "Client Utility Log")
            End If
            MyLog.Source = "Client Utility"
            MyLog.WriteEntry(msg, evntype)

        Catch ex As Exception

        End Try

    End Function




    ''' <summary>
    ''' Draws z + 1 white 4-pixel dots, each one step (cX, cY) beyond the last, starting one step
    ''' from (x, y). With z = 7 and cX = 10, it draws 8 dots ending 80 pixels to the right.
    ''' </summary>
    Private Function DrawDots(ByVal gr As Graphics, ByVal x As Single, ByVal y As Single, ByVal cX As Single, ByVal cY As Single, Optional ByVal z As Integer = 7)



        Dim c As Integer
        For c = 0 To z
            x = x + cX
            y = y + cY
            gr.FillEllipse(Brushes.White, x, y, 4, 4)
        Next
    End Function


    Private Sub frmMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim gr As Graphics = e.Graphics

        ' The centre of Main1, divided by 16 or 12, sets the dot spacing for every link below, so
        ' the links scale with Main1's position on the form.
        Dim mainx As Single = CSng(Main1.Left + Main1.Width / 2)
        Dim mainy As Single = CSng(Main1.Top + Main1.Height / 2)


        ' The two upward dot chains from Main2 (26 dots) and Main3 (16 dots) are drawn before any
        ' icon, so the icons painted later cover their ends.
        DrawDots(gr, CSng(Main2.Left + Main2.Width / 2), CSng(Main2.Top + Main2.Height / 2), 0, -mainy / 16, 25)


        DrawDots(gr, CSng(Main3.Left + Main3.Width / 2), CSng(Main3.Top + Main3.Height / 2), 0, -mainy / 16, 15)


        Dim x As Single
        Dim y As Single

        ' Each tool follows the same pattern: if present, draw its dotted link and an icon just
        ' outside the control. The icon is blue when disabled, red when its status is 255 and lime
        ' otherwise, and the control is shown only when the tool is present.
        If f_filescanner Then
            DrawDots(gr, CSng(Tool1.Left + Tool1.Width / 2), CSng(Tool1.Top + Tool1.Height / 2), mainx / 16, mainy / 16)
            x = Tool1.Left - 2
            y = Tool1.Top - 2

            If e_filescanner Then
                If s_filescanner = 255 Then
                    DrawTool(gr, x, y, Brushes.Red, Brushes.White)
                Else
                    DrawTool(gr, x, y, Brushes.Lime, Brushes.White)
                End If
            Else
                DrawTool(gr, x, y, Brushes.Blue, Brushes.White)
            End If
        End If
        Tool1.Visible = f_filescanner

        If f_ugmon Then
            DrawDots(gr, CSng(Tool2.Left + Tool2.Width / 2), CSng(Tool2.Top + Tool2.Height / 2), 0, mainy / 16)
            x = Tool2.Left - 2
            y = Tool2.Top - 2
            If e_ugmon Then
                If s_ugmon = 255 Then
                    DrawTool(gr, x, y, Brushes.Red, Brushes.White)
                Else
                    DrawTool(gr, x, y, Brushes.Lime, Brushes.White)
                End If
            Else
                DrawTool(gr, x, y, Brushes.Blue, Brushes.White)
            End If
        End If
        Tool2.Visible = f_ugmon

        If f_eventlogmon Then
            DrawDots(gr, CSng(Tool3.Left + Tool3.Width / 2), CSng(Tool3.Top + Tool3.Height / 2), -mainx / 16, mainy / 16)

            x = Tool3.Left - 2
            y = Tool3.Top - 2
            If e_eventlogmon Then
                If s_eventlogmon = 255 Then
                    DrawTool(gr, x, y, Brushes.Red, Brushes.White)
                Else
                    DrawTool(gr, x, y, Brushes.Lime, Brushes.White)
                End If
            Else
                DrawTool(gr, x, y, Brushes.Blue, Brushes.White)
            End If
        End If
        Tool3.Visible = f_eventlogmon

        If f_procmon Then
            DrawDots(gr, CSng(Tool4.Left + Tool4.Width / 2), CSng(Tool4.Top + Tool4.Height / 2), -mainx / 12, 0)
            x = Tool4.Left - 2
            y = Tool4.Top - 2
            If e_procmon Then
                If s_procmon = 255 Then
                    DrawTool(gr, x, y, Brushes.Red, Brushes.White)
                Else
                    DrawTool(gr, x, y, Brushes.Lime, Brushes.White)
                End If
            Else
                DrawTool(gr, x, y, Brushes.Blue, Brushes.White)
            End If
        End If
        Tool4.Visible = f_procmon

        If f_regmon Then
            DrawDots(gr, CSng(Tool5.Left + Tool5.Width / 2), CSng(Tool5.Top + Tool5.Height / 2), -mainx / 16, -mainy / 16)
            x = Tool5.Left - 2
            y = Tool5.Top - 2
            If e_regmon Then
                If s_regmon = 255 Then
                    DrawTool(gr, x, y, Brushes.Red, Brushes.White)
                Else
                    DrawTool(gr, x, y, Brushes.Lime, Brushes.White)
                End If
            Else
                DrawTool(gr, x, y, Brushes.Blue, Brushes.White)
            End If
        End If
        Tool5.Visible = f_regmon

        If f_portmon Then
            DrawDots(gr, CSng(Tool6.Left + Tool6.Width / 2), CSng(Tool6.Top + Tool6.Height / 2), 0, -mainy / 16)
            x = Tool6.Left - 2
            y = Tool6.Top - 2
            If e_portmon Then
                If s_portmon = 255 Then
                    DrawTool(gr, x, y, Brushes.Red, Brushes.White)
                Else
                    DrawTool(gr, x, y, Brushes.Lime, Brushes.White)
                End If
            Else
                DrawTool(gr, x, y, Brushes.Blue, Brushes.White)
            End If
        End If
        Tool6.Visible = f_portmon


        ' The HTTP tool has no dotted link and is always drawn and shown, whatever e_http is.
        x = Tool7.Left - 2
        y = Tool7.Top - 2
        If e_http Then
            If s_http = 255 Then
                DrawTool(gr, x, y, Brushes.Red, Brushes.White)
            Else
                DrawTool(gr, x, y, Brushes.Lime, Brushes.White)
            End If
        Else
            DrawTool(gr, x, y, Brushes.Blue, Brushes.White)
        End If
        Tool7.Visible = True


        If f_tool8 Then
            DrawDots(gr, CSng(Tool8.Left + Tool8.Width / 2), CSng(Tool8.Top + Tool8.Height / 2), mainx / 12, 0)
            x = Tool8.Left - 2
            y = Tool8.Top - 2
            If e_tool8 Then
                If s_tool8 = 255 Then
                    DrawTool(gr, x, y, Brushes.Red, Brushes.White)
                Else
                    DrawTool(gr, x, y, Brushes.Lime, Brushes.White)
                End If
            Else
                DrawTool(gr, x, y, Brushes.Blue, Brushes.White)
            End If
        End If
        Tool8.Visible = f_tool8


        ' e_nms is forced on here, so the NMS icon is never blue: it is red when s_nms is 255 and
        ' lime otherwise.
        e_nms = True

        If f_nms Then
            DrawDots(gr, CSng(inet1.Left + inet1.Width / 2), CSng(inet1.Top + inet1.Height / 2), -mainx / 12, 0)


            x = inet1.Left - 2
            y = inet1.Top - 2
            If e_nms Then
                If s_nms = 255 Then
                    DrawTool(gr, x, y, Brushes.Red, Brushes.White)
                Else
                    DrawTool(gr, x, y, Brushes.Lime, Brushes.White)
                End If
            Else
                DrawTool(gr, x, y, Brushes.Blue, Brushes.White)
            End If
        End If
        inet1.Visible = f_nms


        ' The central icons are drawn last so they sit on top of the dot chains; Main1 is always
        ' lime and carries the status pie.
        Dim xl As Single = Main1.Left - Main1.Width / 2 + 2
        Dim yl As Single = Main1.Top - Main1.Height / 2 + 2


        DrawMain(gr, xl, yl, Brushes.Lime, Brushes.White)

        DrawStatusPie(gr, xl + 2, yl + 2, 56)

        xl = Main2.Left - Main2.Width / 2 + 2
        yl = Main2.Top - Main2.Height / 2 + 2


        ' Main2 and Main3 take their colour from s_gateway and s_internet rather than from a fixed
        ' brush.
        DrawMain(gr, xl, yl, s_gateway, Brushes.White)

        xl = Main3.Left - Main3.Width / 2 + 2
        yl = Main3.Top - Main3.Height / 2 + 2


        DrawMain(gr, xl, yl, s_internet, Brushes.White)

    End Sub


End Class

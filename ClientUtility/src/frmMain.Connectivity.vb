' Watches network connectivity and drives the form's embedded browser and tray icon. PingTimer
' calls UpdatePinging, which resolves and pings a gateway host and an internet host, turns each
' outcome into a status brush and a code from 0 to 2, and combines the two codes into the online
' flag, a tray icon and, when the result changes, a balloon. Every browser navigation is passed to
' RunWWWCmd first; a URL with a query string is flagged in wb.Tag, and once it loads the page is
' reloaded without the query and the menu is rebuilt. A separate timer counts ticks to schedule
' version checks while online, and balloonreason decides what a balloon click opens.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region " Declarations "

    ''' <summary>
    ''' Records what a click on the current balloon should do; bTI_BalloonClick acts only on
    ''' newversion.
    ''' </summary>
    Public Enum balloon_reason_click
        noclicking = 0
        newversion = 1
    End Enum

#End Region


#Region " UI Functions "

    Private Sub Tool5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tool5.Click
        wb.Visible = True
        ' These pages are read from the public_html folder under the per-user application data
        ' path, and the browser is shown first in case a right-click hid it.
        wb.Navigate(Application.UserAppDataPath + "\public_html\regmon.html")
    End Sub

    Private Sub Tool6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tool6.Click
        wb.Visible = True
        wb.Navigate(Application.UserAppDataPath + "\public_html\portmon.html")
    End Sub

    Private Sub Tool7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tool7.Click
        wb.Visible = True
        wb.Navigate(Application.UserAppDataPath + "\public_html\http.html")
    End Sub

    Private Sub wb_BeforeNavigate2(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_BeforeNavigate2Event) Handles wb.BeforeNavigate2
        ' RunWWWCmd sees every navigation, including the query-free reload started in
        ' NavigateComplete2, before the refresh flag is decided.
        RunWWWCmd(Me, e.uRL)

        ' InStr is 1-based and returns 0 when "?" is absent, so "regmon.html?x=1" sets the flag
        ' and "regmon.html" clears it.
        If InStr(e.uRL, "?", CompareMethod.Text) > 0 Then
            wb.Tag = "refreshit"
        Else
            wb.Tag = ""
        End If

    End Sub

    Private Sub Main1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Main1.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Only a right-click hides the browser; other buttons leave it as it is.
            wb.Visible = False
        End If
    End Sub

    Private Sub wb_NavigateComplete2(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_NavigateComplete2Event) Handles wb.NavigateComplete2
        If wb.Tag = "refreshit" Then
            ' Split with a limit of 2 keeps everything before the first "?", so
            ' "http.html?a=1?b=2" reloads "http.html"; that reload has no "?", so BeforeNavigate2
            ' clears the flag and the reload does not repeat.
            Dim temparr As String() = Split(wb.LocationURL, "?", 2)
            wb.Navigate(temparr(0))
            wb.Tag = ""
            wwwMENU(Me)
            Me.Refresh()
        End If
    End Sub

    Private Sub PingTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PingTimer.Tick
        UpdatePinging()
    End Sub

    ''' <summary>
    ''' Runs the gateway probe, then the internet probe, and stores the results in the form's shared
    ''' fields; callers use none of its result.
    ''' </summary>
    Private Function UpdatePinging()
        Dim gatewayresult As Integer
        Dim internetresult As Integer
        Dim IcmpEngine As New ICMPClass
        Dim HostEntry As System.Net.IPHostEntry
        Dim PingReply As ICMPClass.ICMPReplyStructure
        Dim balloonicon As HansBlomme.Windows.Forms.NotifyIcon.EBalloonIcon

        Try
            HostEntry = System.Net.Dns.Resolve(PingGateway)
            ' Only the first resolved address is pinged, and its status is compared by name, so
            ' any status other than Success counts as a failure (code 1).
            PingReply = IcmpEngine.Ping(HostEntry.AddressList(0).ToString, 2000, , 32)
            Dim s As String = PingReply.Status.ToString

            Select Case s
                Case "Success"
                    s_gateway = Brushes.Lime
                    gatewayresult = 0
                Case Else
                    s_gateway = Brushes.Red
                    gatewayresult = 1
            End Select

        Catch

            ' An exception during lookup or ping, such as an unresolvable host or an empty address
            ' list, gives yellow and code 2 rather than a failure.
            s_gateway = Brushes.Yellow
            gatewayresult = 2
        End Try


        Try
            HostEntry = System.Net.Dns.Resolve(PingInternet)
            PingReply = IcmpEngine.Ping(HostEntry.AddressList(0).ToString, 2000, , 32)
            Dim s As String = PingReply.Status.ToString

            Select Case s
                Case "Success"
                    s_internet = Brushes.Lime
                    internetresult = 0
                Case Else
                    s_internet = Brushes.Red
                    internetresult = 1
            End Select

        Catch

            If PingGateway = "127.0.0.1" Then
                s_internet = Brushes.Red
                internetresult = 1
            Else
                s_internet = Brushes.Yellow
                internetresult = 2
            End If
        End Try

        Dim resultkey As String
        Dim balloontext As String
        Dim reasontext As String

        resultkey = gatewayresult & "-" & internetresult

        ' The key joins both codes, so gateway 1 and internet 0 gives "1-0". Any working internet
        ' target means online, and says so, even if the gateway failed.
        Select Case resultkey
            Case "0-0"
                reasontext = "ok"
                online = True
            Case "0-1"
                reasontext = "err"
                online = False
            ' "0-2" is the only key that means info: the gateway answered, but the internet probe
            ' could not run.
            Case "0-2"
                reasontext = "info"
                online = False
            Case "1-0"
                reasontext = "ok"
                online = True
            Case "1-1"
                reasontext = "err"
                online = False
            Case "1-2"
                reasontext = "err"
                online = False
            Case "2-0"
                reasontext = "ok"
                online = True
            Case "2-1"
                reasontext = "err"
                online = False
            Case "2-2"
                reasontext = "err"
                online = False
            Case Else
                reasontext = "info"
                online = False
        End Select

        ' reasontext is always ok, info or err after the table above, so each run picks one of
        ' those three icons and texts.
        balloonicon = 0
        Select Case reasontext
            Case "ok"
                balloontext = "You're now online!"
                balloonicon = HansBlomme.Windows.Forms.NotifyIcon.EBalloonIcon.Info
                bTI.Icon = mLockOKIcon
            Case "info"
                balloontext = "The gateway is working but your probably not on the internet!"
                balloonicon = HansBlomme.Windows.Forms.NotifyIcon.EBalloonIcon.Warning
                bTI.Icon = mLockInfoIcon
            Case "err"
                balloontext = "You're not currently on the internet!"
                balloonicon = HansBlomme.Windows.Forms.NotifyIcon.EBalloonIcon.Error
                bTI.Icon = mLockErrorIcon
            Case Else
                bTI.Icon = mLockIcon
        End Select


        ' The balloon shows only when the state changes. The first run always shows it, because
        ' lastreason starts empty.
        If lastreason <> reasontext Then
            ' A click on a status balloon does nothing; only a new version's balloon opens a page.
            balloonreason = balloon_reason_click.noclicking
            ' The balloon stays up for 4000 ms.
            bTI.ShowBalloon(balloonicon, balloontext, "Cyrania Client Utility", 4000)
            lastreason = reasontext
        End If

        Me.Refresh()

    End Function

    Private Sub MenuItem29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem29.Click
        'Gateway
        Dim tempx As String
        tempx = InputBox("Please specify location we should ping to check Gateway status:", _
                        "Change Gateway Ping Location", PingGateway)
        ' InputBox returns "" on Cancel, so cancelling or re-entering the same host changes
        ' nothing; a new host is probed at once instead of waiting for the timer.
        If (tempx <> "" And tempx <> PingGateway) Then
            PingGateway = tempx
            Me.UpdatePinging()
        End If


    End Sub

    Private Sub MenuItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem31.Click
        'Internet
        Dim tempx As String
        tempx = InputBox("Please specify location we should ping to check Internet status:", _
                        "Change Internet Ping Location", PingInternet)
        ' Same rule as the gateway setting: an empty or unchanged entry is ignored.
        If (tempx <> "" And tempx <> PingInternet) Then
            PingInternet = tempx
            Me.UpdatePinging()
        End If


    End Sub

    Private Sub StartupTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartupTimer.Tick

        ' While the form is visible, it is moved to the bottom-right of the primary working area
        ' and then hidden, so it starts as a tray-only form.
        If Me.Visible = True Then
            Try
                ' Form.ActiveForm can be Nothing when the application is not active; the empty
                ' Catch skips the move, and the form is still hidden.
                Form.ActiveForm.Left = Screen.PrimaryScreen.WorkingArea.Width - Form.ActiveForm.Width
                Form.ActiveForm.Top = Screen.PrimaryScreen.WorkingArea.Height - Form.ActiveForm.Height
            Catch
            End Try
            Me.Hide()
            Me.Opacity = 100
        End If
        stime = stime + 1
        ' stime counts ticks; once it passes 2, the timer stops and the form is no longer
        ' auto-hidden.
        If stime > 2 Then StartupTimer.Enabled = False

    End Sub

    Private Sub Main1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Main1.Click

    End Sub

    Private Sub bTI_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles bTI.DoubleClick
        ' Stopping StartupTimer first keeps it from hiding the form again right after the
        ' double-click shows it.
        StartupTimer.Enabled = False
        Try
            Form.ActiveForm.Left = Screen.PrimaryScreen.WorkingArea.Width - Form.ActiveForm.Width
            Form.ActiveForm.Top = Screen.PrimaryScreen.WorkingArea.Height - Form.ActiveForm.Height
        Catch
        End Try
        Me.Opacity = 100
        Me.Show()

    End Sub

    Private Sub curversion_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles curversion.Tick
        ' Ticks are counted up to checkcurver; while offline the counter stays at that limit, so
        ' the check runs on the first tick after online becomes true.
        If curvertime < checkcurver Then
            curvertime += 1
        Else
            If online = True Then
                ' After each check the period becomes 120 ticks and the count restarts from 0.
                checkcurver = 120
                curvertime = 0
                ' The version page loads in an frmWeb that is never shown, with fm pointing back
                ' to this form.
                Dim lookat As New frmWeb
                lookat.fm = Me
                lookat.wb.Navigate2("http://www.netstatus.example/currentversion/")
            End If
        End If
    End Sub

    Private Sub bTI_BalloonClick(ByVal sender As Object) Handles bTI.BalloonClick
        ' Only a newversion balloon opens the site, in a visible frmWeb; a noclicking balloon does
        ' nothing.
        Select Case balloonreason
            Case balloon_reason_click.newversion
                Dim lookat As New frmWeb
                lookat.fm = Me
                lookat.wb.Navigate2("http://www.netstatus.example/")
                lookat.Show()

        End Select
    End Sub

#End Region


End Class

''' <summary>
''' A window on the netstatus pages. Made hidden for the version check, it reads the current
''' version from the currentversion page's title and goes away; shown, it is a plain browser window.
''' </summary>
Public Class frmWeb
    Inherits System.Windows.Forms.Form

    Public fm As frmMain

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Friend WithEvents wb As AxSHDocVw.AxWebBrowser

    Private Sub InitializeComponent()
        Me.wb = New AxSHDocVw.AxWebBrowser
        CType(Me.wb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.wb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wb.Name = "wb"
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Controls.Add(Me.wb)
        Me.Icon = mLockIcon
        Me.Name = "frmWeb"
        Me.Text = "Cyrania Client Utility - Network Status"
        CType(Me.wb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

#End Region

    Private Sub wb_DocumentComplete(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles wb.DocumentComplete
        If InStr(wb.LocationURL, "/currentversion/", CompareMethod.Text) = 0 Then Exit Sub

        ' The page's title is the current version; a page that did not load carries no version.
        Dim title As String = CType(wb.Document, mshtml.HTMLDocument).title
        If System.Text.RegularExpressions.Regex.IsMatch(title, "^\d+(\.\d+)+$") Then
            curver = title
            If curver <> cuver Then
                fm.balloonreason = frmMain.balloon_reason_click.newversion
                fm.bTI.ShowBalloon(HansBlomme.Windows.Forms.NotifyIcon.EBalloonIcon.Info, _
                    "Version " & curver & " of the Client Utility is available (this is " & cuver & "). Click here for details.", _
                    "Cyrania Client Utility", 4000)
            End If
        End If
        ' A window made only for the check does not stay behind.
        If Not Me.Visible Then Me.Dispose()
    End Sub

End Class

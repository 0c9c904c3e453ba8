''' <summary>
''' The monitors' and the HTTP server's Enabled flags, as ReadSettings/WriteSettings keep them on
''' Module1's fm. OK stores them and brings the pages and the window up to date; Cancel changes
''' nothing.
''' </summary>
Public Class frmPreferences
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' InitializeComponent reads the flags from Module1's fm, so fm must be set before this form is
    ''' made, and the boxes show fm as it is at that moment.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Friend WithEvents chkFileScanner As System.Windows.Forms.CheckBox
    Friend WithEvents chkUGMon As System.Windows.Forms.CheckBox
    Friend WithEvents chkEventLogMon As System.Windows.Forms.CheckBox
    Friend WithEvents chkProcMon As System.Windows.Forms.CheckBox
    Friend WithEvents chkRegMon As System.Windows.Forms.CheckBox
    Friend WithEvents chkPortMon As System.Windows.Forms.CheckBox
    Friend WithEvents chkHttp As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    ''' <summary>
    ''' Stacks the boxes 26 units apart from y=12, so row 6 (HTTP) sits at 168 and ends at 190,
    ''' above the buttons at 200. The tab order follows the row.
    ''' </summary>
    Private Function AddCheck(ByVal text As String, ByVal checked As Boolean, ByVal row As Integer) As CheckBox
        AddCheck = New CheckBox
        AddCheck.Text = text
        AddCheck.Checked = checked
        AddCheck.Location = New Point(16, 12 + row * 26)
        AddCheck.Size = New Size(260, 22)
        AddCheck.TabIndex = row
        Me.Controls.Add(AddCheck)
    End Function

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.chkFileScanner = AddCheck("File Scanner enabled", fm.e_filescanner, 0)
        Me.chkUGMon = AddCheck("Users/Groups Monitor enabled", fm.e_ugmon, 1)
        Me.chkEventLogMon = AddCheck("EventLog Monitor enabled", fm.e_eventlogmon, 2)
        Me.chkProcMon = AddCheck("Process Monitor enabled", fm.e_procmon, 3)
        Me.chkRegMon = AddCheck("Registry Monitor enabled", fm.e_regmon, 4)
        Me.chkPortMon = AddCheck("Port Monitor enabled", fm.e_portmon, 5)
        Me.chkHttp = AddCheck("HTTP Server enabled", fm.e_http, 6)
        Me.btnOK = New Button
        Me.btnOK.Text = "OK"
        Me.btnOK.Location = New Point(112, 200)
        Me.btnOK.TabIndex = 7
        Me.btnCancel = New Button
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.DialogResult = DialogResult.Cancel
        Me.btnCancel.Location = New Point(196, 200)
        Me.btnCancel.TabIndex = 8
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New Size(288, 236)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Name = "frmPreferences"
        Me.Text = "Preferences"
        Me.ResumeLayout(False)
    End Sub

#End Region

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Taken before the flags are overwritten, so the web server is started or stopped only
        ' when the HTTP choice changed.
        Dim httpwas As Boolean = fm.e_http

        fm.e_filescanner = chkFileScanner.Checked
        fm.e_ugmon = chkUGMon.Checked
        fm.e_eventlogmon = chkEventLogMon.Checked
        fm.e_procmon = chkProcMon.Checked
        fm.e_regmon = chkRegMon.Checked
        fm.e_portmon = chkPortMon.Checked
        fm.e_http = chkHttp.Checked
        ' NMS participation is frmNMS's: it is written back as it is stored.
        fm.e_nms = CBool(pRegistry.ReadRegValue("NMS Enabled", 0))
        ' Writes all eight flags as 1 or 0 in one pass.
        WriteSettings(fm)

        ' As after RunWWWCmd: the pages, the menu page, the web server and the window follow.
        WWW.wwwFileScanner(fm, fm.e_filescanner)
        WWW.wwwUGMon(fm, fm.e_ugmon)
        WWW.wwwEventLogMon(fm, fm.e_eventlogmon)
        WWW.wwwProcMon(fm, fm.e_procmon)
        WWW.wwwRegMon(fm, fm.e_regmon)
        WWW.wwwPortMon(fm, fm.e_portmon)
        WWW.wwwHTTP(fm, fm.e_http)
        WWW.wwwMENU(fm)
        If fm.e_http <> httpwas Then
            If fm.e_http Then fm.ws.StartWebServer(fm) Else fm.ws.StopWebServer()
        End If
        ' Repaints the main window so it shows the new flags.
        fm.Refresh()

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class

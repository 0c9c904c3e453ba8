''' <summary>
''' NMS participation: whether the Network Monitoring System collectors run (NMS Enabled, which
''' CallNow reads) and the server that RunTools pings first (Server Location). OK stores both.
''' </summary>
Public Class frmNMS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by ShowNMS before ShowDialog; btnOK_Click writes e_nms through it, so it must be set
    ''' before OK is pressed.
    ''' </summary>
    Public fm As frmMain

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Friend WithEvents chkNMS As System.Windows.Forms.CheckBox
    Friend WithEvents lblServer As System.Windows.Forms.Label
    Friend WithEvents txtServer As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    Private Sub InitializeComponent()
        Me.chkNMS = New CheckBox
        Me.lblServer = New Label
        Me.txtServer = New TextBox
        Me.btnOK = New Button
        Me.btnCancel = New Button
        Me.SuspendLayout()
        Me.chkNMS.Text = "Participate in the Network Monitoring System"
        Me.chkNMS.Location = New Point(16, 12)
        Me.chkNMS.Size = New Size(320, 22)
        Me.chkNMS.TabIndex = 0
        Me.lblServer.Text = "NMS server:"
        Me.lblServer.Location = New Point(16, 46)
        Me.lblServer.Size = New Size(90, 20)
        Me.txtServer.Location = New Point(108, 44)
        Me.txtServer.Size = New Size(228, 20)
        Me.txtServer.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.Location = New Point(180, 80)
        Me.btnOK.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.DialogResult = DialogResult.Cancel
        Me.btnCancel.Location = New Point(262, 80)
        Me.btnCancel.TabIndex = 3
        Me.Controls.AddRange(New Control() {Me.chkNMS, Me.lblServer, Me.txtServer, Me.btnOK, Me.btnCancel})
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New Size(352, 116)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Name = "frmNMS"
        Me.Text = "NMS Participation"
        Me.ResumeLayout(False)
    End Sub

#End Region

    ''' <summary>
    ''' A missing NMS Enabled value reads as 0, which leaves the box unchecked, and a missing Server
    ''' Location fills in the default host.
    ''' </summary>
    Private Sub frmNMS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkNMS.Checked = CBool(pRegistry.ReadRegValue("NMS Enabled", 0))
        txtServer.Text = pRegistry.ReadRegValue("Server Location", "monitoring.server.example")
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Kept in memory as well as stored, so a later WriteSettings, which writes every flag from
        ' fm, keeps this choice.
        fm.e_nms = chkNMS.Checked
        pRegistry.WriteRegValue("NMS Enabled", IIf(chkNMS.Checked, 1, 0))
        pRegistry.WriteRegValue("Server Location", txtServer.Text)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class

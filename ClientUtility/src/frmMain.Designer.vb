Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Main2 = New System.Windows.Forms.PictureBox
        Me.GatewayMenu = New System.Windows.Forms.ContextMenu
        Me.MenuItem29 = New System.Windows.Forms.MenuItem
        Me.MenuItem30 = New System.Windows.Forms.MenuItem
        Me.Main3 = New System.Windows.Forms.PictureBox
        Me.InternetMenu = New System.Windows.Forms.ContextMenu
        Me.MenuItem31 = New System.Windows.Forms.MenuItem
        Me.MenuItem32 = New System.Windows.Forms.MenuItem
        Me.Tool1 = New System.Windows.Forms.PictureBox
        Me.FileScannerMenu = New System.Windows.Forms.ContextMenu
        Me.MenuItem20 = New System.Windows.Forms.MenuItem
        Me.Tool2 = New System.Windows.Forms.PictureBox
        Me.UGMonMenu = New System.Windows.Forms.ContextMenu
        Me.MenuItem21 = New System.Windows.Forms.MenuItem
        Me.Tool3 = New System.Windows.Forms.PictureBox
        Me.EventLogMonMenu = New System.Windows.Forms.ContextMenu
        Me.MenuItem22 = New System.Windows.Forms.MenuItem
        Me.Tool4 = New System.Windows.Forms.PictureBox
        Me.ProcMonMenu = New System.Windows.Forms.ContextMenu
        Me.MenuItem23 = New System.Windows.Forms.MenuItem
        Me.Tool5 = New System.Windows.Forms.PictureBox
        Me.RegMonMenu = New System.Windows.Forms.ContextMenu
        Me.MenuItem24 = New System.Windows.Forms.MenuItem
        Me.Tool6 = New System.Windows.Forms.PictureBox
        Me.PortMonMenu = New System.Windows.Forms.ContextMenu
        Me.MenuItem25 = New System.Windows.Forms.MenuItem
        Me.inet1 = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.wb = New AxSHDocVw.AxWebBrowser
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.MaintenanceToolsLink = New System.Windows.Forms.LinkLabel
        Me.CustomerServiceLink = New System.Windows.Forms.LinkLabel
        Me.PCReportLink = New System.Windows.Forms.LinkLabel
        Me.ReportProblemLink = New System.Windows.Forms.LinkLabel
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.problembar5 = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.problembar4 = New System.Windows.Forms.PictureBox
        Me.problembar3 = New System.Windows.Forms.PictureBox
        Me.problembar2 = New System.Windows.Forms.PictureBox
        Me.problembar1 = New System.Windows.Forms.PictureBox
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.MenuItem18 = New System.Windows.Forms.MenuItem
        Me.MenuItem19 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.Main1 = New System.Windows.Forms.PictureBox
        Me.MainNodeMenu = New System.Windows.Forms.ContextMenu
        Me.MenuItem28 = New System.Windows.Forms.MenuItem
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.InterfaceTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ToolsTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Tool7 = New System.Windows.Forms.PictureBox
        Me.HttpMenu = New System.Windows.Forms.ContextMenu
        Me.MenuItem26 = New System.Windows.Forms.MenuItem
        Me.MenuItem27 = New System.Windows.Forms.MenuItem
        Me.Tool8 = New System.Windows.Forms.PictureBox
        Me.PingTimer = New System.Windows.Forms.Timer(Me.components)
        Me.StartupTimer = New System.Windows.Forms.Timer(Me.components)
        Me.curversion = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.wb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = resources.GetString("Label1.AccessibleDescription")
        Me.Label1.AccessibleName = resources.GetString("Label1.AccessibleName")
        Me.Label1.Anchor = CType(resources.GetObject("Label1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = CType(resources.GetObject("Label1.AutoSize"), Boolean)
        Me.Label1.Dock = CType(resources.GetObject("Label1.Dock"), System.Windows.Forms.DockStyle)
        Me.Label1.Enabled = CType(resources.GetObject("Label1.Enabled"), Boolean)
        Me.Label1.Font = CType(resources.GetObject("Label1.Font"), System.Drawing.Font)
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = CType(resources.GetObject("Label1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label1.ImageIndex = CType(resources.GetObject("Label1.ImageIndex"), Integer)
        Me.Label1.ImeMode = CType(resources.GetObject("Label1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label1.Location = CType(resources.GetObject("Label1.Location"), System.Drawing.Point)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = CType(resources.GetObject("Label1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label1.Size = CType(resources.GetObject("Label1.Size"), System.Drawing.Size)
        Me.Label1.TabIndex = CType(resources.GetObject("Label1.TabIndex"), Integer)
        Me.Label1.Text = resources.GetString("Label1.Text")
        Me.Label1.TextAlign = CType(resources.GetObject("Label1.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label1.Visible = CType(resources.GetObject("Label1.Visible"), Boolean)
        '
        'Main2
        '
        Me.Main2.AccessibleDescription = resources.GetString("Main2.AccessibleDescription")
        Me.Main2.AccessibleName = resources.GetString("Main2.AccessibleName")
        Me.Main2.Anchor = CType(resources.GetObject("Main2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Main2.BackColor = System.Drawing.Color.Transparent
        Me.Main2.BackgroundImage = CType(resources.GetObject("Main2.BackgroundImage"), System.Drawing.Image)
        Me.Main2.ContextMenu = Me.GatewayMenu
        Me.Main2.Dock = CType(resources.GetObject("Main2.Dock"), System.Windows.Forms.DockStyle)
        Me.Main2.Enabled = CType(resources.GetObject("Main2.Enabled"), Boolean)
        Me.Main2.Font = CType(resources.GetObject("Main2.Font"), System.Drawing.Font)
        Me.Main2.Image = CType(resources.GetObject("Main2.Image"), System.Drawing.Image)
        Me.Main2.ImeMode = CType(resources.GetObject("Main2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Main2.Location = CType(resources.GetObject("Main2.Location"), System.Drawing.Point)
        Me.Main2.Name = "Main2"
        Me.Main2.RightToLeft = CType(resources.GetObject("Main2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Main2.Size = CType(resources.GetObject("Main2.Size"), System.Drawing.Size)
        Me.Main2.SizeMode = CType(resources.GetObject("Main2.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.Main2.TabIndex = CType(resources.GetObject("Main2.TabIndex"), Integer)
        Me.Main2.TabStop = False
        Me.Main2.Text = resources.GetString("Main2.Text")
        Me.Main2.Visible = CType(resources.GetObject("Main2.Visible"), Boolean)
        '
        'GatewayMenu
        '
        Me.GatewayMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem29, Me.MenuItem30})
        Me.GatewayMenu.RightToLeft = CType(resources.GetObject("GatewayMenu.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MenuItem29
        '
        Me.MenuItem29.Enabled = CType(resources.GetObject("MenuItem29.Enabled"), Boolean)
        Me.MenuItem29.Index = 0
        Me.MenuItem29.Shortcut = CType(resources.GetObject("MenuItem29.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem29.ShowShortcut = CType(resources.GetObject("MenuItem29.ShowShortcut"), Boolean)
        Me.MenuItem29.Text = resources.GetString("MenuItem29.Text")
        Me.MenuItem29.Visible = CType(resources.GetObject("MenuItem29.Visible"), Boolean)
        '
        'MenuItem30
        '
        Me.MenuItem30.Enabled = CType(resources.GetObject("MenuItem30.Enabled"), Boolean)
        Me.MenuItem30.Index = 1
        Me.MenuItem30.Shortcut = CType(resources.GetObject("MenuItem30.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem30.ShowShortcut = CType(resources.GetObject("MenuItem30.ShowShortcut"), Boolean)
        Me.MenuItem30.Text = resources.GetString("MenuItem30.Text")
        Me.MenuItem30.Visible = CType(resources.GetObject("MenuItem30.Visible"), Boolean)
        '
        'Main3
        '
        Me.Main3.AccessibleDescription = resources.GetString("Main3.AccessibleDescription")
        Me.Main3.AccessibleName = resources.GetString("Main3.AccessibleName")
        Me.Main3.Anchor = CType(resources.GetObject("Main3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Main3.BackColor = System.Drawing.Color.Transparent
        Me.Main3.BackgroundImage = CType(resources.GetObject("Main3.BackgroundImage"), System.Drawing.Image)
        Me.Main3.ContextMenu = Me.InternetMenu
        Me.Main3.Dock = CType(resources.GetObject("Main3.Dock"), System.Windows.Forms.DockStyle)
        Me.Main3.Enabled = CType(resources.GetObject("Main3.Enabled"), Boolean)
        Me.Main3.Font = CType(resources.GetObject("Main3.Font"), System.Drawing.Font)
        Me.Main3.Image = CType(resources.GetObject("Main3.Image"), System.Drawing.Image)
        Me.Main3.ImeMode = CType(resources.GetObject("Main3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Main3.Location = CType(resources.GetObject("Main3.Location"), System.Drawing.Point)
        Me.Main3.Name = "Main3"
        Me.Main3.RightToLeft = CType(resources.GetObject("Main3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Main3.Size = CType(resources.GetObject("Main3.Size"), System.Drawing.Size)
        Me.Main3.SizeMode = CType(resources.GetObject("Main3.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.Main3.TabIndex = CType(resources.GetObject("Main3.TabIndex"), Integer)
        Me.Main3.TabStop = False
        Me.Main3.Text = resources.GetString("Main3.Text")
        Me.Main3.Visible = CType(resources.GetObject("Main3.Visible"), Boolean)
        '
        'InternetMenu
        '
        Me.InternetMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem31, Me.MenuItem32})
        Me.InternetMenu.RightToLeft = CType(resources.GetObject("InternetMenu.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MenuItem31
        '
        Me.MenuItem31.Enabled = CType(resources.GetObject("MenuItem31.Enabled"), Boolean)
        Me.MenuItem31.Index = 0
        Me.MenuItem31.Shortcut = CType(resources.GetObject("MenuItem31.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem31.ShowShortcut = CType(resources.GetObject("MenuItem31.ShowShortcut"), Boolean)
        Me.MenuItem31.Text = resources.GetString("MenuItem31.Text")
        Me.MenuItem31.Visible = CType(resources.GetObject("MenuItem31.Visible"), Boolean)
        '
        'MenuItem32
        '
        Me.MenuItem32.Enabled = CType(resources.GetObject("MenuItem32.Enabled"), Boolean)
        Me.MenuItem32.Index = 1
        Me.MenuItem32.Shortcut = CType(resources.GetObject("MenuItem32.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem32.ShowShortcut = CType(resources.GetObject("MenuItem32.ShowShortcut"), Boolean)
        Me.MenuItem32.Text = resources.GetString("MenuItem32.Text")
        Me.MenuItem32.Visible = CType(resources.GetObject("MenuItem32.Visible"), Boolean)
        '
        'Tool1
        '
        Me.Tool1.AccessibleDescription = resources.GetString("Tool1.AccessibleDescription")
        Me.Tool1.AccessibleName = resources.GetString("Tool1.AccessibleName")
        Me.Tool1.Anchor = CType(resources.GetObject("Tool1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Tool1.BackColor = System.Drawing.Color.Transparent
        Me.Tool1.BackgroundImage = CType(resources.GetObject("Tool1.BackgroundImage"), System.Drawing.Image)
        Me.Tool1.ContextMenu = Me.FileScannerMenu
        Me.Tool1.Dock = CType(resources.GetObject("Tool1.Dock"), System.Windows.Forms.DockStyle)
        Me.Tool1.Enabled = CType(resources.GetObject("Tool1.Enabled"), Boolean)
        Me.Tool1.Font = CType(resources.GetObject("Tool1.Font"), System.Drawing.Font)
        Me.Tool1.Image = CType(resources.GetObject("Tool1.Image"), System.Drawing.Image)
        Me.Tool1.ImeMode = CType(resources.GetObject("Tool1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Tool1.Location = CType(resources.GetObject("Tool1.Location"), System.Drawing.Point)
        Me.Tool1.Name = "Tool1"
        Me.Tool1.RightToLeft = CType(resources.GetObject("Tool1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Tool1.Size = CType(resources.GetObject("Tool1.Size"), System.Drawing.Size)
        Me.Tool1.SizeMode = CType(resources.GetObject("Tool1.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.Tool1.TabIndex = CType(resources.GetObject("Tool1.TabIndex"), Integer)
        Me.Tool1.TabStop = False
        Me.Tool1.Text = resources.GetString("Tool1.Text")
        Me.Tool1.Visible = CType(resources.GetObject("Tool1.Visible"), Boolean)
        '
        'FileScannerMenu
        '
        Me.FileScannerMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem20})
        Me.FileScannerMenu.RightToLeft = CType(resources.GetObject("FileScannerMenu.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MenuItem20
        '
        Me.MenuItem20.Enabled = CType(resources.GetObject("MenuItem20.Enabled"), Boolean)
        Me.MenuItem20.Index = 0
        Me.MenuItem20.Shortcut = CType(resources.GetObject("MenuItem20.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem20.ShowShortcut = CType(resources.GetObject("MenuItem20.ShowShortcut"), Boolean)
        Me.MenuItem20.Text = resources.GetString("MenuItem20.Text")
        Me.MenuItem20.Visible = CType(resources.GetObject("MenuItem20.Visible"), Boolean)
        '
        'Tool2
        '
        Me.Tool2.AccessibleDescription = resources.GetString("Tool2.AccessibleDescription")
        Me.Tool2.AccessibleName = resources.GetString("Tool2.AccessibleName")
        Me.Tool2.Anchor = CType(resources.GetObject("Tool2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Tool2.BackColor = System.Drawing.Color.Transparent
        Me.Tool2.BackgroundImage = CType(resources.GetObject("Tool2.BackgroundImage"), System.Drawing.Image)
        Me.Tool2.ContextMenu = Me.UGMonMenu
        Me.Tool2.Dock = CType(resources.GetObject("Tool2.Dock"), System.Windows.Forms.DockStyle)
        Me.Tool2.Enabled = CType(resources.GetObject("Tool2.Enabled"), Boolean)
        Me.Tool2.Font = CType(resources.GetObject("Tool2.Font"), System.Drawing.Font)
        Me.Tool2.Image = CType(resources.GetObject("Tool2.Image"), System.Drawing.Image)
        Me.Tool2.ImeMode = CType(resources.GetObject("Tool2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Tool2.Location = CType(resources.GetObject("Tool2.Location"), System.Drawing.Point)
        Me.Tool2.Name = "Tool2"
        Me.Tool2.RightToLeft = CType(resources.GetObject("Tool2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Tool2.Size = CType(resources.GetObject("Tool2.Size"), System.Drawing.Size)
        Me.Tool2.SizeMode = CType(resources.GetObject("Tool2.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.Tool2.TabIndex = CType(resources.GetObject("Tool2.TabIndex"), Integer)
        Me.Tool2.TabStop = False
        Me.Tool2.Text = resources.GetString("Tool2.Text")
        Me.Tool2.Visible = CType(resources.GetObject("Tool2.Visible"), Boolean)
        '
        'UGMonMenu
        '
        Me.UGMonMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem21})
        Me.UGMonMenu.RightToLeft = CType(resources.GetObject("UGMonMenu.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MenuItem21
        '
        Me.MenuItem21.Enabled = CType(resources.GetObject("MenuItem21.Enabled"), Boolean)
        Me.MenuItem21.Index = 0
        Me.MenuItem21.Shortcut = CType(resources.GetObject("MenuItem21.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem21.ShowShortcut = CType(resources.GetObject("MenuItem21.ShowShortcut"), Boolean)
        Me.MenuItem21.Text = resources.GetString("MenuItem21.Text")
        Me.MenuItem21.Visible = CType(resources.GetObject("MenuItem21.Visible"), Boolean)
        '
        'Tool3
        '
        Me.Tool3.AccessibleDescription = resources.GetString("Tool3.AccessibleDescription")
        Me.Tool3.AccessibleName = resources.GetString("Tool3.AccessibleName")
        Me.Tool3.Anchor = CType(resources.GetObject("Tool3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Tool3.BackColor = System.Drawing.Color.Transparent
        Me.Tool3.BackgroundImage = CType(resources.GetObject("Tool3.BackgroundImage"), System.Drawing.Image)
        Me.Tool3.ContextMenu = Me.EventLogMonMenu
        Me.Tool3.Dock = CType(resources.GetObject("Tool3.Dock"), System.Windows.Forms.DockStyle)
        Me.Tool3.Enabled = CType(resources.GetObject("Tool3.Enabled"), Boolean)
        Me.Tool3.Font = CType(resources.GetObject("Tool3.Font"), System.Drawing.Font)
        Me.Tool3.Image = CType(resources.GetObject("Tool3.Image"), System.Drawing.Image)
        Me.Tool3.ImeMode = CType(resources.GetObject("Tool3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Tool3.Location = CType(resources.GetObject("Tool3.Location"), System.Drawing.Point)
        Me.Tool3.Name = "Tool3"
        Me.Tool3.RightToLeft = CType(resources.GetObject("Tool3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Tool3.Size = CType(resources.GetObject("Tool3.Size"), System.Drawing.Size)
        Me.Tool3.SizeMode = CType(resources.GetObject("Tool3.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.Tool3.TabIndex = CType(resources.GetObject("Tool3.TabIndex"), Integer)
        Me.Tool3.TabStop = False
        Me.Tool3.Text = resources.GetString("Tool3.Text")
        Me.Tool3.Visible = CType(resources.GetObject("Tool3.Visible"), Boolean)
        '
        'EventLogMonMenu
        '
        Me.EventLogMonMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem22})
        Me.EventLogMonMenu.RightToLeft = CType(resources.GetObject("EventLogMonMenu.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MenuItem22
        '
        Me.MenuItem22.Enabled = CType(resources.GetObject("MenuItem22.Enabled"), Boolean)
        Me.MenuItem22.Index = 0
        Me.MenuItem22.Shortcut = CType(resources.GetObject("MenuItem22.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem22.ShowShortcut = CType(resources.GetObject("MenuItem22.ShowShortcut"), Boolean)
        Me.MenuItem22.Text = resources.GetString("MenuItem22.Text")
        Me.MenuItem22.Visible = CType(resources.GetObject("MenuItem22.Visible"), Boolean)
        '
        'Tool4
        '
        Me.Tool4.AccessibleDescription = resources.GetString("Tool4.AccessibleDescription")
        Me.Tool4.AccessibleName = resources.GetString("Tool4.AccessibleName")
        Me.Tool4.Anchor = CType(resources.GetObject("Tool4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Tool4.BackColor = System.Drawing.Color.Transparent
        Me.Tool4.BackgroundImage = CType(resources.GetObject("Tool4.BackgroundImage"), System.Drawing.Image)
        Me.Tool4.ContextMenu = Me.ProcMonMenu
        Me.Tool4.Dock = CType(resources.GetObject("Tool4.Dock"), System.Windows.Forms.DockStyle)
        Me.Tool4.Enabled = CType(resources.GetObject("Tool4.Enabled"), Boolean)
        Me.Tool4.Font = CType(resources.GetObject("Tool4.Font"), System.Drawing.Font)
        Me.Tool4.Image = CType(resources.GetObject("Tool4.Image"), System.Drawing.Image)
        Me.Tool4.ImeMode = CType(resources.GetObject("Tool4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Tool4.Location = CType(resources.GetObject("Tool4.Location"), System.Drawing.Point)
        Me.Tool4.Name = "Tool4"
        Me.Tool4.RightToLeft = CType(resources.GetObject("Tool4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Tool4.Size = CType(resources.GetObject("Tool4.Size"), System.Drawing.Size)
        Me.Tool4.SizeMode = CType(resources.GetObject("Tool4.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.Tool4.TabIndex = CType(resources.GetObject("Tool4.TabIndex"), Integer)
        Me.Tool4.TabStop = False
        Me.Tool4.Text = resources.GetString("Tool4.Text")
        Me.Tool4.Visible = CType(resources.GetObject("Tool4.Visible"), Boolean)
        '
        'ProcMonMenu
        '
        Me.ProcMonMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem23})
        Me.ProcMonMenu.RightToLeft = CType(resources.GetObject("ProcMonMenu.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MenuItem23
        '
        Me.MenuItem23.Enabled = CType(resources.GetObject("MenuItem23.Enabled"), Boolean)
        Me.MenuItem23.Index = 0
        Me.MenuItem23.Shortcut = CType(resources.GetObject("MenuItem23.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem23.ShowShortcut = CType(resources.GetObject("MenuItem23.ShowShortcut"), Boolean)
        Me.MenuItem23.Text = resources.GetString("MenuItem23.Text")
        Me.MenuItem23.Visible = CType(resources.GetObject("MenuItem23.Visible"), Boolean)
        '
        'Tool5
        '
        Me.Tool5.AccessibleDescription = resources.GetString("Tool5.AccessibleDescription")
        Me.Tool5.AccessibleName = resources.GetString("Tool5.AccessibleName")
        Me.Tool5.Anchor = CType(resources.GetObject("Tool5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Tool5.BackColor = System.Drawing.Color.Transparent
        Me.Tool5.BackgroundImage = CType(resources.GetObject("Tool5.BackgroundImage"), System.Drawing.Image)
        Me.Tool5.ContextMenu = Me.RegMonMenu
        Me.Tool5.Dock = CType(resources.GetObject("Tool5.Dock"), System.Windows.Forms.DockStyle)
        Me.Tool5.Enabled = CType(resources.GetObject("Tool5.Enabled"), Boolean)
        Me.Tool5.Font = CType(resources.GetObject("Tool5.Font"), System.Drawing.Font)
        Me.Tool5.Image = CType(resources.GetObject("Tool5.Image"), System.Drawing.Image)
        Me.Tool5.ImeMode = CType(resources.GetObject("Tool5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Tool5.Location = CType(resources.GetObject("Tool5.Location"), System.Drawing.Point)
        Me.Tool5.Name = "Tool5"
        Me.Tool5.RightToLeft = CType(resources.GetObject("Tool5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Tool5.Size = CType(resources.GetObject("Tool5.Size"), System.Drawing.Size)
        Me.Tool5.SizeMode = CType(resources.GetObject("Tool5.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.Tool5.TabIndex = CType(resources.GetObject("Tool5.TabIndex"), Integer)
        Me.Tool5.TabStop = False
        Me.Tool5.Text = resources.GetString("Tool5.Text")
        Me.Tool5.Visible = CType(resources.GetObject("Tool5.Visible"), Boolean)
        '
        'RegMonMenu
        '
        Me.RegMonMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem24})
        Me.RegMonMenu.RightToLeft = CType(resources.GetObject("RegMonMenu.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MenuItem24
        '
        Me.MenuItem24.Enabled = CType(resources.GetObject("MenuItem24.Enabled"), Boolean)
        Me.MenuItem24.Index = 0
        Me.MenuItem24.Shortcut = CType(resources.GetObject("MenuItem24.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem24.ShowShortcut = CType(resources.GetObject("MenuItem24.ShowShortcut"), Boolean)
        Me.MenuItem24.Text = resources.GetString("MenuItem24.Text")
        Me.MenuItem24.Visible = CType(resources.GetObject("MenuItem24.Visible"), Boolean)
        '
        'Tool6
        '
        Me.Tool6.AccessibleDescription = resources.GetString("Tool6.AccessibleDescription")
        Me.Tool6.AccessibleName = resources.GetString("Tool6.AccessibleName")
        Me.Tool6.Anchor = CType(resources.GetObject("Tool6.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Tool6.BackColor = System.Drawing.Color.Transparent
        Me.Tool6.BackgroundImage = CType(resources.GetObject("Tool6.BackgroundImage"), System.Drawing.Image)
        Me.Tool6.ContextMenu = Me.PortMonMenu
        Me.Tool6.Dock = CType(resources.GetObject("Tool6.Dock"), System.Windows.Forms.DockStyle)
        Me.Tool6.Enabled = CType(resources.GetObject("Tool6.Enabled"), Boolean)
        Me.Tool6.Font = CType(resources.GetObject("Tool6.Font"), System.Drawing.Font)
        Me.Tool6.Image = CType(resources.GetObject("Tool6.Image"), System.Drawing.Image)
        Me.Tool6.ImeMode = CType(resources.GetObject("Tool6.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Tool6.Location = CType(resources.GetObject("Tool6.Location"), System.Drawing.Point)
        Me.Tool6.Name = "Tool6"
        Me.Tool6.RightToLeft = CType(resources.GetObject("Tool6.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Tool6.Size = CType(resources.GetObject("Tool6.Size"), System.Drawing.Size)
        Me.Tool6.SizeMode = CType(resources.GetObject("Tool6.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.Tool6.TabIndex = CType(resources.GetObject("Tool6.TabIndex"), Integer)
        Me.Tool6.TabStop = False
        Me.Tool6.Text = resources.GetString("Tool6.Text")
        Me.Tool6.Visible = CType(resources.GetObject("Tool6.Visible"), Boolean)
        '
        'PortMonMenu
        '
        Me.PortMonMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem25})
        Me.PortMonMenu.RightToLeft = CType(resources.GetObject("PortMonMenu.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MenuItem25
        '
        Me.MenuItem25.Enabled = CType(resources.GetObject("MenuItem25.Enabled"), Boolean)
        Me.MenuItem25.Index = 0
        Me.MenuItem25.Shortcut = CType(resources.GetObject("MenuItem25.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem25.ShowShortcut = CType(resources.GetObject("MenuItem25.ShowShortcut"), Boolean)
        Me.MenuItem25.Text = resources.GetString("MenuItem25.Text")
        Me.MenuItem25.Visible = CType(resources.GetObject("MenuItem25.Visible"), Boolean)
        '
        'inet1
        '
        Me.inet1.AccessibleDescription = resources.GetString("inet1.AccessibleDescription")
        Me.inet1.AccessibleName = resources.GetString("inet1.AccessibleName")
        Me.inet1.Anchor = CType(resources.GetObject("inet1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.inet1.BackColor = System.Drawing.Color.Transparent
        Me.inet1.BackgroundImage = CType(resources.GetObject("inet1.BackgroundImage"), System.Drawing.Image)
        Me.inet1.Dock = CType(resources.GetObject("inet1.Dock"), System.Windows.Forms.DockStyle)
        Me.inet1.Enabled = CType(resources.GetObject("inet1.Enabled"), Boolean)
        Me.inet1.Font = CType(resources.GetObject("inet1.Font"), System.Drawing.Font)
        Me.inet1.Image = CType(resources.GetObject("inet1.Image"), System.Drawing.Image)
        Me.inet1.ImeMode = CType(resources.GetObject("inet1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.inet1.Location = CType(resources.GetObject("inet1.Location"), System.Drawing.Point)
        Me.inet1.Name = "inet1"
        Me.inet1.RightToLeft = CType(resources.GetObject("inet1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.inet1.Size = CType(resources.GetObject("inet1.Size"), System.Drawing.Size)
        Me.inet1.SizeMode = CType(resources.GetObject("inet1.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.inet1.TabIndex = CType(resources.GetObject("inet1.TabIndex"), Integer)
        Me.inet1.TabStop = False
        Me.inet1.Text = resources.GetString("inet1.Text")
        Me.inet1.Visible = CType(resources.GetObject("inet1.Visible"), Boolean)
        '
        'Panel1
        '
        Me.Panel1.AccessibleDescription = resources.GetString("Panel1.AccessibleDescription")
        Me.Panel1.AccessibleName = resources.GetString("Panel1.AccessibleName")
        Me.Panel1.Anchor = CType(resources.GetObject("Panel1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = CType(resources.GetObject("Panel1.AutoScroll"), Boolean)
        Me.Panel1.AutoScrollMargin = CType(resources.GetObject("Panel1.AutoScrollMargin"), System.Drawing.Size)
        Me.Panel1.AutoScrollMinSize = CType(resources.GetObject("Panel1.AutoScrollMinSize"), System.Drawing.Size)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.Controls.Add(Me.wb)
        Me.Panel1.Controls.Add(Me.ListBox1)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.MaintenanceToolsLink)
        Me.Panel1.Controls.Add(Me.CustomerServiceLink)
        Me.Panel1.Controls.Add(Me.PCReportLink)
        Me.Panel1.Controls.Add(Me.ReportProblemLink)
        Me.Panel1.Controls.Add(Me.PictureBox4)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.problembar5)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.problembar4)
        Me.Panel1.Controls.Add(Me.problembar3)
        Me.Panel1.Controls.Add(Me.problembar2)
        Me.Panel1.Controls.Add(Me.problembar1)
        Me.Panel1.Dock = CType(resources.GetObject("Panel1.Dock"), System.Windows.Forms.DockStyle)
        Me.Panel1.Enabled = CType(resources.GetObject("Panel1.Enabled"), Boolean)
        Me.Panel1.Font = CType(resources.GetObject("Panel1.Font"), System.Drawing.Font)
        Me.Panel1.ImeMode = CType(resources.GetObject("Panel1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Panel1.Location = CType(resources.GetObject("Panel1.Location"), System.Drawing.Point)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.RightToLeft = CType(resources.GetObject("Panel1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Panel1.Size = CType(resources.GetObject("Panel1.Size"), System.Drawing.Size)
        Me.Panel1.TabIndex = CType(resources.GetObject("Panel1.TabIndex"), Integer)
        Me.Panel1.Text = resources.GetString("Panel1.Text")
        Me.Panel1.Visible = CType(resources.GetObject("Panel1.Visible"), Boolean)
        '
        'wb
        '
        Me.wb.AccessibleDescription = resources.GetString("wb.AccessibleDescription")
        Me.wb.AccessibleName = resources.GetString("wb.AccessibleName")
        Me.wb.Anchor = CType(resources.GetObject("wb.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.wb.BackgroundImage = CType(resources.GetObject("wb.BackgroundImage"), System.Drawing.Image)
        Me.wb.ContainingControl = Me
        Me.wb.Dock = CType(resources.GetObject("wb.Dock"), System.Windows.Forms.DockStyle)
        Me.wb.Enabled = CType(resources.GetObject("wb.Enabled"), Boolean)
        Me.wb.Font = CType(resources.GetObject("wb.Font"), System.Drawing.Font)
        Me.wb.ImeMode = CType(resources.GetObject("wb.ImeMode"), System.Windows.Forms.ImeMode)
        Me.wb.Location = CType(resources.GetObject("wb.Location"), System.Drawing.Point)
        Me.wb.OcxState = CType(resources.GetObject("wb.OcxState"), System.Windows.Forms.AxHost.State)
        Me.wb.RightToLeft = CType(resources.GetObject("wb.RightToLeft"), Boolean)
        Me.wb.Size = CType(resources.GetObject("wb.Size"), System.Drawing.Size)
        Me.wb.TabIndex = CType(resources.GetObject("wb.TabIndex"), Integer)
        Me.wb.Text = resources.GetString("wb.Text")
        Me.wb.Visible = CType(resources.GetObject("wb.Visible"), Boolean)
        '
        'ListBox1
        '
        Me.ListBox1.AccessibleDescription = resources.GetString("ListBox1.AccessibleDescription")
        Me.ListBox1.AccessibleName = resources.GetString("ListBox1.AccessibleName")
        Me.ListBox1.Anchor = CType(resources.GetObject("ListBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ListBox1.BackColor = System.Drawing.SystemColors.Control
        Me.ListBox1.BackgroundImage = CType(resources.GetObject("ListBox1.BackgroundImage"), System.Drawing.Image)
        Me.ListBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListBox1.ColumnWidth = CType(resources.GetObject("ListBox1.ColumnWidth"), Integer)
        Me.ListBox1.Dock = CType(resources.GetObject("ListBox1.Dock"), System.Windows.Forms.DockStyle)
        Me.ListBox1.Enabled = CType(resources.GetObject("ListBox1.Enabled"), Boolean)
        Me.ListBox1.Font = CType(resources.GetObject("ListBox1.Font"), System.Drawing.Font)
        Me.ListBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ListBox1.HorizontalExtent = CType(resources.GetObject("ListBox1.HorizontalExtent"), Integer)
        Me.ListBox1.HorizontalScrollbar = CType(resources.GetObject("ListBox1.HorizontalScrollbar"), Boolean)
        Me.ListBox1.ImeMode = CType(resources.GetObject("ListBox1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ListBox1.IntegralHeight = CType(resources.GetObject("ListBox1.IntegralHeight"), Boolean)
        Me.ListBox1.ItemHeight = CType(resources.GetObject("ListBox1.ItemHeight"), Integer)
        Me.ListBox1.Location = CType(resources.GetObject("ListBox1.Location"), System.Drawing.Point)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.RightToLeft = CType(resources.GetObject("ListBox1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ListBox1.ScrollAlwaysVisible = CType(resources.GetObject("ListBox1.ScrollAlwaysVisible"), Boolean)
        Me.ListBox1.Size = CType(resources.GetObject("ListBox1.Size"), System.Drawing.Size)
        Me.ListBox1.TabIndex = CType(resources.GetObject("ListBox1.TabIndex"), Integer)
        Me.ListBox1.Visible = CType(resources.GetObject("ListBox1.Visible"), Boolean)
        '
        'Label11
        '
        Me.Label11.AccessibleDescription = resources.GetString("Label11.AccessibleDescription")
        Me.Label11.AccessibleName = resources.GetString("Label11.AccessibleName")
        Me.Label11.Anchor = CType(resources.GetObject("Label11.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = CType(resources.GetObject("Label11.AutoSize"), Boolean)
        Me.Label11.Dock = CType(resources.GetObject("Label11.Dock"), System.Windows.Forms.DockStyle)
        Me.Label11.Enabled = CType(resources.GetObject("Label11.Enabled"), Boolean)
        Me.Label11.Font = CType(resources.GetObject("Label11.Font"), System.Drawing.Font)
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Image = CType(resources.GetObject("Label11.Image"), System.Drawing.Image)
        Me.Label11.ImageAlign = CType(resources.GetObject("Label11.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label11.ImageIndex = CType(resources.GetObject("Label11.ImageIndex"), Integer)
        Me.Label11.ImeMode = CType(resources.GetObject("Label11.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label11.Location = CType(resources.GetObject("Label11.Location"), System.Drawing.Point)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = CType(resources.GetObject("Label11.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label11.Size = CType(resources.GetObject("Label11.Size"), System.Drawing.Size)
        Me.Label11.TabIndex = CType(resources.GetObject("Label11.TabIndex"), Integer)
        Me.Label11.Text = resources.GetString("Label11.Text")
        Me.Label11.TextAlign = CType(resources.GetObject("Label11.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label11.Visible = CType(resources.GetObject("Label11.Visible"), Boolean)
        '
        'Label10
        '
        Me.Label10.AccessibleDescription = resources.GetString("Label10.AccessibleDescription")
        Me.Label10.AccessibleName = resources.GetString("Label10.AccessibleName")
        Me.Label10.Anchor = CType(resources.GetObject("Label10.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = CType(resources.GetObject("Label10.AutoSize"), Boolean)
        Me.Label10.Dock = CType(resources.GetObject("Label10.Dock"), System.Windows.Forms.DockStyle)
        Me.Label10.Enabled = CType(resources.GetObject("Label10.Enabled"), Boolean)
        Me.Label10.Font = CType(resources.GetObject("Label10.Font"), System.Drawing.Font)
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Image = CType(resources.GetObject("Label10.Image"), System.Drawing.Image)
        Me.Label10.ImageAlign = CType(resources.GetObject("Label10.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label10.ImageIndex = CType(resources.GetObject("Label10.ImageIndex"), Integer)
        Me.Label10.ImeMode = CType(resources.GetObject("Label10.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label10.Location = CType(resources.GetObject("Label10.Location"), System.Drawing.Point)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = CType(resources.GetObject("Label10.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label10.Size = CType(resources.GetObject("Label10.Size"), System.Drawing.Size)
        Me.Label10.TabIndex = CType(resources.GetObject("Label10.TabIndex"), Integer)
        Me.Label10.Text = resources.GetString("Label10.Text")
        Me.Label10.TextAlign = CType(resources.GetObject("Label10.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label10.Visible = CType(resources.GetObject("Label10.Visible"), Boolean)
        '
        'Label8
        '
        Me.Label8.AccessibleDescription = resources.GetString("Label8.AccessibleDescription")
        Me.Label8.AccessibleName = resources.GetString("Label8.AccessibleName")
        Me.Label8.Anchor = CType(resources.GetObject("Label8.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = CType(resources.GetObject("Label8.AutoSize"), Boolean)
        Me.Label8.Dock = CType(resources.GetObject("Label8.Dock"), System.Windows.Forms.DockStyle)
        Me.Label8.Enabled = CType(resources.GetObject("Label8.Enabled"), Boolean)
        Me.Label8.Font = CType(resources.GetObject("Label8.Font"), System.Drawing.Font)
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Image = CType(resources.GetObject("Label8.Image"), System.Drawing.Image)
        Me.Label8.ImageAlign = CType(resources.GetObject("Label8.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label8.ImageIndex = CType(resources.GetObject("Label8.ImageIndex"), Integer)
        Me.Label8.ImeMode = CType(resources.GetObject("Label8.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label8.Location = CType(resources.GetObject("Label8.Location"), System.Drawing.Point)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = CType(resources.GetObject("Label8.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label8.Size = CType(resources.GetObject("Label8.Size"), System.Drawing.Size)
        Me.Label8.TabIndex = CType(resources.GetObject("Label8.TabIndex"), Integer)
        Me.Label8.Text = resources.GetString("Label8.Text")
        Me.Label8.TextAlign = CType(resources.GetObject("Label8.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label8.Visible = CType(resources.GetObject("Label8.Visible"), Boolean)
        '
        'Label7
        '
        Me.Label7.AccessibleDescription = resources.GetString("Label7.AccessibleDescription")
        Me.Label7.AccessibleName = resources.GetString("Label7.AccessibleName")
        Me.Label7.Anchor = CType(resources.GetObject("Label7.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = CType(resources.GetObject("Label7.AutoSize"), Boolean)
        Me.Label7.Dock = CType(resources.GetObject("Label7.Dock"), System.Windows.Forms.DockStyle)
        Me.Label7.Enabled = CType(resources.GetObject("Label7.Enabled"), Boolean)
        Me.Label7.Font = CType(resources.GetObject("Label7.Font"), System.Drawing.Font)
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Image = CType(resources.GetObject("Label7.Image"), System.Drawing.Image)
        Me.Label7.ImageAlign = CType(resources.GetObject("Label7.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label7.ImageIndex = CType(resources.GetObject("Label7.ImageIndex"), Integer)
        Me.Label7.ImeMode = CType(resources.GetObject("Label7.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label7.Location = CType(resources.GetObject("Label7.Location"), System.Drawing.Point)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = CType(resources.GetObject("Label7.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label7.Size = CType(resources.GetObject("Label7.Size"), System.Drawing.Size)
        Me.Label7.TabIndex = CType(resources.GetObject("Label7.TabIndex"), Integer)
        Me.Label7.Text = resources.GetString("Label7.Text")
        Me.Label7.TextAlign = CType(resources.GetObject("Label7.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label7.Visible = CType(resources.GetObject("Label7.Visible"), Boolean)
        '
        'Label6
        '
        Me.Label6.AccessibleDescription = resources.GetString("Label6.AccessibleDescription")
        Me.Label6.AccessibleName = resources.GetString("Label6.AccessibleName")
        Me.Label6.Anchor = CType(resources.GetObject("Label6.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = CType(resources.GetObject("Label6.AutoSize"), Boolean)
        Me.Label6.Dock = CType(resources.GetObject("Label6.Dock"), System.Windows.Forms.DockStyle)
        Me.Label6.Enabled = CType(resources.GetObject("Label6.Enabled"), Boolean)
        Me.Label6.Font = CType(resources.GetObject("Label6.Font"), System.Drawing.Font)
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Image = CType(resources.GetObject("Label6.Image"), System.Drawing.Image)
        Me.Label6.ImageAlign = CType(resources.GetObject("Label6.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label6.ImageIndex = CType(resources.GetObject("Label6.ImageIndex"), Integer)
        Me.Label6.ImeMode = CType(resources.GetObject("Label6.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label6.Location = CType(resources.GetObject("Label6.Location"), System.Drawing.Point)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = CType(resources.GetObject("Label6.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label6.Size = CType(resources.GetObject("Label6.Size"), System.Drawing.Size)
        Me.Label6.TabIndex = CType(resources.GetObject("Label6.TabIndex"), Integer)
        Me.Label6.Text = resources.GetString("Label6.Text")
        Me.Label6.TextAlign = CType(resources.GetObject("Label6.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label6.Visible = CType(resources.GetObject("Label6.Visible"), Boolean)
        '
        'MaintenanceToolsLink
        '
        Me.MaintenanceToolsLink.AccessibleDescription = resources.GetString("MaintenanceToolsLink.AccessibleDescription")
        Me.MaintenanceToolsLink.AccessibleName = resources.GetString("MaintenanceToolsLink.AccessibleName")
        Me.MaintenanceToolsLink.ActiveLinkColor = System.Drawing.Color.White
        Me.MaintenanceToolsLink.Anchor = CType(resources.GetObject("MaintenanceToolsLink.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.MaintenanceToolsLink.AutoSize = CType(resources.GetObject("MaintenanceToolsLink.AutoSize"), Boolean)
        Me.MaintenanceToolsLink.Dock = CType(resources.GetObject("MaintenanceToolsLink.Dock"), System.Windows.Forms.DockStyle)
        Me.MaintenanceToolsLink.Enabled = CType(resources.GetObject("MaintenanceToolsLink.Enabled"), Boolean)
        Me.MaintenanceToolsLink.Font = CType(resources.GetObject("MaintenanceToolsLink.Font"), System.Drawing.Font)
        Me.MaintenanceToolsLink.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MaintenanceToolsLink.Image = CType(resources.GetObject("MaintenanceToolsLink.Image"), System.Drawing.Image)
        Me.MaintenanceToolsLink.ImageAlign = CType(resources.GetObject("MaintenanceToolsLink.ImageAlign"), System.Drawing.ContentAlignment)
        Me.MaintenanceToolsLink.ImageIndex = CType(resources.GetObject("MaintenanceToolsLink.ImageIndex"), Integer)
        Me.MaintenanceToolsLink.ImeMode = CType(resources.GetObject("MaintenanceToolsLink.ImeMode"), System.Windows.Forms.ImeMode)
        Me.MaintenanceToolsLink.LinkArea = CType(resources.GetObject("MaintenanceToolsLink.LinkArea"), System.Windows.Forms.LinkArea)
        Me.MaintenanceToolsLink.LinkColor = System.Drawing.SystemColors.Highlight
        Me.MaintenanceToolsLink.Location = CType(resources.GetObject("MaintenanceToolsLink.Location"), System.Drawing.Point)
        Me.MaintenanceToolsLink.Name = "MaintenanceToolsLink"
        Me.MaintenanceToolsLink.RightToLeft = CType(resources.GetObject("MaintenanceToolsLink.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.MaintenanceToolsLink.Size = CType(resources.GetObject("MaintenanceToolsLink.Size"), System.Drawing.Size)
        Me.MaintenanceToolsLink.TabIndex = CType(resources.GetObject("MaintenanceToolsLink.TabIndex"), Integer)
        Me.MaintenanceToolsLink.TabStop = True
        Me.MaintenanceToolsLink.Text = resources.GetString("MaintenanceToolsLink.Text")
        Me.MaintenanceToolsLink.TextAlign = CType(resources.GetObject("MaintenanceToolsLink.TextAlign"), System.Drawing.ContentAlignment)
        Me.MaintenanceToolsLink.Visible = CType(resources.GetObject("MaintenanceToolsLink.Visible"), Boolean)
        Me.MaintenanceToolsLink.VisitedLinkColor = System.Drawing.Color.White
        '
        'CustomerServiceLink
        '
        Me.CustomerServiceLink.AccessibleDescription = resources.GetString("CustomerServiceLink.AccessibleDescription")
        Me.CustomerServiceLink.AccessibleName = resources.GetString("CustomerServiceLink.AccessibleName")
        Me.CustomerServiceLink.ActiveLinkColor = System.Drawing.Color.White
        Me.CustomerServiceLink.Anchor = CType(resources.GetObject("CustomerServiceLink.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CustomerServiceLink.AutoSize = CType(resources.GetObject("CustomerServiceLink.AutoSize"), Boolean)
        Me.CustomerServiceLink.Dock = CType(resources.GetObject("CustomerServiceLink.Dock"), System.Windows.Forms.DockStyle)
        Me.CustomerServiceLink.Enabled = CType(resources.GetObject("CustomerServiceLink.Enabled"), Boolean)
        Me.CustomerServiceLink.Font = CType(resources.GetObject("CustomerServiceLink.Font"), System.Drawing.Font)
        Me.CustomerServiceLink.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CustomerServiceLink.Image = CType(resources.GetObject("CustomerServiceLink.Image"), System.Drawing.Image)
        Me.CustomerServiceLink.ImageAlign = CType(resources.GetObject("CustomerServiceLink.ImageAlign"), System.Drawing.ContentAlignment)
        Me.CustomerServiceLink.ImageIndex = CType(resources.GetObject("CustomerServiceLink.ImageIndex"), Integer)
        Me.CustomerServiceLink.ImeMode = CType(resources.GetObject("CustomerServiceLink.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CustomerServiceLink.LinkArea = CType(resources.GetObject("CustomerServiceLink.LinkArea"), System.Windows.Forms.LinkArea)
        Me.CustomerServiceLink.LinkColor = System.Drawing.SystemColors.Highlight
        Me.CustomerServiceLink.Location = CType(resources.GetObject("CustomerServiceLink.Location"), System.Drawing.Point)
        Me.CustomerServiceLink.Name = "CustomerServiceLink"
        Me.CustomerServiceLink.RightToLeft = CType(resources.GetObject("CustomerServiceLink.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CustomerServiceLink.Size = CType(resources.GetObject("CustomerServiceLink.Size"), System.Drawing.Size)
        Me.CustomerServiceLink.TabIndex = CType(resources.GetObject("CustomerServiceLink.TabIndex"), Integer)
        Me.CustomerServiceLink.TabStop = True
        Me.CustomerServiceLink.Text = resources.GetString("CustomerServiceLink.Text")
        Me.CustomerServiceLink.TextAlign = CType(resources.GetObject("CustomerServiceLink.TextAlign"), System.Drawing.ContentAlignment)
        Me.CustomerServiceLink.Visible = CType(resources.GetObject("CustomerServiceLink.Visible"), Boolean)
        Me.CustomerServiceLink.VisitedLinkColor = System.Drawing.Color.White
        '
        'PCReportLink
        '
        Me.PCReportLink.AccessibleDescription = resources.GetString("PCReportLink.AccessibleDescription")
        Me.PCReportLink.AccessibleName = resources.GetString("PCReportLink.AccessibleName")
        Me.PCReportLink.ActiveLinkColor = System.Drawing.Color.White
        Me.PCReportLink.Anchor = CType(resources.GetObject("PCReportLink.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PCReportLink.AutoSize = CType(resources.GetObject("PCReportLink.AutoSize"), Boolean)
        Me.PCReportLink.Dock = CType(resources.GetObject("PCReportLink.Dock"), System.Windows.Forms.DockStyle)
        Me.PCReportLink.Enabled = CType(resources.GetObject("PCReportLink.Enabled"), Boolean)
        Me.PCReportLink.Font = CType(resources.GetObject("PCReportLink.Font"), System.Drawing.Font)
        Me.PCReportLink.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PCReportLink.Image = CType(resources.GetObject("PCReportLink.Image"), System.Drawing.Image)
        Me.PCReportLink.ImageAlign = CType(resources.GetObject("PCReportLink.ImageAlign"), System.Drawing.ContentAlignment)
        Me.PCReportLink.ImageIndex = CType(resources.GetObject("PCReportLink.ImageIndex"), Integer)
        Me.PCReportLink.ImeMode = CType(resources.GetObject("PCReportLink.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PCReportLink.LinkArea = CType(resources.GetObject("PCReportLink.LinkArea"), System.Windows.Forms.LinkArea)
        Me.PCReportLink.LinkColor = System.Drawing.SystemColors.Highlight
        Me.PCReportLink.Location = CType(resources.GetObject("PCReportLink.Location"), System.Drawing.Point)
        Me.PCReportLink.Name = "PCReportLink"
        Me.PCReportLink.RightToLeft = CType(resources.GetObject("PCReportLink.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PCReportLink.Size = CType(resources.GetObject("PCReportLink.Size"), System.Drawing.Size)
        Me.PCReportLink.TabIndex = CType(resources.GetObject("PCReportLink.TabIndex"), Integer)
        Me.PCReportLink.TabStop = True
        Me.PCReportLink.Text = resources.GetString("PCReportLink.Text")
        Me.PCReportLink.TextAlign = CType(resources.GetObject("PCReportLink.TextAlign"), System.Drawing.ContentAlignment)
        Me.PCReportLink.Visible = CType(resources.GetObject("PCReportLink.Visible"), Boolean)
        Me.PCReportLink.VisitedLinkColor = System.Drawing.Color.White
        '
        'ReportProblemLink
        '
        Me.ReportProblemLink.AccessibleDescription = resources.GetString("ReportProblemLink.AccessibleDescription")
        Me.ReportProblemLink.AccessibleName = resources.GetString("ReportProblemLink.AccessibleName")
        Me.ReportProblemLink.ActiveLinkColor = System.Drawing.Color.White
        Me.ReportProblemLink.Anchor = CType(resources.GetObject("ReportProblemLink.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ReportProblemLink.AutoSize = CType(resources.GetObject("ReportProblemLink.AutoSize"), Boolean)
        Me.ReportProblemLink.Dock = CType(resources.GetObject("ReportProblemLink.Dock"), System.Windows.Forms.DockStyle)
        Me.ReportProblemLink.Enabled = CType(resources.GetObject("ReportProblemLink.Enabled"), Boolean)
        Me.ReportProblemLink.Font = CType(resources.GetObject("ReportProblemLink.Font"), System.Drawing.Font)
        Me.ReportProblemLink.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ReportProblemLink.Image = CType(resources.GetObject("ReportProblemLink.Image"), System.Drawing.Image)
        Me.ReportProblemLink.ImageAlign = CType(resources.GetObject("ReportProblemLink.ImageAlign"), System.Drawing.ContentAlignment)
        Me.ReportProblemLink.ImageIndex = CType(resources.GetObject("ReportProblemLink.ImageIndex"), Integer)
        Me.ReportProblemLink.ImeMode = CType(resources.GetObject("ReportProblemLink.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ReportProblemLink.LinkArea = CType(resources.GetObject("ReportProblemLink.LinkArea"), System.Windows.Forms.LinkArea)
        Me.ReportProblemLink.LinkColor = System.Drawing.SystemColors.Highlight
        Me.ReportProblemLink.Location = CType(resources.GetObject("ReportProblemLink.Location"), System.Drawing.Point)
        Me.ReportProblemLink.Name = "ReportProblemLink"
        Me.ReportProblemLink.RightToLeft = CType(resources.GetObject("ReportProblemLink.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ReportProblemLink.Size = CType(resources.GetObject("ReportProblemLink.Size"), System.Drawing.Size)
        Me.ReportProblemLink.TabIndex = CType(resources.GetObject("ReportProblemLink.TabIndex"), Integer)
        Me.ReportProblemLink.TabStop = True
        Me.ReportProblemLink.Text = resources.GetString("ReportProblemLink.Text")
        Me.ReportProblemLink.TextAlign = CType(resources.GetObject("ReportProblemLink.TextAlign"), System.Drawing.ContentAlignment)
        Me.ReportProblemLink.Visible = CType(resources.GetObject("ReportProblemLink.Visible"), Boolean)
        Me.ReportProblemLink.VisitedLinkColor = System.Drawing.Color.White
        '
        'PictureBox4
        '
        Me.PictureBox4.AccessibleDescription = resources.GetString("PictureBox4.AccessibleDescription")
        Me.PictureBox4.AccessibleName = resources.GetString("PictureBox4.AccessibleName")
        Me.PictureBox4.Anchor = CType(resources.GetObject("PictureBox4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.BackgroundImage = CType(resources.GetObject("PictureBox4.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox4.Dock = CType(resources.GetObject("PictureBox4.Dock"), System.Windows.Forms.DockStyle)
        Me.PictureBox4.Enabled = CType(resources.GetObject("PictureBox4.Enabled"), Boolean)
        Me.PictureBox4.Font = CType(resources.GetObject("PictureBox4.Font"), System.Drawing.Font)
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.ImeMode = CType(resources.GetObject("PictureBox4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PictureBox4.Location = CType(resources.GetObject("PictureBox4.Location"), System.Drawing.Point)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.RightToLeft = CType(resources.GetObject("PictureBox4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PictureBox4.Size = CType(resources.GetObject("PictureBox4.Size"), System.Drawing.Size)
        Me.PictureBox4.SizeMode = CType(resources.GetObject("PictureBox4.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PictureBox4.TabIndex = CType(resources.GetObject("PictureBox4.TabIndex"), Integer)
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Text = resources.GetString("PictureBox4.Text")
        Me.PictureBox4.Visible = CType(resources.GetObject("PictureBox4.Visible"), Boolean)
        '
        'PictureBox3
        '
        Me.PictureBox3.AccessibleDescription = resources.GetString("PictureBox3.AccessibleDescription")
        Me.PictureBox3.AccessibleName = resources.GetString("PictureBox3.AccessibleName")
        Me.PictureBox3.Anchor = CType(resources.GetObject("PictureBox3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.BackgroundImage = CType(resources.GetObject("PictureBox3.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox3.Dock = CType(resources.GetObject("PictureBox3.Dock"), System.Windows.Forms.DockStyle)
        Me.PictureBox3.Enabled = CType(resources.GetObject("PictureBox3.Enabled"), Boolean)
        Me.PictureBox3.Font = CType(resources.GetObject("PictureBox3.Font"), System.Drawing.Font)
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.ImeMode = CType(resources.GetObject("PictureBox3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PictureBox3.Location = CType(resources.GetObject("PictureBox3.Location"), System.Drawing.Point)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.RightToLeft = CType(resources.GetObject("PictureBox3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PictureBox3.Size = CType(resources.GetObject("PictureBox3.Size"), System.Drawing.Size)
        Me.PictureBox3.SizeMode = CType(resources.GetObject("PictureBox3.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PictureBox3.TabIndex = CType(resources.GetObject("PictureBox3.TabIndex"), Integer)
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Text = resources.GetString("PictureBox3.Text")
        Me.PictureBox3.Visible = CType(resources.GetObject("PictureBox3.Visible"), Boolean)
        '
        'PictureBox2
        '
        Me.PictureBox2.AccessibleDescription = resources.GetString("PictureBox2.AccessibleDescription")
        Me.PictureBox2.AccessibleName = resources.GetString("PictureBox2.AccessibleName")
        Me.PictureBox2.Anchor = CType(resources.GetObject("PictureBox2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.Dock = CType(resources.GetObject("PictureBox2.Dock"), System.Windows.Forms.DockStyle)
        Me.PictureBox2.Enabled = CType(resources.GetObject("PictureBox2.Enabled"), Boolean)
        Me.PictureBox2.Font = CType(resources.GetObject("PictureBox2.Font"), System.Drawing.Font)
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.ImeMode = CType(resources.GetObject("PictureBox2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PictureBox2.Location = CType(resources.GetObject("PictureBox2.Location"), System.Drawing.Point)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.RightToLeft = CType(resources.GetObject("PictureBox2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PictureBox2.Size = CType(resources.GetObject("PictureBox2.Size"), System.Drawing.Size)
        Me.PictureBox2.SizeMode = CType(resources.GetObject("PictureBox2.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PictureBox2.TabIndex = CType(resources.GetObject("PictureBox2.TabIndex"), Integer)
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Text = resources.GetString("PictureBox2.Text")
        Me.PictureBox2.Visible = CType(resources.GetObject("PictureBox2.Visible"), Boolean)
        '
        'PictureBox1
        '
        Me.PictureBox1.AccessibleDescription = resources.GetString("PictureBox1.AccessibleDescription")
        Me.PictureBox1.AccessibleName = resources.GetString("PictureBox1.AccessibleName")
        Me.PictureBox1.Anchor = CType(resources.GetObject("PictureBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.Dock = CType(resources.GetObject("PictureBox1.Dock"), System.Windows.Forms.DockStyle)
        Me.PictureBox1.Enabled = CType(resources.GetObject("PictureBox1.Enabled"), Boolean)
        Me.PictureBox1.Font = CType(resources.GetObject("PictureBox1.Font"), System.Drawing.Font)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = CType(resources.GetObject("PictureBox1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PictureBox1.Location = CType(resources.GetObject("PictureBox1.Location"), System.Drawing.Point)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.RightToLeft = CType(resources.GetObject("PictureBox1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PictureBox1.Size = CType(resources.GetObject("PictureBox1.Size"), System.Drawing.Size)
        Me.PictureBox1.SizeMode = CType(resources.GetObject("PictureBox1.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PictureBox1.TabIndex = CType(resources.GetObject("PictureBox1.TabIndex"), Integer)
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Text = resources.GetString("PictureBox1.Text")
        Me.PictureBox1.Visible = CType(resources.GetObject("PictureBox1.Visible"), Boolean)
        '
        'Label5
        '
        Me.Label5.AccessibleDescription = resources.GetString("Label5.AccessibleDescription")
        Me.Label5.AccessibleName = resources.GetString("Label5.AccessibleName")
        Me.Label5.Anchor = CType(resources.GetObject("Label5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = CType(resources.GetObject("Label5.AutoSize"), Boolean)
        Me.Label5.Dock = CType(resources.GetObject("Label5.Dock"), System.Windows.Forms.DockStyle)
        Me.Label5.Enabled = CType(resources.GetObject("Label5.Enabled"), Boolean)
        Me.Label5.Font = CType(resources.GetObject("Label5.Font"), System.Drawing.Font)
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Image = CType(resources.GetObject("Label5.Image"), System.Drawing.Image)
        Me.Label5.ImageAlign = CType(resources.GetObject("Label5.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label5.ImageIndex = CType(resources.GetObject("Label5.ImageIndex"), Integer)
        Me.Label5.ImeMode = CType(resources.GetObject("Label5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label5.Location = CType(resources.GetObject("Label5.Location"), System.Drawing.Point)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = CType(resources.GetObject("Label5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label5.Size = CType(resources.GetObject("Label5.Size"), System.Drawing.Size)
        Me.Label5.TabIndex = CType(resources.GetObject("Label5.TabIndex"), Integer)
        Me.Label5.Text = resources.GetString("Label5.Text")
        Me.Label5.TextAlign = CType(resources.GetObject("Label5.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label5.Visible = CType(resources.GetObject("Label5.Visible"), Boolean)
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = resources.GetString("Label4.AccessibleDescription")
        Me.Label4.AccessibleName = resources.GetString("Label4.AccessibleName")
        Me.Label4.Anchor = CType(resources.GetObject("Label4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = CType(resources.GetObject("Label4.AutoSize"), Boolean)
        Me.Label4.Dock = CType(resources.GetObject("Label4.Dock"), System.Windows.Forms.DockStyle)
        Me.Label4.Enabled = CType(resources.GetObject("Label4.Enabled"), Boolean)
        Me.Label4.Font = CType(resources.GetObject("Label4.Font"), System.Drawing.Font)
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Image = CType(resources.GetObject("Label4.Image"), System.Drawing.Image)
        Me.Label4.ImageAlign = CType(resources.GetObject("Label4.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label4.ImageIndex = CType(resources.GetObject("Label4.ImageIndex"), Integer)
        Me.Label4.ImeMode = CType(resources.GetObject("Label4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label4.Location = CType(resources.GetObject("Label4.Location"), System.Drawing.Point)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = CType(resources.GetObject("Label4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label4.Size = CType(resources.GetObject("Label4.Size"), System.Drawing.Size)
        Me.Label4.TabIndex = CType(resources.GetObject("Label4.TabIndex"), Integer)
        Me.Label4.Text = resources.GetString("Label4.Text")
        Me.Label4.TextAlign = CType(resources.GetObject("Label4.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label4.Visible = CType(resources.GetObject("Label4.Visible"), Boolean)
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = resources.GetString("Label3.AccessibleDescription")
        Me.Label3.AccessibleName = resources.GetString("Label3.AccessibleName")
        Me.Label3.Anchor = CType(resources.GetObject("Label3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = CType(resources.GetObject("Label3.AutoSize"), Boolean)
        Me.Label3.Dock = CType(resources.GetObject("Label3.Dock"), System.Windows.Forms.DockStyle)
        Me.Label3.Enabled = CType(resources.GetObject("Label3.Enabled"), Boolean)
        Me.Label3.Font = CType(resources.GetObject("Label3.Font"), System.Drawing.Font)
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.ImageAlign = CType(resources.GetObject("Label3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label3.ImageIndex = CType(resources.GetObject("Label3.ImageIndex"), Integer)
        Me.Label3.ImeMode = CType(resources.GetObject("Label3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label3.Location = CType(resources.GetObject("Label3.Location"), System.Drawing.Point)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = CType(resources.GetObject("Label3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label3.Size = CType(resources.GetObject("Label3.Size"), System.Drawing.Size)
        Me.Label3.TabIndex = CType(resources.GetObject("Label3.TabIndex"), Integer)
        Me.Label3.Text = resources.GetString("Label3.Text")
        Me.Label3.TextAlign = CType(resources.GetObject("Label3.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label3.Visible = CType(resources.GetObject("Label3.Visible"), Boolean)
        '
        'problembar5
        '
        Me.problembar5.AccessibleDescription = resources.GetString("problembar5.AccessibleDescription")
        Me.problembar5.AccessibleName = resources.GetString("problembar5.AccessibleName")
        Me.problembar5.Anchor = CType(resources.GetObject("problembar5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.problembar5.BackColor = System.Drawing.Color.Maroon
        Me.problembar5.BackgroundImage = CType(resources.GetObject("problembar5.BackgroundImage"), System.Drawing.Image)
        Me.problembar5.Dock = CType(resources.GetObject("problembar5.Dock"), System.Windows.Forms.DockStyle)
        Me.problembar5.Enabled = CType(resources.GetObject("problembar5.Enabled"), Boolean)
        Me.problembar5.Font = CType(resources.GetObject("problembar5.Font"), System.Drawing.Font)
        Me.problembar5.Image = CType(resources.GetObject("problembar5.Image"), System.Drawing.Image)
        Me.problembar5.ImeMode = CType(resources.GetObject("problembar5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.problembar5.Location = CType(resources.GetObject("problembar5.Location"), System.Drawing.Point)
        Me.problembar5.Name = "problembar5"
        Me.problembar5.RightToLeft = CType(resources.GetObject("problembar5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.problembar5.Size = CType(resources.GetObject("problembar5.Size"), System.Drawing.Size)
        Me.problembar5.SizeMode = CType(resources.GetObject("problembar5.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.problembar5.TabIndex = CType(resources.GetObject("problembar5.TabIndex"), Integer)
        Me.problembar5.TabStop = False
        Me.problembar5.Text = resources.GetString("problembar5.Text")
        Me.problembar5.Visible = CType(resources.GetObject("problembar5.Visible"), Boolean)
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = resources.GetString("Label2.AccessibleDescription")
        Me.Label2.AccessibleName = resources.GetString("Label2.AccessibleName")
        Me.Label2.Anchor = CType(resources.GetObject("Label2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = CType(resources.GetObject("Label2.AutoSize"), Boolean)
        Me.Label2.Dock = CType(resources.GetObject("Label2.Dock"), System.Windows.Forms.DockStyle)
        Me.Label2.Enabled = CType(resources.GetObject("Label2.Enabled"), Boolean)
        Me.Label2.Font = CType(resources.GetObject("Label2.Font"), System.Drawing.Font)
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.ImageAlign = CType(resources.GetObject("Label2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label2.ImageIndex = CType(resources.GetObject("Label2.ImageIndex"), Integer)
        Me.Label2.ImeMode = CType(resources.GetObject("Label2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label2.Location = CType(resources.GetObject("Label2.Location"), System.Drawing.Point)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = CType(resources.GetObject("Label2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label2.Size = CType(resources.GetObject("Label2.Size"), System.Drawing.Size)
        Me.Label2.TabIndex = CType(resources.GetObject("Label2.TabIndex"), Integer)
        Me.Label2.Text = resources.GetString("Label2.Text")
        Me.Label2.TextAlign = CType(resources.GetObject("Label2.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label2.Visible = CType(resources.GetObject("Label2.Visible"), Boolean)
        '
        'problembar4
        '
        Me.problembar4.AccessibleDescription = resources.GetString("problembar4.AccessibleDescription")
        Me.problembar4.AccessibleName = resources.GetString("problembar4.AccessibleName")
        Me.problembar4.Anchor = CType(resources.GetObject("problembar4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.problembar4.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(0, Byte), CType(0, Byte))
        Me.problembar4.BackgroundImage = CType(resources.GetObject("problembar4.BackgroundImage"), System.Drawing.Image)
        Me.problembar4.Dock = CType(resources.GetObject("problembar4.Dock"), System.Windows.Forms.DockStyle)
        Me.problembar4.Enabled = CType(resources.GetObject("problembar4.Enabled"), Boolean)
        Me.problembar4.Font = CType(resources.GetObject("problembar4.Font"), System.Drawing.Font)
        Me.problembar4.Image = CType(resources.GetObject("problembar4.Image"), System.Drawing.Image)
        Me.problembar4.ImeMode = CType(resources.GetObject("problembar4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.problembar4.Location = CType(resources.GetObject("problembar4.Location"), System.Drawing.Point)
        Me.problembar4.Name = "problembar4"
        Me.problembar4.RightToLeft = CType(resources.GetObject("problembar4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.problembar4.Size = CType(resources.GetObject("problembar4.Size"), System.Drawing.Size)
        Me.problembar4.SizeMode = CType(resources.GetObject("problembar4.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.problembar4.TabIndex = CType(resources.GetObject("problembar4.TabIndex"), Integer)
        Me.problembar4.TabStop = False
        Me.problembar4.Text = resources.GetString("problembar4.Text")
        Me.problembar4.Visible = CType(resources.GetObject("problembar4.Visible"), Boolean)
        '
        'problembar3
        '
        Me.problembar3.AccessibleDescription = resources.GetString("problembar3.AccessibleDescription")
        Me.problembar3.AccessibleName = resources.GetString("problembar3.AccessibleName")
        Me.problembar3.Anchor = CType(resources.GetObject("problembar3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.problembar3.BackColor = System.Drawing.Color.Red
        Me.problembar3.BackgroundImage = CType(resources.GetObject("problembar3.BackgroundImage"), System.Drawing.Image)
        Me.problembar3.Dock = CType(resources.GetObject("problembar3.Dock"), System.Windows.Forms.DockStyle)
        Me.problembar3.Enabled = CType(resources.GetObject("problembar3.Enabled"), Boolean)
        Me.problembar3.Font = CType(resources.GetObject("problembar3.Font"), System.Drawing.Font)
        Me.problembar3.Image = CType(resources.GetObject("problembar3.Image"), System.Drawing.Image)
        Me.problembar3.ImeMode = CType(resources.GetObject("problembar3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.problembar3.Location = CType(resources.GetObject("problembar3.Location"), System.Drawing.Point)
        Me.problembar3.Name = "problembar3"
        Me.problembar3.RightToLeft = CType(resources.GetObject("problembar3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.problembar3.Size = CType(resources.GetObject("problembar3.Size"), System.Drawing.Size)
        Me.problembar3.SizeMode = CType(resources.GetObject("problembar3.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.problembar3.TabIndex = CType(resources.GetObject("problembar3.TabIndex"), Integer)
        Me.problembar3.TabStop = False
        Me.problembar3.Text = resources.GetString("problembar3.Text")
        Me.problembar3.Visible = CType(resources.GetObject("problembar3.Visible"), Boolean)
        '
        'problembar2
        '
        Me.problembar2.AccessibleDescription = resources.GetString("problembar2.AccessibleDescription")
        Me.problembar2.AccessibleName = resources.GetString("problembar2.AccessibleName")
        Me.problembar2.Anchor = CType(resources.GetObject("problembar2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.problembar2.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(128, Byte))
        Me.problembar2.BackgroundImage = CType(resources.GetObject("problembar2.BackgroundImage"), System.Drawing.Image)
        Me.problembar2.Dock = CType(resources.GetObject("problembar2.Dock"), System.Windows.Forms.DockStyle)
        Me.problembar2.Enabled = CType(resources.GetObject("problembar2.Enabled"), Boolean)
        Me.problembar2.Font = CType(resources.GetObject("problembar2.Font"), System.Drawing.Font)
        Me.problembar2.Image = CType(resources.GetObject("problembar2.Image"), System.Drawing.Image)
        Me.problembar2.ImeMode = CType(resources.GetObject("problembar2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.problembar2.Location = CType(resources.GetObject("problembar2.Location"), System.Drawing.Point)
        Me.problembar2.Name = "problembar2"
        Me.problembar2.RightToLeft = CType(resources.GetObject("problembar2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.problembar2.Size = CType(resources.GetObject("problembar2.Size"), System.Drawing.Size)
        Me.problembar2.SizeMode = CType(resources.GetObject("problembar2.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.problembar2.TabIndex = CType(resources.GetObject("problembar2.TabIndex"), Integer)
        Me.problembar2.TabStop = False
        Me.problembar2.Text = resources.GetString("problembar2.Text")
        Me.problembar2.Visible = CType(resources.GetObject("problembar2.Visible"), Boolean)
        '
        'problembar1
        '
        Me.problembar1.AccessibleDescription = resources.GetString("problembar1.AccessibleDescription")
        Me.problembar1.AccessibleName = resources.GetString("problembar1.AccessibleName")
        Me.problembar1.Anchor = CType(resources.GetObject("problembar1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.problembar1.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(192, Byte), CType(192, Byte))
        Me.problembar1.BackgroundImage = CType(resources.GetObject("problembar1.BackgroundImage"), System.Drawing.Image)
        Me.problembar1.Dock = CType(resources.GetObject("problembar1.Dock"), System.Windows.Forms.DockStyle)
        Me.problembar1.Enabled = CType(resources.GetObject("problembar1.Enabled"), Boolean)
        Me.problembar1.Font = CType(resources.GetObject("problembar1.Font"), System.Drawing.Font)
        Me.problembar1.Image = CType(resources.GetObject("problembar1.Image"), System.Drawing.Image)
        Me.problembar1.ImeMode = CType(resources.GetObject("problembar1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.problembar1.Location = CType(resources.GetObject("problembar1.Location"), System.Drawing.Point)
        Me.problembar1.Name = "problembar1"
        Me.problembar1.RightToLeft = CType(resources.GetObject("problembar1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.problembar1.Size = CType(resources.GetObject("problembar1.Size"), System.Drawing.Size)
        Me.problembar1.SizeMode = CType(resources.GetObject("problembar1.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.problembar1.TabIndex = CType(resources.GetObject("problembar1.TabIndex"), Integer)
        Me.problembar1.TabStop = False
        Me.problembar1.Text = resources.GetString("problembar1.Text")
        Me.problembar1.Visible = CType(resources.GetObject("problembar1.Visible"), Boolean)
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem3, Me.MenuItem4})
        Me.MainMenu1.RightToLeft = CType(resources.GetObject("MainMenu1.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MenuItem1
        '
        Me.MenuItem1.Enabled = CType(resources.GetObject("MenuItem1.Enabled"), Boolean)
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2, Me.MenuItem15, Me.MenuItem16, Me.MenuItem18, Me.MenuItem19})
        Me.MenuItem1.Shortcut = CType(resources.GetObject("MenuItem1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem1.ShowShortcut = CType(resources.GetObject("MenuItem1.ShowShortcut"), Boolean)
        Me.MenuItem1.Text = resources.GetString("MenuItem1.Text")
        Me.MenuItem1.Visible = CType(resources.GetObject("MenuItem1.Visible"), Boolean)
        '
        'MenuItem2
        '
        Me.MenuItem2.Enabled = CType(resources.GetObject("MenuItem2.Enabled"), Boolean)
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Shortcut = CType(resources.GetObject("MenuItem2.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem2.ShowShortcut = CType(resources.GetObject("MenuItem2.ShowShortcut"), Boolean)
        Me.MenuItem2.Text = resources.GetString("MenuItem2.Text")
        Me.MenuItem2.Visible = CType(resources.GetObject("MenuItem2.Visible"), Boolean)
        '
        'MenuItem15
        '
        Me.MenuItem15.Enabled = CType(resources.GetObject("MenuItem15.Enabled"), Boolean)
        Me.MenuItem15.Index = 1
        Me.MenuItem15.Shortcut = CType(resources.GetObject("MenuItem15.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem15.ShowShortcut = CType(resources.GetObject("MenuItem15.ShowShortcut"), Boolean)
        Me.MenuItem15.Text = resources.GetString("MenuItem15.Text")
        Me.MenuItem15.Visible = CType(resources.GetObject("MenuItem15.Visible"), Boolean)
        '
        'MenuItem16
        '
        Me.MenuItem16.Enabled = CType(resources.GetObject("MenuItem16.Enabled"), Boolean)
        Me.MenuItem16.Index = 2
        Me.MenuItem16.Shortcut = CType(resources.GetObject("MenuItem16.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem16.ShowShortcut = CType(resources.GetObject("MenuItem16.ShowShortcut"), Boolean)
        Me.MenuItem16.Text = resources.GetString("MenuItem16.Text")
        Me.MenuItem16.Visible = CType(resources.GetObject("MenuItem16.Visible"), Boolean)
        '
        'MenuItem18
        '
        Me.MenuItem18.Enabled = CType(resources.GetObject("MenuItem18.Enabled"), Boolean)
        Me.MenuItem18.Index = 3
        Me.MenuItem18.Shortcut = CType(resources.GetObject("MenuItem18.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem18.ShowShortcut = CType(resources.GetObject("MenuItem18.ShowShortcut"), Boolean)
        Me.MenuItem18.Text = resources.GetString("MenuItem18.Text")
        Me.MenuItem18.Visible = CType(resources.GetObject("MenuItem18.Visible"), Boolean)
        '
        'MenuItem19
        '
        Me.MenuItem19.Enabled = CType(resources.GetObject("MenuItem19.Enabled"), Boolean)
        Me.MenuItem19.Index = 4
        Me.MenuItem19.Shortcut = CType(resources.GetObject("MenuItem19.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem19.ShowShortcut = CType(resources.GetObject("MenuItem19.ShowShortcut"), Boolean)
        Me.MenuItem19.Text = resources.GetString("MenuItem19.Text")
        Me.MenuItem19.Visible = CType(resources.GetObject("MenuItem19.Visible"), Boolean)
        '
        'MenuItem3
        '
        Me.MenuItem3.Enabled = CType(resources.GetObject("MenuItem3.Enabled"), Boolean)
        Me.MenuItem3.Index = 1
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem14})
        Me.MenuItem3.Shortcut = CType(resources.GetObject("MenuItem3.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem3.ShowShortcut = CType(resources.GetObject("MenuItem3.ShowShortcut"), Boolean)
        Me.MenuItem3.Text = resources.GetString("MenuItem3.Text")
        Me.MenuItem3.Visible = CType(resources.GetObject("MenuItem3.Visible"), Boolean)
        '
        'MenuItem14
        '
        Me.MenuItem14.Enabled = CType(resources.GetObject("MenuItem14.Enabled"), Boolean)
        Me.MenuItem14.Index = 0
        Me.MenuItem14.Shortcut = CType(resources.GetObject("MenuItem14.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem14.ShowShortcut = CType(resources.GetObject("MenuItem14.ShowShortcut"), Boolean)
        Me.MenuItem14.Text = resources.GetString("MenuItem14.Text")
        Me.MenuItem14.Visible = CType(resources.GetObject("MenuItem14.Visible"), Boolean)
        '
        'MenuItem4
        '
        Me.MenuItem4.Enabled = CType(resources.GetObject("MenuItem4.Enabled"), Boolean)
        Me.MenuItem4.Index = 2
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem5, Me.MenuItem7, Me.MenuItem9, Me.MenuItem10, Me.MenuItem11, Me.MenuItem12})
        Me.MenuItem4.Shortcut = CType(resources.GetObject("MenuItem4.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem4.ShowShortcut = CType(resources.GetObject("MenuItem4.ShowShortcut"), Boolean)
        Me.MenuItem4.Text = resources.GetString("MenuItem4.Text")
        Me.MenuItem4.Visible = CType(resources.GetObject("MenuItem4.Visible"), Boolean)
        '
        'MenuItem5
        '
        Me.MenuItem5.Enabled = CType(resources.GetObject("MenuItem5.Enabled"), Boolean)
        Me.MenuItem5.Index = 0
        Me.MenuItem5.Shortcut = CType(resources.GetObject("MenuItem5.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem5.ShowShortcut = CType(resources.GetObject("MenuItem5.ShowShortcut"), Boolean)
        Me.MenuItem5.Text = resources.GetString("MenuItem5.Text")
        Me.MenuItem5.Visible = CType(resources.GetObject("MenuItem5.Visible"), Boolean)
        '
        'MenuItem7
        '
        Me.MenuItem7.Enabled = CType(resources.GetObject("MenuItem7.Enabled"), Boolean)
        Me.MenuItem7.Index = 1
        Me.MenuItem7.Shortcut = CType(resources.GetObject("MenuItem7.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem7.ShowShortcut = CType(resources.GetObject("MenuItem7.ShowShortcut"), Boolean)
        Me.MenuItem7.Text = resources.GetString("MenuItem7.Text")
        Me.MenuItem7.Visible = CType(resources.GetObject("MenuItem7.Visible"), Boolean)
        '
        'MenuItem9
        '
        Me.MenuItem9.Enabled = CType(resources.GetObject("MenuItem9.Enabled"), Boolean)
        Me.MenuItem9.Index = 2
        Me.MenuItem9.Shortcut = CType(resources.GetObject("MenuItem9.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem9.ShowShortcut = CType(resources.GetObject("MenuItem9.ShowShortcut"), Boolean)
        Me.MenuItem9.Text = resources.GetString("MenuItem9.Text")
        Me.MenuItem9.Visible = CType(resources.GetObject("MenuItem9.Visible"), Boolean)
        '
        'MenuItem10
        '
        Me.MenuItem10.Enabled = CType(resources.GetObject("MenuItem10.Enabled"), Boolean)
        Me.MenuItem10.Index = 3
        Me.MenuItem10.Shortcut = CType(resources.GetObject("MenuItem10.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem10.ShowShortcut = CType(resources.GetObject("MenuItem10.ShowShortcut"), Boolean)
        Me.MenuItem10.Text = resources.GetString("MenuItem10.Text")
        Me.MenuItem10.Visible = CType(resources.GetObject("MenuItem10.Visible"), Boolean)
        '
        'MenuItem11
        '
        Me.MenuItem11.Enabled = CType(resources.GetObject("MenuItem11.Enabled"), Boolean)
        Me.MenuItem11.Index = 4
        Me.MenuItem11.Shortcut = CType(resources.GetObject("MenuItem11.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem11.ShowShortcut = CType(resources.GetObject("MenuItem11.ShowShortcut"), Boolean)
        Me.MenuItem11.Text = resources.GetString("MenuItem11.Text")
        Me.MenuItem11.Visible = CType(resources.GetObject("MenuItem11.Visible"), Boolean)
        '
        'MenuItem12
        '
        Me.MenuItem12.Enabled = CType(resources.GetObject("MenuItem12.Enabled"), Boolean)
        Me.MenuItem12.Index = 5
        Me.MenuItem12.Shortcut = CType(resources.GetObject("MenuItem12.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem12.ShowShortcut = CType(resources.GetObject("MenuItem12.ShowShortcut"), Boolean)
        Me.MenuItem12.Text = resources.GetString("MenuItem12.Text")
        Me.MenuItem12.Visible = CType(resources.GetObject("MenuItem12.Visible"), Boolean)
        '
        'Main1
        '
        Me.Main1.AccessibleDescription = resources.GetString("Main1.AccessibleDescription")
        Me.Main1.AccessibleName = resources.GetString("Main1.AccessibleName")
        Me.Main1.Anchor = CType(resources.GetObject("Main1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Main1.BackColor = System.Drawing.Color.Transparent
        Me.Main1.BackgroundImage = CType(resources.GetObject("Main1.BackgroundImage"), System.Drawing.Image)
        Me.Main1.ContextMenu = Me.MainNodeMenu
        Me.Main1.Dock = CType(resources.GetObject("Main1.Dock"), System.Windows.Forms.DockStyle)
        Me.Main1.Enabled = CType(resources.GetObject("Main1.Enabled"), Boolean)
        Me.Main1.Font = CType(resources.GetObject("Main1.Font"), System.Drawing.Font)
        Me.Main1.Image = CType(resources.GetObject("Main1.Image"), System.Drawing.Image)
        Me.Main1.ImeMode = CType(resources.GetObject("Main1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Main1.Location = CType(resources.GetObject("Main1.Location"), System.Drawing.Point)
        Me.Main1.Name = "Main1"
        Me.Main1.RightToLeft = CType(resources.GetObject("Main1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Main1.Size = CType(resources.GetObject("Main1.Size"), System.Drawing.Size)
        Me.Main1.SizeMode = CType(resources.GetObject("Main1.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.Main1.TabIndex = CType(resources.GetObject("Main1.TabIndex"), Integer)
        Me.Main1.TabStop = False
        Me.Main1.Text = resources.GetString("Main1.Text")
        Me.Main1.Visible = CType(resources.GetObject("Main1.Visible"), Boolean)
        '
        'MainNodeMenu
        '
        Me.MainNodeMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem28})
        Me.MainNodeMenu.RightToLeft = CType(resources.GetObject("MainNodeMenu.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MenuItem28
        '
        Me.MenuItem28.Enabled = CType(resources.GetObject("MenuItem28.Enabled"), Boolean)
        Me.MenuItem28.Index = 0
        Me.MenuItem28.Shortcut = CType(resources.GetObject("MenuItem28.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem28.ShowShortcut = CType(resources.GetObject("MenuItem28.ShowShortcut"), Boolean)
        Me.MenuItem28.Text = resources.GetString("MenuItem28.Text")
        Me.MenuItem28.Visible = CType(resources.GetObject("MenuItem28.Visible"), Boolean)
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AccessibleDescription = resources.GetString("LinkLabel1.AccessibleDescription")
        Me.LinkLabel1.AccessibleName = resources.GetString("LinkLabel1.AccessibleName")
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel1.Anchor = CType(resources.GetObject("LinkLabel1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = CType(resources.GetObject("LinkLabel1.AutoSize"), Boolean)
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.DisabledLinkColor = System.Drawing.Color.Silver
        Me.LinkLabel1.Dock = CType(resources.GetObject("LinkLabel1.Dock"), System.Windows.Forms.DockStyle)
        Me.LinkLabel1.Enabled = CType(resources.GetObject("LinkLabel1.Enabled"), Boolean)
        Me.LinkLabel1.Font = CType(resources.GetObject("LinkLabel1.Font"), System.Drawing.Font)
        Me.LinkLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LinkLabel1.Image = CType(resources.GetObject("LinkLabel1.Image"), System.Drawing.Image)
        Me.LinkLabel1.ImageAlign = CType(resources.GetObject("LinkLabel1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LinkLabel1.ImageIndex = CType(resources.GetObject("LinkLabel1.ImageIndex"), Integer)
        Me.LinkLabel1.ImeMode = CType(resources.GetObject("LinkLabel1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LinkLabel1.LinkArea = CType(resources.GetObject("LinkLabel1.LinkArea"), System.Windows.Forms.LinkArea)
        Me.LinkLabel1.LinkColor = System.Drawing.SystemColors.Highlight
        Me.LinkLabel1.Location = CType(resources.GetObject("LinkLabel1.Location"), System.Drawing.Point)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.RightToLeft = CType(resources.GetObject("LinkLabel1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LinkLabel1.Size = CType(resources.GetObject("LinkLabel1.Size"), System.Drawing.Size)
        Me.LinkLabel1.TabIndex = CType(resources.GetObject("LinkLabel1.TabIndex"), Integer)
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = resources.GetString("LinkLabel1.Text")
        Me.LinkLabel1.TextAlign = CType(resources.GetObject("LinkLabel1.TextAlign"), System.Drawing.ContentAlignment)
        Me.LinkLabel1.Visible = CType(resources.GetObject("LinkLabel1.Visible"), Boolean)
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.White
        '
        'InterfaceTimer
        '
        Me.InterfaceTimer.Enabled = True
        Me.InterfaceTimer.Interval = 15000
        '
        'ToolsTimer
        '
        Me.ToolsTimer.Enabled = True
        Me.ToolsTimer.Interval = 15000
        '
        'Tool7
        '
        Me.Tool7.AccessibleDescription = resources.GetString("Tool7.AccessibleDescription")
        Me.Tool7.AccessibleName = resources.GetString("Tool7.AccessibleName")
        Me.Tool7.Anchor = CType(resources.GetObject("Tool7.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Tool7.BackColor = System.Drawing.Color.Transparent
        Me.Tool7.BackgroundImage = CType(resources.GetObject("Tool7.BackgroundImage"), System.Drawing.Image)
        Me.Tool7.ContextMenu = Me.HttpMenu
        Me.Tool7.Dock = CType(resources.GetObject("Tool7.Dock"), System.Windows.Forms.DockStyle)
        Me.Tool7.Enabled = CType(resources.GetObject("Tool7.Enabled"), Boolean)
        Me.Tool7.Font = CType(resources.GetObject("Tool7.Font"), System.Drawing.Font)
        Me.Tool7.Image = CType(resources.GetObject("Tool7.Image"), System.Drawing.Image)
        Me.Tool7.ImeMode = CType(resources.GetObject("Tool7.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Tool7.Location = CType(resources.GetObject("Tool7.Location"), System.Drawing.Point)
        Me.Tool7.Name = "Tool7"
        Me.Tool7.RightToLeft = CType(resources.GetObject("Tool7.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Tool7.Size = CType(resources.GetObject("Tool7.Size"), System.Drawing.Size)
        Me.Tool7.SizeMode = CType(resources.GetObject("Tool7.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.Tool7.TabIndex = CType(resources.GetObject("Tool7.TabIndex"), Integer)
        Me.Tool7.TabStop = False
        Me.Tool7.Text = resources.GetString("Tool7.Text")
        Me.Tool7.Visible = CType(resources.GetObject("Tool7.Visible"), Boolean)
        '
        'HttpMenu
        '
        Me.HttpMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem26, Me.MenuItem27})
        Me.HttpMenu.RightToLeft = CType(resources.GetObject("HttpMenu.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MenuItem26
        '
        Me.MenuItem26.Enabled = CType(resources.GetObject("MenuItem26.Enabled"), Boolean)
        Me.MenuItem26.Index = 0
        Me.MenuItem26.Shortcut = CType(resources.GetObject("MenuItem26.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem26.ShowShortcut = CType(resources.GetObject("MenuItem26.ShowShortcut"), Boolean)
        Me.MenuItem26.Text = resources.GetString("MenuItem26.Text")
        Me.MenuItem26.Visible = CType(resources.GetObject("MenuItem26.Visible"), Boolean)
        '
        'MenuItem27
        '
        Me.MenuItem27.Enabled = CType(resources.GetObject("MenuItem27.Enabled"), Boolean)
        Me.MenuItem27.Index = 1
        Me.MenuItem27.Shortcut = CType(resources.GetObject("MenuItem27.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem27.ShowShortcut = CType(resources.GetObject("MenuItem27.ShowShortcut"), Boolean)
        Me.MenuItem27.Text = resources.GetString("MenuItem27.Text")
        Me.MenuItem27.Visible = CType(resources.GetObject("MenuItem27.Visible"), Boolean)
        '
        'Tool8
        '
        Me.Tool8.AccessibleDescription = resources.GetString("Tool8.AccessibleDescription")
        Me.Tool8.AccessibleName = resources.GetString("Tool8.AccessibleName")
        Me.Tool8.Anchor = CType(resources.GetObject("Tool8.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Tool8.BackColor = System.Drawing.Color.Transparent
        Me.Tool8.BackgroundImage = CType(resources.GetObject("Tool8.BackgroundImage"), System.Drawing.Image)
        Me.Tool8.Dock = CType(resources.GetObject("Tool8.Dock"), System.Windows.Forms.DockStyle)
        Me.Tool8.Enabled = CType(resources.GetObject("Tool8.Enabled"), Boolean)
        Me.Tool8.Font = CType(resources.GetObject("Tool8.Font"), System.Drawing.Font)
        Me.Tool8.Image = CType(resources.GetObject("Tool8.Image"), System.Drawing.Image)
        Me.Tool8.ImeMode = CType(resources.GetObject("Tool8.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Tool8.Location = CType(resources.GetObject("Tool8.Location"), System.Drawing.Point)
        Me.Tool8.Name = "Tool8"
        Me.Tool8.RightToLeft = CType(resources.GetObject("Tool8.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Tool8.Size = CType(resources.GetObject("Tool8.Size"), System.Drawing.Size)
        Me.Tool8.SizeMode = CType(resources.GetObject("Tool8.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.Tool8.TabIndex = CType(resources.GetObject("Tool8.TabIndex"), Integer)
        Me.Tool8.TabStop = False
        Me.Tool8.Text = resources.GetString("Tool8.Text")
        Me.Tool8.Visible = CType(resources.GetObject("Tool8.Visible"), Boolean)
        '
        'PingTimer
        '
        Me.PingTimer.Enabled = True
        Me.PingTimer.Interval = 10000
        '
        'StartupTimer
        '
        Me.StartupTimer.Enabled = True
        Me.StartupTimer.Interval = 1000
        '
        'curversion
        '
        Me.curversion.Enabled = True
        Me.curversion.Interval = 60000
        '
        'frmMain
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScale = False
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.Tool8)
        Me.Controls.Add(Me.Tool7)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Main1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.inet1)
        Me.Controls.Add(Me.Tool6)
        Me.Controls.Add(Me.Tool5)
        Me.Controls.Add(Me.Tool4)
        Me.Controls.Add(Me.Tool3)
        Me.Controls.Add(Me.Tool2)
        Me.Controls.Add(Me.Tool1)
        Me.Controls.Add(Me.Main3)
        Me.Controls.Add(Me.Main2)
        Me.Controls.Add(Me.Label1)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmMain"
        Me.Opacity = 0
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.Panel1.ResumeLayout(False)
        CType(Me.wb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


End Class

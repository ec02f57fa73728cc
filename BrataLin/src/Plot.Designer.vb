Partial Class Plot
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Plot))
        Me.Button1 = New System.Windows.Forms.Button
        Me.fbypoff = New System.Windows.Forms.PictureBox
        Me.fbypon = New System.Windows.Forms.PictureBox
        Me.UpdateTimer = New System.Timers.Timer
        Me.READYOFF = New System.Windows.Forms.PictureBox
        Me.BYPASSOFF = New System.Windows.Forms.PictureBox
        Me.RstDynOff = New System.Windows.Forms.PictureBox
        Me.LockOff = New System.Windows.Forms.PictureBox
        Me.GlobalOff = New System.Windows.Forms.PictureBox
        Me.ControlPanel = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.PanelEQ = New System.Windows.Forms.Panel
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PanelXover = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.PanelFBX = New System.Windows.Forms.Panel
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.CHT = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.CLT = New System.Windows.Forms.TextBox
        Me.Xbp2 = New System.Windows.Forms.PictureBox
        Me.Xbp1 = New System.Windows.Forms.PictureBox
        Me.fbyp6 = New System.Windows.Forms.PictureBox
        Me.fbyp5 = New System.Windows.Forms.PictureBox
        Me.fbyp4 = New System.Windows.Forms.PictureBox
        Me.fbyp3 = New System.Windows.Forms.PictureBox
        Me.fbyp2 = New System.Windows.Forms.PictureBox
        Me.fbyp1 = New System.Windows.Forms.PictureBox
        Me.d6 = New System.Windows.Forms.TextBox
        Me.w6 = New System.Windows.Forms.TextBox
        Me.f6 = New System.Windows.Forms.TextBox
        Me.t6 = New System.Windows.Forms.TextBox
        Me.d5 = New System.Windows.Forms.TextBox
        Me.w5 = New System.Windows.Forms.TextBox
        Me.f5 = New System.Windows.Forms.TextBox
        Me.t5 = New System.Windows.Forms.TextBox
        Me.d4 = New System.Windows.Forms.TextBox
        Me.w4 = New System.Windows.Forms.TextBox
        Me.f4 = New System.Windows.Forms.TextBox
        Me.t4 = New System.Windows.Forms.TextBox
        Me.d3 = New System.Windows.Forms.TextBox
        Me.w3 = New System.Windows.Forms.TextBox
        Me.f3 = New System.Windows.Forms.TextBox
        Me.t3 = New System.Windows.Forms.TextBox
        Me.d2 = New System.Windows.Forms.TextBox
        Me.w2 = New System.Windows.Forms.TextBox
        Me.f2 = New System.Windows.Forms.TextBox
        Me.t2 = New System.Windows.Forms.TextBox
        Me.d1 = New System.Windows.Forms.TextBox
        Me.w1 = New System.Windows.Forms.TextBox
        Me.f1 = New System.Windows.Forms.TextBox
        Me.t1 = New System.Windows.Forms.TextBox
        Me.GlobalBtn = New System.Windows.Forms.PictureBox
        Me.LockBtn = New System.Windows.Forms.PictureBox
        Me.RstDynBtn = New System.Windows.Forms.PictureBox
        Me.BPButton = New System.Windows.Forms.PictureBox
        Me.ReadyBtn = New System.Windows.Forms.PictureBox
        Me.SetupBtn = New System.Windows.Forms.PictureBox
        Me.FBXt8 = New System.Windows.Forms.TextBox
        Me.FBXt7 = New System.Windows.Forms.TextBox
        Me.FBXt6 = New System.Windows.Forms.TextBox
        Me.FBXt5 = New System.Windows.Forms.TextBox
        Me.FBXt4 = New System.Windows.Forms.TextBox
        Me.FBXt3 = New System.Windows.Forms.TextBox
        Me.FBXt2 = New System.Windows.Forms.TextBox
        Me.FBXt1 = New System.Windows.Forms.TextBox
        Me.setupimg = New System.Windows.Forms.PictureBox
        Me.resetimg = New System.Windows.Forms.PictureBox
        Me.lockimg = New System.Windows.Forms.PictureBox
        Me.readyimg = New System.Windows.Forms.PictureBox
        Me.globalimg = New System.Windows.Forms.PictureBox
        Me.fbxbpimg = New System.Windows.Forms.PictureBox
        Me.eqbpimg = New System.Windows.Forms.PictureBox
        Me.outeq = New System.Windows.Forms.PictureBox
        Me.outeqon = New System.Windows.Forms.PictureBox
        Me.outeqoff = New System.Windows.Forms.PictureBox
        Me.CHS = New System.Windows.Forms.TextBox
        Me.CLS = New System.Windows.Forms.TextBox
        Me.CHF = New System.Windows.Forms.TextBox
        Me.CLF = New System.Windows.Forms.TextBox
        Me.cmbXTypeL = New System.Windows.Forms.ComboBox
        Me.cmbXTypeH = New System.Windows.Forms.ComboBox
        Me.t7 = New System.Windows.Forms.TextBox
        Me.f7 = New System.Windows.Forms.TextBox
        Me.w7 = New System.Windows.Forms.TextBox
        Me.d7 = New System.Windows.Forms.TextBox
        Me.fbyp7 = New System.Windows.Forms.PictureBox
        Me.t8 = New System.Windows.Forms.TextBox
        Me.f8 = New System.Windows.Forms.TextBox
        Me.w8 = New System.Windows.Forms.TextBox
        Me.d8 = New System.Windows.Forms.TextBox
        Me.fbyp8 = New System.Windows.Forms.PictureBox
        Me.PlotBox = New System.Windows.Forms.PictureBox
        Me.cmbType1 = New System.Windows.Forms.ComboBox
        Me.cmbType2 = New System.Windows.Forms.ComboBox
        Me.cmbType3 = New System.Windows.Forms.ComboBox
        Me.cmbType4 = New System.Windows.Forms.ComboBox
        Me.cmbType5 = New System.Windows.Forms.ComboBox
        Me.cmbType6 = New System.Windows.Forms.ComboBox
        Me.cmbType7 = New System.Windows.Forms.ComboBox
        Me.cmbType8 = New System.Windows.Forms.ComboBox
        Me.cmbFT1 = New System.Windows.Forms.ComboBox
        Me.cmbFT2 = New System.Windows.Forms.ComboBox
        Me.cmbFT3 = New System.Windows.Forms.ComboBox
        Me.cmbFT4 = New System.Windows.Forms.ComboBox
        Me.cmbFT5 = New System.Windows.Forms.ComboBox
        Me.cmbFT6 = New System.Windows.Forms.ComboBox
        Me.cmbFT7 = New System.Windows.Forms.ComboBox
        Me.cmbFT8 = New System.Windows.Forms.ComboBox
        Me.ineqon = New System.Windows.Forms.Button
        Me.ineqoff = New System.Windows.Forms.Button
        Me.bpALL = New System.Windows.Forms.PictureBox
        Me.BPallimg = New System.Windows.Forms.PictureBox
        Me.Swatch1 = New System.Windows.Forms.PictureBox
        Me.Swatch2 = New System.Windows.Forms.PictureBox
        Me.Swatch3 = New System.Windows.Forms.PictureBox
        Me.Swatch4 = New System.Windows.Forms.PictureBox
        Me.Swatch5 = New System.Windows.Forms.PictureBox
        Me.Swatch7 = New System.Windows.Forms.PictureBox
        Me.Swatch6 = New System.Windows.Forms.PictureBox
        Me.Swatch8 = New System.Windows.Forms.PictureBox
        Me.PlotTimer = New System.Windows.Forms.Timer(Me.components)
        Me.IV8 = New System.Windows.Forms.Label
        Me.IV4 = New System.Windows.Forms.Label
        Me.IV6 = New System.Windows.Forms.Label
        Me.IV2 = New System.Windows.Forms.Label
        Me.IV7 = New System.Windows.Forms.Label
        Me.IV3 = New System.Windows.Forms.Label
        Me.IV5 = New System.Windows.Forms.Label
        Me.IV1 = New System.Windows.Forms.Label
        Me.IC8 = New System.Windows.Forms.Label
        Me.IC4 = New System.Windows.Forms.Label
        Me.IC6 = New System.Windows.Forms.Label
        Me.IC2 = New System.Windows.Forms.Label
        Me.IC7 = New System.Windows.Forms.Label
        Me.IC3 = New System.Windows.Forms.Label
        Me.IC5 = New System.Windows.Forms.Label
        Me.IC1 = New System.Windows.Forms.Label
        Me.OutUp = New System.Windows.Forms.PictureBox
        Me.OutDown = New System.Windows.Forms.PictureBox
        Me.InputUp = New System.Windows.Forms.PictureBox
        Me.InputDown = New System.Windows.Forms.PictureBox
        Me.FBXF1 = New System.Windows.Forms.Label
        Me.FBXF2 = New System.Windows.Forms.Label
        Me.FBXF3 = New System.Windows.Forms.Label
        Me.FBXF4 = New System.Windows.Forms.Label
        Me.FBXF5 = New System.Windows.Forms.Label
        Me.FBXF6 = New System.Windows.Forms.Label
        Me.FBXF7 = New System.Windows.Forms.Label
        Me.FBXF8 = New System.Windows.Forms.Label
        Me.FBXW1 = New System.Windows.Forms.Label
        Me.FBXW2 = New System.Windows.Forms.Label
        Me.FBXW3 = New System.Windows.Forms.Label
        Me.FBXW4 = New System.Windows.Forms.Label
        Me.FBXW5 = New System.Windows.Forms.Label
        Me.FBXW6 = New System.Windows.Forms.Label
        Me.FBXW7 = New System.Windows.Forms.Label
        Me.FBXW8 = New System.Windows.Forms.Label
        Me.FBXD1 = New System.Windows.Forms.Label
        Me.FBXD2 = New System.Windows.Forms.Label
        Me.FBXD3 = New System.Windows.Forms.Label
        Me.FBXD4 = New System.Windows.Forms.Label
        Me.FBXD5 = New System.Windows.Forms.Label
        Me.FBXD6 = New System.Windows.Forms.Label
        Me.FBXD7 = New System.Windows.Forms.Label
        Me.FBXD8 = New System.Windows.Forms.Label
        Me.min = New System.Windows.Forms.Label
        Me.max = New System.Windows.Forms.Label
        Me.xmin = New System.Windows.Forms.Label
        Me.xmax = New System.Windows.Forms.Label
        Me.Reset1 = New System.Windows.Forms.PictureBox
        Me.Reset2 = New System.Windows.Forms.PictureBox
        Me.Reset3 = New System.Windows.Forms.PictureBox
        Me.Reset4 = New System.Windows.Forms.PictureBox
        Me.Reset5 = New System.Windows.Forms.PictureBox
        Me.Reset7 = New System.Windows.Forms.PictureBox
        Me.Reset6 = New System.Windows.Forms.PictureBox
        Me.Reset8 = New System.Windows.Forms.PictureBox
        Me.ResetAll = New System.Windows.Forms.PictureBox
        Me.Hfader2 = New BrataLin.Hfader
        Me.HFader1 = New BrataLin.Hfader
        Me.ZOOMIN = New System.Windows.Forms.PictureBox
        Me.ZOOMOUT = New System.Windows.Forms.PictureBox
        CType(Me.fbypoff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fbypon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpdateTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.READYOFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BYPASSOFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RstDynOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LockOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GlobalOff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ControlPanel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PanelEQ.SuspendLayout()
        Me.PanelXover.SuspendLayout()
        Me.PanelFBX.SuspendLayout()
        CType(Me.Xbp2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Xbp1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fbyp6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fbyp5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fbyp4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fbyp3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fbyp2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fbyp1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GlobalBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LockBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RstDynBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BPButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReadyBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SetupBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.setupimg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.resetimg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lockimg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.readyimg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.globalimg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fbxbpimg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqbpimg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.outeq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.outeqon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.outeqoff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fbyp7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fbyp8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlotBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bpALL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BPallimg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Swatch1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Swatch2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Swatch3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Swatch4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Swatch5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Swatch7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Swatch6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Swatch8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OutUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OutDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InputUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InputDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Reset1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Reset2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Reset3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Reset4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Reset5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Reset7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Reset6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Reset8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResetAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZOOMIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZOOMOUT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(640, 592)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(40, 24)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Button1"
        Me.Button1.Visible = False
        '
        'fbypoff
        '
        Me.fbypoff.Image = CType(resources.GetObject("fbypoff.Image"), System.Drawing.Image)
        Me.fbypoff.Location = New System.Drawing.Point(730, 689)
        Me.fbypoff.Name = "fbypoff"
        Me.fbypoff.Size = New System.Drawing.Size(48, 16)
        Me.fbypoff.TabIndex = 155
        Me.fbypoff.TabStop = False
        Me.fbypoff.Visible = False
        '
        'fbypon
        '
        Me.fbypon.Image = CType(resources.GetObject("fbypon.Image"), System.Drawing.Image)
        Me.fbypon.Location = New System.Drawing.Point(730, 706)
        Me.fbypon.Name = "fbypon"
        Me.fbypon.Size = New System.Drawing.Size(48, 16)
        Me.fbypon.TabIndex = 156
        Me.fbypon.TabStop = False
        Me.fbypon.Visible = False
        '
        'UpdateTimer
        '
        Me.UpdateTimer.Enabled = True
        Me.UpdateTimer.Interval = 5
        Me.UpdateTimer.SynchronizingObject = Me
        '
        'READYOFF
        '
        Me.READYOFF.Location = New System.Drawing.Point(168, 564)
        Me.READYOFF.Name = "READYOFF"
        Me.READYOFF.Size = New System.Drawing.Size(40, 24)
        Me.READYOFF.TabIndex = 162
        Me.READYOFF.TabStop = False
        Me.READYOFF.Visible = False
        '
        'BYPASSOFF
        '
        Me.BYPASSOFF.Location = New System.Drawing.Point(208, 564)
        Me.BYPASSOFF.Name = "BYPASSOFF"
        Me.BYPASSOFF.Size = New System.Drawing.Size(40, 24)
        Me.BYPASSOFF.TabIndex = 164
        Me.BYPASSOFF.TabStop = False
        Me.BYPASSOFF.Visible = False
        '
        'RstDynOff
        '
        Me.RstDynOff.Location = New System.Drawing.Point(248, 564)
        Me.RstDynOff.Name = "RstDynOff"
        Me.RstDynOff.Size = New System.Drawing.Size(40, 24)
        Me.RstDynOff.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.RstDynOff.TabIndex = 166
        Me.RstDynOff.TabStop = False
        Me.RstDynOff.Visible = False
        '
        'LockOff
        '
        Me.LockOff.Location = New System.Drawing.Point(288, 564)
        Me.LockOff.Name = "LockOff"
        Me.LockOff.Size = New System.Drawing.Size(40, 24)
        Me.LockOff.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.LockOff.TabIndex = 168
        Me.LockOff.TabStop = False
        Me.LockOff.Visible = False
        '
        'GlobalOff
        '
        Me.GlobalOff.Location = New System.Drawing.Point(328, 564)
        Me.GlobalOff.Name = "GlobalOff"
        Me.GlobalOff.Size = New System.Drawing.Size(40, 24)
        Me.GlobalOff.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.GlobalOff.TabIndex = 170
        Me.GlobalOff.TabStop = False
        Me.GlobalOff.Visible = False
        '
        'ControlPanel
        '
        Me.ControlPanel.Controls.Add(Me.Panel2)
        Me.ControlPanel.Controls.Add(Me.Panel1)
        Me.ControlPanel.Controls.Add(Me.PanelEQ)
        Me.ControlPanel.Controls.Add(Me.PanelXover)
        Me.ControlPanel.Controls.Add(Me.PanelFBX)
        Me.ControlPanel.Controls.Add(Me.Label36)
        Me.ControlPanel.Controls.Add(Me.CHT)
        Me.ControlPanel.Controls.Add(Me.Label35)
        Me.ControlPanel.Controls.Add(Me.CLT)
        Me.ControlPanel.Location = New System.Drawing.Point(23, 715)
        Me.ControlPanel.Name = "ControlPanel"
        Me.ControlPanel.Size = New System.Drawing.Size(706, 292)
        Me.ControlPanel.TabIndex = 182
        Me.ControlPanel.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(52, 260)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(666, 24)
        Me.Panel2.TabIndex = 188
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Location = New System.Drawing.Point(51, 139)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(666, 52)
        Me.Panel1.TabIndex = 187
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.DarkGray
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label5.Location = New System.Drawing.Point(8, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.TabIndex = 199
        Me.Label5.Text = "Control:"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.DarkGray
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label14.Location = New System.Drawing.Point(8, 6)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 16)
        Me.Label14.TabIndex = 198
        Me.Label14.Text = "View:"
        '
        'PanelEQ
        '
        Me.PanelEQ.BackColor = System.Drawing.Color.DarkGray
        Me.PanelEQ.Controls.Add(Me.Label33)
        Me.PanelEQ.Controls.Add(Me.Label28)
        Me.PanelEQ.Controls.Add(Me.Label23)
        Me.PanelEQ.Controls.Add(Me.Label18)
        Me.PanelEQ.Controls.Add(Me.Label13)
        Me.PanelEQ.Controls.Add(Me.Label6)
        Me.PanelEQ.Controls.Add(Me.Label4)
        Me.PanelEQ.Controls.Add(Me.Label3)
        Me.PanelEQ.Controls.Add(Me.Label2)
        Me.PanelEQ.Controls.Add(Me.Label1)
        Me.PanelEQ.Location = New System.Drawing.Point(52, 60)
        Me.PanelEQ.Name = "PanelEQ"
        Me.PanelEQ.Size = New System.Drawing.Size(442, 104)
        Me.PanelEQ.TabIndex = 186
        '
        'Label33
        '
        Me.Label33.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label33.Location = New System.Drawing.Point(376, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(48, 16)
        Me.Label33.TabIndex = 116
        Me.Label33.Text = "6"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label28
        '
        Me.Label28.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label28.Location = New System.Drawing.Point(312, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(48, 16)
        Me.Label28.TabIndex = 115
        Me.Label28.Text = "5"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label23
        '
        Me.Label23.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label23.Location = New System.Drawing.Point(248, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(48, 16)
        Me.Label23.TabIndex = 114
        Me.Label23.Text = "4"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label18
        '
        Me.Label18.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label18.Location = New System.Drawing.Point(184, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(48, 16)
        Me.Label18.TabIndex = 113
        Me.Label18.Text = "3"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label13.Location = New System.Drawing.Point(120, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 16)
        Me.Label13.TabIndex = 112
        Me.Label13.Text = "2"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label6.Location = New System.Drawing.Point(56, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 16)
        Me.Label6.TabIndex = 111
        Me.Label6.Text = "1"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(-8, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 110
        Me.Label4.Text = "DEPTH"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(-8, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 109
        Me.Label3.Text = "WIDTH"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(-8, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 108
        Me.Label2.Text = "FREQ"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(-8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 107
        Me.Label1.Text = "TYPE"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PanelXover
        '
        Me.PanelXover.BackColor = System.Drawing.Color.DarkGray
        Me.PanelXover.Controls.Add(Me.Label12)
        Me.PanelXover.Controls.Add(Me.Label11)
        Me.PanelXover.Controls.Add(Me.Label8)
        Me.PanelXover.Controls.Add(Me.Label9)
        Me.PanelXover.Controls.Add(Me.Label10)
        Me.PanelXover.Controls.Add(Me.Label7)
        Me.PanelXover.Location = New System.Drawing.Point(501, 37)
        Me.PanelXover.Name = "PanelXover"
        Me.PanelXover.Size = New System.Drawing.Size(247, 104)
        Me.PanelXover.TabIndex = 185
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(0, 71)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 16)
        Me.Label12.TabIndex = 163
        Me.Label12.Text = "HIGH"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(0, 48)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 16)
        Me.Label11.TabIndex = 162
        Me.Label11.Text = "LOW"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(119, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 16)
        Me.Label8.TabIndex = 155
        Me.Label8.Text = "SLOPE"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(80, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 16)
        Me.Label9.TabIndex = 154
        Me.Label9.Text = "FREQ"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(32, 32)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 16)
        Me.Label10.TabIndex = 153
        Me.Label10.Text = "TYPE"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(0, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(200, 24)
        Me.Label7.TabIndex = 152
        Me.Label7.Text = "CROSSOVER"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PanelFBX
        '
        Me.PanelFBX.BackColor = System.Drawing.Color.DarkGray
        Me.PanelFBX.Controls.Add(Me.Label74)
        Me.PanelFBX.Controls.Add(Me.Label79)
        Me.PanelFBX.Controls.Add(Me.Label40)
        Me.PanelFBX.Controls.Add(Me.Label45)
        Me.PanelFBX.Controls.Add(Me.Label50)
        Me.PanelFBX.Controls.Add(Me.Label55)
        Me.PanelFBX.Controls.Add(Me.Label60)
        Me.PanelFBX.Controls.Add(Me.Label65)
        Me.PanelFBX.Controls.Add(Me.Label67)
        Me.PanelFBX.Controls.Add(Me.Label68)
        Me.PanelFBX.Controls.Add(Me.Label69)
        Me.PanelFBX.Controls.Add(Me.Label70)
        Me.PanelFBX.Location = New System.Drawing.Point(52, 168)
        Me.PanelFBX.Name = "PanelFBX"
        Me.PanelFBX.Size = New System.Drawing.Size(666, 88)
        Me.PanelFBX.TabIndex = 184
        '
        'Label74
        '
        Me.Label74.ForeColor = System.Drawing.Color.Red
        Me.Label74.Location = New System.Drawing.Point(504, 0)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(48, 16)
        Me.Label74.TabIndex = 150
        Me.Label74.Text = "8"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label79
        '
        Me.Label79.ForeColor = System.Drawing.Color.Red
        Me.Label79.Location = New System.Drawing.Point(440, 0)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(48, 16)
        Me.Label79.TabIndex = 149
        Me.Label79.Text = "7"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label40
        '
        Me.Label40.ForeColor = System.Drawing.Color.Red
        Me.Label40.Location = New System.Drawing.Point(376, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(48, 16)
        Me.Label40.TabIndex = 148
        Me.Label40.Text = "6"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label45
        '
        Me.Label45.ForeColor = System.Drawing.Color.Red
        Me.Label45.Location = New System.Drawing.Point(312, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(48, 16)
        Me.Label45.TabIndex = 147
        Me.Label45.Text = "5"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label50
        '
        Me.Label50.ForeColor = System.Drawing.Color.Red
        Me.Label50.Location = New System.Drawing.Point(248, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(48, 16)
        Me.Label50.TabIndex = 146
        Me.Label50.Text = "4"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label55
        '
        Me.Label55.ForeColor = System.Drawing.Color.Red
        Me.Label55.Location = New System.Drawing.Point(184, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(48, 16)
        Me.Label55.TabIndex = 145
        Me.Label55.Text = "3"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label60
        '
        Me.Label60.ForeColor = System.Drawing.Color.Red
        Me.Label60.Location = New System.Drawing.Point(120, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(48, 16)
        Me.Label60.TabIndex = 144
        Me.Label60.Text = "2"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label65
        '
        Me.Label65.ForeColor = System.Drawing.Color.Red
        Me.Label65.Location = New System.Drawing.Point(56, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(48, 16)
        Me.Label65.TabIndex = 143
        Me.Label65.Text = "1"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(0, 64)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(56, 16)
        Me.Label67.TabIndex = 142
        Me.Label67.Text = "DEPTH"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(0, 48)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(56, 16)
        Me.Label68.TabIndex = 141
        Me.Label68.Text = "WIDTH"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(8, 32)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(48, 16)
        Me.Label69.TabIndex = 140
        Me.Label69.Text = "FREQ"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(8, 16)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(48, 16)
        Me.Label70.TabIndex = 139
        Me.Label70.Text = "TYPE"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(4, 200)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(48, 24)
        Me.Label36.TabIndex = 183
        Me.Label36.Text = "FBX"
        '
        'CHT
        '
        Me.CHT.BackColor = System.Drawing.SystemColors.GrayText
        Me.CHT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CHT.Location = New System.Drawing.Point(85, 19)
        Me.CHT.Name = "CHT"
        Me.CHT.Size = New System.Drawing.Size(48, 20)
        Me.CHT.TabIndex = 27
        Me.CHT.Text = "OFF"
        Me.CHT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CHT.WordWrap = False
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(4, 104)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(40, 24)
        Me.Label35.TabIndex = 182
        Me.Label35.Text = "EQ"
        '
        'CLT
        '
        Me.CLT.BackColor = System.Drawing.SystemColors.GrayText
        Me.CLT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CLT.Location = New System.Drawing.Point(146, 18)
        Me.CLT.Name = "CLT"
        Me.CLT.Size = New System.Drawing.Size(48, 20)
        Me.CLT.TabIndex = 26
        Me.CLT.Text = "OFF"
        Me.CLT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CLT.WordWrap = False
        '
        'Xbp2
        '
        Me.Xbp2.Image = CType(resources.GetObject("Xbp2.Image"), System.Drawing.Image)
        Me.Xbp2.Location = New System.Drawing.Point(499, 531)
        Me.Xbp2.Name = "Xbp2"
        Me.Xbp2.Size = New System.Drawing.Size(58, 23)
        Me.Xbp2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Xbp2.TabIndex = 165
        Me.Xbp2.TabStop = False
        Me.Xbp2.Tag = "1"
        '
        'Xbp1
        '
        Me.Xbp1.Image = CType(resources.GetObject("Xbp1.Image"), System.Drawing.Image)
        Me.Xbp1.Location = New System.Drawing.Point(499, 510)
        Me.Xbp1.Name = "Xbp1"
        Me.Xbp1.Size = New System.Drawing.Size(58, 23)
        Me.Xbp1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Xbp1.TabIndex = 164
        Me.Xbp1.TabStop = False
        Me.Xbp1.Tag = "0"
        '
        'fbyp6
        '
        Me.fbyp6.BackgroundImage = CType(resources.GetObject("fbyp6.BackgroundImage"), System.Drawing.Image)
        Me.fbyp6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.fbyp6.Location = New System.Drawing.Point(478, 451)
        Me.fbyp6.Name = "fbyp6"
        Me.fbyp6.Size = New System.Drawing.Size(58, 18)
        Me.fbyp6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.fbyp6.TabIndex = 146
        Me.fbyp6.TabStop = False
        Me.fbyp6.Tag = "5"
        '
        'fbyp5
        '
        Me.fbyp5.BackgroundImage = CType(resources.GetObject("fbyp5.BackgroundImage"), System.Drawing.Image)
        Me.fbyp5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.fbyp5.Location = New System.Drawing.Point(414, 451)
        Me.fbyp5.Name = "fbyp5"
        Me.fbyp5.Size = New System.Drawing.Size(58, 18)
        Me.fbyp5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.fbyp5.TabIndex = 145
        Me.fbyp5.TabStop = False
        Me.fbyp5.Tag = "4"
        '
        'fbyp4
        '
        Me.fbyp4.BackgroundImage = CType(resources.GetObject("fbyp4.BackgroundImage"), System.Drawing.Image)
        Me.fbyp4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.fbyp4.Location = New System.Drawing.Point(351, 451)
        Me.fbyp4.Name = "fbyp4"
        Me.fbyp4.Size = New System.Drawing.Size(58, 18)
        Me.fbyp4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.fbyp4.TabIndex = 144
        Me.fbyp4.TabStop = False
        Me.fbyp4.Tag = "3"
        '
        'fbyp3
        '
        Me.fbyp3.BackgroundImage = CType(resources.GetObject("fbyp3.BackgroundImage"), System.Drawing.Image)
        Me.fbyp3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.fbyp3.Location = New System.Drawing.Point(287, 451)
        Me.fbyp3.Name = "fbyp3"
        Me.fbyp3.Size = New System.Drawing.Size(58, 18)
        Me.fbyp3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.fbyp3.TabIndex = 143
        Me.fbyp3.TabStop = False
        Me.fbyp3.Tag = "2"
        '
        'fbyp2
        '
        Me.fbyp2.BackgroundImage = CType(resources.GetObject("fbyp2.BackgroundImage"), System.Drawing.Image)
        Me.fbyp2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.fbyp2.Location = New System.Drawing.Point(223, 451)
        Me.fbyp2.Name = "fbyp2"
        Me.fbyp2.Size = New System.Drawing.Size(58, 18)
        Me.fbyp2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.fbyp2.TabIndex = 142
        Me.fbyp2.TabStop = False
        Me.fbyp2.Tag = "1"
        '
        'fbyp1
        '
        Me.fbyp1.BackgroundImage = CType(resources.GetObject("fbyp1.BackgroundImage"), System.Drawing.Image)
        Me.fbyp1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.fbyp1.Location = New System.Drawing.Point(159, 451)
        Me.fbyp1.Name = "fbyp1"
        Me.fbyp1.Size = New System.Drawing.Size(58, 18)
        Me.fbyp1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.fbyp1.TabIndex = 141
        Me.fbyp1.TabStop = False
        Me.fbyp1.Tag = "0"
        '
        'd6
        '
        Me.d6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.d6.Location = New System.Drawing.Point(475, 412)
        Me.d6.Name = "d6"
        Me.d6.Size = New System.Drawing.Size(64, 20)
        Me.d6.TabIndex = 18
        Me.d6.Tag = "22"
        Me.d6.Text = "0 dB"
        Me.d6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.d6.WordWrap = False
        '
        'w6
        '
        Me.w6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.w6.Location = New System.Drawing.Point(475, 393)
        Me.w6.Name = "w6"
        Me.w6.Size = New System.Drawing.Size(64, 20)
        Me.w6.TabIndex = 17
        Me.w6.Tag = "14"
        Me.w6.Text = ".1 Oct"
        Me.w6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.w6.WordWrap = False
        '
        'f6
        '
        Me.f6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.f6.Location = New System.Drawing.Point(475, 375)
        Me.f6.Name = "f6"
        Me.f6.Size = New System.Drawing.Size(64, 20)
        Me.f6.TabIndex = 16
        Me.f6.Tag = "6"
        Me.f6.Text = "OFF"
        Me.f6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.f6.WordWrap = False
        '
        't6
        '
        Me.t6.BackColor = System.Drawing.SystemColors.GrayText
        Me.t6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t6.Location = New System.Drawing.Point(475, 357)
        Me.t6.Name = "t6"
        Me.t6.Size = New System.Drawing.Size(64, 20)
        Me.t6.TabIndex = 30
        Me.t6.Text = "Param"
        Me.t6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.t6.WordWrap = False
        '
        'd5
        '
        Me.d5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.d5.Location = New System.Drawing.Point(411, 412)
        Me.d5.Name = "d5"
        Me.d5.Size = New System.Drawing.Size(64, 20)
        Me.d5.TabIndex = 15
        Me.d5.Tag = "21"
        Me.d5.Text = "0 dB"
        Me.d5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.d5.WordWrap = False
        '
        'w5
        '
        Me.w5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.w5.Location = New System.Drawing.Point(411, 393)
        Me.w5.Name = "w5"
        Me.w5.Size = New System.Drawing.Size(64, 20)
        Me.w5.TabIndex = 14
        Me.w5.Tag = "13"
        Me.w5.Text = ".1 Oct"
        Me.w5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.w5.WordWrap = False
        '
        'f5
        '
        Me.f5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.f5.Location = New System.Drawing.Point(411, 375)
        Me.f5.Name = "f5"
        Me.f5.Size = New System.Drawing.Size(64, 20)
        Me.f5.TabIndex = 13
        Me.f5.Tag = "5"
        Me.f5.Text = "OFF"
        Me.f5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.f5.WordWrap = False
        '
        't5
        '
        Me.t5.BackColor = System.Drawing.SystemColors.GrayText
        Me.t5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t5.Location = New System.Drawing.Point(411, 357)
        Me.t5.Name = "t5"
        Me.t5.Size = New System.Drawing.Size(64, 20)
        Me.t5.TabIndex = 29
        Me.t5.Text = "Param"
        Me.t5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.t5.WordWrap = False
        '
        'd4
        '
        Me.d4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.d4.Location = New System.Drawing.Point(348, 412)
        Me.d4.Name = "d4"
        Me.d4.Size = New System.Drawing.Size(64, 20)
        Me.d4.TabIndex = 12
        Me.d4.Tag = "20"
        Me.d4.Text = "0 dB"
        Me.d4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.d4.WordWrap = False
        '
        'w4
        '
        Me.w4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.w4.Location = New System.Drawing.Point(348, 393)
        Me.w4.Name = "w4"
        Me.w4.Size = New System.Drawing.Size(64, 20)
        Me.w4.TabIndex = 11
        Me.w4.Tag = "12"
        Me.w4.Text = ".1 Oct"
        Me.w4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.w4.WordWrap = False
        '
        'f4
        '
        Me.f4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.f4.Location = New System.Drawing.Point(348, 375)
        Me.f4.Name = "f4"
        Me.f4.Size = New System.Drawing.Size(64, 20)
        Me.f4.TabIndex = 10
        Me.f4.Tag = "4"
        Me.f4.Text = "OFF"
        Me.f4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.f4.WordWrap = False
        '
        't4
        '
        Me.t4.BackColor = System.Drawing.SystemColors.GrayText
        Me.t4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t4.Location = New System.Drawing.Point(348, 357)
        Me.t4.Name = "t4"
        Me.t4.Size = New System.Drawing.Size(64, 20)
        Me.t4.TabIndex = 28
        Me.t4.Text = "Param"
        Me.t4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.t4.WordWrap = False
        '
        'd3
        '
        Me.d3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.d3.Location = New System.Drawing.Point(284, 412)
        Me.d3.Name = "d3"
        Me.d3.Size = New System.Drawing.Size(64, 20)
        Me.d3.TabIndex = 9
        Me.d3.Tag = "19"
        Me.d3.Text = "0 dB"
        Me.d3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.d3.WordWrap = False
        '
        'w3
        '
        Me.w3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.w3.Location = New System.Drawing.Point(284, 393)
        Me.w3.Name = "w3"
        Me.w3.Size = New System.Drawing.Size(64, 20)
        Me.w3.TabIndex = 8
        Me.w3.Tag = "11"
        Me.w3.Text = ".1 Oct"
        Me.w3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.w3.WordWrap = False
        '
        'f3
        '
        Me.f3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.f3.Location = New System.Drawing.Point(284, 375)
        Me.f3.Name = "f3"
        Me.f3.Size = New System.Drawing.Size(64, 20)
        Me.f3.TabIndex = 7
        Me.f3.Tag = "3"
        Me.f3.Text = "OFF"
        Me.f3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.f3.WordWrap = False
        '
        't3
        '
        Me.t3.BackColor = System.Drawing.SystemColors.GrayText
        Me.t3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t3.Location = New System.Drawing.Point(284, 357)
        Me.t3.Name = "t3"
        Me.t3.Size = New System.Drawing.Size(64, 20)
        Me.t3.TabIndex = 27
        Me.t3.Text = "Param"
        Me.t3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.t3.WordWrap = False
        '
        'd2
        '
        Me.d2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.d2.Location = New System.Drawing.Point(220, 412)
        Me.d2.Name = "d2"
        Me.d2.Size = New System.Drawing.Size(64, 20)
        Me.d2.TabIndex = 6
        Me.d2.Tag = "18"
        Me.d2.Text = "0 dB"
        Me.d2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.d2.WordWrap = False
        '
        'w2
        '
        Me.w2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.w2.Location = New System.Drawing.Point(220, 393)
        Me.w2.Name = "w2"
        Me.w2.Size = New System.Drawing.Size(64, 20)
        Me.w2.TabIndex = 5
        Me.w2.Tag = "10"
        Me.w2.Text = ".1 Oct"
        Me.w2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.w2.WordWrap = False
        '
        'f2
        '
        Me.f2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.f2.Location = New System.Drawing.Point(220, 375)
        Me.f2.Name = "f2"
        Me.f2.Size = New System.Drawing.Size(64, 20)
        Me.f2.TabIndex = 4
        Me.f2.Tag = "2"
        Me.f2.Text = "OFF"
        Me.f2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.f2.WordWrap = False
        '
        't2
        '
        Me.t2.BackColor = System.Drawing.SystemColors.GrayText
        Me.t2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t2.Location = New System.Drawing.Point(220, 357)
        Me.t2.Name = "t2"
        Me.t2.Size = New System.Drawing.Size(64, 20)
        Me.t2.TabIndex = 26
        Me.t2.Text = "Param"
        Me.t2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.t2.WordWrap = False
        '
        'd1
        '
        Me.d1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.d1.Location = New System.Drawing.Point(156, 412)
        Me.d1.Name = "d1"
        Me.d1.Size = New System.Drawing.Size(64, 20)
        Me.d1.TabIndex = 3
        Me.d1.Tag = "17"
        Me.d1.Text = "0 dB"
        Me.d1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.d1.WordWrap = False
        '
        'w1
        '
        Me.w1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.w1.Location = New System.Drawing.Point(156, 393)
        Me.w1.Name = "w1"
        Me.w1.Size = New System.Drawing.Size(64, 20)
        Me.w1.TabIndex = 2
        Me.w1.Tag = "9"
        Me.w1.Text = ".1 Oct"
        Me.w1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.w1.WordWrap = False
        '
        'f1
        '
        Me.f1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.f1.Location = New System.Drawing.Point(156, 375)
        Me.f1.Name = "f1"
        Me.f1.Size = New System.Drawing.Size(64, 20)
        Me.f1.TabIndex = 1
        Me.f1.Tag = "1"
        Me.f1.Text = "OFF"
        Me.f1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.f1.WordWrap = False
        '
        't1
        '
        Me.t1.BackColor = System.Drawing.SystemColors.GrayText
        Me.t1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t1.Location = New System.Drawing.Point(156, 357)
        Me.t1.Name = "t1"
        Me.t1.Size = New System.Drawing.Size(64, 20)
        Me.t1.TabIndex = 25
        Me.t1.Text = "Param"
        Me.t1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.t1.WordWrap = False
        '
        'GlobalBtn
        '
        Me.GlobalBtn.BackColor = System.Drawing.Color.Black
        Me.GlobalBtn.BackgroundImage = CType(resources.GetObject("GlobalBtn.BackgroundImage"), System.Drawing.Image)
        Me.GlobalBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GlobalBtn.Image = CType(resources.GetObject("GlobalBtn.Image"), System.Drawing.Image)
        Me.GlobalBtn.Location = New System.Drawing.Point(807, 575)
        Me.GlobalBtn.Name = "GlobalBtn"
        Me.GlobalBtn.Size = New System.Drawing.Size(70, 22)
        Me.GlobalBtn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.GlobalBtn.TabIndex = 181
        Me.GlobalBtn.TabStop = False
        '
        'LockBtn
        '
        Me.LockBtn.BackColor = System.Drawing.Color.Black
        Me.LockBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.LockBtn.Image = CType(resources.GetObject("LockBtn.Image"), System.Drawing.Image)
        Me.LockBtn.Location = New System.Drawing.Point(807, 553)
        Me.LockBtn.Name = "LockBtn"
        Me.LockBtn.Size = New System.Drawing.Size(70, 21)
        Me.LockBtn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.LockBtn.TabIndex = 180
        Me.LockBtn.TabStop = False
        '
        'RstDynBtn
        '
        Me.RstDynBtn.BackColor = System.Drawing.Color.Black
        Me.RstDynBtn.BackgroundImage = CType(resources.GetObject("RstDynBtn.BackgroundImage"), System.Drawing.Image)
        Me.RstDynBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RstDynBtn.Image = CType(resources.GetObject("RstDynBtn.Image"), System.Drawing.Image)
        Me.RstDynBtn.Location = New System.Drawing.Point(807, 530)
        Me.RstDynBtn.Name = "RstDynBtn"
        Me.RstDynBtn.Size = New System.Drawing.Size(70, 22)
        Me.RstDynBtn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.RstDynBtn.TabIndex = 179
        Me.RstDynBtn.TabStop = False
        '
        'BPButton
        '
        Me.BPButton.BackColor = System.Drawing.Color.Black
        Me.BPButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BPButton.Image = CType(resources.GetObject("BPButton.Image"), System.Drawing.Image)
        Me.BPButton.Location = New System.Drawing.Point(727, 575)
        Me.BPButton.Name = "BPButton"
        Me.BPButton.Size = New System.Drawing.Size(70, 22)
        Me.BPButton.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.BPButton.TabIndex = 178
        Me.BPButton.TabStop = False
        '
        'ReadyBtn
        '
        Me.ReadyBtn.BackColor = System.Drawing.Color.Black
        Me.ReadyBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ReadyBtn.Image = CType(resources.GetObject("ReadyBtn.Image"), System.Drawing.Image)
        Me.ReadyBtn.Location = New System.Drawing.Point(727, 553)
        Me.ReadyBtn.Name = "ReadyBtn"
        Me.ReadyBtn.Size = New System.Drawing.Size(70, 21)
        Me.ReadyBtn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ReadyBtn.TabIndex = 177
        Me.ReadyBtn.TabStop = False
        '
        'SetupBtn
        '
        Me.SetupBtn.BackColor = System.Drawing.Color.Black
        Me.SetupBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SetupBtn.Image = CType(resources.GetObject("SetupBtn.Image"), System.Drawing.Image)
        Me.SetupBtn.Location = New System.Drawing.Point(727, 530)
        Me.SetupBtn.Name = "SetupBtn"
        Me.SetupBtn.Size = New System.Drawing.Size(70, 22)
        Me.SetupBtn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SetupBtn.TabIndex = 176
        Me.SetupBtn.TabStop = False
        '
        'FBXt8
        '
        Me.FBXt8.BackColor = System.Drawing.SystemColors.GrayText
        Me.FBXt8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXt8.Location = New System.Drawing.Point(604, 527)
        Me.FBXt8.Name = "FBXt8"
        Me.FBXt8.Size = New System.Drawing.Size(64, 20)
        Me.FBXt8.TabIndex = 67
        Me.FBXt8.Text = "Locked"
        Me.FBXt8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FBXt8.WordWrap = False
        '
        'FBXt7
        '
        Me.FBXt7.BackColor = System.Drawing.SystemColors.GrayText
        Me.FBXt7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXt7.Location = New System.Drawing.Point(540, 527)
        Me.FBXt7.Name = "FBXt7"
        Me.FBXt7.Size = New System.Drawing.Size(64, 20)
        Me.FBXt7.TabIndex = 66
        Me.FBXt7.Text = "Locked"
        Me.FBXt7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FBXt7.WordWrap = False
        '
        'FBXt6
        '
        Me.FBXt6.BackColor = System.Drawing.SystemColors.GrayText
        Me.FBXt6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXt6.Location = New System.Drawing.Point(476, 527)
        Me.FBXt6.Name = "FBXt6"
        Me.FBXt6.Size = New System.Drawing.Size(64, 20)
        Me.FBXt6.TabIndex = 65
        Me.FBXt6.Text = "Locked"
        Me.FBXt6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FBXt6.WordWrap = False
        '
        'FBXt5
        '
        Me.FBXt5.BackColor = System.Drawing.SystemColors.GrayText
        Me.FBXt5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXt5.Location = New System.Drawing.Point(412, 527)
        Me.FBXt5.Name = "FBXt5"
        Me.FBXt5.Size = New System.Drawing.Size(64, 20)
        Me.FBXt5.TabIndex = 64
        Me.FBXt5.Text = "Locked"
        Me.FBXt5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FBXt5.WordWrap = False
        '
        'FBXt4
        '
        Me.FBXt4.BackColor = System.Drawing.SystemColors.GrayText
        Me.FBXt4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXt4.Location = New System.Drawing.Point(348, 527)
        Me.FBXt4.Name = "FBXt4"
        Me.FBXt4.Size = New System.Drawing.Size(64, 20)
        Me.FBXt4.TabIndex = 63
        Me.FBXt4.Text = "Locked"
        Me.FBXt4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FBXt4.WordWrap = False
        '
        'FBXt3
        '
        Me.FBXt3.BackColor = System.Drawing.SystemColors.GrayText
        Me.FBXt3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXt3.Location = New System.Drawing.Point(284, 527)
        Me.FBXt3.Name = "FBXt3"
        Me.FBXt3.Size = New System.Drawing.Size(64, 20)
        Me.FBXt3.TabIndex = 62
        Me.FBXt3.Text = "Locked"
        Me.FBXt3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FBXt3.WordWrap = False
        '
        'FBXt2
        '
        Me.FBXt2.BackColor = System.Drawing.SystemColors.GrayText
        Me.FBXt2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXt2.Location = New System.Drawing.Point(220, 527)
        Me.FBXt2.Name = "FBXt2"
        Me.FBXt2.Size = New System.Drawing.Size(64, 20)
        Me.FBXt2.TabIndex = 61
        Me.FBXt2.Text = "Locked"
        Me.FBXt2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FBXt2.WordWrap = False
        '
        'FBXt1
        '
        Me.FBXt1.BackColor = System.Drawing.SystemColors.GrayText
        Me.FBXt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXt1.Location = New System.Drawing.Point(156, 527)
        Me.FBXt1.Name = "FBXt1"
        Me.FBXt1.Size = New System.Drawing.Size(64, 20)
        Me.FBXt1.TabIndex = 60
        Me.FBXt1.Text = "Locked"
        Me.FBXt1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FBXt1.WordWrap = False
        '
        'setupimg
        '
        Me.setupimg.BackgroundImage = CType(resources.GetObject("setupimg.BackgroundImage"), System.Drawing.Image)
        Me.setupimg.Image = CType(resources.GetObject("setupimg.Image"), System.Drawing.Image)
        Me.setupimg.Location = New System.Drawing.Point(741, 614)
        Me.setupimg.Name = "setupimg"
        Me.setupimg.Size = New System.Drawing.Size(59, 21)
        Me.setupimg.TabIndex = 198
        Me.setupimg.TabStop = False
        Me.setupimg.Visible = False
        '
        'resetimg
        '
        Me.resetimg.Image = CType(resources.GetObject("resetimg.Image"), System.Drawing.Image)
        Me.resetimg.Location = New System.Drawing.Point(809, 612)
        Me.resetimg.Name = "resetimg"
        Me.resetimg.Size = New System.Drawing.Size(59, 21)
        Me.resetimg.TabIndex = 198
        Me.resetimg.TabStop = False
        Me.resetimg.Visible = False
        '
        'lockimg
        '
        Me.lockimg.BackgroundImage = CType(resources.GetObject("lockimg.BackgroundImage"), System.Drawing.Image)
        Me.lockimg.Image = CType(resources.GetObject("lockimg.Image"), System.Drawing.Image)
        Me.lockimg.Location = New System.Drawing.Point(807, 637)
        Me.lockimg.Name = "lockimg"
        Me.lockimg.Size = New System.Drawing.Size(59, 21)
        Me.lockimg.TabIndex = 198
        Me.lockimg.TabStop = False
        Me.lockimg.Visible = False
        '
        'readyimg
        '
        Me.readyimg.BackgroundImage = CType(resources.GetObject("readyimg.BackgroundImage"), System.Drawing.Image)
        Me.readyimg.Image = CType(resources.GetObject("readyimg.Image"), System.Drawing.Image)
        Me.readyimg.Location = New System.Drawing.Point(739, 641)
        Me.readyimg.Name = "readyimg"
        Me.readyimg.Size = New System.Drawing.Size(59, 21)
        Me.readyimg.TabIndex = 198
        Me.readyimg.TabStop = False
        Me.readyimg.Visible = False
        '
        'globalimg
        '
        Me.globalimg.Image = CType(resources.GetObject("globalimg.Image"), System.Drawing.Image)
        Me.globalimg.Location = New System.Drawing.Point(805, 664)
        Me.globalimg.Name = "globalimg"
        Me.globalimg.Size = New System.Drawing.Size(59, 21)
        Me.globalimg.TabIndex = 198
        Me.globalimg.TabStop = False
        Me.globalimg.Visible = False
        '
        'fbxbpimg
        '
        Me.fbxbpimg.BackgroundImage = CType(resources.GetObject("fbxbpimg.BackgroundImage"), System.Drawing.Image)
        Me.fbxbpimg.Image = CType(resources.GetObject("fbxbpimg.Image"), System.Drawing.Image)
        Me.fbxbpimg.Location = New System.Drawing.Point(743, 666)
        Me.fbxbpimg.Name = "fbxbpimg"
        Me.fbxbpimg.Size = New System.Drawing.Size(59, 21)
        Me.fbxbpimg.TabIndex = 198
        Me.fbxbpimg.TabStop = False
        Me.fbxbpimg.Visible = False
        '
        'eqbpimg
        '
        Me.eqbpimg.BackgroundImage = CType(resources.GetObject("eqbpimg.BackgroundImage"), System.Drawing.Image)
        Me.eqbpimg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.eqbpimg.Image = CType(resources.GetObject("eqbpimg.Image"), System.Drawing.Image)
        Me.eqbpimg.Location = New System.Drawing.Point(38, 525)
        Me.eqbpimg.Name = "eqbpimg"
        Me.eqbpimg.Size = New System.Drawing.Size(58, 18)
        Me.eqbpimg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.eqbpimg.TabIndex = 146
        Me.eqbpimg.TabStop = False
        Me.eqbpimg.Tag = "5"
        Me.eqbpimg.Visible = False
        '
        'outeq
        '
        Me.outeq.Image = CType(resources.GetObject("outeq.Image"), System.Drawing.Image)
        Me.outeq.Location = New System.Drawing.Point(36, 281)
        Me.outeq.Name = "outeq"
        Me.outeq.Size = New System.Drawing.Size(92, 50)
        Me.outeq.TabIndex = 199
        Me.outeq.TabStop = False
        Me.outeq.Visible = False
        '
        'outeqon
        '
        Me.outeqon.Image = CType(resources.GetObject("outeqon.Image"), System.Drawing.Image)
        Me.outeqon.Location = New System.Drawing.Point(9, 348)
        Me.outeqon.Name = "outeqon"
        Me.outeqon.Size = New System.Drawing.Size(65, 22)
        Me.outeqon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.outeqon.TabIndex = 200
        Me.outeqon.TabStop = False
        Me.outeqon.Visible = False
        '
        'outeqoff
        '
        Me.outeqoff.Image = CType(resources.GetObject("outeqoff.Image"), System.Drawing.Image)
        Me.outeqoff.Location = New System.Drawing.Point(10, 372)
        Me.outeqoff.Name = "outeqoff"
        Me.outeqoff.Size = New System.Drawing.Size(65, 22)
        Me.outeqoff.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.outeqoff.TabIndex = 200
        Me.outeqoff.TabStop = False
        Me.outeqoff.Visible = False
        '
        'CHS
        '
        Me.CHS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CHS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CHS.Location = New System.Drawing.Point(440, 532)
        Me.CHS.Name = "CHS"
        Me.CHS.Size = New System.Drawing.Size(58, 20)
        Me.CHS.TabIndex = 51
        Me.CHS.Text = "6"
        Me.CHS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CHS.WordWrap = False
        '
        'CLS
        '
        Me.CLS.BackColor = System.Drawing.SystemColors.HighlightText
        Me.CLS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CLS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CLS.Location = New System.Drawing.Point(440, 511)
        Me.CLS.Name = "CLS"
        Me.CLS.Size = New System.Drawing.Size(58, 20)
        Me.CLS.TabIndex = 50
        Me.CLS.Text = "6"
        Me.CLS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CLS.WordWrap = False
        '
        'CHF
        '
        Me.CHF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CHF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CHF.Location = New System.Drawing.Point(383, 532)
        Me.CHF.Name = "CHF"
        Me.CHF.Size = New System.Drawing.Size(58, 20)
        Me.CHF.TabIndex = 41
        Me.CHF.Text = "OFF"
        Me.CHF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CHF.WordWrap = False
        '
        'CLF
        '
        Me.CLF.BackColor = System.Drawing.SystemColors.HighlightText
        Me.CLF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CLF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CLF.Location = New System.Drawing.Point(383, 511)
        Me.CLF.Name = "CLF"
        Me.CLF.Size = New System.Drawing.Size(58, 20)
        Me.CLF.TabIndex = 40
        Me.CLF.Text = "OFF"
        Me.CLF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CLF.WordWrap = False
        '
        'cmbXTypeL
        '
        Me.cmbXTypeL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbXTypeL.FormattingEnabled = True
        Me.cmbXTypeL.Items.AddRange(New Object() {"OFF", "BUTT", "L-R", "BESL"})
        Me.cmbXTypeL.Location = New System.Drawing.Point(327, 511)
        Me.cmbXTypeL.Name = "cmbXTypeL"
        Me.cmbXTypeL.Size = New System.Drawing.Size(56, 21)
        Me.cmbXTypeL.TabIndex = 201
        Me.cmbXTypeL.Visible = False
        '
        'cmbXTypeH
        '
        Me.cmbXTypeH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbXTypeH.FormattingEnabled = True
        Me.cmbXTypeH.Items.AddRange(New Object() {"OFF", "BUTT", "L-R", "BESL"})
        Me.cmbXTypeH.Location = New System.Drawing.Point(327, 532)
        Me.cmbXTypeH.Name = "cmbXTypeH"
        Me.cmbXTypeH.Size = New System.Drawing.Size(56, 21)
        Me.cmbXTypeH.TabIndex = 201
        Me.cmbXTypeH.Visible = False
        '
        't7
        '
        Me.t7.BackColor = System.Drawing.SystemColors.GrayText
        Me.t7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t7.Location = New System.Drawing.Point(538, 357)
        Me.t7.Name = "t7"
        Me.t7.Size = New System.Drawing.Size(64, 20)
        Me.t7.TabIndex = 31
        Me.t7.Text = "Param"
        Me.t7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.t7.WordWrap = False
        '
        'f7
        '
        Me.f7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.f7.Location = New System.Drawing.Point(538, 375)
        Me.f7.Name = "f7"
        Me.f7.Size = New System.Drawing.Size(64, 20)
        Me.f7.TabIndex = 19
        Me.f7.Tag = "7"
        Me.f7.Text = "OFF"
        Me.f7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.f7.WordWrap = False
        '
        'w7
        '
        Me.w7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.w7.Location = New System.Drawing.Point(538, 393)
        Me.w7.Name = "w7"
        Me.w7.Size = New System.Drawing.Size(64, 20)
        Me.w7.TabIndex = 20
        Me.w7.Tag = "15"
        Me.w7.Text = ".1 Oct"
        Me.w7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.w7.WordWrap = False
        '
        'd7
        '
        Me.d7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.d7.Location = New System.Drawing.Point(538, 412)
        Me.d7.Name = "d7"
        Me.d7.Size = New System.Drawing.Size(64, 20)
        Me.d7.TabIndex = 21
        Me.d7.Tag = "23"
        Me.d7.Text = "0 dB"
        Me.d7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.d7.WordWrap = False
        '
        'fbyp7
        '
        Me.fbyp7.BackgroundImage = CType(resources.GetObject("fbyp7.BackgroundImage"), System.Drawing.Image)
        Me.fbyp7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.fbyp7.Location = New System.Drawing.Point(541, 451)
        Me.fbyp7.Name = "fbyp7"
        Me.fbyp7.Size = New System.Drawing.Size(58, 18)
        Me.fbyp7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.fbyp7.TabIndex = 146
        Me.fbyp7.TabStop = False
        Me.fbyp7.Tag = "6"
        '
        't8
        '
        Me.t8.BackColor = System.Drawing.SystemColors.GrayText
        Me.t8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t8.Location = New System.Drawing.Point(602, 357)
        Me.t8.Name = "t8"
        Me.t8.Size = New System.Drawing.Size(64, 20)
        Me.t8.TabIndex = 32
        Me.t8.Text = "Param"
        Me.t8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.t8.WordWrap = False
        '
        'f8
        '
        Me.f8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.f8.Location = New System.Drawing.Point(602, 375)
        Me.f8.Name = "f8"
        Me.f8.Size = New System.Drawing.Size(64, 20)
        Me.f8.TabIndex = 22
        Me.f8.Tag = "8"
        Me.f8.Text = "OFF"
        Me.f8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.f8.WordWrap = False
        '
        'w8
        '
        Me.w8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.w8.Location = New System.Drawing.Point(602, 393)
        Me.w8.Name = "w8"
        Me.w8.Size = New System.Drawing.Size(64, 20)
        Me.w8.TabIndex = 23
        Me.w8.Tag = "16"
        Me.w8.Text = ".1 Oct"
        Me.w8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.w8.WordWrap = False
        '
        'd8
        '
        Me.d8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.d8.Location = New System.Drawing.Point(602, 412)
        Me.d8.Name = "d8"
        Me.d8.Size = New System.Drawing.Size(64, 20)
        Me.d8.TabIndex = 24
        Me.d8.Tag = "24"
        Me.d8.Text = "0 dB"
        Me.d8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.d8.WordWrap = False
        '
        'fbyp8
        '
        Me.fbyp8.BackgroundImage = CType(resources.GetObject("fbyp8.BackgroundImage"), System.Drawing.Image)
        Me.fbyp8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.fbyp8.Location = New System.Drawing.Point(605, 451)
        Me.fbyp8.Name = "fbyp8"
        Me.fbyp8.Size = New System.Drawing.Size(58, 18)
        Me.fbyp8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.fbyp8.TabIndex = 146
        Me.fbyp8.TabStop = False
        Me.fbyp8.Tag = "7"
        '
        'PlotBox
        '
        Me.PlotBox.BackColor = System.Drawing.SystemColors.ControlText
        Me.PlotBox.Location = New System.Drawing.Point(1, 0)
        Me.PlotBox.Name = "PlotBox"
        Me.PlotBox.Size = New System.Drawing.Size(900, 278)
        Me.PlotBox.TabIndex = 205
        Me.PlotBox.TabStop = False
        '
        'cmbType1
        '
        Me.cmbType1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType1.FormattingEnabled = True
        Me.cmbType1.Location = New System.Drawing.Point(156, 354)
        Me.cmbType1.Name = "cmbType1"
        Me.cmbType1.Size = New System.Drawing.Size(64, 21)
        Me.cmbType1.TabIndex = 25
        '
        'cmbType2
        '
        Me.cmbType2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType2.FormattingEnabled = True
        Me.cmbType2.Location = New System.Drawing.Point(220, 354)
        Me.cmbType2.Name = "cmbType2"
        Me.cmbType2.Size = New System.Drawing.Size(64, 21)
        Me.cmbType2.TabIndex = 26
        '
        'cmbType3
        '
        Me.cmbType3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType3.FormattingEnabled = True
        Me.cmbType3.Location = New System.Drawing.Point(284, 354)
        Me.cmbType3.Name = "cmbType3"
        Me.cmbType3.Size = New System.Drawing.Size(64, 21)
        Me.cmbType3.TabIndex = 27
        '
        'cmbType4
        '
        Me.cmbType4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType4.FormattingEnabled = True
        Me.cmbType4.Location = New System.Drawing.Point(348, 354)
        Me.cmbType4.Name = "cmbType4"
        Me.cmbType4.Size = New System.Drawing.Size(64, 21)
        Me.cmbType4.TabIndex = 28
        '
        'cmbType5
        '
        Me.cmbType5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType5.FormattingEnabled = True
        Me.cmbType5.Location = New System.Drawing.Point(411, 354)
        Me.cmbType5.Name = "cmbType5"
        Me.cmbType5.Size = New System.Drawing.Size(64, 21)
        Me.cmbType5.TabIndex = 29
        '
        'cmbType6
        '
        Me.cmbType6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType6.FormattingEnabled = True
        Me.cmbType6.Location = New System.Drawing.Point(475, 354)
        Me.cmbType6.Name = "cmbType6"
        Me.cmbType6.Size = New System.Drawing.Size(64, 21)
        Me.cmbType6.TabIndex = 30
        '
        'cmbType7
        '
        Me.cmbType7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType7.FormattingEnabled = True
        Me.cmbType7.Location = New System.Drawing.Point(538, 354)
        Me.cmbType7.Name = "cmbType7"
        Me.cmbType7.Size = New System.Drawing.Size(64, 21)
        Me.cmbType7.TabIndex = 31
        '
        'cmbType8
        '
        Me.cmbType8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType8.FormattingEnabled = True
        Me.cmbType8.Location = New System.Drawing.Point(602, 354)
        Me.cmbType8.Name = "cmbType8"
        Me.cmbType8.Size = New System.Drawing.Size(64, 21)
        Me.cmbType8.TabIndex = 32
        '
        'cmbFT1
        '
        Me.cmbFT1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFT1.FormattingEnabled = True
        Me.cmbFT1.Location = New System.Drawing.Point(156, 523)
        Me.cmbFT1.Name = "cmbFT1"
        Me.cmbFT1.Size = New System.Drawing.Size(64, 21)
        Me.cmbFT1.TabIndex = 60
        '
        'cmbFT2
        '
        Me.cmbFT2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFT2.FormattingEnabled = True
        Me.cmbFT2.Location = New System.Drawing.Point(220, 523)
        Me.cmbFT2.Name = "cmbFT2"
        Me.cmbFT2.Size = New System.Drawing.Size(64, 21)
        Me.cmbFT2.TabIndex = 61
        '
        'cmbFT3
        '
        Me.cmbFT3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFT3.FormattingEnabled = True
        Me.cmbFT3.Location = New System.Drawing.Point(284, 523)
        Me.cmbFT3.Name = "cmbFT3"
        Me.cmbFT3.Size = New System.Drawing.Size(64, 21)
        Me.cmbFT3.TabIndex = 62
        '
        'cmbFT4
        '
        Me.cmbFT4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFT4.FormattingEnabled = True
        Me.cmbFT4.Location = New System.Drawing.Point(348, 523)
        Me.cmbFT4.Name = "cmbFT4"
        Me.cmbFT4.Size = New System.Drawing.Size(64, 21)
        Me.cmbFT4.TabIndex = 63
        '
        'cmbFT5
        '
        Me.cmbFT5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFT5.FormattingEnabled = True
        Me.cmbFT5.Location = New System.Drawing.Point(412, 523)
        Me.cmbFT5.Name = "cmbFT5"
        Me.cmbFT5.Size = New System.Drawing.Size(64, 21)
        Me.cmbFT5.TabIndex = 64
        '
        'cmbFT6
        '
        Me.cmbFT6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFT6.FormattingEnabled = True
        Me.cmbFT6.Location = New System.Drawing.Point(476, 523)
        Me.cmbFT6.Name = "cmbFT6"
        Me.cmbFT6.Size = New System.Drawing.Size(64, 21)
        Me.cmbFT6.TabIndex = 65
        '
        'cmbFT7
        '
        Me.cmbFT7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFT7.FormattingEnabled = True
        Me.cmbFT7.Location = New System.Drawing.Point(540, 523)
        Me.cmbFT7.Name = "cmbFT7"
        Me.cmbFT7.Size = New System.Drawing.Size(64, 21)
        Me.cmbFT7.TabIndex = 66
        '
        'cmbFT8
        '
        Me.cmbFT8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFT8.FormattingEnabled = True
        Me.cmbFT8.Location = New System.Drawing.Point(604, 523)
        Me.cmbFT8.Name = "cmbFT8"
        Me.cmbFT8.Size = New System.Drawing.Size(64, 21)
        Me.cmbFT8.TabIndex = 67
        '
        'ineqon
        '
        Me.ineqon.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ineqon.Image = CType(resources.GetObject("ineqon.Image"), System.Drawing.Image)
        Me.ineqon.Location = New System.Drawing.Point(16, 403)
        Me.ineqon.Name = "ineqon"
        Me.ineqon.Size = New System.Drawing.Size(56, 20)
        Me.ineqon.TabIndex = 206
        Me.ineqon.Visible = False
        '
        'ineqoff
        '
        Me.ineqoff.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ineqoff.Image = CType(resources.GetObject("ineqoff.Image"), System.Drawing.Image)
        Me.ineqoff.Location = New System.Drawing.Point(16, 428)
        Me.ineqoff.Name = "ineqoff"
        Me.ineqoff.Size = New System.Drawing.Size(56, 20)
        Me.ineqoff.TabIndex = 206
        Me.ineqoff.Visible = False
        '
        'bpALL
        '
        Me.bpALL.Image = CType(resources.GetObject("bpALL.Image"), System.Drawing.Image)
        Me.bpALL.Location = New System.Drawing.Point(676, 451)
        Me.bpALL.Name = "bpALL"
        Me.bpALL.Size = New System.Drawing.Size(75, 23)
        Me.bpALL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.bpALL.TabIndex = 207
        Me.bpALL.TabStop = False
        '
        'BPallimg
        '
        Me.BPallimg.BackgroundImage = CType(resources.GetObject("BPallimg.BackgroundImage"), System.Drawing.Image)
        Me.BPallimg.Image = CType(resources.GetObject("BPallimg.Image"), System.Drawing.Image)
        Me.BPallimg.Location = New System.Drawing.Point(567, 649)
        Me.BPallimg.Name = "BPallimg"
        Me.BPallimg.Size = New System.Drawing.Size(75, 23)
        Me.BPallimg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.BPallimg.TabIndex = 207
        Me.BPallimg.TabStop = False
        Me.BPallimg.Visible = False
        '
        'Swatch1
        '
        Me.Swatch1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Swatch1.Location = New System.Drawing.Point(187, 302)
        Me.Swatch1.Name = "Swatch1"
        Me.Swatch1.Size = New System.Drawing.Size(10, 6)
        Me.Swatch1.TabIndex = 208
        Me.Swatch1.TabStop = False
        '
        'Swatch2
        '
        Me.Swatch2.Location = New System.Drawing.Point(245, 302)
        Me.Swatch2.Name = "Swatch2"
        Me.Swatch2.Size = New System.Drawing.Size(10, 6)
        Me.Swatch2.TabIndex = 208
        Me.Swatch2.TabStop = False
        '
        'Swatch3
        '
        Me.Swatch3.Location = New System.Drawing.Point(303, 302)
        Me.Swatch3.Name = "Swatch3"
        Me.Swatch3.Size = New System.Drawing.Size(10, 6)
        Me.Swatch3.TabIndex = 208
        Me.Swatch3.TabStop = False
        '
        'Swatch4
        '
        Me.Swatch4.Location = New System.Drawing.Point(361, 302)
        Me.Swatch4.Name = "Swatch4"
        Me.Swatch4.Size = New System.Drawing.Size(10, 6)
        Me.Swatch4.TabIndex = 208
        Me.Swatch4.TabStop = False
        '
        'Swatch5
        '
        Me.Swatch5.Location = New System.Drawing.Point(419, 302)
        Me.Swatch5.Name = "Swatch5"
        Me.Swatch5.Size = New System.Drawing.Size(10, 6)
        Me.Swatch5.TabIndex = 208
        Me.Swatch5.TabStop = False
        '
        'Swatch7
        '
        Me.Swatch7.Location = New System.Drawing.Point(535, 302)
        Me.Swatch7.Name = "Swatch7"
        Me.Swatch7.Size = New System.Drawing.Size(10, 6)
        Me.Swatch7.TabIndex = 208
        Me.Swatch7.TabStop = False
        '
        'Swatch6
        '
        Me.Swatch6.Location = New System.Drawing.Point(477, 302)
        Me.Swatch6.Name = "Swatch6"
        Me.Swatch6.Size = New System.Drawing.Size(10, 6)
        Me.Swatch6.TabIndex = 208
        Me.Swatch6.TabStop = False
        '
        'Swatch8
        '
        Me.Swatch8.Location = New System.Drawing.Point(593, 302)
        Me.Swatch8.Name = "Swatch8"
        Me.Swatch8.Size = New System.Drawing.Size(10, 6)
        Me.Swatch8.TabIndex = 208
        Me.Swatch8.TabStop = False
        '
        'IV8
        '
        Me.IV8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IV8.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.IV8.Image = CType(resources.GetObject("IV8.Image"), System.Drawing.Image)
        Me.IV8.Location = New System.Drawing.Point(570, 280)
        Me.IV8.Name = "IV8"
        Me.IV8.Size = New System.Drawing.Size(56, 20)
        Me.IV8.TabIndex = 214
        Me.IV8.Tag = "197"
        Me.IV8.Text = "Label2"
        Me.IV8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IV4
        '
        Me.IV4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IV4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.IV4.Image = CType(resources.GetObject("IV4.Image"), System.Drawing.Image)
        Me.IV4.Location = New System.Drawing.Point(338, 280)
        Me.IV4.Name = "IV4"
        Me.IV4.Size = New System.Drawing.Size(56, 20)
        Me.IV4.TabIndex = 213
        Me.IV4.Tag = "193"
        Me.IV4.Text = "Label2"
        Me.IV4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IV6
        '
        Me.IV6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IV6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.IV6.Image = CType(resources.GetObject("IV6.Image"), System.Drawing.Image)
        Me.IV6.Location = New System.Drawing.Point(454, 280)
        Me.IV6.Name = "IV6"
        Me.IV6.Size = New System.Drawing.Size(56, 20)
        Me.IV6.TabIndex = 216
        Me.IV6.Tag = "195"
        Me.IV6.Text = "Label2"
        Me.IV6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IV2
        '
        Me.IV2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IV2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.IV2.Image = CType(resources.GetObject("IV2.Image"), System.Drawing.Image)
        Me.IV2.Location = New System.Drawing.Point(222, 280)
        Me.IV2.Name = "IV2"
        Me.IV2.Size = New System.Drawing.Size(56, 20)
        Me.IV2.TabIndex = 215
        Me.IV2.Tag = "191"
        Me.IV2.Text = "Label2"
        Me.IV2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IV7
        '
        Me.IV7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IV7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.IV7.Image = CType(resources.GetObject("IV7.Image"), System.Drawing.Image)
        Me.IV7.Location = New System.Drawing.Point(512, 280)
        Me.IV7.Name = "IV7"
        Me.IV7.Size = New System.Drawing.Size(56, 20)
        Me.IV7.TabIndex = 210
        Me.IV7.Tag = "196"
        Me.IV7.Text = "Label2"
        Me.IV7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IV3
        '
        Me.IV3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IV3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.IV3.Image = CType(resources.GetObject("IV3.Image"), System.Drawing.Image)
        Me.IV3.Location = New System.Drawing.Point(280, 280)
        Me.IV3.Name = "IV3"
        Me.IV3.Size = New System.Drawing.Size(56, 20)
        Me.IV3.TabIndex = 209
        Me.IV3.Tag = "192"
        Me.IV3.Text = "Label2"
        Me.IV3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IV5
        '
        Me.IV5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IV5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.IV5.Image = CType(resources.GetObject("IV5.Image"), System.Drawing.Image)
        Me.IV5.Location = New System.Drawing.Point(396, 280)
        Me.IV5.Name = "IV5"
        Me.IV5.Size = New System.Drawing.Size(56, 20)
        Me.IV5.TabIndex = 212
        Me.IV5.Tag = "194"
        Me.IV5.Text = "Label2"
        Me.IV5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IV1
        '
        Me.IV1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IV1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.IV1.Image = CType(resources.GetObject("IV1.Image"), System.Drawing.Image)
        Me.IV1.Location = New System.Drawing.Point(164, 280)
        Me.IV1.Name = "IV1"
        Me.IV1.Size = New System.Drawing.Size(56, 20)
        Me.IV1.TabIndex = 211
        Me.IV1.Tag = "190"
        Me.IV1.Text = "Label2"
        Me.IV1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IC8
        '
        Me.IC8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IC8.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.IC8.Image = CType(resources.GetObject("IC8.Image"), System.Drawing.Image)
        Me.IC8.Location = New System.Drawing.Point(570, 311)
        Me.IC8.Name = "IC8"
        Me.IC8.Size = New System.Drawing.Size(56, 20)
        Me.IC8.TabIndex = 222
        Me.IC8.Tag = "188"
        Me.IC8.Text = "Label2"
        Me.IC8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IC4
        '
        Me.IC4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IC4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.IC4.Image = CType(resources.GetObject("IC4.Image"), System.Drawing.Image)
        Me.IC4.Location = New System.Drawing.Point(338, 311)
        Me.IC4.Name = "IC4"
        Me.IC4.Size = New System.Drawing.Size(56, 20)
        Me.IC4.TabIndex = 221
        Me.IC4.Tag = "184"
        Me.IC4.Text = "Label2"
        Me.IC4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IC6
        '
        Me.IC6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IC6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.IC6.Image = CType(resources.GetObject("IC6.Image"), System.Drawing.Image)
        Me.IC6.Location = New System.Drawing.Point(454, 311)
        Me.IC6.Name = "IC6"
        Me.IC6.Size = New System.Drawing.Size(56, 20)
        Me.IC6.TabIndex = 224
        Me.IC6.Tag = "186"
        Me.IC6.Text = "Label2"
        Me.IC6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IC2
        '
        Me.IC2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IC2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.IC2.Image = CType(resources.GetObject("IC2.Image"), System.Drawing.Image)
        Me.IC2.Location = New System.Drawing.Point(222, 311)
        Me.IC2.Name = "IC2"
        Me.IC2.Size = New System.Drawing.Size(56, 20)
        Me.IC2.TabIndex = 223
        Me.IC2.Tag = "182"
        Me.IC2.Text = "Label2"
        Me.IC2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IC7
        '
        Me.IC7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IC7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.IC7.Image = CType(resources.GetObject("IC7.Image"), System.Drawing.Image)
        Me.IC7.Location = New System.Drawing.Point(512, 311)
        Me.IC7.Name = "IC7"
        Me.IC7.Size = New System.Drawing.Size(56, 20)
        Me.IC7.TabIndex = 218
        Me.IC7.Tag = "187"
        Me.IC7.Text = "Label2"
        Me.IC7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IC3
        '
        Me.IC3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IC3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.IC3.Image = CType(resources.GetObject("IC3.Image"), System.Drawing.Image)
        Me.IC3.Location = New System.Drawing.Point(280, 311)
        Me.IC3.Name = "IC3"
        Me.IC3.Size = New System.Drawing.Size(56, 20)
        Me.IC3.TabIndex = 217
        Me.IC3.Tag = "183"
        Me.IC3.Text = "Label2"
        Me.IC3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IC5
        '
        Me.IC5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IC5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.IC5.Image = CType(resources.GetObject("IC5.Image"), System.Drawing.Image)
        Me.IC5.Location = New System.Drawing.Point(396, 311)
        Me.IC5.Name = "IC5"
        Me.IC5.Size = New System.Drawing.Size(56, 20)
        Me.IC5.TabIndex = 220
        Me.IC5.Tag = "185"
        Me.IC5.Text = "Label2"
        Me.IC5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IC1
        '
        Me.IC1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IC1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.IC1.Image = CType(resources.GetObject("IC1.Image"), System.Drawing.Image)
        Me.IC1.Location = New System.Drawing.Point(164, 311)
        Me.IC1.Name = "IC1"
        Me.IC1.Size = New System.Drawing.Size(56, 20)
        Me.IC1.TabIndex = 219
        Me.IC1.Tag = "181"
        Me.IC1.Text = "IC1"
        Me.IC1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OutUp
        '
        Me.OutUp.Image = CType(resources.GetObject("OutUp.Image"), System.Drawing.Image)
        Me.OutUp.Location = New System.Drawing.Point(99, 304)
        Me.OutUp.Name = "OutUp"
        Me.OutUp.Size = New System.Drawing.Size(56, 20)
        Me.OutUp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.OutUp.TabIndex = 227
        Me.OutUp.TabStop = False
        Me.OutUp.Visible = False
        '
        'OutDown
        '
        Me.OutDown.Image = CType(resources.GetObject("OutDown.Image"), System.Drawing.Image)
        Me.OutDown.Location = New System.Drawing.Point(21, 303)
        Me.OutDown.Name = "OutDown"
        Me.OutDown.Size = New System.Drawing.Size(56, 20)
        Me.OutDown.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.OutDown.TabIndex = 228
        Me.OutDown.TabStop = False
        Me.OutDown.Visible = False
        '
        'InputUp
        '
        Me.InputUp.Image = CType(resources.GetObject("InputUp.Image"), System.Drawing.Image)
        Me.InputUp.Location = New System.Drawing.Point(98, 281)
        Me.InputUp.Name = "InputUp"
        Me.InputUp.Size = New System.Drawing.Size(56, 20)
        Me.InputUp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.InputUp.TabIndex = 225
        Me.InputUp.TabStop = False
        Me.InputUp.Visible = False
        '
        'InputDown
        '
        Me.InputDown.Image = CType(resources.GetObject("InputDown.Image"), System.Drawing.Image)
        Me.InputDown.Location = New System.Drawing.Point(20, 280)
        Me.InputDown.Name = "InputDown"
        Me.InputDown.Size = New System.Drawing.Size(56, 20)
        Me.InputDown.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.InputDown.TabIndex = 226
        Me.InputDown.TabStop = False
        Me.InputDown.Visible = False
        '
        'FBXF1
        '
        Me.FBXF1.BackColor = System.Drawing.SystemColors.Control
        Me.FBXF1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXF1.Location = New System.Drawing.Point(156, 544)
        Me.FBXF1.Name = "FBXF1"
        Me.FBXF1.Size = New System.Drawing.Size(64, 20)
        Me.FBXF1.TabIndex = 229
        Me.FBXF1.Text = "OFF"
        Me.FBXF1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FBXF2
        '
        Me.FBXF2.BackColor = System.Drawing.SystemColors.Control
        Me.FBXF2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXF2.Location = New System.Drawing.Point(220, 544)
        Me.FBXF2.Name = "FBXF2"
        Me.FBXF2.Size = New System.Drawing.Size(64, 20)
        Me.FBXF2.TabIndex = 230
        Me.FBXF2.Text = "OFF"
        Me.FBXF2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FBXF3
        '
        Me.FBXF3.BackColor = System.Drawing.SystemColors.Control
        Me.FBXF3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXF3.Location = New System.Drawing.Point(284, 544)
        Me.FBXF3.Name = "FBXF3"
        Me.FBXF3.Size = New System.Drawing.Size(64, 20)
        Me.FBXF3.TabIndex = 231
        Me.FBXF3.Text = "OFF"
        Me.FBXF3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FBXF4
        '
        Me.FBXF4.BackColor = System.Drawing.SystemColors.Control
        Me.FBXF4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXF4.Location = New System.Drawing.Point(348, 544)
        Me.FBXF4.Name = "FBXF4"
        Me.FBXF4.Size = New System.Drawing.Size(64, 20)
        Me.FBXF4.TabIndex = 232
        Me.FBXF4.Text = "OFF"
        Me.FBXF4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FBXF5
        '
        Me.FBXF5.BackColor = System.Drawing.SystemColors.Control
        Me.FBXF5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXF5.Location = New System.Drawing.Point(412, 544)
        Me.FBXF5.Name = "FBXF5"
        Me.FBXF5.Size = New System.Drawing.Size(64, 20)
        Me.FBXF5.TabIndex = 233
        Me.FBXF5.Text = "OFF"
        Me.FBXF5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FBXF6
        '
        Me.FBXF6.BackColor = System.Drawing.SystemColors.Control
        Me.FBXF6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXF6.Location = New System.Drawing.Point(476, 544)
        Me.FBXF6.Name = "FBXF6"
        Me.FBXF6.Size = New System.Drawing.Size(64, 20)
        Me.FBXF6.TabIndex = 234
        Me.FBXF6.Text = "OFF"
        Me.FBXF6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FBXF7
        '
        Me.FBXF7.BackColor = System.Drawing.SystemColors.Control
        Me.FBXF7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXF7.Location = New System.Drawing.Point(540, 544)
        Me.FBXF7.Name = "FBXF7"
        Me.FBXF7.Size = New System.Drawing.Size(64, 20)
        Me.FBXF7.TabIndex = 235
        Me.FBXF7.Text = "OFF"
        Me.FBXF7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FBXF8
        '
        Me.FBXF8.BackColor = System.Drawing.SystemColors.Control
        Me.FBXF8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXF8.Location = New System.Drawing.Point(604, 544)
        Me.FBXF8.Name = "FBXF8"
        Me.FBXF8.Size = New System.Drawing.Size(64, 20)
        Me.FBXF8.TabIndex = 236
        Me.FBXF8.Text = "OFF"
        Me.FBXF8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FBXW1
        '
        Me.FBXW1.BackColor = System.Drawing.SystemColors.Control
        Me.FBXW1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXW1.Location = New System.Drawing.Point(156, 563)
        Me.FBXW1.Name = "FBXW1"
        Me.FBXW1.Size = New System.Drawing.Size(64, 20)
        Me.FBXW1.TabIndex = 229
        Me.FBXW1.Text = "OFF"
        Me.FBXW1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FBXW2
        '
        Me.FBXW2.BackColor = System.Drawing.SystemColors.Control
        Me.FBXW2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXW2.Location = New System.Drawing.Point(220, 563)
        Me.FBXW2.Name = "FBXW2"
        Me.FBXW2.Size = New System.Drawing.Size(64, 20)
        Me.FBXW2.TabIndex = 230
        Me.FBXW2.Text = "OFF"
        Me.FBXW2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FBXW3
        '
        Me.FBXW3.BackColor = System.Drawing.SystemColors.Control
        Me.FBXW3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXW3.Location = New System.Drawing.Point(284, 563)
        Me.FBXW3.Name = "FBXW3"
        Me.FBXW3.Size = New System.Drawing.Size(64, 20)
        Me.FBXW3.TabIndex = 231
        Me.FBXW3.Text = "OFF"
        Me.FBXW3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FBXW4
        '
        Me.FBXW4.BackColor = System.Drawing.SystemColors.Control
        Me.FBXW4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXW4.Location = New System.Drawing.Point(348, 563)
        Me.FBXW4.Name = "FBXW4"
        Me.FBXW4.Size = New System.Drawing.Size(64, 20)
        Me.FBXW4.TabIndex = 232
        Me.FBXW4.Text = "OFF"
        Me.FBXW4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FBXW5
        '
        Me.FBXW5.BackColor = System.Drawing.SystemColors.Control
        Me.FBXW5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXW5.Location = New System.Drawing.Point(412, 563)
        Me.FBXW5.Name = "FBXW5"
        Me.FBXW5.Size = New System.Drawing.Size(64, 20)
        Me.FBXW5.TabIndex = 233
        Me.FBXW5.Text = "OFF"
        Me.FBXW5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FBXW6
        '
        Me.FBXW6.BackColor = System.Drawing.SystemColors.Control
        Me.FBXW6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXW6.Location = New System.Drawing.Point(476, 563)
        Me.FBXW6.Name = "FBXW6"
        Me.FBXW6.Size = New System.Drawing.Size(64, 20)
        Me.FBXW6.TabIndex = 234
        Me.FBXW6.Text = "OFF"
        Me.FBXW6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FBXW7
        '
        Me.FBXW7.BackColor = System.Drawing.SystemColors.Control
        Me.FBXW7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXW7.Location = New System.Drawing.Point(540, 563)
        Me.FBXW7.Name = "FBXW7"
        Me.FBXW7.Size = New System.Drawing.Size(64, 20)
        Me.FBXW7.TabIndex = 235
        Me.FBXW7.Text = "OFF"
        Me.FBXW7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FBXW8
        '
        Me.FBXW8.BackColor = System.Drawing.SystemColors.Control
        Me.FBXW8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXW8.Location = New System.Drawing.Point(604, 563)
        Me.FBXW8.Name = "FBXW8"
        Me.FBXW8.Size = New System.Drawing.Size(64, 20)
        Me.FBXW8.TabIndex = 236
        Me.FBXW8.Text = "OFF"
        Me.FBXW8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FBXD1
        '
        Me.FBXD1.BackColor = System.Drawing.SystemColors.Control
        Me.FBXD1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXD1.Location = New System.Drawing.Point(156, 582)
        Me.FBXD1.Name = "FBXD1"
        Me.FBXD1.Size = New System.Drawing.Size(64, 20)
        Me.FBXD1.TabIndex = 229
        Me.FBXD1.Text = "OFF"
        Me.FBXD1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FBXD2
        '
        Me.FBXD2.BackColor = System.Drawing.SystemColors.Control
        Me.FBXD2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXD2.Location = New System.Drawing.Point(220, 582)
        Me.FBXD2.Name = "FBXD2"
        Me.FBXD2.Size = New System.Drawing.Size(64, 20)
        Me.FBXD2.TabIndex = 230
        Me.FBXD2.Text = "OFF"
        Me.FBXD2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FBXD3
        '
        Me.FBXD3.BackColor = System.Drawing.SystemColors.Control
        Me.FBXD3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXD3.Location = New System.Drawing.Point(284, 582)
        Me.FBXD3.Name = "FBXD3"
        Me.FBXD3.Size = New System.Drawing.Size(64, 20)
        Me.FBXD3.TabIndex = 231
        Me.FBXD3.Text = "OFF"
        Me.FBXD3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FBXD4
        '
        Me.FBXD4.BackColor = System.Drawing.SystemColors.Control
        Me.FBXD4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXD4.Location = New System.Drawing.Point(348, 582)
        Me.FBXD4.Name = "FBXD4"
        Me.FBXD4.Size = New System.Drawing.Size(64, 20)
        Me.FBXD4.TabIndex = 232
        Me.FBXD4.Text = "OFF"
        Me.FBXD4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FBXD5
        '
        Me.FBXD5.BackColor = System.Drawing.SystemColors.Control
        Me.FBXD5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXD5.Location = New System.Drawing.Point(412, 582)
        Me.FBXD5.Name = "FBXD5"
        Me.FBXD5.Size = New System.Drawing.Size(64, 20)
        Me.FBXD5.TabIndex = 233
        Me.FBXD5.Text = "OFF"
        Me.FBXD5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FBXD6
        '
        Me.FBXD6.BackColor = System.Drawing.SystemColors.Control
        Me.FBXD6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXD6.Location = New System.Drawing.Point(476, 582)
        Me.FBXD6.Name = "FBXD6"
        Me.FBXD6.Size = New System.Drawing.Size(64, 20)
        Me.FBXD6.TabIndex = 234
        Me.FBXD6.Text = "OFF"
        Me.FBXD6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FBXD7
        '
        Me.FBXD7.BackColor = System.Drawing.SystemColors.Control
        Me.FBXD7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXD7.Location = New System.Drawing.Point(540, 582)
        Me.FBXD7.Name = "FBXD7"
        Me.FBXD7.Size = New System.Drawing.Size(64, 20)
        Me.FBXD7.TabIndex = 235
        Me.FBXD7.Text = "OFF"
        Me.FBXD7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FBXD8
        '
        Me.FBXD8.BackColor = System.Drawing.SystemColors.Control
        Me.FBXD8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBXD8.Location = New System.Drawing.Point(604, 582)
        Me.FBXD8.Name = "FBXD8"
        Me.FBXD8.Size = New System.Drawing.Size(64, 20)
        Me.FBXD8.TabIndex = 236
        Me.FBXD8.Text = "OFF"
        Me.FBXD8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'min
        '
        Me.min.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.min.Location = New System.Drawing.Point(163, 472)
        Me.min.Name = "min"
        Me.min.Size = New System.Drawing.Size(58, 20)
        Me.min.TabIndex = 237
        Me.min.Text = "20"
        Me.min.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'max
        '
        Me.max.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.max.Location = New System.Drawing.Point(606, 472)
        Me.max.Name = "max"
        Me.max.Size = New System.Drawing.Size(58, 20)
        Me.max.TabIndex = 237
        Me.max.Text = "20000"
        Me.max.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'xmin
        '
        Me.xmin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.xmin.Location = New System.Drawing.Point(168, 616)
        Me.xmin.Name = "xmin"
        Me.xmin.Size = New System.Drawing.Size(52, 20)
        Me.xmin.TabIndex = 237
        Me.xmin.Text = "20"
        Me.xmin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.xmin.Visible = False
        '
        'xmax
        '
        Me.xmax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.xmax.Location = New System.Drawing.Point(607, 616)
        Me.xmax.Name = "xmax"
        Me.xmax.Size = New System.Drawing.Size(52, 20)
        Me.xmax.TabIndex = 237
        Me.xmax.Text = "20000"
        Me.xmax.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.xmax.Visible = False
        '
        'Reset1
        '
        Me.Reset1.BackgroundImage = CType(resources.GetObject("Reset1.BackgroundImage"), System.Drawing.Image)
        Me.Reset1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Reset1.Location = New System.Drawing.Point(159, 432)
        Me.Reset1.Name = "Reset1"
        Me.Reset1.Size = New System.Drawing.Size(58, 18)
        Me.Reset1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Reset1.TabIndex = 238
        Me.Reset1.TabStop = False
        Me.Reset1.Tag = "0"
        '
        'Reset2
        '
        Me.Reset2.BackgroundImage = CType(resources.GetObject("Reset2.BackgroundImage"), System.Drawing.Image)
        Me.Reset2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Reset2.Location = New System.Drawing.Point(223, 432)
        Me.Reset2.Name = "Reset2"
        Me.Reset2.Size = New System.Drawing.Size(58, 18)
        Me.Reset2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Reset2.TabIndex = 238
        Me.Reset2.TabStop = False
        Me.Reset2.Tag = "1"
        '
        'Reset3
        '
        Me.Reset3.BackgroundImage = CType(resources.GetObject("Reset3.BackgroundImage"), System.Drawing.Image)
        Me.Reset3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Reset3.Location = New System.Drawing.Point(287, 432)
        Me.Reset3.Name = "Reset3"
        Me.Reset3.Size = New System.Drawing.Size(58, 18)
        Me.Reset3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Reset3.TabIndex = 238
        Me.Reset3.TabStop = False
        Me.Reset3.Tag = "2"
        '
        'Reset4
        '
        Me.Reset4.BackgroundImage = CType(resources.GetObject("Reset4.BackgroundImage"), System.Drawing.Image)
        Me.Reset4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Reset4.Location = New System.Drawing.Point(351, 432)
        Me.Reset4.Name = "Reset4"
        Me.Reset4.Size = New System.Drawing.Size(58, 18)
        Me.Reset4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Reset4.TabIndex = 238
        Me.Reset4.TabStop = False
        Me.Reset4.Tag = "3"
        '
        'Reset5
        '
        Me.Reset5.BackgroundImage = CType(resources.GetObject("Reset5.BackgroundImage"), System.Drawing.Image)
        Me.Reset5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Reset5.Location = New System.Drawing.Point(414, 432)
        Me.Reset5.Name = "Reset5"
        Me.Reset5.Size = New System.Drawing.Size(58, 18)
        Me.Reset5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Reset5.TabIndex = 238
        Me.Reset5.TabStop = False
        Me.Reset5.Tag = "4"
        '
        'Reset7
        '
        Me.Reset7.BackgroundImage = CType(resources.GetObject("Reset7.BackgroundImage"), System.Drawing.Image)
        Me.Reset7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Reset7.Location = New System.Drawing.Point(541, 432)
        Me.Reset7.Name = "Reset7"
        Me.Reset7.Size = New System.Drawing.Size(58, 18)
        Me.Reset7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Reset7.TabIndex = 238
        Me.Reset7.TabStop = False
        Me.Reset7.Tag = "6"
        '
        'Reset6
        '
        Me.Reset6.BackgroundImage = CType(resources.GetObject("Reset6.BackgroundImage"), System.Drawing.Image)
        Me.Reset6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Reset6.Location = New System.Drawing.Point(478, 432)
        Me.Reset6.Name = "Reset6"
        Me.Reset6.Size = New System.Drawing.Size(58, 18)
        Me.Reset6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Reset6.TabIndex = 238
        Me.Reset6.TabStop = False
        Me.Reset6.Tag = "5"
        '
        'Reset8
        '
        Me.Reset8.BackgroundImage = CType(resources.GetObject("Reset8.BackgroundImage"), System.Drawing.Image)
        Me.Reset8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Reset8.Location = New System.Drawing.Point(605, 432)
        Me.Reset8.Name = "Reset8"
        Me.Reset8.Size = New System.Drawing.Size(58, 18)
        Me.Reset8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Reset8.TabIndex = 238
        Me.Reset8.TabStop = False
        Me.Reset8.Tag = "7"
        '
        'ResetAll
        '
        Me.ResetAll.Image = CType(resources.GetObject("ResetAll.Image"), System.Drawing.Image)
        Me.ResetAll.Location = New System.Drawing.Point(676, 427)
        Me.ResetAll.Name = "ResetAll"
        Me.ResetAll.Size = New System.Drawing.Size(75, 23)
        Me.ResetAll.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ResetAll.TabIndex = 207
        Me.ResetAll.TabStop = False
        '
        'Hfader2
        '
        Me.Hfader2.BackgroundImage = CType(resources.GetObject("Hfader2.BackgroundImage"), System.Drawing.Image)
        Me.Hfader2.Location = New System.Drawing.Point(222, 616)
        Me.Hfader2.Name = "Hfader2"
        Me.Hfader2.Size = New System.Drawing.Size(385, 22)
        Me.Hfader2.TabIndex = 202
        Me.Hfader2.Visible = False
        '
        'HFader1
        '
        Me.HFader1.BackgroundImage = CType(resources.GetObject("HFader1.BackgroundImage"), System.Drawing.Image)
        Me.HFader1.Location = New System.Drawing.Point(221, 471)
        Me.HFader1.Name = "HFader1"
        Me.HFader1.Size = New System.Drawing.Size(385, 22)
        Me.HFader1.TabIndex = 160
        '
        'ZOOMIN
        '
        Me.ZOOMIN.BackgroundImage = CType(resources.GetObject("ZOOMIN.BackgroundImage"), System.Drawing.Image)
        Me.ZOOMIN.Image = CType(resources.GetObject("ZOOMIN.Image"), System.Drawing.Image)
        Me.ZOOMIN.Location = New System.Drawing.Point(681, 295)
        Me.ZOOMIN.Name = "ZOOMIN"
        Me.ZOOMIN.Size = New System.Drawing.Size(90, 23)
        Me.ZOOMIN.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ZOOMIN.TabIndex = 240
        Me.ZOOMIN.TabStop = False
        '
        'ZOOMOUT
        '
        Me.ZOOMOUT.BackgroundImage = CType(resources.GetObject("ZOOMOUT.BackgroundImage"), System.Drawing.Image)
        Me.ZOOMOUT.Image = CType(resources.GetObject("ZOOMOUT.Image"), System.Drawing.Image)
        Me.ZOOMOUT.Location = New System.Drawing.Point(762, 402)
        Me.ZOOMOUT.Name = "ZOOMOUT"
        Me.ZOOMOUT.Size = New System.Drawing.Size(90, 23)
        Me.ZOOMOUT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ZOOMOUT.TabIndex = 241
        Me.ZOOMOUT.TabStop = False
        Me.ZOOMOUT.Visible = False
        '
        'Plot
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.ControlDark
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(901, 748)
        Me.Controls.Add(Me.ZOOMOUT)
        Me.Controls.Add(Me.ZOOMIN)
        Me.Controls.Add(Me.Reset8)
        Me.Controls.Add(Me.Reset6)
        Me.Controls.Add(Me.Reset7)
        Me.Controls.Add(Me.Reset5)
        Me.Controls.Add(Me.Reset4)
        Me.Controls.Add(Me.Reset3)
        Me.Controls.Add(Me.Reset2)
        Me.Controls.Add(Me.Reset1)
        Me.Controls.Add(Me.xmax)
        Me.Controls.Add(Me.max)
        Me.Controls.Add(Me.xmin)
        Me.Controls.Add(Me.min)
        Me.Controls.Add(Me.FBXD8)
        Me.Controls.Add(Me.FBXW8)
        Me.Controls.Add(Me.FBXF8)
        Me.Controls.Add(Me.FBXD7)
        Me.Controls.Add(Me.FBXW7)
        Me.Controls.Add(Me.FBXF7)
        Me.Controls.Add(Me.FBXD6)
        Me.Controls.Add(Me.FBXW6)
        Me.Controls.Add(Me.FBXF6)
        Me.Controls.Add(Me.FBXD5)
        Me.Controls.Add(Me.FBXW5)
        Me.Controls.Add(Me.FBXF5)
        Me.Controls.Add(Me.FBXD4)
        Me.Controls.Add(Me.FBXW4)
        Me.Controls.Add(Me.FBXF4)
        Me.Controls.Add(Me.FBXD3)
        Me.Controls.Add(Me.FBXW3)
        Me.Controls.Add(Me.FBXF3)
        Me.Controls.Add(Me.FBXD2)
        Me.Controls.Add(Me.FBXW2)
        Me.Controls.Add(Me.FBXF2)
        Me.Controls.Add(Me.FBXD1)
        Me.Controls.Add(Me.FBXW1)
        Me.Controls.Add(Me.FBXF1)
        Me.Controls.Add(Me.OutUp)
        Me.Controls.Add(Me.OutDown)
        Me.Controls.Add(Me.InputUp)
        Me.Controls.Add(Me.InputDown)
        Me.Controls.Add(Me.IC8)
        Me.Controls.Add(Me.IC4)
        Me.Controls.Add(Me.IC6)
        Me.Controls.Add(Me.IC2)
        Me.Controls.Add(Me.IC7)
        Me.Controls.Add(Me.IC3)
        Me.Controls.Add(Me.IC5)
        Me.Controls.Add(Me.IC1)
        Me.Controls.Add(Me.IV8)
        Me.Controls.Add(Me.IV4)
        Me.Controls.Add(Me.IV6)
        Me.Controls.Add(Me.IV2)
        Me.Controls.Add(Me.IV7)
        Me.Controls.Add(Me.IV3)
        Me.Controls.Add(Me.IV5)
        Me.Controls.Add(Me.IV1)
        Me.Controls.Add(Me.Swatch8)
        Me.Controls.Add(Me.Swatch4)
        Me.Controls.Add(Me.Swatch6)
        Me.Controls.Add(Me.Swatch2)
        Me.Controls.Add(Me.Swatch7)
        Me.Controls.Add(Me.Swatch3)
        Me.Controls.Add(Me.Swatch5)
        Me.Controls.Add(Me.Swatch1)
        Me.Controls.Add(Me.BPallimg)
        Me.Controls.Add(Me.ResetAll)
        Me.Controls.Add(Me.bpALL)
        Me.Controls.Add(Me.ineqoff)
        Me.Controls.Add(Me.ineqon)
        Me.Controls.Add(Me.cmbType8)
        Me.Controls.Add(Me.cmbType7)
        Me.Controls.Add(Me.cmbType6)
        Me.Controls.Add(Me.cmbType5)
        Me.Controls.Add(Me.cmbType4)
        Me.Controls.Add(Me.cmbType3)
        Me.Controls.Add(Me.cmbType2)
        Me.Controls.Add(Me.cmbFT8)
        Me.Controls.Add(Me.cmbFT7)
        Me.Controls.Add(Me.cmbFT6)
        Me.Controls.Add(Me.cmbFT5)
        Me.Controls.Add(Me.cmbFT4)
        Me.Controls.Add(Me.cmbFT3)
        Me.Controls.Add(Me.cmbFT2)
        Me.Controls.Add(Me.cmbFT1)
        Me.Controls.Add(Me.cmbType1)
        Me.Controls.Add(Me.PlotBox)
        Me.Controls.Add(Me.cmbXTypeH)
        Me.Controls.Add(Me.cmbXTypeL)
        Me.Controls.Add(Me.Hfader2)
        Me.Controls.Add(Me.Xbp2)
        Me.Controls.Add(Me.Xbp1)
        Me.Controls.Add(Me.CHS)
        Me.Controls.Add(Me.CLS)
        Me.Controls.Add(Me.fbypon)
        Me.Controls.Add(Me.CHF)
        Me.Controls.Add(Me.CLF)
        Me.Controls.Add(Me.outeqoff)
        Me.Controls.Add(Me.outeqon)
        Me.Controls.Add(Me.outeq)
        Me.Controls.Add(Me.globalimg)
        Me.Controls.Add(Me.lockimg)
        Me.Controls.Add(Me.fbxbpimg)
        Me.Controls.Add(Me.readyimg)
        Me.Controls.Add(Me.resetimg)
        Me.Controls.Add(Me.setupimg)
        Me.Controls.Add(Me.GlobalBtn)
        Me.Controls.Add(Me.LockBtn)
        Me.Controls.Add(Me.HFader1)
        Me.Controls.Add(Me.RstDynBtn)
        Me.Controls.Add(Me.BPButton)
        Me.Controls.Add(Me.eqbpimg)
        Me.Controls.Add(Me.fbyp8)
        Me.Controls.Add(Me.fbyp7)
        Me.Controls.Add(Me.fbyp6)
        Me.Controls.Add(Me.ReadyBtn)
        Me.Controls.Add(Me.ControlPanel)
        Me.Controls.Add(Me.SetupBtn)
        Me.Controls.Add(Me.fbyp5)
        Me.Controls.Add(Me.fbyp4)
        Me.Controls.Add(Me.fbyp3)
        Me.Controls.Add(Me.fbyp2)
        Me.Controls.Add(Me.FBXt8)
        Me.Controls.Add(Me.fbyp1)
        Me.Controls.Add(Me.GlobalOff)
        Me.Controls.Add(Me.FBXt7)
        Me.Controls.Add(Me.FBXt6)
        Me.Controls.Add(Me.FBXt5)
        Me.Controls.Add(Me.LockOff)
        Me.Controls.Add(Me.FBXt4)
        Me.Controls.Add(Me.d8)
        Me.Controls.Add(Me.d7)
        Me.Controls.Add(Me.d6)
        Me.Controls.Add(Me.RstDynOff)
        Me.Controls.Add(Me.FBXt3)
        Me.Controls.Add(Me.w8)
        Me.Controls.Add(Me.d5)
        Me.Controls.Add(Me.w7)
        Me.Controls.Add(Me.w6)
        Me.Controls.Add(Me.d4)
        Me.Controls.Add(Me.FBXt2)
        Me.Controls.Add(Me.f8)
        Me.Controls.Add(Me.d3)
        Me.Controls.Add(Me.f7)
        Me.Controls.Add(Me.d2)
        Me.Controls.Add(Me.f6)
        Me.Controls.Add(Me.FBXt1)
        Me.Controls.Add(Me.d1)
        Me.Controls.Add(Me.t8)
        Me.Controls.Add(Me.w5)
        Me.Controls.Add(Me.t7)
        Me.Controls.Add(Me.BYPASSOFF)
        Me.Controls.Add(Me.t6)
        Me.Controls.Add(Me.w4)
        Me.Controls.Add(Me.f5)
        Me.Controls.Add(Me.w3)
        Me.Controls.Add(Me.READYOFF)
        Me.Controls.Add(Me.w2)
        Me.Controls.Add(Me.f4)
        Me.Controls.Add(Me.w1)
        Me.Controls.Add(Me.t5)
        Me.Controls.Add(Me.fbypoff)
        Me.Controls.Add(Me.f3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.t1)
        Me.Controls.Add(Me.t4)
        Me.Controls.Add(Me.f2)
        Me.Controls.Add(Me.t2)
        Me.Controls.Add(Me.t3)
        Me.Controls.Add(Me.f1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Plot"
        Me.Text = "Plot"
        CType(Me.fbypoff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fbypon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpdateTimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.READYOFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BYPASSOFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RstDynOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LockOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GlobalOff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ControlPanel.ResumeLayout(False)
        Me.ControlPanel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.PanelEQ.ResumeLayout(False)
        Me.PanelXover.ResumeLayout(False)
        Me.PanelFBX.ResumeLayout(False)
        CType(Me.Xbp2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Xbp1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fbyp6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fbyp5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fbyp4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fbyp3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fbyp2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fbyp1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GlobalBtn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LockBtn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RstDynBtn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BPButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReadyBtn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SetupBtn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.setupimg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.resetimg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lockimg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.readyimg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.globalimg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fbxbpimg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqbpimg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.outeq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.outeqon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.outeqoff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fbyp7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fbyp8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlotBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bpALL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BPallimg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Swatch1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Swatch2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Swatch3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Swatch4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Swatch5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Swatch7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Swatch6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Swatch8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OutUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OutDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InputUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InputDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Reset1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Reset2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Reset3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Reset4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Reset5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Reset7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Reset6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Reset8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResetAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZOOMIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZOOMOUT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

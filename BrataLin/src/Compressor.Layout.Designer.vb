Partial Class Compressor
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Compressor))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Ratiolbl = New System.Windows.Forms.TextBox()
        Me.Rellbl = New System.Windows.Forms.TextBox()
        Me.Attacklbl = New System.Windows.Forms.TextBox()
        Me.Threshlbl = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.RelX = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.UpdateTimer = New System.Timers.Timer()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnRevert = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbPreset = New System.Windows.Forms.ComboBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.fbypon = New System.Windows.Forms.PictureBox()
        Me.fbypoff = New System.Windows.Forms.PictureBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GRbox = New System.Windows.Forms.Label()
        Me.OutUp = New System.Windows.Forms.PictureBox()
        Me.OutDown = New System.Windows.Forms.PictureBox()
        Me.InputUp = New System.Windows.Forms.PictureBox()
        Me.InputDown = New System.Windows.Forms.PictureBox()
        Me.CompPlot = New System.Windows.Forms.PictureBox()
        Me.BypassBtn = New System.Windows.Forms.PictureBox()
        Me.IV1 = New System.Windows.Forms.Label()
        Me.IV2 = New System.Windows.Forms.Label()
        Me.IV3 = New System.Windows.Forms.Label()
        Me.IV4 = New System.Windows.Forms.Label()
        Me.IV5 = New System.Windows.Forms.Label()
        Me.IV7 = New System.Windows.Forms.Label()
        Me.IV6 = New System.Windows.Forms.Label()
        Me.IV8 = New System.Windows.Forms.Label()
        Me.OV1 = New System.Windows.Forms.Label()
        Me.OV5 = New System.Windows.Forms.Label()
        Me.OV3 = New System.Windows.Forms.Label()
        Me.OV7 = New System.Windows.Forms.Label()
        Me.OV2 = New System.Windows.Forms.Label()
        Me.OV6 = New System.Windows.Forms.Label()
        Me.OV4 = New System.Windows.Forms.Label()
        Me.OV8 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Label()
        Me.Button17 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Label()
        Me.Button13 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Label()
        Me.Button15 = New System.Windows.Forms.Label()
        Me.Button8 = New System.Windows.Forms.Label()
        Me.Button11 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Label()
        Me.Button16 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Label()
        Me.Button12 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Label()
        Me.Button14 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Label()
        Me.RawGR = New System.Windows.Forms.Label()
        Me.MtrVal = New System.Windows.Forms.Label()
        Me.Swatch8 = New System.Windows.Forms.PictureBox()
        Me.Swatch4 = New System.Windows.Forms.PictureBox()
        Me.Swatch6 = New System.Windows.Forms.PictureBox()
        Me.Swatch2 = New System.Windows.Forms.PictureBox()
        Me.Swatch7 = New System.Windows.Forms.PictureBox()
        Me.Swatch3 = New System.Windows.Forms.PictureBox()
        Me.Swatch5 = New System.Windows.Forms.PictureBox()
        Me.Swatch1 = New System.Windows.Forms.PictureBox()
        Me.RatioFad = New BrataLin.Fader()
        Me.RelFad = New BrataLin.Fader()
        Me.AttackFad = New BrataLin.Fader()
        Me.ThreshFad = New BrataLin.Fader()
        Me.Meter1 = New BrataLin.Meter()
        Me.Panel1.SuspendLayout()
        CType(Me.UpdateTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.fbypon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fbypoff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.OutUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OutDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InputUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InputDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CompPlot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BypassBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Swatch8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Swatch4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Swatch6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Swatch2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Swatch7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Swatch3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Swatch5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Swatch1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(0, 224)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(32, 32)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Button1"
        Me.Button1.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gray
        Me.Panel1.Controls.Add(Me.Ratiolbl)
        Me.Panel1.Controls.Add(Me.Rellbl)
        Me.Panel1.Controls.Add(Me.Attacklbl)
        Me.Panel1.Controls.Add(Me.Threshlbl)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.RelX)
        Me.Panel1.Controls.Add(Me.RatioFad)
        Me.Panel1.Controls.Add(Me.RelFad)
        Me.Panel1.Controls.Add(Me.AttackFad)
        Me.Panel1.Controls.Add(Me.ThreshFad)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(406, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(258, 264)
        Me.Panel1.TabIndex = 21
        '
        'Ratiolbl
        '
        Me.Ratiolbl.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Ratiolbl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ratiolbl.Location = New System.Drawing.Point(202, 224)
        Me.Ratiolbl.Name = "Ratiolbl"
        Me.Ratiolbl.Size = New System.Drawing.Size(48, 20)
        Me.Ratiolbl.TabIndex = 4
        Me.Ratiolbl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Rellbl
        '
        Me.Rellbl.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Rellbl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Rellbl.Location = New System.Drawing.Point(133, 224)
        Me.Rellbl.Name = "Rellbl"
        Me.Rellbl.Size = New System.Drawing.Size(59, 20)
        Me.Rellbl.TabIndex = 3
        Me.Rellbl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Attacklbl
        '
        Me.Attacklbl.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Attacklbl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Attacklbl.Location = New System.Drawing.Point(74, 224)
        Me.Attacklbl.Name = "Attacklbl"
        Me.Attacklbl.Size = New System.Drawing.Size(48, 20)
        Me.Attacklbl.TabIndex = 2
        Me.Attacklbl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Threshlbl
        '
        Me.Threshlbl.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Threshlbl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Threshlbl.Location = New System.Drawing.Point(10, 224)
        Me.Threshlbl.Name = "Threshlbl"
        Me.Threshlbl.Size = New System.Drawing.Size(48, 20)
        Me.Threshlbl.TabIndex = 1
        Me.Threshlbl.Tag = "43"
        Me.Threshlbl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(232, 16)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "Attack times below 3ms may cause distortion"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(70, 243)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 15)
        Me.Label13.TabIndex = 41
        Me.Label13.Text = "(mS)"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(5, 243)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 15)
        Me.Label12.TabIndex = 41
        Me.Label12.Text = "(dB)"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(197, 243)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 15)
        Me.Label14.TabIndex = 41
        Me.Label14.Text = "(:1)"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RelX
        '
        Me.RelX.Location = New System.Drawing.Point(126, 243)
        Me.RelX.Name = "RelX"
        Me.RelX.Size = New System.Drawing.Size(71, 16)
        Me.RelX.TabIndex = 41
        Me.RelX.Text = "(2X)"
        Me.RelX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(130, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 16)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "Release"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(66, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 16)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "Attack"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(199, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Ratio"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(4, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 16)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Threshold"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UpdateTimer
        '
        Me.UpdateTimer.Enabled = True
        Me.UpdateTimer.Interval = 5.0R
        Me.UpdateTimer.SynchronizingObject = Me
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.Controls.Add(Me.btnRevert)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.cmbPreset)
        Me.Panel2.Location = New System.Drawing.Point(3, 231)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(353, 37)
        Me.Panel2.TabIndex = 42
        Me.Panel2.Visible = False
        '
        'btnRevert
        '
        Me.btnRevert.Location = New System.Drawing.Point(258, 8)
        Me.btnRevert.Name = "btnRevert"
        Me.btnRevert.Size = New System.Drawing.Size(75, 23)
        Me.btnRevert.TabIndex = 46
        Me.btnRevert.Text = "Undo"
        Me.btnRevert.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "Presets"
        '
        'cmbPreset
        '
        Me.cmbPreset.FormattingEnabled = True
        Me.cmbPreset.Location = New System.Drawing.Point(79, 9)
        Me.cmbPreset.Name = "cmbPreset"
        Me.cmbPreset.Size = New System.Drawing.Size(157, 21)
        Me.cmbPreset.TabIndex = 44
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.fbypon)
        Me.Panel3.Controls.Add(Me.fbypoff)
        Me.Panel3.Location = New System.Drawing.Point(9, 364)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(353, 221)
        Me.Panel3.TabIndex = 22
        Me.Panel3.Visible = False
        '
        'fbypon
        '
        Me.fbypon.Image = CType(resources.GetObject("fbypon.Image"), System.Drawing.Image)
        Me.fbypon.Location = New System.Drawing.Point(182, 116)
        Me.fbypon.Name = "fbypon"
        Me.fbypon.Size = New System.Drawing.Size(57, 27)
        Me.fbypon.TabIndex = 158
        Me.fbypon.TabStop = False
        Me.fbypon.Visible = False
        '
        'fbypoff
        '
        Me.fbypoff.Image = CType(resources.GetObject("fbypoff.Image"), System.Drawing.Image)
        Me.fbypoff.Location = New System.Drawing.Point(152, 92)
        Me.fbypoff.Name = "fbypoff"
        Me.fbypoff.Size = New System.Drawing.Size(48, 16)
        Me.fbypoff.TabIndex = 157
        Me.fbypoff.TabStop = False
        Me.fbypoff.Visible = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Gray
        Me.Panel4.Controls.Add(Me.Meter1)
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Location = New System.Drawing.Point(343, 5)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(60, 264)
        Me.Panel4.TabIndex = 44
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(19, 29)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(20, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "dB"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(3, 14)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Reduction"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(17, 2)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Gain"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label9.Location = New System.Drawing.Point(117, 285)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 23)
        Me.Label9.TabIndex = 160
        Me.Label9.Text = "VIEW:"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label10.Location = New System.Drawing.Point(87, 335)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(79, 23)
        Me.Label10.TabIndex = 160
        Me.Label10.Text = "CONTROL:"
        '
        'GRbox
        '
        Me.GRbox.BackColor = System.Drawing.Color.Black
        Me.GRbox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GRbox.ForeColor = System.Drawing.Color.LawnGreen
        Me.GRbox.Location = New System.Drawing.Point(635, 308)
        Me.GRbox.Name = "GRbox"
        Me.GRbox.Size = New System.Drawing.Size(31, 23)
        Me.GRbox.TabIndex = 161
        Me.GRbox.Text = "GR"
        Me.GRbox.Visible = False
        '
        'OutUp
        '
        Me.OutUp.Image = CType(resources.GetObject("OutUp.Image"), System.Drawing.Image)
        Me.OutUp.Location = New System.Drawing.Point(24, 337)
        Me.OutUp.Name = "OutUp"
        Me.OutUp.Size = New System.Drawing.Size(56, 20)
        Me.OutUp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.OutUp.TabIndex = 162
        Me.OutUp.TabStop = False
        Me.OutUp.Visible = False
        '
        'OutDown
        '
        Me.OutDown.Image = CType(resources.GetObject("OutDown.Image"), System.Drawing.Image)
        Me.OutDown.Location = New System.Drawing.Point(14, 337)
        Me.OutDown.Name = "OutDown"
        Me.OutDown.Size = New System.Drawing.Size(56, 20)
        Me.OutDown.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.OutDown.TabIndex = 162
        Me.OutDown.TabStop = False
        Me.OutDown.Visible = False
        '
        'InputUp
        '
        Me.InputUp.Image = CType(resources.GetObject("InputUp.Image"), System.Drawing.Image)
        Me.InputUp.Location = New System.Drawing.Point(14, 335)
        Me.InputUp.Name = "InputUp"
        Me.InputUp.Size = New System.Drawing.Size(56, 20)
        Me.InputUp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.InputUp.TabIndex = 162
        Me.InputUp.TabStop = False
        Me.InputUp.Visible = False
        '
        'InputDown
        '
        Me.InputDown.Image = CType(resources.GetObject("InputDown.Image"), System.Drawing.Image)
        Me.InputDown.Location = New System.Drawing.Point(14, 337)
        Me.InputDown.Name = "InputDown"
        Me.InputDown.Size = New System.Drawing.Size(56, 20)
        Me.InputDown.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.InputDown.TabIndex = 162
        Me.InputDown.TabStop = False
        Me.InputDown.Visible = False
        '
        'CompPlot
        '
        Me.CompPlot.Location = New System.Drawing.Point(3, 5)
        Me.CompPlot.Name = "CompPlot"
        Me.CompPlot.Size = New System.Drawing.Size(337, 264)
        Me.CompPlot.TabIndex = 159
        Me.CompPlot.TabStop = False
        '
        'BypassBtn
        '
        Me.BypassBtn.Image = CType(resources.GetObject("BypassBtn.Image"), System.Drawing.Image)
        Me.BypassBtn.Location = New System.Drawing.Point(8, 307)
        Me.BypassBtn.Name = "BypassBtn"
        Me.BypassBtn.Size = New System.Drawing.Size(58, 23)
        Me.BypassBtn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.BypassBtn.TabIndex = 45
        Me.BypassBtn.TabStop = False
        '
        'IV1
        '
        Me.IV1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IV1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.IV1.Image = CType(resources.GetObject("IV1.Image"), System.Drawing.Image)
        Me.IV1.Location = New System.Drawing.Point(170, 273)
        Me.IV1.Name = "IV1"
        Me.IV1.Size = New System.Drawing.Size(56, 20)
        Me.IV1.TabIndex = 163
        Me.IV1.Tag = "1"
        Me.IV1.Text = "Label2"
        Me.IV1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IV2
        '
        Me.IV2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IV2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.IV2.Image = CType(resources.GetObject("IV2.Image"), System.Drawing.Image)
        Me.IV2.Location = New System.Drawing.Point(228, 273)
        Me.IV2.Name = "IV2"
        Me.IV2.Size = New System.Drawing.Size(56, 20)
        Me.IV2.TabIndex = 163
        Me.IV2.Tag = "2"
        Me.IV2.Text = "Label2"
        Me.IV2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IV3
        '
        Me.IV3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IV3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.IV3.Image = CType(resources.GetObject("IV3.Image"), System.Drawing.Image)
        Me.IV3.Location = New System.Drawing.Point(286, 273)
        Me.IV3.Name = "IV3"
        Me.IV3.Size = New System.Drawing.Size(56, 20)
        Me.IV3.TabIndex = 163
        Me.IV3.Tag = "3"
        Me.IV3.Text = "Label2"
        Me.IV3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IV4
        '
        Me.IV4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IV4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.IV4.Image = CType(resources.GetObject("IV4.Image"), System.Drawing.Image)
        Me.IV4.Location = New System.Drawing.Point(344, 273)
        Me.IV4.Name = "IV4"
        Me.IV4.Size = New System.Drawing.Size(56, 20)
        Me.IV4.TabIndex = 163
        Me.IV4.Tag = "4"
        Me.IV4.Text = "Label2"
        Me.IV4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IV5
        '
        Me.IV5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IV5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.IV5.Image = CType(resources.GetObject("IV5.Image"), System.Drawing.Image)
        Me.IV5.Location = New System.Drawing.Point(402, 273)
        Me.IV5.Name = "IV5"
        Me.IV5.Size = New System.Drawing.Size(56, 20)
        Me.IV5.TabIndex = 163
        Me.IV5.Tag = "5"
        Me.IV5.Text = "Label2"
        Me.IV5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IV7
        '
        Me.IV7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IV7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.IV7.Image = CType(resources.GetObject("IV7.Image"), System.Drawing.Image)
        Me.IV7.Location = New System.Drawing.Point(518, 273)
        Me.IV7.Name = "IV7"
        Me.IV7.Size = New System.Drawing.Size(56, 20)
        Me.IV7.TabIndex = 163
        Me.IV7.Tag = "7"
        Me.IV7.Text = "Label2"
        Me.IV7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IV6
        '
        Me.IV6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IV6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.IV6.Image = CType(resources.GetObject("IV6.Image"), System.Drawing.Image)
        Me.IV6.Location = New System.Drawing.Point(460, 273)
        Me.IV6.Name = "IV6"
        Me.IV6.Size = New System.Drawing.Size(56, 20)
        Me.IV6.TabIndex = 163
        Me.IV6.Tag = "6"
        Me.IV6.Text = "Label2"
        Me.IV6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IV8
        '
        Me.IV8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IV8.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.IV8.Image = CType(resources.GetObject("IV8.Image"), System.Drawing.Image)
        Me.IV8.Location = New System.Drawing.Point(576, 273)
        Me.IV8.Name = "IV8"
        Me.IV8.Size = New System.Drawing.Size(56, 20)
        Me.IV8.TabIndex = 163
        Me.IV8.Tag = "8"
        Me.IV8.Text = "Label2"
        Me.IV8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OV1
        '
        Me.OV1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OV1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.OV1.Image = CType(resources.GetObject("OV1.Image"), System.Drawing.Image)
        Me.OV1.Location = New System.Drawing.Point(170, 294)
        Me.OV1.Name = "OV1"
        Me.OV1.Size = New System.Drawing.Size(56, 20)
        Me.OV1.TabIndex = 163
        Me.OV1.Tag = "9"
        Me.OV1.Text = "Label2"
        Me.OV1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OV5
        '
        Me.OV5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OV5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.OV5.Image = CType(resources.GetObject("OV5.Image"), System.Drawing.Image)
        Me.OV5.Location = New System.Drawing.Point(402, 294)
        Me.OV5.Name = "OV5"
        Me.OV5.Size = New System.Drawing.Size(56, 20)
        Me.OV5.TabIndex = 163
        Me.OV5.Tag = "13"
        Me.OV5.Text = "Label2"
        Me.OV5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OV3
        '
        Me.OV3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OV3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.OV3.Image = CType(resources.GetObject("OV3.Image"), System.Drawing.Image)
        Me.OV3.Location = New System.Drawing.Point(286, 294)
        Me.OV3.Name = "OV3"
        Me.OV3.Size = New System.Drawing.Size(56, 20)
        Me.OV3.TabIndex = 163
        Me.OV3.Tag = "11"
        Me.OV3.Text = "Label2"
        Me.OV3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OV7
        '
        Me.OV7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OV7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.OV7.Image = CType(resources.GetObject("OV7.Image"), System.Drawing.Image)
        Me.OV7.Location = New System.Drawing.Point(518, 294)
        Me.OV7.Name = "OV7"
        Me.OV7.Size = New System.Drawing.Size(56, 20)
        Me.OV7.TabIndex = 163
        Me.OV7.Tag = "15"
        Me.OV7.Text = "Label2"
        Me.OV7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OV2
        '
        Me.OV2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OV2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.OV2.Image = CType(resources.GetObject("OV2.Image"), System.Drawing.Image)
        Me.OV2.Location = New System.Drawing.Point(228, 294)
        Me.OV2.Name = "OV2"
        Me.OV2.Size = New System.Drawing.Size(56, 20)
        Me.OV2.TabIndex = 163
        Me.OV2.Tag = "10"
        Me.OV2.Text = "Label2"
        Me.OV2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OV6
        '
        Me.OV6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OV6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.OV6.Image = CType(resources.GetObject("OV6.Image"), System.Drawing.Image)
        Me.OV6.Location = New System.Drawing.Point(460, 294)
        Me.OV6.Name = "OV6"
        Me.OV6.Size = New System.Drawing.Size(56, 20)
        Me.OV6.TabIndex = 163
        Me.OV6.Tag = "14"
        Me.OV6.Text = "Label2"
        Me.OV6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OV4
        '
        Me.OV4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OV4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.OV4.Image = CType(resources.GetObject("OV4.Image"), System.Drawing.Image)
        Me.OV4.Location = New System.Drawing.Point(344, 294)
        Me.OV4.Name = "OV4"
        Me.OV4.Size = New System.Drawing.Size(56, 20)
        Me.OV4.TabIndex = 163
        Me.OV4.Tag = "12"
        Me.OV4.Text = "Label2"
        Me.OV4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OV8
        '
        Me.OV8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OV8.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.OV8.Image = CType(resources.GetObject("OV8.Image"), System.Drawing.Image)
        Me.OV8.Location = New System.Drawing.Point(576, 294)
        Me.OV8.Name = "OV8"
        Me.OV8.Size = New System.Drawing.Size(56, 20)
        Me.OV8.TabIndex = 163
        Me.OV8.Tag = "16"
        Me.OV8.Text = "Label2"
        Me.OV8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(169, 325)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(56, 20)
        Me.Button2.TabIndex = 163
        Me.Button2.Tag = "1"
        Me.Button2.Text = "Label2"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button17
        '
        Me.Button17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button17.Image = CType(resources.GetObject("Button17.Image"), System.Drawing.Image)
        Me.Button17.Location = New System.Drawing.Point(169, 346)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(56, 20)
        Me.Button17.TabIndex = 163
        Me.Button17.Tag = "9"
        Me.Button17.Text = "Label2"
        Me.Button17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(401, 325)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(56, 20)
        Me.Button6.TabIndex = 163
        Me.Button6.Tag = "5"
        Me.Button6.Text = "Label2"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button13
        '
        Me.Button13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button13.Image = CType(resources.GetObject("Button13.Image"), System.Drawing.Image)
        Me.Button13.Location = New System.Drawing.Point(401, 346)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(56, 20)
        Me.Button13.TabIndex = 163
        Me.Button13.Tag = "13"
        Me.Button13.Text = "Label2"
        Me.Button13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(285, 325)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(56, 20)
        Me.Button4.TabIndex = 163
        Me.Button4.Tag = "3"
        Me.Button4.Text = "Label2"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button15
        '
        Me.Button15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button15.Image = CType(resources.GetObject("Button15.Image"), System.Drawing.Image)
        Me.Button15.Location = New System.Drawing.Point(285, 346)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(56, 20)
        Me.Button15.TabIndex = 163
        Me.Button15.Tag = "11"
        Me.Button15.Text = "Label2"
        Me.Button15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(517, 325)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(56, 20)
        Me.Button8.TabIndex = 163
        Me.Button8.Tag = "7"
        Me.Button8.Text = "Label2"
        Me.Button8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button11
        '
        Me.Button11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.Location = New System.Drawing.Point(517, 346)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(56, 20)
        Me.Button11.TabIndex = 163
        Me.Button11.Tag = "15"
        Me.Button11.Text = "Label2"
        Me.Button11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(227, 325)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(56, 20)
        Me.Button3.TabIndex = 163
        Me.Button3.Tag = "2"
        Me.Button3.Text = "Label2"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button16
        '
        Me.Button16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button16.Image = CType(resources.GetObject("Button16.Image"), System.Drawing.Image)
        Me.Button16.Location = New System.Drawing.Point(227, 346)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(56, 20)
        Me.Button16.TabIndex = 163
        Me.Button16.Tag = "10"
        Me.Button16.Text = "Label2"
        Me.Button16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(459, 325)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(56, 20)
        Me.Button7.TabIndex = 163
        Me.Button7.Tag = "6"
        Me.Button7.Text = "Label2"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button12
        '
        Me.Button12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button12.Image = CType(resources.GetObject("Button12.Image"), System.Drawing.Image)
        Me.Button12.Location = New System.Drawing.Point(459, 346)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(56, 20)
        Me.Button12.TabIndex = 163
        Me.Button12.Tag = "14"
        Me.Button12.Text = "Label2"
        Me.Button12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(343, 325)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(56, 20)
        Me.Button5.TabIndex = 163
        Me.Button5.Tag = "4"
        Me.Button5.Text = "Label2"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button14
        '
        Me.Button14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button14.Image = CType(resources.GetObject("Button14.Image"), System.Drawing.Image)
        Me.Button14.Location = New System.Drawing.Point(343, 346)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(56, 20)
        Me.Button14.TabIndex = 163
        Me.Button14.Tag = "12"
        Me.Button14.Text = "Label2"
        Me.Button14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.Location = New System.Drawing.Point(575, 325)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(56, 20)
        Me.Button9.TabIndex = 163
        Me.Button9.Tag = "8"
        Me.Button9.Text = "Label2"
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button10
        '
        Me.Button10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button10.Image = CType(resources.GetObject("Button10.Image"), System.Drawing.Image)
        Me.Button10.Location = New System.Drawing.Point(575, 346)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(56, 20)
        Me.Button10.TabIndex = 163
        Me.Button10.Tag = "16"
        Me.Button10.Text = "Label2"
        Me.Button10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RawGR
        '
        Me.RawGR.AutoSize = True
        Me.RawGR.Location = New System.Drawing.Point(184, 174)
        Me.RawGR.Name = "RawGR"
        Me.RawGR.Size = New System.Drawing.Size(45, 13)
        Me.RawGR.TabIndex = 164
        Me.RawGR.Text = "Label11"
        Me.RawGR.Visible = False
        '
        'MtrVal
        '
        Me.MtrVal.AutoSize = True
        Me.MtrVal.Location = New System.Drawing.Point(184, 191)
        Me.MtrVal.Name = "MtrVal"
        Me.MtrVal.Size = New System.Drawing.Size(45, 13)
        Me.MtrVal.TabIndex = 164
        Me.MtrVal.Text = "Label11"
        Me.MtrVal.Visible = False
        '
        'Swatch8
        '
        Me.Swatch8.Location = New System.Drawing.Point(599, 317)
        Me.Swatch8.Name = "Swatch8"
        Me.Swatch8.Size = New System.Drawing.Size(10, 6)
        Me.Swatch8.TabIndex = 214
        Me.Swatch8.TabStop = False
        '
        'Swatch4
        '
        Me.Swatch4.Location = New System.Drawing.Point(367, 317)
        Me.Swatch4.Name = "Swatch4"
        Me.Swatch4.Size = New System.Drawing.Size(10, 6)
        Me.Swatch4.TabIndex = 213
        Me.Swatch4.TabStop = False
        '
        'Swatch6
        '
        Me.Swatch6.Location = New System.Drawing.Point(483, 317)
        Me.Swatch6.Name = "Swatch6"
        Me.Swatch6.Size = New System.Drawing.Size(10, 6)
        Me.Swatch6.TabIndex = 216
        Me.Swatch6.TabStop = False
        '
        'Swatch2
        '
        Me.Swatch2.Location = New System.Drawing.Point(251, 317)
        Me.Swatch2.Name = "Swatch2"
        Me.Swatch2.Size = New System.Drawing.Size(10, 6)
        Me.Swatch2.TabIndex = 215
        Me.Swatch2.TabStop = False
        '
        'Swatch7
        '
        Me.Swatch7.Location = New System.Drawing.Point(541, 317)
        Me.Swatch7.Name = "Swatch7"
        Me.Swatch7.Size = New System.Drawing.Size(10, 6)
        Me.Swatch7.TabIndex = 210
        Me.Swatch7.TabStop = False
        '
        'Swatch3
        '
        Me.Swatch3.Location = New System.Drawing.Point(309, 317)
        Me.Swatch3.Name = "Swatch3"
        Me.Swatch3.Size = New System.Drawing.Size(10, 6)
        Me.Swatch3.TabIndex = 209
        Me.Swatch3.TabStop = False
        '
        'Swatch5
        '
        Me.Swatch5.Location = New System.Drawing.Point(425, 317)
        Me.Swatch5.Name = "Swatch5"
        Me.Swatch5.Size = New System.Drawing.Size(10, 6)
        Me.Swatch5.TabIndex = 212
        Me.Swatch5.TabStop = False
        '
        'Swatch1
        '
        Me.Swatch1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Swatch1.Location = New System.Drawing.Point(193, 317)
        Me.Swatch1.Name = "Swatch1"
        Me.Swatch1.Size = New System.Drawing.Size(10, 6)
        Me.Swatch1.TabIndex = 211
        Me.Swatch1.TabStop = False
        '
        'RatioFad
        '
        Me.RatioFad.DisabledKnob = Nothing
        Me.RatioFad.EnabledKnob = Nothing
        Me.RatioFad.Location = New System.Drawing.Point(216, 37)
        Me.RatioFad.Name = "RatioFad"
        Me.RatioFad.Size = New System.Drawing.Size(20, 188)
        Me.RatioFad.TabIndex = 36
        Me.RatioFad.TabStop = False
        Me.RatioFad.Tag = "36"
        '
        'RelFad
        '
        Me.RelFad.DisabledKnob = Nothing
        Me.RelFad.EnabledKnob = Nothing
        Me.RelFad.Location = New System.Drawing.Point(152, 37)
        Me.RelFad.Name = "RelFad"
        Me.RelFad.Size = New System.Drawing.Size(20, 188)
        Me.RelFad.TabIndex = 35
        Me.RelFad.TabStop = False
        Me.RelFad.Tag = "35"
        '
        'AttackFad
        '
        Me.AttackFad.DisabledKnob = Nothing
        Me.AttackFad.EnabledKnob = Nothing
        Me.AttackFad.Location = New System.Drawing.Point(88, 37)
        Me.AttackFad.Name = "AttackFad"
        Me.AttackFad.Size = New System.Drawing.Size(20, 188)
        Me.AttackFad.TabIndex = 34
        Me.AttackFad.TabStop = False
        Me.AttackFad.Tag = "34"
        '
        'ThreshFad
        '
        Me.ThreshFad.DisabledKnob = Nothing
        Me.ThreshFad.EnabledKnob = Nothing
        Me.ThreshFad.Location = New System.Drawing.Point(24, 37)
        Me.ThreshFad.Name = "ThreshFad"
        Me.ThreshFad.Size = New System.Drawing.Size(20, 188)
        Me.ThreshFad.TabIndex = 33
        Me.ThreshFad.TabStop = False
        Me.ThreshFad.Tag = "33"
        '
        'Meter1
        '
        Me.Meter1.Location = New System.Drawing.Point(5, 50)
        Me.Meter1.Name = "Meter1"
        Me.Meter1.SetMeter = 0
        Me.Meter1.SetMeterType = Nothing
        Me.Meter1.Size = New System.Drawing.Size(16, 198)
        Me.Meter1.TabIndex = 162
        Me.Meter1.TabStop = False
        '
        'Compressor
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.DimGray
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(671, 368)
        Me.Controls.Add(Me.Swatch8)
        Me.Controls.Add(Me.Swatch4)
        Me.Controls.Add(Me.Swatch6)
        Me.Controls.Add(Me.Swatch2)
        Me.Controls.Add(Me.Swatch7)
        Me.Controls.Add(Me.Swatch3)
        Me.Controls.Add(Me.Swatch5)
        Me.Controls.Add(Me.Swatch1)
        Me.Controls.Add(Me.MtrVal)
        Me.Controls.Add(Me.RawGR)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.OV8)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.IV8)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.OV4)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.IV4)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.OV6)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.IV6)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.OV2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.IV2)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.OV7)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.IV7)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.OV3)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.IV3)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.OV5)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.IV5)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.OV1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.IV1)
        Me.Controls.Add(Me.OutUp)
        Me.Controls.Add(Me.OutDown)
        Me.Controls.Add(Me.InputUp)
        Me.Controls.Add(Me.InputDown)
        Me.Controls.Add(Me.GRbox)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.CompPlot)
        Me.Controls.Add(Me.BypassBtn)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Button1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(677, 400)
        Me.MinimumSize = New System.Drawing.Size(677, 400)
        Me.Name = "Compressor"
        Me.Text = "Compressor"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.UpdateTimer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        CType(Me.fbypon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fbypoff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.OutUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OutDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InputUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InputDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CompPlot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BypassBtn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Swatch8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Swatch4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Swatch6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Swatch2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Swatch7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Swatch3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Swatch5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Swatch1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

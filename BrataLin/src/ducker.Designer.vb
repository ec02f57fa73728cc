<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ducker
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Ducker))
        Me.Cmb1 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Cmb2 = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Cmb3 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Cmb4 = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Cmb5 = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Cmb6 = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Cmb7 = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Cmb8 = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LED = New System.Windows.Forms.PictureBox
        Me.Ledimg = New System.Windows.Forms.PictureBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.Fader5 = New BrataLin.Fader
        Me.Fader6 = New BrataLin.Fader
        Me.Fader4 = New BrataLin.Fader
        Me.Fader2 = New BrataLin.Fader
        Me.Fader3 = New BrataLin.Fader
        Me.Fader1 = New BrataLin.Fader
        Me.PLbl = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label15 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.cmbPresets = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.MeterTimer = New System.Windows.Forms.Timer(Me.components)
        Me.PGraph = New System.Windows.Forms.PictureBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.InputMeter = New BrataLin.DuckMeter
        Me.Label18 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        CType(Me.LED, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ledimg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Cmb1
        '
        Me.Cmb1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb1.FormattingEnabled = True
        Me.Cmb1.Location = New System.Drawing.Point(50, 40)
        Me.Cmb1.Name = "Cmb1"
        Me.Cmb1.Size = New System.Drawing.Size(41, 21)
        Me.Cmb1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(56, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 11)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Ch 1"
        '
        'Cmb2
        '
        Me.Cmb2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb2.FormattingEnabled = True
        Me.Cmb2.Location = New System.Drawing.Point(98, 40)
        Me.Cmb2.Name = "Cmb2"
        Me.Cmb2.Size = New System.Drawing.Size(41, 21)
        Me.Cmb2.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label3.Location = New System.Drawing.Point(104, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 11)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Ch 2"
        '
        'Cmb3
        '
        Me.Cmb3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb3.FormattingEnabled = True
        Me.Cmb3.Location = New System.Drawing.Point(146, 40)
        Me.Cmb3.Name = "Cmb3"
        Me.Cmb3.Size = New System.Drawing.Size(41, 21)
        Me.Cmb3.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label4.Location = New System.Drawing.Point(152, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 11)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Ch 3"
        '
        'Cmb4
        '
        Me.Cmb4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb4.FormattingEnabled = True
        Me.Cmb4.Location = New System.Drawing.Point(193, 40)
        Me.Cmb4.Name = "Cmb4"
        Me.Cmb4.Size = New System.Drawing.Size(41, 21)
        Me.Cmb4.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label5.Location = New System.Drawing.Point(199, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 11)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Ch 4"
        '
        'Cmb5
        '
        Me.Cmb5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb5.FormattingEnabled = True
        Me.Cmb5.Location = New System.Drawing.Point(242, 40)
        Me.Cmb5.Name = "Cmb5"
        Me.Cmb5.Size = New System.Drawing.Size(41, 21)
        Me.Cmb5.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label6.Location = New System.Drawing.Point(248, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 11)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Ch 5"
        '
        'Cmb6
        '
        Me.Cmb6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb6.FormattingEnabled = True
        Me.Cmb6.Location = New System.Drawing.Point(291, 40)
        Me.Cmb6.Name = "Cmb6"
        Me.Cmb6.Size = New System.Drawing.Size(41, 21)
        Me.Cmb6.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label7.Location = New System.Drawing.Point(297, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 11)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Ch 6"
        '
        'Cmb7
        '
        Me.Cmb7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb7.FormattingEnabled = True
        Me.Cmb7.Location = New System.Drawing.Point(342, 40)
        Me.Cmb7.Name = "Cmb7"
        Me.Cmb7.Size = New System.Drawing.Size(41, 21)
        Me.Cmb7.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label8.Location = New System.Drawing.Point(348, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 11)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Ch 7"
        '
        'Cmb8
        '
        Me.Cmb8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb8.FormattingEnabled = True
        Me.Cmb8.Location = New System.Drawing.Point(391, 40)
        Me.Cmb8.Name = "Cmb8"
        Me.Cmb8.Size = New System.Drawing.Size(41, 21)
        Me.Cmb8.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label9.Location = New System.Drawing.Point(397, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 11)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Ch 8"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(211, 199)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(59, 20)
        Me.TextBox1.TabIndex = 5
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(126, 199)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(76, 20)
        Me.TextBox3.TabIndex = 6
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox3.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(17, 199)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(59, 20)
        Me.TextBox2.TabIndex = 7
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(114, 199)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(59, 20)
        Me.TextBox4.TabIndex = 8
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(405, 199)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(59, 20)
        Me.TextBox5.TabIndex = 9
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label10.Location = New System.Drawing.Point(204, 222)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(73, 28)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Attenuation"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label11.Location = New System.Drawing.Point(131, 221)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(67, 26)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "Minimum" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Dwell"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label11.Visible = False
        '
        'Label12
        '
        Me.Label12.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label12.Location = New System.Drawing.Point(8, 222)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(77, 32)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Threshold" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Trigger"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label13.Location = New System.Drawing.Point(124, 222)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(38, 26)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "Attack" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Time"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label14
        '
        Me.Label14.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label14.Location = New System.Drawing.Point(411, 222)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(46, 26)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "Release" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Time"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gray
        Me.Panel1.Controls.Add(Me.LED)
        Me.Panel1.Controls.Add(Me.Ledimg)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.TextBox5)
        Me.Panel1.Controls.Add(Me.TextBox4)
        Me.Panel1.Controls.Add(Me.TextBox6)
        Me.Panel1.Controls.Add(Me.TextBox2)
        Me.Panel1.Controls.Add(Me.TextBox3)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.Fader5)
        Me.Panel1.Controls.Add(Me.Fader6)
        Me.Panel1.Controls.Add(Me.Fader4)
        Me.Panel1.Controls.Add(Me.Fader2)
        Me.Panel1.Controls.Add(Me.Fader3)
        Me.Panel1.Controls.Add(Me.Fader1)
        Me.Panel1.Location = New System.Drawing.Point(12, 307)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(477, 260)
        Me.Panel1.TabIndex = 15
        '
        'LED
        '
        Me.LED.BackgroundImage = CType(resources.GetObject("LED.BackgroundImage"), System.Drawing.Image)
        Me.LED.Image = CType(resources.GetObject("LED.Image"), System.Drawing.Image)
        Me.LED.Location = New System.Drawing.Point(48, 71)
        Me.LED.Name = "LED"
        Me.LED.Size = New System.Drawing.Size(15, 15)
        Me.LED.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.LED.TabIndex = 19
        Me.LED.TabStop = False
        Me.LED.Visible = False
        '
        'Ledimg
        '
        Me.Ledimg.Image = CType(resources.GetObject("Ledimg.Image"), System.Drawing.Image)
        Me.Ledimg.Location = New System.Drawing.Point(74, 237)
        Me.Ledimg.Name = "Ledimg"
        Me.Ledimg.Size = New System.Drawing.Size(15, 15)
        Me.Ledimg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ledimg.TabIndex = 19
        Me.Ledimg.TabStop = False
        Me.Ledimg.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(28, 90)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(54, 39)
        Me.Label19.TabIndex = 18
        Me.Label19.Text = "Input" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Above" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Threshold"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label19.Visible = False
        '
        'Label16
        '
        Me.Label16.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label16.Location = New System.Drawing.Point(299, 222)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(77, 30)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "Release" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Delay"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(308, 199)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(59, 20)
        Me.TextBox6.TabIndex = 7
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Fader5
        '
        Me.Fader5.DisabledKnob = Nothing
        Me.Fader5.EnabledKnob = Nothing
        Me.Fader5.Location = New System.Drawing.Point(424, 6)
        Me.Fader5.Name = "Fader5"
        Me.Fader5.Size = New System.Drawing.Size(20, 191)
        Me.Fader5.TabIndex = 0
        '
        'Fader6
        '
        Me.Fader6.DisabledKnob = Nothing
        Me.Fader6.EnabledKnob = Nothing
        Me.Fader6.Location = New System.Drawing.Point(327, 6)
        Me.Fader6.Name = "Fader6"
        Me.Fader6.Size = New System.Drawing.Size(20, 191)
        Me.Fader6.TabIndex = 0
        '
        'Fader4
        '
        Me.Fader4.DisabledKnob = Nothing
        Me.Fader4.EnabledKnob = Nothing
        Me.Fader4.Location = New System.Drawing.Point(133, 6)
        Me.Fader4.Name = "Fader4"
        Me.Fader4.Size = New System.Drawing.Size(20, 191)
        Me.Fader4.TabIndex = 0
        '
        'Fader2
        '
        Me.Fader2.DisabledKnob = Nothing
        Me.Fader2.EnabledKnob = Nothing
        Me.Fader2.Location = New System.Drawing.Point(36, 6)
        Me.Fader2.Name = "Fader2"
        Me.Fader2.Size = New System.Drawing.Size(20, 191)
        Me.Fader2.TabIndex = 0
        '
        'Fader3
        '
        Me.Fader3.DisabledKnob = Nothing
        Me.Fader3.EnabledKnob = Nothing
        Me.Fader3.Location = New System.Drawing.Point(154, 6)
        Me.Fader3.Name = "Fader3"
        Me.Fader3.Size = New System.Drawing.Size(20, 191)
        Me.Fader3.TabIndex = 0
        Me.Fader3.Visible = False
        '
        'Fader1
        '
        Me.Fader1.DisabledKnob = Nothing
        Me.Fader1.EnabledKnob = Nothing
        Me.Fader1.Location = New System.Drawing.Point(230, 6)
        Me.Fader1.Name = "Fader1"
        Me.Fader1.Size = New System.Drawing.Size(20, 191)
        Me.Fader1.TabIndex = 0
        '
        'PLbl
        '
        Me.PLbl.BackColor = System.Drawing.Color.LightGray
        Me.PLbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PLbl.Location = New System.Drawing.Point(23, 138)
        Me.PLbl.Name = "PLbl"
        Me.PLbl.Size = New System.Drawing.Size(46, 13)
        Me.PLbl.TabIndex = 17
        Me.PLbl.Text = "(Input 1)"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.LightGray
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(24, 73)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(45, 61)
        Me.Label17.TabIndex = 12
        Me.Label17.Text = "Priority " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Input" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Level" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Meter"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gray
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Cmb8)
        Me.Panel2.Controls.Add(Me.Cmb7)
        Me.Panel2.Controls.Add(Me.Cmb6)
        Me.Panel2.Controls.Add(Me.Cmb5)
        Me.Panel2.Controls.Add(Me.Cmb4)
        Me.Panel2.Controls.Add(Me.Cmb3)
        Me.Panel2.Controls.Add(Me.Cmb2)
        Me.Panel2.Controls.Add(Me.Cmb1)
        Me.Panel2.Location = New System.Drawing.Point(12, 239)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(477, 66)
        Me.Panel2.TabIndex = 18
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label15.Location = New System.Drawing.Point(13, 2)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(450, 20)
        Me.Label15.TabIndex = 18
        Me.Label15.Text = "Input Priority *"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(194, 601)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(113, 36)
        Me.Button2.TabIndex = 19
        Me.Button2.Text = "Close"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'cmbPresets
        '
        Me.cmbPresets.FormattingEnabled = True
        Me.cmbPresets.Location = New System.Drawing.Point(128, 574)
        Me.cmbPresets.Name = "cmbPresets"
        Me.cmbPresets.Size = New System.Drawing.Size(244, 21)
        Me.cmbPresets.TabIndex = 20
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label2.Location = New System.Drawing.Point(378, 576)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 17)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Presets"
        '
        'MeterTimer
        '
        Me.MeterTimer.Enabled = True
        '
        'PGraph
        '
        Me.PGraph.BackColor = System.Drawing.Color.LightGray
        Me.PGraph.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PGraph.Location = New System.Drawing.Point(12, 6)
        Me.PGraph.Name = "PGraph"
        Me.PGraph.Size = New System.Drawing.Size(477, 230)
        Me.PGraph.TabIndex = 23
        Me.PGraph.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(13, 573)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 25
        Me.Button1.Text = "Bypass"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'InputMeter
        '
        Me.InputMeter.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.InputMeter.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.InputMeter.Location = New System.Drawing.Point(86, 29)
        Me.InputMeter.Name = "InputMeter"
        Me.InputMeter.SetMeter = 0
        Me.InputMeter.Size = New System.Drawing.Size(15, 155)
        Me.InputMeter.TabIndex = 24
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label18.Location = New System.Drawing.Point(389, 621)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(101, 13)
        Me.Label18.TabIndex = 26
        Me.Label18.Text = "* 1 = Highest priority"
        '
        'Ducker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.ClientSize = New System.Drawing.Size(501, 642)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.PLbl)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.InputMeter)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbPresets)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PGraph)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Ducker"
        Me.Text = "Input Priority Manager Settings"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.LED, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ledimg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.PGraph, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Fader1 As BrataLin.Fader
    Friend WithEvents Cmb1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Cmb2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Cmb3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Cmb4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Cmb5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Cmb6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Cmb7 As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Cmb8 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Fader3 As BrataLin.Fader
    Friend WithEvents Fader2 As BrataLin.Fader
    Friend WithEvents Fader4 As BrataLin.Fader
    Friend WithEvents Fader5 As BrataLin.Fader
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents cmbPresets As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Fader6 As BrataLin.Fader
    Friend WithEvents PGraph As System.Windows.Forms.PictureBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents MeterTimer As System.Windows.Forms.Timer
    Friend WithEvents PLbl As System.Windows.Forms.Label
    Friend WithEvents LED As System.Windows.Forms.PictureBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Ledimg As System.Windows.Forms.PictureBox
    Friend WithEvents InputMeter As BrataLin.DuckMeter
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
End Class

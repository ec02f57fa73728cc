<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GainMatrix
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GainMatrix))
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Gain8 = New System.Windows.Forms.TextBox
        Me.Fader8 = New BrataLin.Fader
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Gain7 = New System.Windows.Forms.TextBox
        Me.Fader7 = New BrataLin.Fader
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Gain6 = New System.Windows.Forms.TextBox
        Me.Fader6 = New BrataLin.Fader
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Gain5 = New System.Windows.Forms.TextBox
        Me.Fader5 = New BrataLin.Fader
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Gain4 = New System.Windows.Forms.TextBox
        Me.Fader4 = New BrataLin.Fader
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Gain3 = New System.Windows.Forms.TextBox
        Me.Fader3 = New BrataLin.Fader
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Gain2 = New System.Windows.Forms.TextBox
        Me.Fader2 = New BrataLin.Fader
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Gain1 = New System.Windows.Forms.TextBox
        Me.Fader1 = New BrataLin.Fader
        Me.Label1 = New System.Windows.Forms.Label
        Me.mute8 = New System.Windows.Forms.PictureBox
        Me.mute7 = New System.Windows.Forms.PictureBox
        Me.mute6 = New System.Windows.Forms.PictureBox
        Me.mute5 = New System.Windows.Forms.PictureBox
        Me.mute4 = New System.Windows.Forms.PictureBox
        Me.mute3 = New System.Windows.Forms.PictureBox
        Me.mute2 = New System.Windows.Forms.PictureBox
        Me.mute1 = New System.Windows.Forms.PictureBox
        Me.pol8 = New System.Windows.Forms.PictureBox
        Me.pol7 = New System.Windows.Forms.PictureBox
        Me.pol6 = New System.Windows.Forms.PictureBox
        Me.pol5 = New System.Windows.Forms.PictureBox
        Me.pol4 = New System.Windows.Forms.PictureBox
        Me.pol3 = New System.Windows.Forms.PictureBox
        Me.pol2 = New System.Windows.Forms.PictureBox
        Me.pol1 = New System.Windows.Forms.PictureBox
        Me.muteon = New System.Windows.Forms.PictureBox
        Me.muteoff = New System.Windows.Forms.PictureBox
        Me.polplus = New System.Windows.Forms.PictureBox
        Me.polminus = New System.Windows.Forms.PictureBox
        Me.Timer1 = New System.Timers.Timer
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.mute8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mute7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mute6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mute5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mute4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mute3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mute2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mute1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pol8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pol7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pol6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pol5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pol4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pol3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pol2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pol1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.muteon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.muteoff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.polplus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.polminus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Timer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.Gray
        Me.GroupBox8.Controls.Add(Me.Gain8)
        Me.GroupBox8.Controls.Add(Me.Fader8)
        Me.GroupBox8.Controls.Add(Me.Label8)
        Me.GroupBox8.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.GroupBox8.Location = New System.Drawing.Point(504, 0)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(72, 240)
        Me.GroupBox8.TabIndex = 15
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "In 8"
        '
        'Gain8
        '
        Me.Gain8.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.Gain8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Gain8.Location = New System.Drawing.Point(8, 28)
        Me.Gain8.Name = "Gain8"
        Me.Gain8.Size = New System.Drawing.Size(56, 20)
        Me.Gain8.TabIndex = 28
        Me.Gain8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Fader8
        '
        Me.Fader8.Location = New System.Drawing.Point(8, 48)
        Me.Fader8.Name = "Fader8"
        Me.Fader8.Size = New System.Drawing.Size(20, 188)
        Me.Fader8.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(8, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 16)
        Me.Label8.TabIndex = 2
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.DimGray
        Me.GroupBox7.Controls.Add(Me.Gain7)
        Me.GroupBox7.Controls.Add(Me.Fader7)
        Me.GroupBox7.Controls.Add(Me.Label7)
        Me.GroupBox7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.GroupBox7.Location = New System.Drawing.Point(432, 0)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(72, 240)
        Me.GroupBox7.TabIndex = 14
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "In 7"
        '
        'Gain7
        '
        Me.Gain7.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.Gain7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Gain7.Location = New System.Drawing.Point(8, 28)
        Me.Gain7.Name = "Gain7"
        Me.Gain7.Size = New System.Drawing.Size(56, 20)
        Me.Gain7.TabIndex = 27
        Me.Gain7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Fader7
        '
        Me.Fader7.Location = New System.Drawing.Point(8, 48)
        Me.Fader7.Name = "Fader7"
        Me.Fader7.Size = New System.Drawing.Size(20, 188)
        Me.Fader7.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(8, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 16)
        Me.Label7.TabIndex = 2
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.Gray
        Me.GroupBox6.Controls.Add(Me.Gain6)
        Me.GroupBox6.Controls.Add(Me.Fader6)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.GroupBox6.Location = New System.Drawing.Point(360, 0)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(72, 240)
        Me.GroupBox6.TabIndex = 13
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "In 6"
        '
        'Gain6
        '
        Me.Gain6.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.Gain6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Gain6.Location = New System.Drawing.Point(8, 28)
        Me.Gain6.Name = "Gain6"
        Me.Gain6.Size = New System.Drawing.Size(56, 20)
        Me.Gain6.TabIndex = 26
        Me.Gain6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Fader6
        '
        Me.Fader6.Location = New System.Drawing.Point(8, 48)
        Me.Fader6.Name = "Fader6"
        Me.Fader6.Size = New System.Drawing.Size(20, 188)
        Me.Fader6.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(8, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 16)
        Me.Label6.TabIndex = 2
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.DimGray
        Me.GroupBox5.Controls.Add(Me.Gain5)
        Me.GroupBox5.Controls.Add(Me.Fader5)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.GroupBox5.Location = New System.Drawing.Point(288, 0)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(72, 240)
        Me.GroupBox5.TabIndex = 12
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "In 5"
        '
        'Gain5
        '
        Me.Gain5.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.Gain5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Gain5.Location = New System.Drawing.Point(8, 28)
        Me.Gain5.Name = "Gain5"
        Me.Gain5.Size = New System.Drawing.Size(56, 20)
        Me.Gain5.TabIndex = 25
        Me.Gain5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Fader5
        '
        Me.Fader5.Location = New System.Drawing.Point(8, 48)
        Me.Fader5.Name = "Fader5"
        Me.Fader5.Size = New System.Drawing.Size(20, 188)
        Me.Fader5.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(8, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.TabIndex = 2
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Gray
        Me.GroupBox4.Controls.Add(Me.Gain4)
        Me.GroupBox4.Controls.Add(Me.Fader4)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.GroupBox4.Location = New System.Drawing.Point(216, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(72, 240)
        Me.GroupBox4.TabIndex = 11
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "In 4"
        '
        'Gain4
        '
        Me.Gain4.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.Gain4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Gain4.Location = New System.Drawing.Point(8, 28)
        Me.Gain4.Name = "Gain4"
        Me.Gain4.Size = New System.Drawing.Size(56, 20)
        Me.Gain4.TabIndex = 24
        Me.Gain4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Fader4
        '
        Me.Fader4.Location = New System.Drawing.Point(8, 48)
        Me.Fader4.Name = "Fader4"
        Me.Fader4.Size = New System.Drawing.Size(20, 188)
        Me.Fader4.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(8, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 2
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.DimGray
        Me.GroupBox3.Controls.Add(Me.Gain3)
        Me.GroupBox3.Controls.Add(Me.Fader3)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.GroupBox3.Location = New System.Drawing.Point(144, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(72, 240)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "In 3"
        '
        'Gain3
        '
        Me.Gain3.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.Gain3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Gain3.Location = New System.Drawing.Point(8, 28)
        Me.Gain3.Name = "Gain3"
        Me.Gain3.Size = New System.Drawing.Size(56, 20)
        Me.Gain3.TabIndex = 23
        Me.Gain3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Fader3
        '
        Me.Fader3.Location = New System.Drawing.Point(8, 48)
        Me.Fader3.Name = "Fader3"
        Me.Fader3.Size = New System.Drawing.Size(20, 188)
        Me.Fader3.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(8, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Gray
        Me.GroupBox2.Controls.Add(Me.Gain2)
        Me.GroupBox2.Controls.Add(Me.Fader2)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.GroupBox2.Location = New System.Drawing.Point(72, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(72, 240)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "In 2"
        '
        'Gain2
        '
        Me.Gain2.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.Gain2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Gain2.Location = New System.Drawing.Point(8, 28)
        Me.Gain2.Name = "Gain2"
        Me.Gain2.Size = New System.Drawing.Size(56, 20)
        Me.Gain2.TabIndex = 22
        Me.Gain2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Fader2
        '
        Me.Fader2.Location = New System.Drawing.Point(8, 48)
        Me.Fader2.Name = "Fader2"
        Me.Fader2.Size = New System.Drawing.Size(20, 188)
        Me.Fader2.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.DimGray
        Me.GroupBox1.Controls.Add(Me.Gain1)
        Me.GroupBox1.Controls.Add(Me.Fader1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(72, 240)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "In 1"
        '
        'Gain1
        '
        Me.Gain1.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.Gain1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Gain1.Location = New System.Drawing.Point(8, 28)
        Me.Gain1.Name = "Gain1"
        Me.Gain1.Size = New System.Drawing.Size(56, 20)
        Me.Gain1.TabIndex = 21
        Me.Gain1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Fader1
        '
        Me.Fader1.Location = New System.Drawing.Point(8, 48)
        Me.Fader1.Name = "Fader1"
        Me.Fader1.Size = New System.Drawing.Size(20, 188)
        Me.Fader1.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(8, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'mute8
        '
        Me.mute8.Image = CType(resources.GetObject("mute8.Image"), System.Drawing.Image)
        Me.mute8.Location = New System.Drawing.Point(504, 240)
        Me.mute8.Name = "mute8"
        Me.mute8.Size = New System.Drawing.Size(72, 16)
        Me.mute8.TabIndex = 73
        Me.mute8.TabStop = False
        Me.mute8.Tag = "8"
        '
        'mute7
        '
        Me.mute7.Image = CType(resources.GetObject("mute7.Image"), System.Drawing.Image)
        Me.mute7.Location = New System.Drawing.Point(432, 240)
        Me.mute7.Name = "mute7"
        Me.mute7.Size = New System.Drawing.Size(72, 16)
        Me.mute7.TabIndex = 72
        Me.mute7.TabStop = False
        Me.mute7.Tag = "7"
        '
        'mute6
        '
        Me.mute6.Image = CType(resources.GetObject("mute6.Image"), System.Drawing.Image)
        Me.mute6.Location = New System.Drawing.Point(360, 240)
        Me.mute6.Name = "mute6"
        Me.mute6.Size = New System.Drawing.Size(72, 16)
        Me.mute6.TabIndex = 71
        Me.mute6.TabStop = False
        Me.mute6.Tag = "6"
        '
        'mute5
        '
        Me.mute5.Image = CType(resources.GetObject("mute5.Image"), System.Drawing.Image)
        Me.mute5.Location = New System.Drawing.Point(288, 240)
        Me.mute5.Name = "mute5"
        Me.mute5.Size = New System.Drawing.Size(72, 16)
        Me.mute5.TabIndex = 70
        Me.mute5.TabStop = False
        Me.mute5.Tag = "5"
        '
        'mute4
        '
        Me.mute4.Image = CType(resources.GetObject("mute4.Image"), System.Drawing.Image)
        Me.mute4.Location = New System.Drawing.Point(216, 240)
        Me.mute4.Name = "mute4"
        Me.mute4.Size = New System.Drawing.Size(72, 16)
        Me.mute4.TabIndex = 69
        Me.mute4.TabStop = False
        Me.mute4.Tag = "4"
        '
        'mute3
        '
        Me.mute3.Image = CType(resources.GetObject("mute3.Image"), System.Drawing.Image)
        Me.mute3.Location = New System.Drawing.Point(144, 240)
        Me.mute3.Name = "mute3"
        Me.mute3.Size = New System.Drawing.Size(72, 16)
        Me.mute3.TabIndex = 68
        Me.mute3.TabStop = False
        Me.mute3.Tag = "3"
        '
        'mute2
        '
        Me.mute2.Image = CType(resources.GetObject("mute2.Image"), System.Drawing.Image)
        Me.mute2.Location = New System.Drawing.Point(72, 240)
        Me.mute2.Name = "mute2"
        Me.mute2.Size = New System.Drawing.Size(72, 16)
        Me.mute2.TabIndex = 67
        Me.mute2.TabStop = False
        Me.mute2.Tag = "2"
        '
        'mute1
        '
        Me.mute1.Image = CType(resources.GetObject("mute1.Image"), System.Drawing.Image)
        Me.mute1.Location = New System.Drawing.Point(0, 240)
        Me.mute1.Name = "mute1"
        Me.mute1.Size = New System.Drawing.Size(72, 16)
        Me.mute1.TabIndex = 66
        Me.mute1.TabStop = False
        Me.mute1.Tag = "1"
        '
        'pol8
        '
        Me.pol8.Image = CType(resources.GetObject("pol8.Image"), System.Drawing.Image)
        Me.pol8.Location = New System.Drawing.Point(504, 256)
        Me.pol8.Name = "pol8"
        Me.pol8.Size = New System.Drawing.Size(72, 16)
        Me.pol8.TabIndex = 81
        Me.pol8.TabStop = False
        Me.pol8.Tag = "8"
        '
        'pol7
        '
        Me.pol7.Image = CType(resources.GetObject("pol7.Image"), System.Drawing.Image)
        Me.pol7.Location = New System.Drawing.Point(432, 256)
        Me.pol7.Name = "pol7"
        Me.pol7.Size = New System.Drawing.Size(72, 16)
        Me.pol7.TabIndex = 80
        Me.pol7.TabStop = False
        Me.pol7.Tag = "7"
        '
        'pol6
        '
        Me.pol6.Image = CType(resources.GetObject("pol6.Image"), System.Drawing.Image)
        Me.pol6.Location = New System.Drawing.Point(360, 256)
        Me.pol6.Name = "pol6"
        Me.pol6.Size = New System.Drawing.Size(72, 16)
        Me.pol6.TabIndex = 79
        Me.pol6.TabStop = False
        Me.pol6.Tag = "6"
        '
        'pol5
        '
        Me.pol5.Image = CType(resources.GetObject("pol5.Image"), System.Drawing.Image)
        Me.pol5.Location = New System.Drawing.Point(288, 256)
        Me.pol5.Name = "pol5"
        Me.pol5.Size = New System.Drawing.Size(72, 16)
        Me.pol5.TabIndex = 78
        Me.pol5.TabStop = False
        Me.pol5.Tag = "5"
        '
        'pol4
        '
        Me.pol4.Image = CType(resources.GetObject("pol4.Image"), System.Drawing.Image)
        Me.pol4.Location = New System.Drawing.Point(216, 256)
        Me.pol4.Name = "pol4"
        Me.pol4.Size = New System.Drawing.Size(72, 16)
        Me.pol4.TabIndex = 77
        Me.pol4.TabStop = False
        Me.pol4.Tag = "4"
        '
        'pol3
        '
        Me.pol3.Image = CType(resources.GetObject("pol3.Image"), System.Drawing.Image)
        Me.pol3.Location = New System.Drawing.Point(144, 256)
        Me.pol3.Name = "pol3"
        Me.pol3.Size = New System.Drawing.Size(72, 16)
        Me.pol3.TabIndex = 76
        Me.pol3.TabStop = False
        Me.pol3.Tag = "3"
        '
        'pol2
        '
        Me.pol2.Image = CType(resources.GetObject("pol2.Image"), System.Drawing.Image)
        Me.pol2.Location = New System.Drawing.Point(72, 256)
        Me.pol2.Name = "pol2"
        Me.pol2.Size = New System.Drawing.Size(72, 16)
        Me.pol2.TabIndex = 75
        Me.pol2.TabStop = False
        Me.pol2.Tag = "2"
        '
        'pol1
        '
        Me.pol1.Image = CType(resources.GetObject("pol1.Image"), System.Drawing.Image)
        Me.pol1.Location = New System.Drawing.Point(0, 256)
        Me.pol1.Name = "pol1"
        Me.pol1.Size = New System.Drawing.Size(72, 16)
        Me.pol1.TabIndex = 74
        Me.pol1.TabStop = False
        Me.pol1.Tag = "1"
        '
        'muteon
        '
        Me.muteon.Image = CType(resources.GetObject("muteon.Image"), System.Drawing.Image)
        Me.muteon.Location = New System.Drawing.Point(32, 312)
        Me.muteon.Name = "muteon"
        Me.muteon.Size = New System.Drawing.Size(72, 16)
        Me.muteon.TabIndex = 82
        Me.muteon.TabStop = False
        '
        'muteoff
        '
        Me.muteoff.Image = CType(resources.GetObject("muteoff.Image"), System.Drawing.Image)
        Me.muteoff.Location = New System.Drawing.Point(32, 328)
        Me.muteoff.Name = "muteoff"
        Me.muteoff.Size = New System.Drawing.Size(72, 24)
        Me.muteoff.TabIndex = 83
        Me.muteoff.TabStop = False
        '
        'polplus
        '
        Me.polplus.Image = CType(resources.GetObject("polplus.Image"), System.Drawing.Image)
        Me.polplus.Location = New System.Drawing.Point(104, 312)
        Me.polplus.Name = "polplus"
        Me.polplus.Size = New System.Drawing.Size(72, 16)
        Me.polplus.TabIndex = 84
        Me.polplus.TabStop = False
        '
        'polminus
        '
        Me.polminus.Image = CType(resources.GetObject("polminus.Image"), System.Drawing.Image)
        Me.polminus.Location = New System.Drawing.Point(104, 328)
        Me.polminus.Name = "polminus"
        Me.polminus.Size = New System.Drawing.Size(72, 16)
        Me.polminus.TabIndex = 85
        Me.polminus.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.SynchronizingObject = Me
        '
        'GainMatrix
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(576, 272)
        Me.Controls.Add(Me.polminus)
        Me.Controls.Add(Me.polplus)
        Me.Controls.Add(Me.muteoff)
        Me.Controls.Add(Me.muteon)
        Me.Controls.Add(Me.pol8)
        Me.Controls.Add(Me.pol7)
        Me.Controls.Add(Me.pol6)
        Me.Controls.Add(Me.pol5)
        Me.Controls.Add(Me.pol4)
        Me.Controls.Add(Me.pol3)
        Me.Controls.Add(Me.pol2)
        Me.Controls.Add(Me.pol1)
        Me.Controls.Add(Me.mute8)
        Me.Controls.Add(Me.mute7)
        Me.Controls.Add(Me.mute6)
        Me.Controls.Add(Me.mute5)
        Me.Controls.Add(Me.mute4)
        Me.Controls.Add(Me.mute3)
        Me.Controls.Add(Me.mute2)
        Me.Controls.Add(Me.mute1)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(584, 306)
        Me.Name = "GainMatrix"
        Me.Text = "GainMatrix"
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.mute8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mute7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mute6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mute5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mute4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mute3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mute2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mute1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pol8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pol7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pol6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pol5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pol4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pol3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pol2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pol1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.muteon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.muteoff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.polplus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.polminus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Timer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Gain1 As System.Windows.Forms.TextBox
    Friend WithEvents Gain8 As System.Windows.Forms.TextBox
    Friend WithEvents Gain7 As System.Windows.Forms.TextBox
    Friend WithEvents Gain6 As System.Windows.Forms.TextBox
    Friend WithEvents Gain5 As System.Windows.Forms.TextBox
    Friend WithEvents Gain4 As System.Windows.Forms.TextBox
    Friend WithEvents Gain3 As System.Windows.Forms.TextBox
    Friend WithEvents Gain2 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Fader8 As Fader
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Fader7 As Fader
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Fader6 As Fader
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Fader5 As Fader
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Fader4 As Fader
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Fader3 As Fader
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Fader2 As Fader
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Fader1 As Fader
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents mute8 As System.Windows.Forms.PictureBox
    Friend WithEvents mute7 As System.Windows.Forms.PictureBox
    Friend WithEvents mute6 As System.Windows.Forms.PictureBox
    Friend WithEvents mute5 As System.Windows.Forms.PictureBox
    Friend WithEvents mute4 As System.Windows.Forms.PictureBox
    Friend WithEvents mute3 As System.Windows.Forms.PictureBox
    Friend WithEvents mute2 As System.Windows.Forms.PictureBox
    Friend WithEvents mute1 As System.Windows.Forms.PictureBox
    Friend WithEvents pol8 As System.Windows.Forms.PictureBox
    Friend WithEvents pol7 As System.Windows.Forms.PictureBox
    Friend WithEvents pol6 As System.Windows.Forms.PictureBox
    Friend WithEvents pol5 As System.Windows.Forms.PictureBox
    Friend WithEvents pol4 As System.Windows.Forms.PictureBox
    Friend WithEvents pol3 As System.Windows.Forms.PictureBox
    Friend WithEvents pol2 As System.Windows.Forms.PictureBox
    Friend WithEvents pol1 As System.Windows.Forms.PictureBox
    Friend WithEvents muteon As System.Windows.Forms.PictureBox
    Friend WithEvents muteoff As System.Windows.Forms.PictureBox
    Friend WithEvents polplus As System.Windows.Forms.PictureBox
    Friend WithEvents polminus As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Timers.Timer
End Class

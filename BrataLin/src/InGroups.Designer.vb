<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InGroups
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InGroups))
        Me.Button1 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Mute1 = New System.Windows.Forms.Button
        Me.Gain1 = New System.Windows.Forms.Button
        Me.EQ1 = New System.Windows.Forms.Button
        Me.Pol1 = New System.Windows.Forms.Button
        Me.D1 = New System.Windows.Forms.Button
        Me.C1 = New System.Windows.Forms.Button
        Me.C2 = New System.Windows.Forms.Button
        Me.D2 = New System.Windows.Forms.Button
        Me.Pol2 = New System.Windows.Forms.Button
        Me.EQ2 = New System.Windows.Forms.Button
        Me.Gain2 = New System.Windows.Forms.Button
        Me.Mute2 = New System.Windows.Forms.Button
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.C3 = New System.Windows.Forms.Button
        Me.D3 = New System.Windows.Forms.Button
        Me.Pol3 = New System.Windows.Forms.Button
        Me.EQ3 = New System.Windows.Forms.Button
        Me.Gain3 = New System.Windows.Forms.Button
        Me.Mute3 = New System.Windows.Forms.Button
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.C4 = New System.Windows.Forms.Button
        Me.D4 = New System.Windows.Forms.Button
        Me.Pol4 = New System.Windows.Forms.Button
        Me.EQ4 = New System.Windows.Forms.Button
        Me.Gain4 = New System.Windows.Forms.Button
        Me.Mute4 = New System.Windows.Forms.Button
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.C5 = New System.Windows.Forms.Button
        Me.D5 = New System.Windows.Forms.Button
        Me.Pol5 = New System.Windows.Forms.Button
        Me.EQ5 = New System.Windows.Forms.Button
        Me.Gain5 = New System.Windows.Forms.Button
        Me.Mute5 = New System.Windows.Forms.Button
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.C6 = New System.Windows.Forms.Button
        Me.D6 = New System.Windows.Forms.Button
        Me.Pol6 = New System.Windows.Forms.Button
        Me.EQ6 = New System.Windows.Forms.Button
        Me.Gain6 = New System.Windows.Forms.Button
        Me.Mute6 = New System.Windows.Forms.Button
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.C7 = New System.Windows.Forms.Button
        Me.D7 = New System.Windows.Forms.Button
        Me.Pol7 = New System.Windows.Forms.Button
        Me.EQ7 = New System.Windows.Forms.Button
        Me.Gain7 = New System.Windows.Forms.Button
        Me.Mute7 = New System.Windows.Forms.Button
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.C8 = New System.Windows.Forms.Button
        Me.D8 = New System.Windows.Forms.Button
        Me.Pol8 = New System.Windows.Forms.Button
        Me.EQ8 = New System.Windows.Forms.Button
        Me.Gain8 = New System.Windows.Forms.Button
        Me.Mute8 = New System.Windows.Forms.Button
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.mute = New System.Windows.Forms.PictureBox
        Me.gain = New System.Windows.Forms.PictureBox
        Me.eq = New System.Windows.Forms.PictureBox
        Me.pol = New System.Windows.Forms.PictureBox
        Me.delay = New System.Windows.Forms.PictureBox
        Me.comp = New System.Windows.Forms.PictureBox
        CType(Me.mute, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pol, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.delay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(162, 219)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(65, 22)
        Me.Button1.TabIndex = 0
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(8, 30)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1.TabIndex = 1
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(230, 219)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(65, 22)
        Me.Button2.TabIndex = 3
        '
        'Mute1
        '
        Me.Mute1.Image = CType(resources.GetObject("Mute1.Image"), System.Drawing.Image)
        Me.Mute1.Location = New System.Drawing.Point(108, 30)
        Me.Mute1.Name = "Mute1"
        Me.Mute1.Size = New System.Drawing.Size(56, 20)
        Me.Mute1.TabIndex = 9
        '
        'Gain1
        '
        Me.Gain1.Image = CType(resources.GetObject("Gain1.Image"), System.Drawing.Image)
        Me.Gain1.Location = New System.Drawing.Point(165, 30)
        Me.Gain1.Name = "Gain1"
        Me.Gain1.Size = New System.Drawing.Size(56, 20)
        Me.Gain1.TabIndex = 17
        '
        'EQ1
        '
        Me.EQ1.Image = CType(resources.GetObject("EQ1.Image"), System.Drawing.Image)
        Me.EQ1.Location = New System.Drawing.Point(221, 30)
        Me.EQ1.Name = "EQ1"
        Me.EQ1.Size = New System.Drawing.Size(56, 20)
        Me.EQ1.TabIndex = 33
        '
        'Pol1
        '
        Me.Pol1.Image = CType(resources.GetObject("Pol1.Image"), System.Drawing.Image)
        Me.Pol1.Location = New System.Drawing.Point(278, 30)
        Me.Pol1.Name = "Pol1"
        Me.Pol1.Size = New System.Drawing.Size(56, 20)
        Me.Pol1.TabIndex = 41
        '
        'D1
        '
        Me.D1.Image = CType(resources.GetObject("D1.Image"), System.Drawing.Image)
        Me.D1.Location = New System.Drawing.Point(335, 30)
        Me.D1.Name = "D1"
        Me.D1.Size = New System.Drawing.Size(56, 20)
        Me.D1.TabIndex = 57
        '
        'C1
        '
        Me.C1.Image = CType(resources.GetObject("C1.Image"), System.Drawing.Image)
        Me.C1.Location = New System.Drawing.Point(391, 30)
        Me.C1.Name = "C1"
        Me.C1.Size = New System.Drawing.Size(56, 20)
        Me.C1.TabIndex = 65
        '
        'C2
        '
        Me.C2.Image = CType(resources.GetObject("C2.Image"), System.Drawing.Image)
        Me.C2.Location = New System.Drawing.Point(391, 53)
        Me.C2.Name = "C2"
        Me.C2.Size = New System.Drawing.Size(56, 20)
        Me.C2.TabIndex = 66
        '
        'D2
        '
        Me.D2.Image = CType(resources.GetObject("D2.Image"), System.Drawing.Image)
        Me.D2.Location = New System.Drawing.Point(335, 53)
        Me.D2.Name = "D2"
        Me.D2.Size = New System.Drawing.Size(56, 20)
        Me.D2.TabIndex = 58
        '
        'Pol2
        '
        Me.Pol2.Image = CType(resources.GetObject("Pol2.Image"), System.Drawing.Image)
        Me.Pol2.Location = New System.Drawing.Point(278, 53)
        Me.Pol2.Name = "Pol2"
        Me.Pol2.Size = New System.Drawing.Size(56, 20)
        Me.Pol2.TabIndex = 42
        '
        'EQ2
        '
        Me.EQ2.Image = CType(resources.GetObject("EQ2.Image"), System.Drawing.Image)
        Me.EQ2.Location = New System.Drawing.Point(221, 53)
        Me.EQ2.Name = "EQ2"
        Me.EQ2.Size = New System.Drawing.Size(56, 20)
        Me.EQ2.TabIndex = 34
        '
        'Gain2
        '
        Me.Gain2.Image = CType(resources.GetObject("Gain2.Image"), System.Drawing.Image)
        Me.Gain2.Location = New System.Drawing.Point(165, 53)
        Me.Gain2.Name = "Gain2"
        Me.Gain2.Size = New System.Drawing.Size(56, 20)
        Me.Gain2.TabIndex = 18
        '
        'Mute2
        '
        Me.Mute2.Image = CType(resources.GetObject("Mute2.Image"), System.Drawing.Image)
        Me.Mute2.Location = New System.Drawing.Point(108, 53)
        Me.Mute2.Name = "Mute2"
        Me.Mute2.Size = New System.Drawing.Size(56, 20)
        Me.Mute2.TabIndex = 10
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(8, 53)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(96, 20)
        Me.TextBox2.TabIndex = 2
        '
        'C3
        '
        Me.C3.Image = CType(resources.GetObject("C3.Image"), System.Drawing.Image)
        Me.C3.Location = New System.Drawing.Point(391, 76)
        Me.C3.Name = "C3"
        Me.C3.Size = New System.Drawing.Size(56, 20)
        Me.C3.TabIndex = 67
        '
        'D3
        '
        Me.D3.Image = CType(resources.GetObject("D3.Image"), System.Drawing.Image)
        Me.D3.Location = New System.Drawing.Point(335, 76)
        Me.D3.Name = "D3"
        Me.D3.Size = New System.Drawing.Size(56, 20)
        Me.D3.TabIndex = 59
        '
        'Pol3
        '
        Me.Pol3.Image = CType(resources.GetObject("Pol3.Image"), System.Drawing.Image)
        Me.Pol3.Location = New System.Drawing.Point(278, 76)
        Me.Pol3.Name = "Pol3"
        Me.Pol3.Size = New System.Drawing.Size(56, 20)
        Me.Pol3.TabIndex = 43
        '
        'EQ3
        '
        Me.EQ3.Image = CType(resources.GetObject("EQ3.Image"), System.Drawing.Image)
        Me.EQ3.Location = New System.Drawing.Point(221, 76)
        Me.EQ3.Name = "EQ3"
        Me.EQ3.Size = New System.Drawing.Size(56, 20)
        Me.EQ3.TabIndex = 35
        '
        'Gain3
        '
        Me.Gain3.Image = CType(resources.GetObject("Gain3.Image"), System.Drawing.Image)
        Me.Gain3.Location = New System.Drawing.Point(165, 76)
        Me.Gain3.Name = "Gain3"
        Me.Gain3.Size = New System.Drawing.Size(56, 20)
        Me.Gain3.TabIndex = 19
        '
        'Mute3
        '
        Me.Mute3.Image = CType(resources.GetObject("Mute3.Image"), System.Drawing.Image)
        Me.Mute3.Location = New System.Drawing.Point(108, 76)
        Me.Mute3.Name = "Mute3"
        Me.Mute3.Size = New System.Drawing.Size(56, 20)
        Me.Mute3.TabIndex = 11
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(8, 76)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3.TabIndex = 3
        '
        'C4
        '
        Me.C4.Image = CType(resources.GetObject("C4.Image"), System.Drawing.Image)
        Me.C4.Location = New System.Drawing.Point(391, 99)
        Me.C4.Name = "C4"
        Me.C4.Size = New System.Drawing.Size(56, 20)
        Me.C4.TabIndex = 68
        '
        'D4
        '
        Me.D4.Image = CType(resources.GetObject("D4.Image"), System.Drawing.Image)
        Me.D4.Location = New System.Drawing.Point(335, 99)
        Me.D4.Name = "D4"
        Me.D4.Size = New System.Drawing.Size(56, 20)
        Me.D4.TabIndex = 60
        '
        'Pol4
        '
        Me.Pol4.Image = CType(resources.GetObject("Pol4.Image"), System.Drawing.Image)
        Me.Pol4.Location = New System.Drawing.Point(278, 99)
        Me.Pol4.Name = "Pol4"
        Me.Pol4.Size = New System.Drawing.Size(56, 20)
        Me.Pol4.TabIndex = 44
        '
        'EQ4
        '
        Me.EQ4.Image = CType(resources.GetObject("EQ4.Image"), System.Drawing.Image)
        Me.EQ4.Location = New System.Drawing.Point(221, 99)
        Me.EQ4.Name = "EQ4"
        Me.EQ4.Size = New System.Drawing.Size(56, 20)
        Me.EQ4.TabIndex = 36
        '
        'Gain4
        '
        Me.Gain4.Image = CType(resources.GetObject("Gain4.Image"), System.Drawing.Image)
        Me.Gain4.Location = New System.Drawing.Point(165, 99)
        Me.Gain4.Name = "Gain4"
        Me.Gain4.Size = New System.Drawing.Size(56, 20)
        Me.Gain4.TabIndex = 20
        '
        'Mute4
        '
        Me.Mute4.Image = CType(resources.GetObject("Mute4.Image"), System.Drawing.Image)
        Me.Mute4.Location = New System.Drawing.Point(108, 99)
        Me.Mute4.Name = "Mute4"
        Me.Mute4.Size = New System.Drawing.Size(56, 20)
        Me.Mute4.TabIndex = 12
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(8, 99)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(96, 20)
        Me.TextBox4.TabIndex = 4
        '
        'C5
        '
        Me.C5.Image = CType(resources.GetObject("C5.Image"), System.Drawing.Image)
        Me.C5.Location = New System.Drawing.Point(391, 122)
        Me.C5.Name = "C5"
        Me.C5.Size = New System.Drawing.Size(56, 20)
        Me.C5.TabIndex = 69
        '
        'D5
        '
        Me.D5.Image = CType(resources.GetObject("D5.Image"), System.Drawing.Image)
        Me.D5.Location = New System.Drawing.Point(335, 122)
        Me.D5.Name = "D5"
        Me.D5.Size = New System.Drawing.Size(56, 20)
        Me.D5.TabIndex = 61
        '
        'Pol5
        '
        Me.Pol5.Image = CType(resources.GetObject("Pol5.Image"), System.Drawing.Image)
        Me.Pol5.Location = New System.Drawing.Point(278, 122)
        Me.Pol5.Name = "Pol5"
        Me.Pol5.Size = New System.Drawing.Size(56, 20)
        Me.Pol5.TabIndex = 45
        '
        'EQ5
        '
        Me.EQ5.Image = CType(resources.GetObject("EQ5.Image"), System.Drawing.Image)
        Me.EQ5.Location = New System.Drawing.Point(221, 122)
        Me.EQ5.Name = "EQ5"
        Me.EQ5.Size = New System.Drawing.Size(56, 20)
        Me.EQ5.TabIndex = 37
        '
        'Gain5
        '
        Me.Gain5.Image = CType(resources.GetObject("Gain5.Image"), System.Drawing.Image)
        Me.Gain5.Location = New System.Drawing.Point(165, 122)
        Me.Gain5.Name = "Gain5"
        Me.Gain5.Size = New System.Drawing.Size(56, 20)
        Me.Gain5.TabIndex = 21
        '
        'Mute5
        '
        Me.Mute5.Image = CType(resources.GetObject("Mute5.Image"), System.Drawing.Image)
        Me.Mute5.Location = New System.Drawing.Point(108, 122)
        Me.Mute5.Name = "Mute5"
        Me.Mute5.Size = New System.Drawing.Size(56, 20)
        Me.Mute5.TabIndex = 13
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(8, 122)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(96, 20)
        Me.TextBox5.TabIndex = 5
        '
        'C6
        '
        Me.C6.Image = CType(resources.GetObject("C6.Image"), System.Drawing.Image)
        Me.C6.Location = New System.Drawing.Point(391, 145)
        Me.C6.Name = "C6"
        Me.C6.Size = New System.Drawing.Size(56, 20)
        Me.C6.TabIndex = 70
        '
        'D6
        '
        Me.D6.Image = CType(resources.GetObject("D6.Image"), System.Drawing.Image)
        Me.D6.Location = New System.Drawing.Point(335, 145)
        Me.D6.Name = "D6"
        Me.D6.Size = New System.Drawing.Size(56, 20)
        Me.D6.TabIndex = 62
        '
        'Pol6
        '
        Me.Pol6.Image = CType(resources.GetObject("Pol6.Image"), System.Drawing.Image)
        Me.Pol6.Location = New System.Drawing.Point(278, 145)
        Me.Pol6.Name = "Pol6"
        Me.Pol6.Size = New System.Drawing.Size(56, 20)
        Me.Pol6.TabIndex = 46
        '
        'EQ6
        '
        Me.EQ6.Image = CType(resources.GetObject("EQ6.Image"), System.Drawing.Image)
        Me.EQ6.Location = New System.Drawing.Point(221, 145)
        Me.EQ6.Name = "EQ6"
        Me.EQ6.Size = New System.Drawing.Size(56, 20)
        Me.EQ6.TabIndex = 38
        '
        'Gain6
        '
        Me.Gain6.Image = CType(resources.GetObject("Gain6.Image"), System.Drawing.Image)
        Me.Gain6.Location = New System.Drawing.Point(165, 145)
        Me.Gain6.Name = "Gain6"
        Me.Gain6.Size = New System.Drawing.Size(56, 20)
        Me.Gain6.TabIndex = 22
        '
        'Mute6
        '
        Me.Mute6.Image = CType(resources.GetObject("Mute6.Image"), System.Drawing.Image)
        Me.Mute6.Location = New System.Drawing.Point(108, 145)
        Me.Mute6.Name = "Mute6"
        Me.Mute6.Size = New System.Drawing.Size(56, 20)
        Me.Mute6.TabIndex = 14
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(8, 145)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(96, 20)
        Me.TextBox6.TabIndex = 6
        '
        'C7
        '
        Me.C7.Image = CType(resources.GetObject("C7.Image"), System.Drawing.Image)
        Me.C7.Location = New System.Drawing.Point(391, 168)
        Me.C7.Name = "C7"
        Me.C7.Size = New System.Drawing.Size(56, 20)
        Me.C7.TabIndex = 71
        '
        'D7
        '
        Me.D7.Image = CType(resources.GetObject("D7.Image"), System.Drawing.Image)
        Me.D7.Location = New System.Drawing.Point(335, 168)
        Me.D7.Name = "D7"
        Me.D7.Size = New System.Drawing.Size(56, 20)
        Me.D7.TabIndex = 63
        '
        'Pol7
        '
        Me.Pol7.Image = CType(resources.GetObject("Pol7.Image"), System.Drawing.Image)
        Me.Pol7.Location = New System.Drawing.Point(278, 168)
        Me.Pol7.Name = "Pol7"
        Me.Pol7.Size = New System.Drawing.Size(56, 20)
        Me.Pol7.TabIndex = 47
        '
        'EQ7
        '
        Me.EQ7.Image = CType(resources.GetObject("EQ7.Image"), System.Drawing.Image)
        Me.EQ7.Location = New System.Drawing.Point(221, 168)
        Me.EQ7.Name = "EQ7"
        Me.EQ7.Size = New System.Drawing.Size(56, 20)
        Me.EQ7.TabIndex = 39
        '
        'Gain7
        '
        Me.Gain7.Image = CType(resources.GetObject("Gain7.Image"), System.Drawing.Image)
        Me.Gain7.Location = New System.Drawing.Point(165, 168)
        Me.Gain7.Name = "Gain7"
        Me.Gain7.Size = New System.Drawing.Size(56, 20)
        Me.Gain7.TabIndex = 23
        '
        'Mute7
        '
        Me.Mute7.Image = CType(resources.GetObject("Mute7.Image"), System.Drawing.Image)
        Me.Mute7.Location = New System.Drawing.Point(108, 168)
        Me.Mute7.Name = "Mute7"
        Me.Mute7.Size = New System.Drawing.Size(56, 20)
        Me.Mute7.TabIndex = 15
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(8, 168)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(96, 20)
        Me.TextBox7.TabIndex = 7
        '
        'C8
        '
        Me.C8.Image = CType(resources.GetObject("C8.Image"), System.Drawing.Image)
        Me.C8.Location = New System.Drawing.Point(391, 191)
        Me.C8.Name = "C8"
        Me.C8.Size = New System.Drawing.Size(56, 20)
        Me.C8.TabIndex = 72
        '
        'D8
        '
        Me.D8.Image = CType(resources.GetObject("D8.Image"), System.Drawing.Image)
        Me.D8.Location = New System.Drawing.Point(335, 191)
        Me.D8.Name = "D8"
        Me.D8.Size = New System.Drawing.Size(56, 20)
        Me.D8.TabIndex = 64
        '
        'Pol8
        '
        Me.Pol8.Image = CType(resources.GetObject("Pol8.Image"), System.Drawing.Image)
        Me.Pol8.Location = New System.Drawing.Point(278, 191)
        Me.Pol8.Name = "Pol8"
        Me.Pol8.Size = New System.Drawing.Size(56, 20)
        Me.Pol8.TabIndex = 48
        '
        'EQ8
        '
        Me.EQ8.Image = CType(resources.GetObject("EQ8.Image"), System.Drawing.Image)
        Me.EQ8.Location = New System.Drawing.Point(221, 191)
        Me.EQ8.Name = "EQ8"
        Me.EQ8.Size = New System.Drawing.Size(56, 20)
        Me.EQ8.TabIndex = 40
        '
        'Gain8
        '
        Me.Gain8.Image = CType(resources.GetObject("Gain8.Image"), System.Drawing.Image)
        Me.Gain8.Location = New System.Drawing.Point(165, 191)
        Me.Gain8.Name = "Gain8"
        Me.Gain8.Size = New System.Drawing.Size(56, 20)
        Me.Gain8.TabIndex = 24
        '
        'Mute8
        '
        Me.Mute8.Image = CType(resources.GetObject("Mute8.Image"), System.Drawing.Image)
        Me.Mute8.Location = New System.Drawing.Point(108, 191)
        Me.Mute8.Name = "Mute8"
        Me.Mute8.Size = New System.Drawing.Size(56, 20)
        Me.Mute8.TabIndex = 16
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(8, 191)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(96, 20)
        Me.TextBox8.TabIndex = 8
        '
        'mute
        '
        Me.mute.BackgroundImage = CType(resources.GetObject("mute.BackgroundImage"), System.Drawing.Image)
        Me.mute.Image = CType(resources.GetObject("mute.Image"), System.Drawing.Image)
        Me.mute.Location = New System.Drawing.Point(5, 252)
        Me.mute.Name = "mute"
        Me.mute.Size = New System.Drawing.Size(35, 14)
        Me.mute.TabIndex = 73
        Me.mute.TabStop = False
        '
        'gain
        '
        Me.gain.BackgroundImage = CType(resources.GetObject("gain.BackgroundImage"), System.Drawing.Image)
        Me.gain.Image = CType(resources.GetObject("gain.Image"), System.Drawing.Image)
        Me.gain.Location = New System.Drawing.Point(53, 254)
        Me.gain.Name = "gain"
        Me.gain.Size = New System.Drawing.Size(50, 10)
        Me.gain.TabIndex = 74
        Me.gain.TabStop = False
        '
        'eq
        '
        Me.eq.BackgroundImage = CType(resources.GetObject("eq.BackgroundImage"), System.Drawing.Image)
        Me.eq.Image = CType(resources.GetObject("eq.Image"), System.Drawing.Image)
        Me.eq.Location = New System.Drawing.Point(109, 249)
        Me.eq.Name = "eq"
        Me.eq.Size = New System.Drawing.Size(65, 22)
        Me.eq.TabIndex = 75
        Me.eq.TabStop = False
        '
        'pol
        '
        Me.pol.BackgroundImage = CType(resources.GetObject("pol.BackgroundImage"), System.Drawing.Image)
        Me.pol.Image = CType(resources.GetObject("pol.Image"), System.Drawing.Image)
        Me.pol.Location = New System.Drawing.Point(184, 254)
        Me.pol.Name = "pol"
        Me.pol.Size = New System.Drawing.Size(53, 14)
        Me.pol.TabIndex = 76
        Me.pol.TabStop = False
        '
        'delay
        '
        Me.delay.BackgroundImage = CType(resources.GetObject("delay.BackgroundImage"), System.Drawing.Image)
        Me.delay.Image = CType(resources.GetObject("delay.Image"), System.Drawing.Image)
        Me.delay.Location = New System.Drawing.Point(244, 252)
        Me.delay.Name = "delay"
        Me.delay.Size = New System.Drawing.Size(40, 15)
        Me.delay.TabIndex = 77
        Me.delay.TabStop = False
        '
        'comp
        '
        Me.comp.BackgroundImage = CType(resources.GetObject("comp.BackgroundImage"), System.Drawing.Image)
        Me.comp.Image = CType(resources.GetObject("comp.Image"), System.Drawing.Image)
        Me.comp.Location = New System.Drawing.Point(349, 251)
        Me.comp.Name = "comp"
        Me.comp.Size = New System.Drawing.Size(38, 13)
        Me.comp.TabIndex = 78
        Me.comp.TabStop = False
        '
        'InGroups
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(448, 246)
        Me.Controls.Add(Me.comp)
        Me.Controls.Add(Me.delay)
        Me.Controls.Add(Me.pol)
        Me.Controls.Add(Me.eq)
        Me.Controls.Add(Me.gain)
        Me.Controls.Add(Me.mute)
        Me.Controls.Add(Me.C8)
        Me.Controls.Add(Me.D8)
        Me.Controls.Add(Me.Pol8)
        Me.Controls.Add(Me.EQ8)
        Me.Controls.Add(Me.Gain8)
        Me.Controls.Add(Me.Mute8)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.C7)
        Me.Controls.Add(Me.D7)
        Me.Controls.Add(Me.Pol7)
        Me.Controls.Add(Me.EQ7)
        Me.Controls.Add(Me.Gain7)
        Me.Controls.Add(Me.Mute7)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.C6)
        Me.Controls.Add(Me.D6)
        Me.Controls.Add(Me.Pol6)
        Me.Controls.Add(Me.EQ6)
        Me.Controls.Add(Me.Gain6)
        Me.Controls.Add(Me.Mute6)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.C5)
        Me.Controls.Add(Me.D5)
        Me.Controls.Add(Me.Pol5)
        Me.Controls.Add(Me.EQ5)
        Me.Controls.Add(Me.Gain5)
        Me.Controls.Add(Me.Mute5)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.C4)
        Me.Controls.Add(Me.D4)
        Me.Controls.Add(Me.Pol4)
        Me.Controls.Add(Me.EQ4)
        Me.Controls.Add(Me.Gain4)
        Me.Controls.Add(Me.Mute4)
        Me.Controls.Add(Me.C3)
        Me.Controls.Add(Me.D3)
        Me.Controls.Add(Me.Pol3)
        Me.Controls.Add(Me.EQ3)
        Me.Controls.Add(Me.Gain3)
        Me.Controls.Add(Me.Mute3)
        Me.Controls.Add(Me.C2)
        Me.Controls.Add(Me.D2)
        Me.Controls.Add(Me.Pol2)
        Me.Controls.Add(Me.EQ2)
        Me.Controls.Add(Me.Gain2)
        Me.Controls.Add(Me.Mute2)
        Me.Controls.Add(Me.C1)
        Me.Controls.Add(Me.D1)
        Me.Controls.Add(Me.Pol1)
        Me.Controls.Add(Me.EQ1)
        Me.Controls.Add(Me.Gain1)
        Me.Controls.Add(Me.Mute1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(456, 280)
        Me.MinimumSize = New System.Drawing.Size(456, 280)
        Me.Name = "InGroups"
        Me.Text = "Group Name"
        CType(Me.mute, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pol, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.delay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Mute1 As System.Windows.Forms.Button
    Friend WithEvents Gain1 As System.Windows.Forms.Button
    Friend WithEvents EQ1 As System.Windows.Forms.Button
    Friend WithEvents Pol1 As System.Windows.Forms.Button
    Friend WithEvents D1 As System.Windows.Forms.Button
    Friend WithEvents C1 As System.Windows.Forms.Button
    Friend WithEvents C2 As System.Windows.Forms.Button
    Friend WithEvents D2 As System.Windows.Forms.Button
    Friend WithEvents Pol2 As System.Windows.Forms.Button
    Friend WithEvents EQ2 As System.Windows.Forms.Button
    Friend WithEvents Gain2 As System.Windows.Forms.Button
    Friend WithEvents Mute2 As System.Windows.Forms.Button
    Friend WithEvents C3 As System.Windows.Forms.Button
    Friend WithEvents D3 As System.Windows.Forms.Button
    Friend WithEvents Pol3 As System.Windows.Forms.Button
    Friend WithEvents EQ3 As System.Windows.Forms.Button
    Friend WithEvents Gain3 As System.Windows.Forms.Button
    Friend WithEvents Mute3 As System.Windows.Forms.Button
    Friend WithEvents C4 As System.Windows.Forms.Button
    Friend WithEvents D4 As System.Windows.Forms.Button
    Friend WithEvents Pol4 As System.Windows.Forms.Button
    Friend WithEvents EQ4 As System.Windows.Forms.Button
    Friend WithEvents Gain4 As System.Windows.Forms.Button
    Friend WithEvents Mute4 As System.Windows.Forms.Button
    Friend WithEvents C5 As System.Windows.Forms.Button
    Friend WithEvents D5 As System.Windows.Forms.Button
    Friend WithEvents Pol5 As System.Windows.Forms.Button
    Friend WithEvents EQ5 As System.Windows.Forms.Button
    Friend WithEvents Gain5 As System.Windows.Forms.Button
    Friend WithEvents Mute5 As System.Windows.Forms.Button
    Friend WithEvents C6 As System.Windows.Forms.Button
    Friend WithEvents D6 As System.Windows.Forms.Button
    Friend WithEvents Pol6 As System.Windows.Forms.Button
    Friend WithEvents EQ6 As System.Windows.Forms.Button
    Friend WithEvents Gain6 As System.Windows.Forms.Button
    Friend WithEvents Mute6 As System.Windows.Forms.Button
    Friend WithEvents C7 As System.Windows.Forms.Button
    Friend WithEvents D7 As System.Windows.Forms.Button
    Friend WithEvents Pol7 As System.Windows.Forms.Button
    Friend WithEvents EQ7 As System.Windows.Forms.Button
    Friend WithEvents Gain7 As System.Windows.Forms.Button
    Friend WithEvents Mute7 As System.Windows.Forms.Button
    Friend WithEvents C8 As System.Windows.Forms.Button
    Friend WithEvents D8 As System.Windows.Forms.Button
    Friend WithEvents Pol8 As System.Windows.Forms.Button
    Friend WithEvents EQ8 As System.Windows.Forms.Button
    Friend WithEvents Gain8 As System.Windows.Forms.Button
    Friend WithEvents Mute8 As System.Windows.Forms.Button
    Friend WithEvents mute As System.Windows.Forms.PictureBox
    Friend WithEvents gain As System.Windows.Forms.PictureBox
    Friend WithEvents eq As System.Windows.Forms.PictureBox
    Friend WithEvents pol As System.Windows.Forms.PictureBox
    Friend WithEvents delay As System.Windows.Forms.PictureBox
    Friend WithEvents comp As System.Windows.Forms.PictureBox
End Class

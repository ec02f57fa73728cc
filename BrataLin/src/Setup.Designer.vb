<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Setup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Setup))
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.btnOK = New System.Windows.Forms.Button
        Me.Panelnet = New System.Windows.Forms.Panel
        Me.TextBox61 = New System.Windows.Forms.TextBox
        Me.TextBox62 = New System.Windows.Forms.TextBox
        Me.TextBox63 = New System.Windows.Forms.TextBox
        Me.TextBox64 = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.TextBox57 = New System.Windows.Forms.TextBox
        Me.TextBox58 = New System.Windows.Forms.TextBox
        Me.TextBox59 = New System.Windows.Forms.TextBox
        Me.TextBox60 = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.TextBox53 = New System.Windows.Forms.TextBox
        Me.TextBox54 = New System.Windows.Forms.TextBox
        Me.TextBox55 = New System.Windows.Forms.TextBox
        Me.TextBox56 = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.TextBox49 = New System.Windows.Forms.TextBox
        Me.TextBox50 = New System.Windows.Forms.TextBox
        Me.TextBox51 = New System.Windows.Forms.TextBox
        Me.TextBox52 = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.TextBox45 = New System.Windows.Forms.TextBox
        Me.TextBox46 = New System.Windows.Forms.TextBox
        Me.TextBox47 = New System.Windows.Forms.TextBox
        Me.TextBox48 = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.TextBox41 = New System.Windows.Forms.TextBox
        Me.TextBox42 = New System.Windows.Forms.TextBox
        Me.TextBox43 = New System.Windows.Forms.TextBox
        Me.TextBox44 = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.TextBox37 = New System.Windows.Forms.TextBox
        Me.TextBox38 = New System.Windows.Forms.TextBox
        Me.TextBox39 = New System.Windows.Forms.TextBox
        Me.TextBox40 = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.TextBox33 = New System.Windows.Forms.TextBox
        Me.TextBox34 = New System.Windows.Forms.TextBox
        Me.TextBox35 = New System.Windows.Forms.TextBox
        Me.TextBox36 = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.TextBox29 = New System.Windows.Forms.TextBox
        Me.TextBox30 = New System.Windows.Forms.TextBox
        Me.TextBox31 = New System.Windows.Forms.TextBox
        Me.TextBox32 = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.TextBox25 = New System.Windows.Forms.TextBox
        Me.TextBox26 = New System.Windows.Forms.TextBox
        Me.TextBox27 = New System.Windows.Forms.TextBox
        Me.TextBox28 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.TextBox24 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Designbtn = New System.Windows.Forms.Button
        Me.Livebtn = New System.Windows.Forms.Button
        Me.Panel232 = New System.Windows.Forms.Panel
        Me.Button32 = New System.Windows.Forms.Button
        Me.Button31 = New System.Windows.Forms.Button
        Me.Button30 = New System.Windows.Forms.Button
        Me.Button29 = New System.Windows.Forms.Button
        Me.Button28 = New System.Windows.Forms.Button
        Me.Button27 = New System.Windows.Forms.Button
        Me.Button26 = New System.Windows.Forms.Button
        Me.Button25 = New System.Windows.Forms.Button
        Me.Button24 = New System.Windows.Forms.Button
        Me.Button23 = New System.Windows.Forms.Button
        Me.Button22 = New System.Windows.Forms.Button
        Me.Button21 = New System.Windows.Forms.Button
        Me.Button20 = New System.Windows.Forms.Button
        Me.Button19 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.ComboBox16 = New System.Windows.Forms.ComboBox
        Me.ComboBox15 = New System.Windows.Forms.ComboBox
        Me.ComboBox14 = New System.Windows.Forms.ComboBox
        Me.ComboBox13 = New System.Windows.Forms.ComboBox
        Me.ComboBox12 = New System.Windows.Forms.ComboBox
        Me.ComboBox11 = New System.Windows.Forms.ComboBox
        Me.ComboBox10 = New System.Windows.Forms.ComboBox
        Me.ComboBox9 = New System.Windows.Forms.ComboBox
        Me.ComboBox8 = New System.Windows.Forms.ComboBox
        Me.ComboBox7 = New System.Windows.Forms.ComboBox
        Me.ComboBox6 = New System.Windows.Forms.ComboBox
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.btn1 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.NewSetup = New System.Windows.Forms.Button
        Me.Connect = New System.Windows.Forms.Button
        Me.Label49 = New System.Windows.Forms.Label
        Me.Helpbtn = New System.Windows.Forms.Button
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.OpenConnectionSettingsFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Baud = New System.Windows.Forms.ToolStripMenuItem
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panelnet2 = New System.Windows.Forms.Panel
        Me.TextBox65 = New System.Windows.Forms.TextBox
        Me.TextBox66 = New System.Windows.Forms.TextBox
        Me.TextBox67 = New System.Windows.Forms.TextBox
        Me.TextBox68 = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.TextBox69 = New System.Windows.Forms.TextBox
        Me.TextBox70 = New System.Windows.Forms.TextBox
        Me.TextBox71 = New System.Windows.Forms.TextBox
        Me.TextBox72 = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.TextBox73 = New System.Windows.Forms.TextBox
        Me.TextBox74 = New System.Windows.Forms.TextBox
        Me.TextBox75 = New System.Windows.Forms.TextBox
        Me.TextBox76 = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.TextBox77 = New System.Windows.Forms.TextBox
        Me.TextBox78 = New System.Windows.Forms.TextBox
        Me.TextBox79 = New System.Windows.Forms.TextBox
        Me.TextBox80 = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.TextBox81 = New System.Windows.Forms.TextBox
        Me.TextBox82 = New System.Windows.Forms.TextBox
        Me.TextBox83 = New System.Windows.Forms.TextBox
        Me.TextBox84 = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.TextBox85 = New System.Windows.Forms.TextBox
        Me.TextBox86 = New System.Windows.Forms.TextBox
        Me.TextBox87 = New System.Windows.Forms.TextBox
        Me.TextBox88 = New System.Windows.Forms.TextBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.TextBox89 = New System.Windows.Forms.TextBox
        Me.TextBox90 = New System.Windows.Forms.TextBox
        Me.TextBox91 = New System.Windows.Forms.TextBox
        Me.TextBox92 = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.TextBox93 = New System.Windows.Forms.TextBox
        Me.TextBox94 = New System.Windows.Forms.TextBox
        Me.TextBox95 = New System.Windows.Forms.TextBox
        Me.TextBox96 = New System.Windows.Forms.TextBox
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.TextBox97 = New System.Windows.Forms.TextBox
        Me.TextBox98 = New System.Windows.Forms.TextBox
        Me.TextBox99 = New System.Windows.Forms.TextBox
        Me.TextBox100 = New System.Windows.Forms.TextBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.TextBox101 = New System.Windows.Forms.TextBox
        Me.TextBox102 = New System.Windows.Forms.TextBox
        Me.TextBox103 = New System.Windows.Forms.TextBox
        Me.TextBox104 = New System.Windows.Forms.TextBox
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.TextBox105 = New System.Windows.Forms.TextBox
        Me.TextBox106 = New System.Windows.Forms.TextBox
        Me.TextBox107 = New System.Windows.Forms.TextBox
        Me.TextBox108 = New System.Windows.Forms.TextBox
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.TextBox109 = New System.Windows.Forms.TextBox
        Me.TextBox110 = New System.Windows.Forms.TextBox
        Me.TextBox111 = New System.Windows.Forms.TextBox
        Me.TextBox112 = New System.Windows.Forms.TextBox
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.TextBox113 = New System.Windows.Forms.TextBox
        Me.TextBox114 = New System.Windows.Forms.TextBox
        Me.TextBox115 = New System.Windows.Forms.TextBox
        Me.TextBox116 = New System.Windows.Forms.TextBox
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.TextBox117 = New System.Windows.Forms.TextBox
        Me.TextBox118 = New System.Windows.Forms.TextBox
        Me.TextBox119 = New System.Windows.Forms.TextBox
        Me.TextBox120 = New System.Windows.Forms.TextBox
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.TextBox121 = New System.Windows.Forms.TextBox
        Me.TextBox122 = New System.Windows.Forms.TextBox
        Me.TextBox123 = New System.Windows.Forms.TextBox
        Me.TextBox124 = New System.Windows.Forms.TextBox
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.TextBox125 = New System.Windows.Forms.TextBox
        Me.TextBox126 = New System.Windows.Forms.TextBox
        Me.TextBox127 = New System.Windows.Forms.TextBox
        Me.TextBox128 = New System.Windows.Forms.TextBox
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.Panelnet.SuspendLayout()
        Me.Panel232.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.Panelnet2.SuspendLayout()
        Me.SuspendLayout()
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(42, 59)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(90, 24)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "RS-232/USB"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(169, 59)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(72, 24)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "Ethernet"
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.Control
        Me.btnOK.Location = New System.Drawing.Point(12, 496)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(64, 24)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = False
        Me.btnOK.Visible = False
        '
        'Panelnet
        '
        Me.Panelnet.BackColor = System.Drawing.Color.Gray
        Me.Panelnet.Controls.Add(Me.TextBox61)
        Me.Panelnet.Controls.Add(Me.TextBox62)
        Me.Panelnet.Controls.Add(Me.TextBox63)
        Me.Panelnet.Controls.Add(Me.TextBox64)
        Me.Panelnet.Controls.Add(Me.Label46)
        Me.Panelnet.Controls.Add(Me.Label47)
        Me.Panelnet.Controls.Add(Me.Label48)
        Me.Panelnet.Controls.Add(Me.TextBox57)
        Me.Panelnet.Controls.Add(Me.TextBox58)
        Me.Panelnet.Controls.Add(Me.TextBox59)
        Me.Panelnet.Controls.Add(Me.TextBox60)
        Me.Panelnet.Controls.Add(Me.Label43)
        Me.Panelnet.Controls.Add(Me.Label44)
        Me.Panelnet.Controls.Add(Me.Label45)
        Me.Panelnet.Controls.Add(Me.TextBox53)
        Me.Panelnet.Controls.Add(Me.TextBox54)
        Me.Panelnet.Controls.Add(Me.TextBox55)
        Me.Panelnet.Controls.Add(Me.TextBox56)
        Me.Panelnet.Controls.Add(Me.Label40)
        Me.Panelnet.Controls.Add(Me.Label41)
        Me.Panelnet.Controls.Add(Me.Label42)
        Me.Panelnet.Controls.Add(Me.TextBox49)
        Me.Panelnet.Controls.Add(Me.TextBox50)
        Me.Panelnet.Controls.Add(Me.TextBox51)
        Me.Panelnet.Controls.Add(Me.TextBox52)
        Me.Panelnet.Controls.Add(Me.Label37)
        Me.Panelnet.Controls.Add(Me.Label38)
        Me.Panelnet.Controls.Add(Me.Label39)
        Me.Panelnet.Controls.Add(Me.TextBox45)
        Me.Panelnet.Controls.Add(Me.TextBox46)
        Me.Panelnet.Controls.Add(Me.TextBox47)
        Me.Panelnet.Controls.Add(Me.TextBox48)
        Me.Panelnet.Controls.Add(Me.Label34)
        Me.Panelnet.Controls.Add(Me.Label35)
        Me.Panelnet.Controls.Add(Me.Label36)
        Me.Panelnet.Controls.Add(Me.TextBox41)
        Me.Panelnet.Controls.Add(Me.TextBox42)
        Me.Panelnet.Controls.Add(Me.TextBox43)
        Me.Panelnet.Controls.Add(Me.TextBox44)
        Me.Panelnet.Controls.Add(Me.Label31)
        Me.Panelnet.Controls.Add(Me.Label32)
        Me.Panelnet.Controls.Add(Me.Label33)
        Me.Panelnet.Controls.Add(Me.TextBox37)
        Me.Panelnet.Controls.Add(Me.TextBox38)
        Me.Panelnet.Controls.Add(Me.TextBox39)
        Me.Panelnet.Controls.Add(Me.TextBox40)
        Me.Panelnet.Controls.Add(Me.Label28)
        Me.Panelnet.Controls.Add(Me.Label29)
        Me.Panelnet.Controls.Add(Me.Label30)
        Me.Panelnet.Controls.Add(Me.TextBox33)
        Me.Panelnet.Controls.Add(Me.TextBox34)
        Me.Panelnet.Controls.Add(Me.TextBox35)
        Me.Panelnet.Controls.Add(Me.TextBox36)
        Me.Panelnet.Controls.Add(Me.Label25)
        Me.Panelnet.Controls.Add(Me.Label26)
        Me.Panelnet.Controls.Add(Me.Label27)
        Me.Panelnet.Controls.Add(Me.TextBox29)
        Me.Panelnet.Controls.Add(Me.TextBox30)
        Me.Panelnet.Controls.Add(Me.TextBox31)
        Me.Panelnet.Controls.Add(Me.TextBox32)
        Me.Panelnet.Controls.Add(Me.Label22)
        Me.Panelnet.Controls.Add(Me.Label23)
        Me.Panelnet.Controls.Add(Me.Label24)
        Me.Panelnet.Controls.Add(Me.TextBox25)
        Me.Panelnet.Controls.Add(Me.TextBox26)
        Me.Panelnet.Controls.Add(Me.TextBox27)
        Me.Panelnet.Controls.Add(Me.TextBox28)
        Me.Panelnet.Controls.Add(Me.Label19)
        Me.Panelnet.Controls.Add(Me.Label20)
        Me.Panelnet.Controls.Add(Me.Label21)
        Me.Panelnet.Controls.Add(Me.TextBox21)
        Me.Panelnet.Controls.Add(Me.TextBox22)
        Me.Panelnet.Controls.Add(Me.TextBox23)
        Me.Panelnet.Controls.Add(Me.TextBox24)
        Me.Panelnet.Controls.Add(Me.Label16)
        Me.Panelnet.Controls.Add(Me.Label17)
        Me.Panelnet.Controls.Add(Me.Label18)
        Me.Panelnet.Controls.Add(Me.TextBox17)
        Me.Panelnet.Controls.Add(Me.TextBox18)
        Me.Panelnet.Controls.Add(Me.TextBox19)
        Me.Panelnet.Controls.Add(Me.TextBox20)
        Me.Panelnet.Controls.Add(Me.Label13)
        Me.Panelnet.Controls.Add(Me.Label14)
        Me.Panelnet.Controls.Add(Me.Label15)
        Me.Panelnet.Controls.Add(Me.TextBox13)
        Me.Panelnet.Controls.Add(Me.TextBox14)
        Me.Panelnet.Controls.Add(Me.TextBox15)
        Me.Panelnet.Controls.Add(Me.TextBox16)
        Me.Panelnet.Controls.Add(Me.Label10)
        Me.Panelnet.Controls.Add(Me.Label11)
        Me.Panelnet.Controls.Add(Me.Label12)
        Me.Panelnet.Controls.Add(Me.TextBox9)
        Me.Panelnet.Controls.Add(Me.TextBox10)
        Me.Panelnet.Controls.Add(Me.TextBox11)
        Me.Panelnet.Controls.Add(Me.TextBox12)
        Me.Panelnet.Controls.Add(Me.Label7)
        Me.Panelnet.Controls.Add(Me.Label8)
        Me.Panelnet.Controls.Add(Me.Label9)
        Me.Panelnet.Controls.Add(Me.TextBox5)
        Me.Panelnet.Controls.Add(Me.TextBox6)
        Me.Panelnet.Controls.Add(Me.TextBox7)
        Me.Panelnet.Controls.Add(Me.TextBox8)
        Me.Panelnet.Controls.Add(Me.Label4)
        Me.Panelnet.Controls.Add(Me.Label5)
        Me.Panelnet.Controls.Add(Me.Label6)
        Me.Panelnet.Controls.Add(Me.TextBox4)
        Me.Panelnet.Controls.Add(Me.TextBox3)
        Me.Panelnet.Controls.Add(Me.TextBox2)
        Me.Panelnet.Controls.Add(Me.TextBox1)
        Me.Panelnet.Controls.Add(Me.Label1)
        Me.Panelnet.Controls.Add(Me.Label3)
        Me.Panelnet.Controls.Add(Me.Label2)
        Me.Panelnet.Location = New System.Drawing.Point(19, 0)
        Me.Panelnet.Name = "Panelnet"
        Me.Panelnet.Size = New System.Drawing.Size(168, 392)
        Me.Panelnet.TabIndex = 7
        '
        'TextBox61
        '
        Me.TextBox61.Location = New System.Drawing.Point(128, 368)
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Size = New System.Drawing.Size(32, 20)
        Me.TextBox61.TabIndex = 132
        Me.TextBox61.Text = "235"
        Me.TextBox61.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox62
        '
        Me.TextBox62.Location = New System.Drawing.Point(88, 368)
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Size = New System.Drawing.Size(32, 20)
        Me.TextBox62.TabIndex = 131
        Me.TextBox62.Text = "2"
        Me.TextBox62.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox63
        '
        Me.TextBox63.Location = New System.Drawing.Point(48, 368)
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Size = New System.Drawing.Size(32, 20)
        Me.TextBox63.TabIndex = 130
        Me.TextBox63.Text = "168"
        Me.TextBox63.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox64
        '
        Me.TextBox64.Location = New System.Drawing.Point(8, 368)
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Size = New System.Drawing.Size(32, 20)
        Me.TextBox64.TabIndex = 129
        Me.TextBox64.Text = "192"
        Me.TextBox64.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(40, 372)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(12, 16)
        Me.Label46.TabIndex = 133
        Me.Label46.Text = "."
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(120, 372)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(12, 16)
        Me.Label47.TabIndex = 135
        Me.Label47.Text = "."
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(80, 372)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(12, 16)
        Me.Label48.TabIndex = 134
        Me.Label48.Text = "."
        '
        'TextBox57
        '
        Me.TextBox57.Location = New System.Drawing.Point(128, 344)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(32, 20)
        Me.TextBox57.TabIndex = 125
        Me.TextBox57.Text = "235"
        Me.TextBox57.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox58
        '
        Me.TextBox58.Location = New System.Drawing.Point(88, 344)
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.Size = New System.Drawing.Size(32, 20)
        Me.TextBox58.TabIndex = 124
        Me.TextBox58.Text = "2"
        Me.TextBox58.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox59
        '
        Me.TextBox59.Location = New System.Drawing.Point(48, 344)
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.Size = New System.Drawing.Size(32, 20)
        Me.TextBox59.TabIndex = 123
        Me.TextBox59.Text = "168"
        Me.TextBox59.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox60
        '
        Me.TextBox60.Location = New System.Drawing.Point(8, 344)
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Size = New System.Drawing.Size(32, 20)
        Me.TextBox60.TabIndex = 122
        Me.TextBox60.Text = "192"
        Me.TextBox60.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(40, 348)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(12, 16)
        Me.Label43.TabIndex = 126
        Me.Label43.Text = "."
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(120, 348)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(12, 16)
        Me.Label44.TabIndex = 128
        Me.Label44.Text = "."
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(80, 348)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(12, 16)
        Me.Label45.TabIndex = 127
        Me.Label45.Text = "."
        '
        'TextBox53
        '
        Me.TextBox53.Location = New System.Drawing.Point(128, 320)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(32, 20)
        Me.TextBox53.TabIndex = 118
        Me.TextBox53.Text = "235"
        Me.TextBox53.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox54
        '
        Me.TextBox54.Location = New System.Drawing.Point(88, 320)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New System.Drawing.Size(32, 20)
        Me.TextBox54.TabIndex = 117
        Me.TextBox54.Text = "2"
        Me.TextBox54.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox55
        '
        Me.TextBox55.Location = New System.Drawing.Point(48, 320)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(32, 20)
        Me.TextBox55.TabIndex = 116
        Me.TextBox55.Text = "168"
        Me.TextBox55.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox56
        '
        Me.TextBox56.Location = New System.Drawing.Point(8, 320)
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Size = New System.Drawing.Size(32, 20)
        Me.TextBox56.TabIndex = 115
        Me.TextBox56.Text = "192"
        Me.TextBox56.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(40, 324)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(12, 16)
        Me.Label40.TabIndex = 119
        Me.Label40.Text = "."
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(120, 324)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(12, 16)
        Me.Label41.TabIndex = 121
        Me.Label41.Text = "."
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(80, 324)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(12, 16)
        Me.Label42.TabIndex = 120
        Me.Label42.Text = "."
        '
        'TextBox49
        '
        Me.TextBox49.Location = New System.Drawing.Point(128, 296)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(32, 20)
        Me.TextBox49.TabIndex = 111
        Me.TextBox49.Text = "235"
        Me.TextBox49.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox50
        '
        Me.TextBox50.Location = New System.Drawing.Point(88, 296)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(32, 20)
        Me.TextBox50.TabIndex = 110
        Me.TextBox50.Text = "2"
        Me.TextBox50.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox51
        '
        Me.TextBox51.Location = New System.Drawing.Point(48, 296)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New System.Drawing.Size(32, 20)
        Me.TextBox51.TabIndex = 109
        Me.TextBox51.Text = "168"
        Me.TextBox51.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox52
        '
        Me.TextBox52.Location = New System.Drawing.Point(8, 296)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(32, 20)
        Me.TextBox52.TabIndex = 108
        Me.TextBox52.Text = "192"
        Me.TextBox52.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(40, 300)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(12, 16)
        Me.Label37.TabIndex = 112
        Me.Label37.Text = "."
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(120, 300)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(12, 16)
        Me.Label38.TabIndex = 114
        Me.Label38.Text = "."
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(80, 300)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(12, 16)
        Me.Label39.TabIndex = 113
        Me.Label39.Text = "."
        '
        'TextBox45
        '
        Me.TextBox45.Location = New System.Drawing.Point(128, 272)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(32, 20)
        Me.TextBox45.TabIndex = 104
        Me.TextBox45.Text = "235"
        Me.TextBox45.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox46
        '
        Me.TextBox46.Location = New System.Drawing.Point(88, 272)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(32, 20)
        Me.TextBox46.TabIndex = 103
        Me.TextBox46.Text = "2"
        Me.TextBox46.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox47
        '
        Me.TextBox47.Location = New System.Drawing.Point(48, 272)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(32, 20)
        Me.TextBox47.TabIndex = 102
        Me.TextBox47.Text = "168"
        Me.TextBox47.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox48
        '
        Me.TextBox48.Location = New System.Drawing.Point(8, 272)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(32, 20)
        Me.TextBox48.TabIndex = 101
        Me.TextBox48.Text = "192"
        Me.TextBox48.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(40, 276)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(12, 16)
        Me.Label34.TabIndex = 105
        Me.Label34.Text = "."
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(120, 276)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(12, 16)
        Me.Label35.TabIndex = 107
        Me.Label35.Text = "."
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(80, 276)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(12, 16)
        Me.Label36.TabIndex = 106
        Me.Label36.Text = "."
        '
        'TextBox41
        '
        Me.TextBox41.Location = New System.Drawing.Point(128, 248)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(32, 20)
        Me.TextBox41.TabIndex = 97
        Me.TextBox41.Text = "235"
        Me.TextBox41.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox42
        '
        Me.TextBox42.Location = New System.Drawing.Point(88, 248)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(32, 20)
        Me.TextBox42.TabIndex = 96
        Me.TextBox42.Text = "2"
        Me.TextBox42.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox43
        '
        Me.TextBox43.Location = New System.Drawing.Point(48, 248)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(32, 20)
        Me.TextBox43.TabIndex = 95
        Me.TextBox43.Text = "168"
        Me.TextBox43.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox44
        '
        Me.TextBox44.Location = New System.Drawing.Point(8, 248)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(32, 20)
        Me.TextBox44.TabIndex = 94
        Me.TextBox44.Text = "192"
        Me.TextBox44.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(40, 252)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(12, 16)
        Me.Label31.TabIndex = 98
        Me.Label31.Text = "."
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(120, 252)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(12, 16)
        Me.Label32.TabIndex = 100
        Me.Label32.Text = "."
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(80, 252)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(12, 16)
        Me.Label33.TabIndex = 99
        Me.Label33.Text = "."
        '
        'TextBox37
        '
        Me.TextBox37.Location = New System.Drawing.Point(128, 224)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(32, 20)
        Me.TextBox37.TabIndex = 90
        Me.TextBox37.Text = "235"
        Me.TextBox37.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox38
        '
        Me.TextBox38.Location = New System.Drawing.Point(88, 224)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(32, 20)
        Me.TextBox38.TabIndex = 89
        Me.TextBox38.Text = "2"
        Me.TextBox38.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox39
        '
        Me.TextBox39.Location = New System.Drawing.Point(48, 224)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(32, 20)
        Me.TextBox39.TabIndex = 88
        Me.TextBox39.Text = "168"
        Me.TextBox39.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox40
        '
        Me.TextBox40.Location = New System.Drawing.Point(8, 224)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(32, 20)
        Me.TextBox40.TabIndex = 87
        Me.TextBox40.Text = "192"
        Me.TextBox40.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(40, 228)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(12, 16)
        Me.Label28.TabIndex = 91
        Me.Label28.Text = "."
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(120, 228)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(12, 16)
        Me.Label29.TabIndex = 93
        Me.Label29.Text = "."
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(80, 228)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(12, 16)
        Me.Label30.TabIndex = 92
        Me.Label30.Text = "."
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(128, 200)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(32, 20)
        Me.TextBox33.TabIndex = 83
        Me.TextBox33.Text = "235"
        Me.TextBox33.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(88, 200)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(32, 20)
        Me.TextBox34.TabIndex = 82
        Me.TextBox34.Text = "2"
        Me.TextBox34.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(48, 200)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(32, 20)
        Me.TextBox35.TabIndex = 81
        Me.TextBox35.Text = "168"
        Me.TextBox35.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(8, 200)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(32, 20)
        Me.TextBox36.TabIndex = 80
        Me.TextBox36.Text = "192"
        Me.TextBox36.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(40, 204)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(12, 16)
        Me.Label25.TabIndex = 84
        Me.Label25.Text = "."
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(120, 204)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(12, 16)
        Me.Label26.TabIndex = 86
        Me.Label26.Text = "."
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(80, 204)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(12, 16)
        Me.Label27.TabIndex = 85
        Me.Label27.Text = "."
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(128, 176)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(32, 20)
        Me.TextBox29.TabIndex = 76
        Me.TextBox29.Text = "235"
        Me.TextBox29.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(88, 176)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(32, 20)
        Me.TextBox30.TabIndex = 75
        Me.TextBox30.Text = "2"
        Me.TextBox30.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(48, 176)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(32, 20)
        Me.TextBox31.TabIndex = 74
        Me.TextBox31.Text = "168"
        Me.TextBox31.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(8, 176)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(32, 20)
        Me.TextBox32.TabIndex = 73
        Me.TextBox32.Text = "192"
        Me.TextBox32.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(40, 180)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(12, 16)
        Me.Label22.TabIndex = 77
        Me.Label22.Text = "."
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(120, 180)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(12, 16)
        Me.Label23.TabIndex = 79
        Me.Label23.Text = "."
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(80, 180)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(12, 16)
        Me.Label24.TabIndex = 78
        Me.Label24.Text = "."
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(128, 152)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(32, 20)
        Me.TextBox25.TabIndex = 69
        Me.TextBox25.Text = "235"
        Me.TextBox25.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(88, 152)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(32, 20)
        Me.TextBox26.TabIndex = 68
        Me.TextBox26.Text = "2"
        Me.TextBox26.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(48, 152)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(32, 20)
        Me.TextBox27.TabIndex = 67
        Me.TextBox27.Text = "168"
        Me.TextBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(8, 152)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(32, 20)
        Me.TextBox28.TabIndex = 66
        Me.TextBox28.Text = "192"
        Me.TextBox28.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(40, 156)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(12, 16)
        Me.Label19.TabIndex = 70
        Me.Label19.Text = "."
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(120, 156)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(12, 16)
        Me.Label20.TabIndex = 72
        Me.Label20.Text = "."
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(80, 156)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(12, 16)
        Me.Label21.TabIndex = 71
        Me.Label21.Text = "."
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(128, 128)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(32, 20)
        Me.TextBox21.TabIndex = 62
        Me.TextBox21.Text = "235"
        Me.TextBox21.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(88, 128)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(32, 20)
        Me.TextBox22.TabIndex = 61
        Me.TextBox22.Text = "2"
        Me.TextBox22.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(48, 128)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(32, 20)
        Me.TextBox23.TabIndex = 60
        Me.TextBox23.Text = "168"
        Me.TextBox23.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(8, 128)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(32, 20)
        Me.TextBox24.TabIndex = 59
        Me.TextBox24.Text = "192"
        Me.TextBox24.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(40, 132)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(12, 16)
        Me.Label16.TabIndex = 63
        Me.Label16.Text = "."
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(120, 132)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(12, 16)
        Me.Label17.TabIndex = 65
        Me.Label17.Text = "."
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(80, 132)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(12, 16)
        Me.Label18.TabIndex = 64
        Me.Label18.Text = "."
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(128, 104)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(32, 20)
        Me.TextBox17.TabIndex = 55
        Me.TextBox17.Text = "235"
        Me.TextBox17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(88, 104)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(32, 20)
        Me.TextBox18.TabIndex = 54
        Me.TextBox18.Text = "2"
        Me.TextBox18.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(48, 104)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(32, 20)
        Me.TextBox19.TabIndex = 53
        Me.TextBox19.Text = "168"
        Me.TextBox19.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(8, 104)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(32, 20)
        Me.TextBox20.TabIndex = 52
        Me.TextBox20.Text = "192"
        Me.TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(40, 108)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(12, 16)
        Me.Label13.TabIndex = 56
        Me.Label13.Text = "."
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(120, 108)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(12, 16)
        Me.Label14.TabIndex = 58
        Me.Label14.Text = "."
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(80, 108)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(12, 16)
        Me.Label15.TabIndex = 57
        Me.Label15.Text = "."
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(128, 80)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(32, 20)
        Me.TextBox13.TabIndex = 48
        Me.TextBox13.Text = "235"
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(88, 80)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(32, 20)
        Me.TextBox14.TabIndex = 47
        Me.TextBox14.Text = "2"
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(48, 80)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(32, 20)
        Me.TextBox15.TabIndex = 46
        Me.TextBox15.Text = "168"
        Me.TextBox15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(8, 80)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(32, 20)
        Me.TextBox16.TabIndex = 45
        Me.TextBox16.Text = "192"
        Me.TextBox16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(40, 84)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(12, 16)
        Me.Label10.TabIndex = 49
        Me.Label10.Text = "."
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(120, 84)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(12, 16)
        Me.Label11.TabIndex = 51
        Me.Label11.Text = "."
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(80, 84)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(12, 16)
        Me.Label12.TabIndex = 50
        Me.Label12.Text = "."
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(128, 56)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(32, 20)
        Me.TextBox9.TabIndex = 41
        Me.TextBox9.Text = "235"
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(88, 56)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(32, 20)
        Me.TextBox10.TabIndex = 40
        Me.TextBox10.Text = "2"
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(48, 56)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(32, 20)
        Me.TextBox11.TabIndex = 39
        Me.TextBox11.Text = "168"
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(8, 56)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(32, 20)
        Me.TextBox12.TabIndex = 38
        Me.TextBox12.Text = "192"
        Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(40, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(12, 16)
        Me.Label7.TabIndex = 42
        Me.Label7.Text = "."
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(120, 60)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(12, 16)
        Me.Label8.TabIndex = 44
        Me.Label8.Text = "."
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(80, 60)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(12, 16)
        Me.Label9.TabIndex = 43
        Me.Label9.Text = "."
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(128, 32)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(32, 20)
        Me.TextBox5.TabIndex = 34
        Me.TextBox5.Text = "235"
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(88, 32)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(32, 20)
        Me.TextBox6.TabIndex = 33
        Me.TextBox6.Text = "2"
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(48, 32)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(32, 20)
        Me.TextBox7.TabIndex = 32
        Me.TextBox7.Text = "168"
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(8, 32)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(32, 20)
        Me.TextBox8.TabIndex = 31
        Me.TextBox8.Text = "192"
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(40, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(12, 16)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "."
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(120, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(12, 16)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "."
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(80, 36)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(12, 16)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "."
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(128, 8)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(32, 20)
        Me.TextBox4.TabIndex = 10
        Me.TextBox4.Text = "235"
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(88, 8)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(32, 20)
        Me.TextBox3.TabIndex = 9
        Me.TextBox3.Text = "2"
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(48, 8)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(32, 20)
        Me.TextBox2.TabIndex = 8
        Me.TextBox2.Text = "168"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(8, 8)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(32, 20)
        Me.TextBox1.TabIndex = 7
        Me.TextBox1.Text = "192"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(40, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(12, 16)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "."
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(120, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(12, 16)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "."
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(80, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(12, 16)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "."
        '
        'Designbtn
        '
        Me.Designbtn.Location = New System.Drawing.Point(0, 29)
        Me.Designbtn.Name = "Designbtn"
        Me.Designbtn.Size = New System.Drawing.Size(80, 24)
        Me.Designbtn.TabIndex = 8
        Me.Designbtn.Text = "Design Mode"
        Me.Designbtn.Visible = False
        '
        'Livebtn
        '
        Me.Livebtn.Location = New System.Drawing.Point(88, 32)
        Me.Livebtn.Name = "Livebtn"
        Me.Livebtn.Size = New System.Drawing.Size(80, 24)
        Me.Livebtn.TabIndex = 9
        Me.Livebtn.Text = "Live Mode"
        Me.Livebtn.Visible = False
        '
        'Panel232
        '
        Me.Panel232.BackColor = System.Drawing.Color.Gray
        Me.Panel232.Controls.Add(Me.Button32)
        Me.Panel232.Controls.Add(Me.Button31)
        Me.Panel232.Controls.Add(Me.Button30)
        Me.Panel232.Controls.Add(Me.Button29)
        Me.Panel232.Controls.Add(Me.Button28)
        Me.Panel232.Controls.Add(Me.Button27)
        Me.Panel232.Controls.Add(Me.Button26)
        Me.Panel232.Controls.Add(Me.Button25)
        Me.Panel232.Controls.Add(Me.Button24)
        Me.Panel232.Controls.Add(Me.Button23)
        Me.Panel232.Controls.Add(Me.Button22)
        Me.Panel232.Controls.Add(Me.Button21)
        Me.Panel232.Controls.Add(Me.Button20)
        Me.Panel232.Controls.Add(Me.Button19)
        Me.Panel232.Controls.Add(Me.Button18)
        Me.Panel232.Controls.Add(Me.Button17)
        Me.Panel232.Controls.Add(Me.ComboBox16)
        Me.Panel232.Controls.Add(Me.ComboBox15)
        Me.Panel232.Controls.Add(Me.ComboBox14)
        Me.Panel232.Controls.Add(Me.ComboBox13)
        Me.Panel232.Controls.Add(Me.ComboBox12)
        Me.Panel232.Controls.Add(Me.ComboBox11)
        Me.Panel232.Controls.Add(Me.ComboBox10)
        Me.Panel232.Controls.Add(Me.ComboBox9)
        Me.Panel232.Controls.Add(Me.ComboBox8)
        Me.Panel232.Controls.Add(Me.ComboBox7)
        Me.Panel232.Controls.Add(Me.ComboBox6)
        Me.Panel232.Controls.Add(Me.ComboBox5)
        Me.Panel232.Controls.Add(Me.ComboBox4)
        Me.Panel232.Controls.Add(Me.ComboBox3)
        Me.Panel232.Controls.Add(Me.ComboBox2)
        Me.Panel232.Controls.Add(Me.ComboBox1)
        Me.Panel232.Location = New System.Drawing.Point(87, 101)
        Me.Panel232.Name = "Panel232"
        Me.Panel232.Size = New System.Drawing.Size(168, 392)
        Me.Panel232.TabIndex = 10
        '
        'Button32
        '
        Me.Button32.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button32.Enabled = False
        Me.Button32.Location = New System.Drawing.Point(6, 367)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(76, 21)
        Me.Button32.TabIndex = 33
        Me.Button32.Tag = "16"
        Me.Button32.Text = "AutoSearch"
        Me.Button32.UseVisualStyleBackColor = False
        '
        'Button31
        '
        Me.Button31.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button31.Enabled = False
        Me.Button31.Location = New System.Drawing.Point(6, 344)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(76, 21)
        Me.Button31.TabIndex = 33
        Me.Button31.Tag = "15"
        Me.Button31.Text = "AutoSearch"
        Me.Button31.UseVisualStyleBackColor = False
        '
        'Button30
        '
        Me.Button30.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button30.Enabled = False
        Me.Button30.Location = New System.Drawing.Point(6, 320)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(76, 21)
        Me.Button30.TabIndex = 33
        Me.Button30.Tag = "14"
        Me.Button30.Text = "AutoSearch"
        Me.Button30.UseVisualStyleBackColor = False
        '
        'Button29
        '
        Me.Button29.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button29.Enabled = False
        Me.Button29.Location = New System.Drawing.Point(6, 296)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(76, 21)
        Me.Button29.TabIndex = 33
        Me.Button29.Tag = "13"
        Me.Button29.Text = "AutoSearch"
        Me.Button29.UseVisualStyleBackColor = False
        '
        'Button28
        '
        Me.Button28.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button28.Enabled = False
        Me.Button28.Location = New System.Drawing.Point(6, 272)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(76, 21)
        Me.Button28.TabIndex = 33
        Me.Button28.Tag = "12"
        Me.Button28.Text = "AutoSearch"
        Me.Button28.UseVisualStyleBackColor = False
        '
        'Button27
        '
        Me.Button27.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button27.Enabled = False
        Me.Button27.Location = New System.Drawing.Point(6, 248)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(76, 21)
        Me.Button27.TabIndex = 33
        Me.Button27.Tag = "11"
        Me.Button27.Text = "AutoSearch"
        Me.Button27.UseVisualStyleBackColor = False
        '
        'Button26
        '
        Me.Button26.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button26.Enabled = False
        Me.Button26.Location = New System.Drawing.Point(6, 224)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(76, 21)
        Me.Button26.TabIndex = 33
        Me.Button26.Tag = "10"
        Me.Button26.Text = "AutoSearch"
        Me.Button26.UseVisualStyleBackColor = False
        '
        'Button25
        '
        Me.Button25.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button25.Enabled = False
        Me.Button25.Location = New System.Drawing.Point(6, 200)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(76, 21)
        Me.Button25.TabIndex = 33
        Me.Button25.Tag = "9"
        Me.Button25.Text = "AutoSearch"
        Me.Button25.UseVisualStyleBackColor = False
        '
        'Button24
        '
        Me.Button24.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button24.Enabled = False
        Me.Button24.Location = New System.Drawing.Point(6, 176)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(76, 21)
        Me.Button24.TabIndex = 33
        Me.Button24.Tag = "8"
        Me.Button24.Text = "AutoSearch"
        Me.Button24.UseVisualStyleBackColor = False
        '
        'Button23
        '
        Me.Button23.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button23.Enabled = False
        Me.Button23.Location = New System.Drawing.Point(6, 152)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(76, 21)
        Me.Button23.TabIndex = 33
        Me.Button23.Tag = "7"
        Me.Button23.Text = "AutoSearch"
        Me.Button23.UseVisualStyleBackColor = False
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button22.Enabled = False
        Me.Button22.Location = New System.Drawing.Point(6, 128)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(76, 21)
        Me.Button22.TabIndex = 33
        Me.Button22.Tag = "6"
        Me.Button22.Text = "AutoSearch"
        Me.Button22.UseVisualStyleBackColor = False
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button21.Enabled = False
        Me.Button21.Location = New System.Drawing.Point(6, 104)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(76, 21)
        Me.Button21.TabIndex = 33
        Me.Button21.Tag = "5"
        Me.Button21.Text = "AutoSearch"
        Me.Button21.UseVisualStyleBackColor = False
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button20.Enabled = False
        Me.Button20.Location = New System.Drawing.Point(6, 80)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(76, 21)
        Me.Button20.TabIndex = 33
        Me.Button20.Tag = "4"
        Me.Button20.Text = "AutoSearch"
        Me.Button20.UseVisualStyleBackColor = False
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button19.Enabled = False
        Me.Button19.Location = New System.Drawing.Point(6, 56)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(76, 21)
        Me.Button19.TabIndex = 33
        Me.Button19.Tag = "3"
        Me.Button19.Text = "AutoSearch"
        Me.Button19.UseVisualStyleBackColor = False
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button18.Enabled = False
        Me.Button18.Location = New System.Drawing.Point(6, 32)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(76, 21)
        Me.Button18.TabIndex = 33
        Me.Button18.Tag = "2"
        Me.Button18.Text = "AutoSearch"
        Me.Button18.UseVisualStyleBackColor = False
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button17.Location = New System.Drawing.Point(6, 8)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(76, 21)
        Me.Button17.TabIndex = 33
        Me.Button17.Tag = "1"
        Me.Button17.Text = "AutoSearch"
        Me.Button17.UseVisualStyleBackColor = False
        '
        'ComboBox16
        '
        Me.ComboBox16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox16.Location = New System.Drawing.Point(84, 368)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(76, 21)
        Me.ComboBox16.TabIndex = 43
        Me.ComboBox16.Tag = "35"
        '
        'ComboBox15
        '
        Me.ComboBox15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox15.Location = New System.Drawing.Point(84, 344)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(76, 21)
        Me.ComboBox15.TabIndex = 42
        Me.ComboBox15.Tag = "34"
        '
        'ComboBox14
        '
        Me.ComboBox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox14.Location = New System.Drawing.Point(84, 320)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(76, 21)
        Me.ComboBox14.TabIndex = 41
        Me.ComboBox14.Tag = "33"
        '
        'ComboBox13
        '
        Me.ComboBox13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox13.Location = New System.Drawing.Point(84, 296)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(76, 21)
        Me.ComboBox13.TabIndex = 40
        Me.ComboBox13.Tag = "32"
        '
        'ComboBox12
        '
        Me.ComboBox12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox12.Location = New System.Drawing.Point(84, 272)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(76, 21)
        Me.ComboBox12.TabIndex = 39
        Me.ComboBox12.Tag = "31"
        '
        'ComboBox11
        '
        Me.ComboBox11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox11.Location = New System.Drawing.Point(84, 248)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(76, 21)
        Me.ComboBox11.TabIndex = 38
        Me.ComboBox11.Tag = "30"
        '
        'ComboBox10
        '
        Me.ComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox10.Location = New System.Drawing.Point(84, 224)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(76, 21)
        Me.ComboBox10.TabIndex = 37
        Me.ComboBox10.Tag = "29"
        '
        'ComboBox9
        '
        Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox9.Location = New System.Drawing.Point(84, 200)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(76, 21)
        Me.ComboBox9.TabIndex = 36
        Me.ComboBox9.Tag = "28"
        '
        'ComboBox8
        '
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.Location = New System.Drawing.Point(84, 176)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(76, 21)
        Me.ComboBox8.TabIndex = 35
        Me.ComboBox8.Tag = "27"
        '
        'ComboBox7
        '
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.Location = New System.Drawing.Point(84, 152)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(76, 21)
        Me.ComboBox7.TabIndex = 34
        Me.ComboBox7.Tag = "26"
        '
        'ComboBox6
        '
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.Location = New System.Drawing.Point(84, 128)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(76, 21)
        Me.ComboBox6.TabIndex = 33
        Me.ComboBox6.Tag = "25"
        '
        'ComboBox5
        '
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.Location = New System.Drawing.Point(84, 104)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(76, 21)
        Me.ComboBox5.TabIndex = 32
        Me.ComboBox5.Tag = "24"
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.Location = New System.Drawing.Point(84, 80)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(76, 21)
        Me.ComboBox4.TabIndex = 31
        Me.ComboBox4.Tag = "23"
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Location = New System.Drawing.Point(84, 56)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(76, 21)
        Me.ComboBox3.TabIndex = 30
        Me.ComboBox3.Tag = "22"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Location = New System.Drawing.Point(84, 32)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(76, 21)
        Me.ComboBox2.TabIndex = 29
        Me.ComboBox2.Tag = "21"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Location = New System.Drawing.Point(84, 8)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(76, 21)
        Me.ComboBox1.TabIndex = 28
        Me.ComboBox1.Tag = "20"
        '
        'btn1
        '
        Me.btn1.Location = New System.Drawing.Point(32, 120)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(64, 24)
        Me.btn1.TabIndex = 11
        Me.btn1.Text = "Button2"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(7, 108)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 20)
        Me.Button1.TabIndex = 11
        Me.Button1.Tag = "1"
        Me.Button1.Text = "Device 1"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(7, 132)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(64, 20)
        Me.Button2.TabIndex = 12
        Me.Button2.Tag = "2"
        Me.Button2.Text = "Device 2"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(7, 156)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(64, 20)
        Me.Button3.TabIndex = 13
        Me.Button3.Tag = "3"
        Me.Button3.Text = "Device 3"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(7, 180)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(64, 20)
        Me.Button4.TabIndex = 14
        Me.Button4.Tag = "4"
        Me.Button4.Text = "Device 4"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(7, 204)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(64, 20)
        Me.Button5.TabIndex = 15
        Me.Button5.Tag = "5"
        Me.Button5.Text = "Device 5"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(7, 228)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(64, 20)
        Me.Button6.TabIndex = 16
        Me.Button6.Tag = "6"
        Me.Button6.Text = "Device 6"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(7, 252)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(64, 20)
        Me.Button7.TabIndex = 17
        Me.Button7.Tag = "7"
        Me.Button7.Text = "Device 7"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(7, 276)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(64, 20)
        Me.Button8.TabIndex = 18
        Me.Button8.Tag = "8"
        Me.Button8.Text = "Device 8"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(7, 468)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(64, 20)
        Me.Button9.TabIndex = 26
        Me.Button9.Tag = "16"
        Me.Button9.Text = "Device 16"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(7, 444)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(64, 20)
        Me.Button10.TabIndex = 25
        Me.Button10.Tag = "15"
        Me.Button10.Text = "Device 15"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(7, 420)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(64, 20)
        Me.Button11.TabIndex = 24
        Me.Button11.Tag = "14"
        Me.Button11.Text = "Device 14"
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(7, 396)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(64, 20)
        Me.Button12.TabIndex = 23
        Me.Button12.Tag = "13"
        Me.Button12.Text = "Device 13"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(7, 372)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(64, 20)
        Me.Button13.TabIndex = 22
        Me.Button13.Tag = "12"
        Me.Button13.Text = "Device 12"
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(7, 348)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(64, 20)
        Me.Button14.TabIndex = 21
        Me.Button14.Tag = "11"
        Me.Button14.Text = "Device 11"
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(7, 324)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(64, 20)
        Me.Button15.TabIndex = 20
        Me.Button15.Tag = "10"
        Me.Button15.Text = "Device 10"
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(7, 300)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(64, 20)
        Me.Button16.TabIndex = 19
        Me.Button16.Tag = "9"
        Me.Button16.Text = "Device 9"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Location = New System.Drawing.Point(82, 496)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(60, 24)
        Me.btnCancel.TabIndex = 27
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        Me.btnCancel.Visible = False
        '
        'NewSetup
        '
        Me.NewSetup.BackColor = System.Drawing.SystemColors.Control
        Me.NewSetup.Location = New System.Drawing.Point(186, 496)
        Me.NewSetup.Name = "NewSetup"
        Me.NewSetup.Size = New System.Drawing.Size(60, 24)
        Me.NewSetup.TabIndex = 28
        Me.NewSetup.Text = "Reset"
        Me.NewSetup.UseVisualStyleBackColor = False
        Me.NewSetup.Visible = False
        '
        'Connect
        '
        Me.Connect.BackColor = System.Drawing.Color.LimeGreen
        Me.Connect.Location = New System.Drawing.Point(77, 29)
        Me.Connect.Name = "Connect"
        Me.Connect.Size = New System.Drawing.Size(134, 30)
        Me.Connect.TabIndex = 29
        Me.Connect.Text = "Connect!"
        Me.Connect.UseVisualStyleBackColor = False
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label49.Location = New System.Drawing.Point(85, 84)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(174, 16)
        Me.Label49.TabIndex = 30
        Me.Label49.Text = "COM Port"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Helpbtn
        '
        Me.Helpbtn.Location = New System.Drawing.Point(224, 29)
        Me.Helpbtn.Name = "Helpbtn"
        Me.Helpbtn.Size = New System.Drawing.Size(41, 30)
        Me.Helpbtn.TabIndex = 31
        Me.Helpbtn.Text = "Help"
        Me.Helpbtn.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenConnectionSettingsFileToolStripMenuItem, Me.SaveFileToolStripMenuItem, Me.Baud})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(291, 24)
        Me.MenuStrip1.TabIndex = 32
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'OpenConnectionSettingsFileToolStripMenuItem
        '
        Me.OpenConnectionSettingsFileToolStripMenuItem.Name = "OpenConnectionSettingsFileToolStripMenuItem"
        Me.OpenConnectionSettingsFileToolStripMenuItem.Size = New System.Drawing.Size(163, 20)
        Me.OpenConnectionSettingsFileToolStripMenuItem.Text = "Open Connection Settings File"
        '
        'SaveFileToolStripMenuItem
        '
        Me.SaveFileToolStripMenuItem.Name = "SaveFileToolStripMenuItem"
        Me.SaveFileToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.SaveFileToolStripMenuItem.Text = "Save File"
        '
        'Baud
        '
        Me.Baud.Name = "Baud"
        Me.Baud.Size = New System.Drawing.Size(43, 20)
        Me.Baud.Text = "Baud"
        '
        'Panelnet2
        '
        Me.Panelnet2.BackColor = System.Drawing.Color.Gray
        Me.Panelnet2.Controls.Add(Me.TextBox65)
        Me.Panelnet2.Controls.Add(Me.TextBox66)
        Me.Panelnet2.Controls.Add(Me.TextBox67)
        Me.Panelnet2.Controls.Add(Me.TextBox68)
        Me.Panelnet2.Controls.Add(Me.Label50)
        Me.Panelnet2.Controls.Add(Me.Label51)
        Me.Panelnet2.Controls.Add(Me.Label52)
        Me.Panelnet2.Controls.Add(Me.TextBox69)
        Me.Panelnet2.Controls.Add(Me.TextBox70)
        Me.Panelnet2.Controls.Add(Me.TextBox71)
        Me.Panelnet2.Controls.Add(Me.TextBox72)
        Me.Panelnet2.Controls.Add(Me.Label53)
        Me.Panelnet2.Controls.Add(Me.Label54)
        Me.Panelnet2.Controls.Add(Me.Label55)
        Me.Panelnet2.Controls.Add(Me.TextBox73)
        Me.Panelnet2.Controls.Add(Me.TextBox74)
        Me.Panelnet2.Controls.Add(Me.TextBox75)
        Me.Panelnet2.Controls.Add(Me.TextBox76)
        Me.Panelnet2.Controls.Add(Me.Label56)
        Me.Panelnet2.Controls.Add(Me.Label57)
        Me.Panelnet2.Controls.Add(Me.Label58)
        Me.Panelnet2.Controls.Add(Me.TextBox77)
        Me.Panelnet2.Controls.Add(Me.TextBox78)
        Me.Panelnet2.Controls.Add(Me.TextBox79)
        Me.Panelnet2.Controls.Add(Me.TextBox80)
        Me.Panelnet2.Controls.Add(Me.Label59)
        Me.Panelnet2.Controls.Add(Me.Label60)
        Me.Panelnet2.Controls.Add(Me.Label61)
        Me.Panelnet2.Controls.Add(Me.TextBox81)
        Me.Panelnet2.Controls.Add(Me.TextBox82)
        Me.Panelnet2.Controls.Add(Me.TextBox83)
        Me.Panelnet2.Controls.Add(Me.TextBox84)
        Me.Panelnet2.Controls.Add(Me.Label62)
        Me.Panelnet2.Controls.Add(Me.Label63)
        Me.Panelnet2.Controls.Add(Me.Label64)
        Me.Panelnet2.Controls.Add(Me.TextBox85)
        Me.Panelnet2.Controls.Add(Me.TextBox86)
        Me.Panelnet2.Controls.Add(Me.TextBox87)
        Me.Panelnet2.Controls.Add(Me.TextBox88)
        Me.Panelnet2.Controls.Add(Me.Label65)
        Me.Panelnet2.Controls.Add(Me.Label66)
        Me.Panelnet2.Controls.Add(Me.Label67)
        Me.Panelnet2.Controls.Add(Me.TextBox89)
        Me.Panelnet2.Controls.Add(Me.TextBox90)
        Me.Panelnet2.Controls.Add(Me.TextBox91)
        Me.Panelnet2.Controls.Add(Me.TextBox92)
        Me.Panelnet2.Controls.Add(Me.Label68)
        Me.Panelnet2.Controls.Add(Me.Label69)
        Me.Panelnet2.Controls.Add(Me.Label70)
        Me.Panelnet2.Controls.Add(Me.TextBox93)
        Me.Panelnet2.Controls.Add(Me.TextBox94)
        Me.Panelnet2.Controls.Add(Me.TextBox95)
        Me.Panelnet2.Controls.Add(Me.TextBox96)
        Me.Panelnet2.Controls.Add(Me.Label71)
        Me.Panelnet2.Controls.Add(Me.Label72)
        Me.Panelnet2.Controls.Add(Me.Label73)
        Me.Panelnet2.Controls.Add(Me.TextBox97)
        Me.Panelnet2.Controls.Add(Me.TextBox98)
        Me.Panelnet2.Controls.Add(Me.TextBox99)
        Me.Panelnet2.Controls.Add(Me.TextBox100)
        Me.Panelnet2.Controls.Add(Me.Label74)
        Me.Panelnet2.Controls.Add(Me.Label75)
        Me.Panelnet2.Controls.Add(Me.Label76)
        Me.Panelnet2.Controls.Add(Me.TextBox101)
        Me.Panelnet2.Controls.Add(Me.TextBox102)
        Me.Panelnet2.Controls.Add(Me.TextBox103)
        Me.Panelnet2.Controls.Add(Me.TextBox104)
        Me.Panelnet2.Controls.Add(Me.Label77)
        Me.Panelnet2.Controls.Add(Me.Label78)
        Me.Panelnet2.Controls.Add(Me.Label79)
        Me.Panelnet2.Controls.Add(Me.TextBox105)
        Me.Panelnet2.Controls.Add(Me.TextBox106)
        Me.Panelnet2.Controls.Add(Me.TextBox107)
        Me.Panelnet2.Controls.Add(Me.TextBox108)
        Me.Panelnet2.Controls.Add(Me.Label80)
        Me.Panelnet2.Controls.Add(Me.Label81)
        Me.Panelnet2.Controls.Add(Me.Label82)
        Me.Panelnet2.Controls.Add(Me.TextBox109)
        Me.Panelnet2.Controls.Add(Me.TextBox110)
        Me.Panelnet2.Controls.Add(Me.TextBox111)
        Me.Panelnet2.Controls.Add(Me.TextBox112)
        Me.Panelnet2.Controls.Add(Me.Label83)
        Me.Panelnet2.Controls.Add(Me.Label84)
        Me.Panelnet2.Controls.Add(Me.Label85)
        Me.Panelnet2.Controls.Add(Me.TextBox113)
        Me.Panelnet2.Controls.Add(Me.TextBox114)
        Me.Panelnet2.Controls.Add(Me.TextBox115)
        Me.Panelnet2.Controls.Add(Me.TextBox116)
        Me.Panelnet2.Controls.Add(Me.Label86)
        Me.Panelnet2.Controls.Add(Me.Label87)
        Me.Panelnet2.Controls.Add(Me.Label88)
        Me.Panelnet2.Controls.Add(Me.TextBox117)
        Me.Panelnet2.Controls.Add(Me.TextBox118)
        Me.Panelnet2.Controls.Add(Me.TextBox119)
        Me.Panelnet2.Controls.Add(Me.TextBox120)
        Me.Panelnet2.Controls.Add(Me.Label89)
        Me.Panelnet2.Controls.Add(Me.Label90)
        Me.Panelnet2.Controls.Add(Me.Label91)
        Me.Panelnet2.Controls.Add(Me.TextBox121)
        Me.Panelnet2.Controls.Add(Me.TextBox122)
        Me.Panelnet2.Controls.Add(Me.TextBox123)
        Me.Panelnet2.Controls.Add(Me.TextBox124)
        Me.Panelnet2.Controls.Add(Me.Label92)
        Me.Panelnet2.Controls.Add(Me.Label93)
        Me.Panelnet2.Controls.Add(Me.Label94)
        Me.Panelnet2.Controls.Add(Me.TextBox125)
        Me.Panelnet2.Controls.Add(Me.TextBox126)
        Me.Panelnet2.Controls.Add(Me.TextBox127)
        Me.Panelnet2.Controls.Add(Me.TextBox128)
        Me.Panelnet2.Controls.Add(Me.Label95)
        Me.Panelnet2.Controls.Add(Me.Label96)
        Me.Panelnet2.Controls.Add(Me.Label97)
        Me.Panelnet2.Location = New System.Drawing.Point(87, 100)
        Me.Panelnet2.Name = "Panelnet2"
        Me.Panelnet2.Size = New System.Drawing.Size(168, 392)
        Me.Panelnet2.TabIndex = 33
        '
        'TextBox65
        '
        Me.TextBox65.Location = New System.Drawing.Point(128, 368)
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.Size = New System.Drawing.Size(32, 20)
        Me.TextBox65.TabIndex = 132
        Me.TextBox65.Text = "235"
        Me.TextBox65.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox66
        '
        Me.TextBox66.Location = New System.Drawing.Point(88, 368)
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.Size = New System.Drawing.Size(32, 20)
        Me.TextBox66.TabIndex = 131
        Me.TextBox66.Text = "2"
        Me.TextBox66.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox67
        '
        Me.TextBox67.Location = New System.Drawing.Point(48, 368)
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Size = New System.Drawing.Size(32, 20)
        Me.TextBox67.TabIndex = 130
        Me.TextBox67.Text = "168"
        Me.TextBox67.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox68
        '
        Me.TextBox68.Location = New System.Drawing.Point(8, 368)
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Size = New System.Drawing.Size(32, 20)
        Me.TextBox68.TabIndex = 129
        Me.TextBox68.Text = "192"
        Me.TextBox68.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(40, 372)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(12, 16)
        Me.Label50.TabIndex = 133
        Me.Label50.Text = "."
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(120, 372)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(12, 16)
        Me.Label51.TabIndex = 135
        Me.Label51.Text = "."
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(80, 372)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(12, 16)
        Me.Label52.TabIndex = 134
        Me.Label52.Text = "."
        '
        'TextBox69
        '
        Me.TextBox69.Location = New System.Drawing.Point(128, 344)
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Size = New System.Drawing.Size(32, 20)
        Me.TextBox69.TabIndex = 125
        Me.TextBox69.Text = "235"
        Me.TextBox69.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox70
        '
        Me.TextBox70.Location = New System.Drawing.Point(88, 344)
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Size = New System.Drawing.Size(32, 20)
        Me.TextBox70.TabIndex = 124
        Me.TextBox70.Text = "2"
        Me.TextBox70.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox71
        '
        Me.TextBox71.Location = New System.Drawing.Point(48, 344)
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Size = New System.Drawing.Size(32, 20)
        Me.TextBox71.TabIndex = 123
        Me.TextBox71.Text = "168"
        Me.TextBox71.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox72
        '
        Me.TextBox72.Location = New System.Drawing.Point(8, 344)
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.Size = New System.Drawing.Size(32, 20)
        Me.TextBox72.TabIndex = 122
        Me.TextBox72.Text = "192"
        Me.TextBox72.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(40, 348)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(12, 16)
        Me.Label53.TabIndex = 126
        Me.Label53.Text = "."
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(120, 348)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(12, 16)
        Me.Label54.TabIndex = 128
        Me.Label54.Text = "."
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(80, 348)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(12, 16)
        Me.Label55.TabIndex = 127
        Me.Label55.Text = "."
        '
        'TextBox73
        '
        Me.TextBox73.Location = New System.Drawing.Point(128, 320)
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Size = New System.Drawing.Size(32, 20)
        Me.TextBox73.TabIndex = 118
        Me.TextBox73.Text = "235"
        Me.TextBox73.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox74
        '
        Me.TextBox74.Location = New System.Drawing.Point(88, 320)
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.Size = New System.Drawing.Size(32, 20)
        Me.TextBox74.TabIndex = 117
        Me.TextBox74.Text = "2"
        Me.TextBox74.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox75
        '
        Me.TextBox75.Location = New System.Drawing.Point(48, 320)
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.Size = New System.Drawing.Size(32, 20)
        Me.TextBox75.TabIndex = 116
        Me.TextBox75.Text = "168"
        Me.TextBox75.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox76
        '
        Me.TextBox76.Location = New System.Drawing.Point(8, 320)
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.Size = New System.Drawing.Size(32, 20)
        Me.TextBox76.TabIndex = 115
        Me.TextBox76.Text = "192"
        Me.TextBox76.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(40, 324)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(12, 16)
        Me.Label56.TabIndex = 119
        Me.Label56.Text = "."
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(120, 324)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(12, 16)
        Me.Label57.TabIndex = 121
        Me.Label57.Text = "."
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(80, 324)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(12, 16)
        Me.Label58.TabIndex = 120
        Me.Label58.Text = "."
        '
        'TextBox77
        '
        Me.TextBox77.Location = New System.Drawing.Point(128, 296)
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.Size = New System.Drawing.Size(32, 20)
        Me.TextBox77.TabIndex = 111
        Me.TextBox77.Text = "235"
        Me.TextBox77.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox78
        '
        Me.TextBox78.Location = New System.Drawing.Point(88, 296)
        Me.TextBox78.Name = "TextBox78"
        Me.TextBox78.Size = New System.Drawing.Size(32, 20)
        Me.TextBox78.TabIndex = 110
        Me.TextBox78.Text = "2"
        Me.TextBox78.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox79
        '
        Me.TextBox79.Location = New System.Drawing.Point(48, 296)
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.Size = New System.Drawing.Size(32, 20)
        Me.TextBox79.TabIndex = 109
        Me.TextBox79.Text = "168"
        Me.TextBox79.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox80
        '
        Me.TextBox80.Location = New System.Drawing.Point(8, 296)
        Me.TextBox80.Name = "TextBox80"
        Me.TextBox80.Size = New System.Drawing.Size(32, 20)
        Me.TextBox80.TabIndex = 108
        Me.TextBox80.Text = "192"
        Me.TextBox80.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label59
        '
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(40, 300)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(12, 16)
        Me.Label59.TabIndex = 112
        Me.Label59.Text = "."
        '
        'Label60
        '
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(120, 300)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(12, 16)
        Me.Label60.TabIndex = 114
        Me.Label60.Text = "."
        '
        'Label61
        '
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(80, 300)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(12, 16)
        Me.Label61.TabIndex = 113
        Me.Label61.Text = "."
        '
        'TextBox81
        '
        Me.TextBox81.Location = New System.Drawing.Point(128, 272)
        Me.TextBox81.Name = "TextBox81"
        Me.TextBox81.Size = New System.Drawing.Size(32, 20)
        Me.TextBox81.TabIndex = 104
        Me.TextBox81.Text = "235"
        Me.TextBox81.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox82
        '
        Me.TextBox82.Location = New System.Drawing.Point(88, 272)
        Me.TextBox82.Name = "TextBox82"
        Me.TextBox82.Size = New System.Drawing.Size(32, 20)
        Me.TextBox82.TabIndex = 103
        Me.TextBox82.Text = "2"
        Me.TextBox82.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox83
        '
        Me.TextBox83.Location = New System.Drawing.Point(48, 272)
        Me.TextBox83.Name = "TextBox83"
        Me.TextBox83.Size = New System.Drawing.Size(32, 20)
        Me.TextBox83.TabIndex = 102
        Me.TextBox83.Text = "168"
        Me.TextBox83.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox84
        '
        Me.TextBox84.Location = New System.Drawing.Point(8, 272)
        Me.TextBox84.Name = "TextBox84"
        Me.TextBox84.Size = New System.Drawing.Size(32, 20)
        Me.TextBox84.TabIndex = 101
        Me.TextBox84.Text = "192"
        Me.TextBox84.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label62
        '
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(40, 276)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(12, 16)
        Me.Label62.TabIndex = 105
        Me.Label62.Text = "."
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(120, 276)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(12, 16)
        Me.Label63.TabIndex = 107
        Me.Label63.Text = "."
        '
        'Label64
        '
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(80, 276)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(12, 16)
        Me.Label64.TabIndex = 106
        Me.Label64.Text = "."
        '
        'TextBox85
        '
        Me.TextBox85.Location = New System.Drawing.Point(128, 248)
        Me.TextBox85.Name = "TextBox85"
        Me.TextBox85.Size = New System.Drawing.Size(32, 20)
        Me.TextBox85.TabIndex = 97
        Me.TextBox85.Text = "235"
        Me.TextBox85.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox86
        '
        Me.TextBox86.Location = New System.Drawing.Point(88, 248)
        Me.TextBox86.Name = "TextBox86"
        Me.TextBox86.Size = New System.Drawing.Size(32, 20)
        Me.TextBox86.TabIndex = 96
        Me.TextBox86.Text = "2"
        Me.TextBox86.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox87
        '
        Me.TextBox87.Location = New System.Drawing.Point(48, 248)
        Me.TextBox87.Name = "TextBox87"
        Me.TextBox87.Size = New System.Drawing.Size(32, 20)
        Me.TextBox87.TabIndex = 95
        Me.TextBox87.Text = "168"
        Me.TextBox87.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox88
        '
        Me.TextBox88.Location = New System.Drawing.Point(8, 248)
        Me.TextBox88.Name = "TextBox88"
        Me.TextBox88.Size = New System.Drawing.Size(32, 20)
        Me.TextBox88.TabIndex = 94
        Me.TextBox88.Text = "192"
        Me.TextBox88.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label65
        '
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(40, 252)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(12, 16)
        Me.Label65.TabIndex = 98
        Me.Label65.Text = "."
        '
        'Label66
        '
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(120, 252)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(12, 16)
        Me.Label66.TabIndex = 100
        Me.Label66.Text = "."
        '
        'Label67
        '
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(80, 252)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(12, 16)
        Me.Label67.TabIndex = 99
        Me.Label67.Text = "."
        '
        'TextBox89
        '
        Me.TextBox89.Location = New System.Drawing.Point(128, 224)
        Me.TextBox89.Name = "TextBox89"
        Me.TextBox89.Size = New System.Drawing.Size(32, 20)
        Me.TextBox89.TabIndex = 90
        Me.TextBox89.Text = "235"
        Me.TextBox89.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox90
        '
        Me.TextBox90.Location = New System.Drawing.Point(88, 224)
        Me.TextBox90.Name = "TextBox90"
        Me.TextBox90.Size = New System.Drawing.Size(32, 20)
        Me.TextBox90.TabIndex = 89
        Me.TextBox90.Text = "2"
        Me.TextBox90.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox91
        '
        Me.TextBox91.Location = New System.Drawing.Point(48, 224)
        Me.TextBox91.Name = "TextBox91"
        Me.TextBox91.Size = New System.Drawing.Size(32, 20)
        Me.TextBox91.TabIndex = 88
        Me.TextBox91.Text = "168"
        Me.TextBox91.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox92
        '
        Me.TextBox92.Location = New System.Drawing.Point(8, 224)
        Me.TextBox92.Name = "TextBox92"
        Me.TextBox92.Size = New System.Drawing.Size(32, 20)
        Me.TextBox92.TabIndex = 87
        Me.TextBox92.Text = "192"
        Me.TextBox92.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label68
        '
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(40, 228)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(12, 16)
        Me.Label68.TabIndex = 91
        Me.Label68.Text = "."
        '
        'Label69
        '
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(120, 228)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(12, 16)
        Me.Label69.TabIndex = 93
        Me.Label69.Text = "."
        '
        'Label70
        '
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(80, 228)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(12, 16)
        Me.Label70.TabIndex = 92
        Me.Label70.Text = "."
        '
        'TextBox93
        '
        Me.TextBox93.Location = New System.Drawing.Point(128, 200)
        Me.TextBox93.Name = "TextBox93"
        Me.TextBox93.Size = New System.Drawing.Size(32, 20)
        Me.TextBox93.TabIndex = 83
        Me.TextBox93.Text = "235"
        Me.TextBox93.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox94
        '
        Me.TextBox94.Location = New System.Drawing.Point(88, 200)
        Me.TextBox94.Name = "TextBox94"
        Me.TextBox94.Size = New System.Drawing.Size(32, 20)
        Me.TextBox94.TabIndex = 82
        Me.TextBox94.Text = "2"
        Me.TextBox94.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox95
        '
        Me.TextBox95.Location = New System.Drawing.Point(48, 200)
        Me.TextBox95.Name = "TextBox95"
        Me.TextBox95.Size = New System.Drawing.Size(32, 20)
        Me.TextBox95.TabIndex = 81
        Me.TextBox95.Text = "168"
        Me.TextBox95.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox96
        '
        Me.TextBox96.Location = New System.Drawing.Point(8, 200)
        Me.TextBox96.Name = "TextBox96"
        Me.TextBox96.Size = New System.Drawing.Size(32, 20)
        Me.TextBox96.TabIndex = 80
        Me.TextBox96.Text = "192"
        Me.TextBox96.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label71
        '
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(40, 204)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(12, 16)
        Me.Label71.TabIndex = 84
        Me.Label71.Text = "."
        '
        'Label72
        '
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(120, 204)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(12, 16)
        Me.Label72.TabIndex = 86
        Me.Label72.Text = "."
        '
        'Label73
        '
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(80, 204)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(12, 16)
        Me.Label73.TabIndex = 85
        Me.Label73.Text = "."
        '
        'TextBox97
        '
        Me.TextBox97.Location = New System.Drawing.Point(128, 176)
        Me.TextBox97.Name = "TextBox97"
        Me.TextBox97.Size = New System.Drawing.Size(32, 20)
        Me.TextBox97.TabIndex = 76
        Me.TextBox97.Text = "235"
        Me.TextBox97.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox98
        '
        Me.TextBox98.Location = New System.Drawing.Point(88, 176)
        Me.TextBox98.Name = "TextBox98"
        Me.TextBox98.Size = New System.Drawing.Size(32, 20)
        Me.TextBox98.TabIndex = 75
        Me.TextBox98.Text = "2"
        Me.TextBox98.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox99
        '
        Me.TextBox99.Location = New System.Drawing.Point(48, 176)
        Me.TextBox99.Name = "TextBox99"
        Me.TextBox99.Size = New System.Drawing.Size(32, 20)
        Me.TextBox99.TabIndex = 74
        Me.TextBox99.Text = "168"
        Me.TextBox99.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox100
        '
        Me.TextBox100.Location = New System.Drawing.Point(8, 176)
        Me.TextBox100.Name = "TextBox100"
        Me.TextBox100.Size = New System.Drawing.Size(32, 20)
        Me.TextBox100.TabIndex = 73
        Me.TextBox100.Text = "192"
        Me.TextBox100.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label74
        '
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(40, 180)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(12, 16)
        Me.Label74.TabIndex = 77
        Me.Label74.Text = "."
        '
        'Label75
        '
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(120, 180)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(12, 16)
        Me.Label75.TabIndex = 79
        Me.Label75.Text = "."
        '
        'Label76
        '
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(80, 180)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(12, 16)
        Me.Label76.TabIndex = 78
        Me.Label76.Text = "."
        '
        'TextBox101
        '
        Me.TextBox101.Location = New System.Drawing.Point(128, 152)
        Me.TextBox101.Name = "TextBox101"
        Me.TextBox101.Size = New System.Drawing.Size(32, 20)
        Me.TextBox101.TabIndex = 69
        Me.TextBox101.Text = "235"
        Me.TextBox101.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox102
        '
        Me.TextBox102.Location = New System.Drawing.Point(88, 152)
        Me.TextBox102.Name = "TextBox102"
        Me.TextBox102.Size = New System.Drawing.Size(32, 20)
        Me.TextBox102.TabIndex = 68
        Me.TextBox102.Text = "2"
        Me.TextBox102.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox103
        '
        Me.TextBox103.Location = New System.Drawing.Point(48, 152)
        Me.TextBox103.Name = "TextBox103"
        Me.TextBox103.Size = New System.Drawing.Size(32, 20)
        Me.TextBox103.TabIndex = 67
        Me.TextBox103.Text = "168"
        Me.TextBox103.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox104
        '
        Me.TextBox104.Location = New System.Drawing.Point(8, 152)
        Me.TextBox104.Name = "TextBox104"
        Me.TextBox104.Size = New System.Drawing.Size(32, 20)
        Me.TextBox104.TabIndex = 66
        Me.TextBox104.Text = "192"
        Me.TextBox104.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label77
        '
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(40, 156)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(12, 16)
        Me.Label77.TabIndex = 70
        Me.Label77.Text = "."
        '
        'Label78
        '
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(120, 156)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(12, 16)
        Me.Label78.TabIndex = 72
        Me.Label78.Text = "."
        '
        'Label79
        '
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(80, 156)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(12, 16)
        Me.Label79.TabIndex = 71
        Me.Label79.Text = "."
        '
        'TextBox105
        '
        Me.TextBox105.Location = New System.Drawing.Point(128, 128)
        Me.TextBox105.Name = "TextBox105"
        Me.TextBox105.Size = New System.Drawing.Size(32, 20)
        Me.TextBox105.TabIndex = 62
        Me.TextBox105.Text = "235"
        Me.TextBox105.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox106
        '
        Me.TextBox106.Location = New System.Drawing.Point(88, 128)
        Me.TextBox106.Name = "TextBox106"
        Me.TextBox106.Size = New System.Drawing.Size(32, 20)
        Me.TextBox106.TabIndex = 61
        Me.TextBox106.Text = "2"
        Me.TextBox106.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox107
        '
        Me.TextBox107.Location = New System.Drawing.Point(48, 128)
        Me.TextBox107.Name = "TextBox107"
        Me.TextBox107.Size = New System.Drawing.Size(32, 20)
        Me.TextBox107.TabIndex = 60
        Me.TextBox107.Text = "168"
        Me.TextBox107.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox108
        '
        Me.TextBox108.Location = New System.Drawing.Point(8, 128)
        Me.TextBox108.Name = "TextBox108"
        Me.TextBox108.Size = New System.Drawing.Size(32, 20)
        Me.TextBox108.TabIndex = 59
        Me.TextBox108.Text = "192"
        Me.TextBox108.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label80
        '
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(40, 132)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(12, 16)
        Me.Label80.TabIndex = 63
        Me.Label80.Text = "."
        '
        'Label81
        '
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(120, 132)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(12, 16)
        Me.Label81.TabIndex = 65
        Me.Label81.Text = "."
        '
        'Label82
        '
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(80, 132)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(12, 16)
        Me.Label82.TabIndex = 64
        Me.Label82.Text = "."
        '
        'TextBox109
        '
        Me.TextBox109.Location = New System.Drawing.Point(128, 104)
        Me.TextBox109.Name = "TextBox109"
        Me.TextBox109.Size = New System.Drawing.Size(32, 20)
        Me.TextBox109.TabIndex = 55
        Me.TextBox109.Text = "235"
        Me.TextBox109.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox110
        '
        Me.TextBox110.Location = New System.Drawing.Point(88, 104)
        Me.TextBox110.Name = "TextBox110"
        Me.TextBox110.Size = New System.Drawing.Size(32, 20)
        Me.TextBox110.TabIndex = 54
        Me.TextBox110.Text = "2"
        Me.TextBox110.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox111
        '
        Me.TextBox111.Location = New System.Drawing.Point(48, 104)
        Me.TextBox111.Name = "TextBox111"
        Me.TextBox111.Size = New System.Drawing.Size(32, 20)
        Me.TextBox111.TabIndex = 53
        Me.TextBox111.Text = "168"
        Me.TextBox111.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox112
        '
        Me.TextBox112.Location = New System.Drawing.Point(8, 104)
        Me.TextBox112.Name = "TextBox112"
        Me.TextBox112.Size = New System.Drawing.Size(32, 20)
        Me.TextBox112.TabIndex = 52
        Me.TextBox112.Text = "192"
        Me.TextBox112.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label83
        '
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(40, 108)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(12, 16)
        Me.Label83.TabIndex = 56
        Me.Label83.Text = "."
        '
        'Label84
        '
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(120, 108)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(12, 16)
        Me.Label84.TabIndex = 58
        Me.Label84.Text = "."
        '
        'Label85
        '
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Location = New System.Drawing.Point(80, 108)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(12, 16)
        Me.Label85.TabIndex = 57
        Me.Label85.Text = "."
        '
        'TextBox113
        '
        Me.TextBox113.Location = New System.Drawing.Point(128, 80)
        Me.TextBox113.Name = "TextBox113"
        Me.TextBox113.Size = New System.Drawing.Size(32, 20)
        Me.TextBox113.TabIndex = 48
        Me.TextBox113.Text = "235"
        Me.TextBox113.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox114
        '
        Me.TextBox114.Location = New System.Drawing.Point(88, 80)
        Me.TextBox114.Name = "TextBox114"
        Me.TextBox114.Size = New System.Drawing.Size(32, 20)
        Me.TextBox114.TabIndex = 47
        Me.TextBox114.Text = "2"
        Me.TextBox114.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox115
        '
        Me.TextBox115.Location = New System.Drawing.Point(48, 80)
        Me.TextBox115.Name = "TextBox115"
        Me.TextBox115.Size = New System.Drawing.Size(32, 20)
        Me.TextBox115.TabIndex = 46
        Me.TextBox115.Text = "168"
        Me.TextBox115.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox116
        '
        Me.TextBox116.Location = New System.Drawing.Point(8, 80)
        Me.TextBox116.Name = "TextBox116"
        Me.TextBox116.Size = New System.Drawing.Size(32, 20)
        Me.TextBox116.TabIndex = 45
        Me.TextBox116.Text = "192"
        Me.TextBox116.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label86
        '
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(40, 84)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(12, 16)
        Me.Label86.TabIndex = 49
        Me.Label86.Text = "."
        '
        'Label87
        '
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.Location = New System.Drawing.Point(120, 84)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(12, 16)
        Me.Label87.TabIndex = 51
        Me.Label87.Text = "."
        '
        'Label88
        '
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(80, 84)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(12, 16)
        Me.Label88.TabIndex = 50
        Me.Label88.Text = "."
        '
        'TextBox117
        '
        Me.TextBox117.Location = New System.Drawing.Point(128, 56)
        Me.TextBox117.Name = "TextBox117"
        Me.TextBox117.Size = New System.Drawing.Size(32, 20)
        Me.TextBox117.TabIndex = 41
        Me.TextBox117.Text = "235"
        Me.TextBox117.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox118
        '
        Me.TextBox118.Location = New System.Drawing.Point(88, 56)
        Me.TextBox118.Name = "TextBox118"
        Me.TextBox118.Size = New System.Drawing.Size(32, 20)
        Me.TextBox118.TabIndex = 40
        Me.TextBox118.Text = "2"
        Me.TextBox118.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox119
        '
        Me.TextBox119.Location = New System.Drawing.Point(48, 56)
        Me.TextBox119.Name = "TextBox119"
        Me.TextBox119.Size = New System.Drawing.Size(32, 20)
        Me.TextBox119.TabIndex = 39
        Me.TextBox119.Text = "168"
        Me.TextBox119.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox120
        '
        Me.TextBox120.Location = New System.Drawing.Point(8, 56)
        Me.TextBox120.Name = "TextBox120"
        Me.TextBox120.Size = New System.Drawing.Size(32, 20)
        Me.TextBox120.TabIndex = 38
        Me.TextBox120.Text = "192"
        Me.TextBox120.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label89
        '
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(40, 60)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(12, 16)
        Me.Label89.TabIndex = 42
        Me.Label89.Text = "."
        '
        'Label90
        '
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(120, 60)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(12, 16)
        Me.Label90.TabIndex = 44
        Me.Label90.Text = "."
        '
        'Label91
        '
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.Location = New System.Drawing.Point(80, 60)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(12, 16)
        Me.Label91.TabIndex = 43
        Me.Label91.Text = "."
        '
        'TextBox121
        '
        Me.TextBox121.Location = New System.Drawing.Point(128, 32)
        Me.TextBox121.Name = "TextBox121"
        Me.TextBox121.Size = New System.Drawing.Size(32, 20)
        Me.TextBox121.TabIndex = 34
        Me.TextBox121.Text = "235"
        Me.TextBox121.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox122
        '
        Me.TextBox122.Location = New System.Drawing.Point(88, 32)
        Me.TextBox122.Name = "TextBox122"
        Me.TextBox122.Size = New System.Drawing.Size(32, 20)
        Me.TextBox122.TabIndex = 33
        Me.TextBox122.Text = "2"
        Me.TextBox122.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox123
        '
        Me.TextBox123.Location = New System.Drawing.Point(48, 32)
        Me.TextBox123.Name = "TextBox123"
        Me.TextBox123.Size = New System.Drawing.Size(32, 20)
        Me.TextBox123.TabIndex = 32
        Me.TextBox123.Text = "168"
        Me.TextBox123.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox124
        '
        Me.TextBox124.Location = New System.Drawing.Point(8, 32)
        Me.TextBox124.Name = "TextBox124"
        Me.TextBox124.Size = New System.Drawing.Size(32, 20)
        Me.TextBox124.TabIndex = 31
        Me.TextBox124.Text = "192"
        Me.TextBox124.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label92
        '
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.Location = New System.Drawing.Point(40, 36)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(12, 16)
        Me.Label92.TabIndex = 35
        Me.Label92.Text = "."
        '
        'Label93
        '
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(120, 36)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(12, 16)
        Me.Label93.TabIndex = 37
        Me.Label93.Text = "."
        '
        'Label94
        '
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(80, 36)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(12, 16)
        Me.Label94.TabIndex = 36
        Me.Label94.Text = "."
        '
        'TextBox125
        '
        Me.TextBox125.Location = New System.Drawing.Point(128, 8)
        Me.TextBox125.Name = "TextBox125"
        Me.TextBox125.Size = New System.Drawing.Size(32, 20)
        Me.TextBox125.TabIndex = 10
        Me.TextBox125.Text = "235"
        Me.TextBox125.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox126
        '
        Me.TextBox126.Location = New System.Drawing.Point(88, 8)
        Me.TextBox126.Name = "TextBox126"
        Me.TextBox126.Size = New System.Drawing.Size(32, 20)
        Me.TextBox126.TabIndex = 9
        Me.TextBox126.Text = "2"
        Me.TextBox126.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox127
        '
        Me.TextBox127.Location = New System.Drawing.Point(48, 8)
        Me.TextBox127.Name = "TextBox127"
        Me.TextBox127.Size = New System.Drawing.Size(32, 20)
        Me.TextBox127.TabIndex = 8
        Me.TextBox127.Text = "168"
        Me.TextBox127.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox128
        '
        Me.TextBox128.Location = New System.Drawing.Point(8, 8)
        Me.TextBox128.Name = "TextBox128"
        Me.TextBox128.Size = New System.Drawing.Size(32, 20)
        Me.TextBox128.TabIndex = 7
        Me.TextBox128.Text = "192"
        Me.TextBox128.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label95
        '
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(40, 12)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(12, 16)
        Me.Label95.TabIndex = 28
        Me.Label95.Text = "."
        '
        'Label96
        '
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.Location = New System.Drawing.Point(120, 12)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(12, 16)
        Me.Label96.TabIndex = 30
        Me.Label96.Text = "."
        '
        'Label97
        '
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.Location = New System.Drawing.Point(80, 12)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(12, 16)
        Me.Label97.TabIndex = 29
        Me.Label97.Text = "."
        '
        'Setup
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.DimGray
        Me.ClientSize = New System.Drawing.Size(291, 526)
        Me.Controls.Add(Me.Panelnet2)
        Me.Controls.Add(Me.Helpbtn)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Connect)
        Me.Controls.Add(Me.NewSetup)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel232)
        Me.Controls.Add(Me.Livebtn)
        Me.Controls.Add(Me.Designbtn)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(380, 560)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(280, 520)
        Me.Name = "Setup"
        Me.Text = "Setup"
        Me.Panelnet.ResumeLayout(False)
        Me.Panelnet.PerformLayout()
        Me.Panel232.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panelnet2.ResumeLayout(False)
        Me.Panelnet2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Panelnet As System.Windows.Forms.Panel
    Friend WithEvents TextBox61 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox62 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox63 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox64 As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox58 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox59 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox60 As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents TextBox53 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox54 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox55 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox56 As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents ComboBox16 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents btn1 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents NewSetup As System.Windows.Forms.Button
    Friend WithEvents Helpbtn As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents OpenConnectionSettingsFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Baud As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox65 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox66 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox67 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox68 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents TextBox69 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox70 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox71 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox72 As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents TextBox73 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox74 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox75 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox76 As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents TextBox77 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox78 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox79 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox80 As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents TextBox81 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox82 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox83 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox84 As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents TextBox85 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox86 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox87 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox88 As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents TextBox89 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox90 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox91 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox92 As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents TextBox93 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox94 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox95 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox96 As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents TextBox97 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox98 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox99 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox100 As System.Windows.Forms.TextBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents TextBox101 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox102 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox103 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox104 As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents TextBox105 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox106 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox107 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox108 As System.Windows.Forms.TextBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents TextBox109 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox110 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox111 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox112 As System.Windows.Forms.TextBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents TextBox113 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox114 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox115 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox116 As System.Windows.Forms.TextBox
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents TextBox117 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox118 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox119 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox120 As System.Windows.Forms.TextBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents TextBox121 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox122 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox123 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox124 As System.Windows.Forms.TextBox
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents TextBox125 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox126 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox127 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox128 As System.Windows.Forms.TextBox
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
End Class

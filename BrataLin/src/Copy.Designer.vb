<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Copy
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

    Friend WithEvents Compbtn As System.Windows.Forms.Button
    Friend WithEvents Xbtn As System.Windows.Forms.Button
    Friend WithEvents Mixbtn As System.Windows.Forms.Button
    Friend WithEvents Dlybtn As System.Windows.Forms.Button
    Friend WithEvents EQBtn As System.Windows.Forms.Button
    Friend WithEvents Polbtn As System.Windows.Forms.Button
    Friend WithEvents Gainbtn As System.Windows.Forms.Button
    Friend WithEvents Mutebtn As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents b1 As System.Windows.Forms.Button
    Friend WithEvents b2 As System.Windows.Forms.Button
    Friend WithEvents b4 As System.Windows.Forms.Button
    Friend WithEvents b3 As System.Windows.Forms.Button
    Friend WithEvents b8 As System.Windows.Forms.Button
    Friend WithEvents b7 As System.Windows.Forms.Button
    Friend WithEvents b6 As System.Windows.Forms.Button
    Friend WithEvents b5 As System.Windows.Forms.Button
    Friend WithEvents b12 As System.Windows.Forms.Button
    Friend WithEvents b11 As System.Windows.Forms.Button
    Friend WithEvents b10 As System.Windows.Forms.Button
    Friend WithEvents b9 As System.Windows.Forms.Button
    Friend WithEvents b16 As System.Windows.Forms.Button
    Friend WithEvents b15 As System.Windows.Forms.Button
    Friend WithEvents b14 As System.Windows.Forms.Button
    Friend WithEvents b13 As System.Windows.Forms.Button
    Friend WithEvents b31 As System.Windows.Forms.Button
    Friend WithEvents b30 As System.Windows.Forms.Button
    Friend WithEvents b29 As System.Windows.Forms.Button
    Friend WithEvents b28 As System.Windows.Forms.Button
    Friend WithEvents b27 As System.Windows.Forms.Button
    Friend WithEvents b26 As System.Windows.Forms.Button
    Friend WithEvents b25 As System.Windows.Forms.Button
    Friend WithEvents b24 As System.Windows.Forms.Button
    Friend WithEvents b23 As System.Windows.Forms.Button
    Friend WithEvents b22 As System.Windows.Forms.Button
    Friend WithEvents b21 As System.Windows.Forms.Button
    Friend WithEvents b20 As System.Windows.Forms.Button
    Friend WithEvents b19 As System.Windows.Forms.Button
    Friend WithEvents b18 As System.Windows.Forms.Button
    Friend WithEvents b17 As System.Windows.Forms.Button
    Friend WithEvents b51 As System.Windows.Forms.Button
    Friend WithEvents b50 As System.Windows.Forms.Button
    Friend WithEvents b49 As System.Windows.Forms.Button
    Friend WithEvents b48 As System.Windows.Forms.Button
    Friend WithEvents b47 As System.Windows.Forms.Button
    Friend WithEvents b46 As System.Windows.Forms.Button
    Friend WithEvents b45 As System.Windows.Forms.Button
    Friend WithEvents b44 As System.Windows.Forms.Button
    Friend WithEvents b43 As System.Windows.Forms.Button
    Friend WithEvents b42 As System.Windows.Forms.Button
    Friend WithEvents b41 As System.Windows.Forms.Button
    Friend WithEvents b40 As System.Windows.Forms.Button
    Friend WithEvents b39 As System.Windows.Forms.Button
    Friend WithEvents b38 As System.Windows.Forms.Button
    Friend WithEvents b37 As System.Windows.Forms.Button
    Friend WithEvents b36 As System.Windows.Forms.Button
    Friend WithEvents b35 As System.Windows.Forms.Button
    Friend WithEvents b34 As System.Windows.Forms.Button
    Friend WithEvents b33 As System.Windows.Forms.Button
    Friend WithEvents b64 As System.Windows.Forms.Button
    Friend WithEvents b63 As System.Windows.Forms.Button
    Friend WithEvents b62 As System.Windows.Forms.Button
    Friend WithEvents b61 As System.Windows.Forms.Button
    Friend WithEvents b60 As System.Windows.Forms.Button
    Friend WithEvents b59 As System.Windows.Forms.Button
    Friend WithEvents b58 As System.Windows.Forms.Button
    Friend WithEvents b57 As System.Windows.Forms.Button
    Friend WithEvents b56 As System.Windows.Forms.Button
    Friend WithEvents b55 As System.Windows.Forms.Button
    Friend WithEvents b54 As System.Windows.Forms.Button
    Friend WithEvents b53 As System.Windows.Forms.Button
    Friend WithEvents b52 As System.Windows.Forms.Button
    Friend WithEvents b32 As System.Windows.Forms.Button
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents All As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Copy))
        Me.Compbtn = New System.Windows.Forms.Button
        Me.Xbtn = New System.Windows.Forms.Button
        Me.Mixbtn = New System.Windows.Forms.Button
        Me.Dlybtn = New System.Windows.Forms.Button
        Me.EQBtn = New System.Windows.Forms.Button
        Me.Polbtn = New System.Windows.Forms.Button
        Me.Gainbtn = New System.Windows.Forms.Button
        Me.Mutebtn = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.b32 = New System.Windows.Forms.Button
        Me.b31 = New System.Windows.Forms.Button
        Me.b30 = New System.Windows.Forms.Button
        Me.b29 = New System.Windows.Forms.Button
        Me.b28 = New System.Windows.Forms.Button
        Me.b27 = New System.Windows.Forms.Button
        Me.b26 = New System.Windows.Forms.Button
        Me.b25 = New System.Windows.Forms.Button
        Me.b24 = New System.Windows.Forms.Button
        Me.b23 = New System.Windows.Forms.Button
        Me.b22 = New System.Windows.Forms.Button
        Me.b21 = New System.Windows.Forms.Button
        Me.b20 = New System.Windows.Forms.Button
        Me.b19 = New System.Windows.Forms.Button
        Me.b18 = New System.Windows.Forms.Button
        Me.b17 = New System.Windows.Forms.Button
        Me.b16 = New System.Windows.Forms.Button
        Me.b15 = New System.Windows.Forms.Button
        Me.b14 = New System.Windows.Forms.Button
        Me.b13 = New System.Windows.Forms.Button
        Me.b12 = New System.Windows.Forms.Button
        Me.b11 = New System.Windows.Forms.Button
        Me.b10 = New System.Windows.Forms.Button
        Me.b9 = New System.Windows.Forms.Button
        Me.b8 = New System.Windows.Forms.Button
        Me.b7 = New System.Windows.Forms.Button
        Me.b6 = New System.Windows.Forms.Button
        Me.b5 = New System.Windows.Forms.Button
        Me.b4 = New System.Windows.Forms.Button
        Me.b3 = New System.Windows.Forms.Button
        Me.b2 = New System.Windows.Forms.Button
        Me.b1 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.b64 = New System.Windows.Forms.Button
        Me.b63 = New System.Windows.Forms.Button
        Me.b62 = New System.Windows.Forms.Button
        Me.b61 = New System.Windows.Forms.Button
        Me.b60 = New System.Windows.Forms.Button
        Me.b59 = New System.Windows.Forms.Button
        Me.b58 = New System.Windows.Forms.Button
        Me.b57 = New System.Windows.Forms.Button
        Me.b56 = New System.Windows.Forms.Button
        Me.b55 = New System.Windows.Forms.Button
        Me.b54 = New System.Windows.Forms.Button
        Me.b53 = New System.Windows.Forms.Button
        Me.b52 = New System.Windows.Forms.Button
        Me.b51 = New System.Windows.Forms.Button
        Me.b50 = New System.Windows.Forms.Button
        Me.b49 = New System.Windows.Forms.Button
        Me.b48 = New System.Windows.Forms.Button
        Me.b47 = New System.Windows.Forms.Button
        Me.b46 = New System.Windows.Forms.Button
        Me.b45 = New System.Windows.Forms.Button
        Me.b44 = New System.Windows.Forms.Button
        Me.b43 = New System.Windows.Forms.Button
        Me.b42 = New System.Windows.Forms.Button
        Me.b41 = New System.Windows.Forms.Button
        Me.b40 = New System.Windows.Forms.Button
        Me.b39 = New System.Windows.Forms.Button
        Me.b38 = New System.Windows.Forms.Button
        Me.b37 = New System.Windows.Forms.Button
        Me.b36 = New System.Windows.Forms.Button
        Me.b35 = New System.Windows.Forms.Button
        Me.b34 = New System.Windows.Forms.Button
        Me.b33 = New System.Windows.Forms.Button
        Me.btnCopy = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.All = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Compbtn
        '
        Me.Compbtn.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Compbtn.Location = New System.Drawing.Point(8, 105)
        Me.Compbtn.Name = "Compbtn"
        Me.Compbtn.Size = New System.Drawing.Size(88, 24)
        Me.Compbtn.TabIndex = 111
        Me.Compbtn.Text = "Comp-Atck"
        '
        'Xbtn
        '
        Me.Xbtn.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Xbtn.Location = New System.Drawing.Point(272, 81)
        Me.Xbtn.Name = "Xbtn"
        Me.Xbtn.Size = New System.Drawing.Size(88, 24)
        Me.Xbtn.TabIndex = 108
        Me.Xbtn.Text = "XOver-Type"
        '
        'Mixbtn
        '
        Me.Mixbtn.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Mixbtn.Location = New System.Drawing.Point(360, 57)
        Me.Mixbtn.Name = "Mixbtn"
        Me.Mixbtn.Size = New System.Drawing.Size(88, 24)
        Me.Mixbtn.TabIndex = 104
        Me.Mixbtn.Text = "Mixer"
        '
        'Dlybtn
        '
        Me.Dlybtn.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Dlybtn.Location = New System.Drawing.Point(272, 57)
        Me.Dlybtn.Name = "Dlybtn"
        Me.Dlybtn.Size = New System.Drawing.Size(88, 24)
        Me.Dlybtn.TabIndex = 103
        Me.Dlybtn.Text = "Delay"
        '
        'EQBtn
        '
        Me.EQBtn.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.EQBtn.Location = New System.Drawing.Point(184, 81)
        Me.EQBtn.Name = "EQBtn"
        Me.EQBtn.Size = New System.Drawing.Size(88, 24)
        Me.EQBtn.TabIndex = 107
        Me.EQBtn.Text = "EQ-BW"
        '
        'Polbtn
        '
        Me.Polbtn.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Polbtn.Location = New System.Drawing.Point(184, 57)
        Me.Polbtn.Name = "Polbtn"
        Me.Polbtn.Size = New System.Drawing.Size(88, 24)
        Me.Polbtn.TabIndex = 102
        Me.Polbtn.Text = "Polarity"
        '
        'Gainbtn
        '
        Me.Gainbtn.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Gainbtn.Location = New System.Drawing.Point(96, 57)
        Me.Gainbtn.Name = "Gainbtn"
        Me.Gainbtn.Size = New System.Drawing.Size(88, 24)
        Me.Gainbtn.TabIndex = 101
        Me.Gainbtn.Text = "Gain"
        '
        'Mutebtn
        '
        Me.Mutebtn.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Mutebtn.Location = New System.Drawing.Point(8, 57)
        Me.Mutebtn.Name = "Mutebtn"
        Me.Mutebtn.Size = New System.Drawing.Size(88, 24)
        Me.Mutebtn.TabIndex = 100
        Me.Mutebtn.Text = "Mute"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gray
        Me.Panel1.Controls.Add(Me.b32)
        Me.Panel1.Controls.Add(Me.b31)
        Me.Panel1.Controls.Add(Me.b30)
        Me.Panel1.Controls.Add(Me.b29)
        Me.Panel1.Controls.Add(Me.b28)
        Me.Panel1.Controls.Add(Me.b27)
        Me.Panel1.Controls.Add(Me.b26)
        Me.Panel1.Controls.Add(Me.b25)
        Me.Panel1.Controls.Add(Me.b24)
        Me.Panel1.Controls.Add(Me.b23)
        Me.Panel1.Controls.Add(Me.b22)
        Me.Panel1.Controls.Add(Me.b21)
        Me.Panel1.Controls.Add(Me.b20)
        Me.Panel1.Controls.Add(Me.b19)
        Me.Panel1.Controls.Add(Me.b18)
        Me.Panel1.Controls.Add(Me.b17)
        Me.Panel1.Controls.Add(Me.b16)
        Me.Panel1.Controls.Add(Me.b15)
        Me.Panel1.Controls.Add(Me.b14)
        Me.Panel1.Controls.Add(Me.b13)
        Me.Panel1.Controls.Add(Me.b12)
        Me.Panel1.Controls.Add(Me.b11)
        Me.Panel1.Controls.Add(Me.b10)
        Me.Panel1.Controls.Add(Me.b9)
        Me.Panel1.Controls.Add(Me.b8)
        Me.Panel1.Controls.Add(Me.b7)
        Me.Panel1.Controls.Add(Me.b6)
        Me.Panel1.Controls.Add(Me.b5)
        Me.Panel1.Controls.Add(Me.b4)
        Me.Panel1.Controls.Add(Me.b3)
        Me.Panel1.Controls.Add(Me.b2)
        Me.Panel1.Controls.Add(Me.b1)
        Me.Panel1.Location = New System.Drawing.Point(34, 157)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(184, 400)
        Me.Panel1.TabIndex = 416
        '
        'b32
        '
        Me.b32.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b32.Location = New System.Drawing.Point(104, 368)
        Me.b32.Name = "b32"
        Me.b32.Size = New System.Drawing.Size(72, 24)
        Me.b32.TabIndex = 32
        Me.b32.Text = "Button2"
        '
        'b31
        '
        Me.b31.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b31.Location = New System.Drawing.Point(104, 344)
        Me.b31.Name = "b31"
        Me.b31.Size = New System.Drawing.Size(72, 24)
        Me.b31.TabIndex = 31
        Me.b31.Text = "Button18"
        '
        'b30
        '
        Me.b30.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b30.Location = New System.Drawing.Point(104, 320)
        Me.b30.Name = "b30"
        Me.b30.Size = New System.Drawing.Size(72, 24)
        Me.b30.TabIndex = 30
        Me.b30.Text = "Button19"
        '
        'b29
        '
        Me.b29.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b29.Location = New System.Drawing.Point(104, 296)
        Me.b29.Name = "b29"
        Me.b29.Size = New System.Drawing.Size(72, 24)
        Me.b29.TabIndex = 29
        Me.b29.Text = "Button20"
        '
        'b28
        '
        Me.b28.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b28.Location = New System.Drawing.Point(104, 272)
        Me.b28.Name = "b28"
        Me.b28.Size = New System.Drawing.Size(72, 24)
        Me.b28.TabIndex = 28
        Me.b28.Text = "Button21"
        '
        'b27
        '
        Me.b27.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b27.Location = New System.Drawing.Point(104, 248)
        Me.b27.Name = "b27"
        Me.b27.Size = New System.Drawing.Size(72, 24)
        Me.b27.TabIndex = 27
        Me.b27.Text = "Button22"
        '
        'b26
        '
        Me.b26.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b26.Location = New System.Drawing.Point(104, 224)
        Me.b26.Name = "b26"
        Me.b26.Size = New System.Drawing.Size(72, 24)
        Me.b26.TabIndex = 26
        Me.b26.Text = "Button23"
        '
        'b25
        '
        Me.b25.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b25.Location = New System.Drawing.Point(104, 200)
        Me.b25.Name = "b25"
        Me.b25.Size = New System.Drawing.Size(72, 24)
        Me.b25.TabIndex = 25
        Me.b25.Text = "Button24"
        '
        'b24
        '
        Me.b24.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b24.Location = New System.Drawing.Point(104, 176)
        Me.b24.Name = "b24"
        Me.b24.Size = New System.Drawing.Size(72, 24)
        Me.b24.TabIndex = 24
        Me.b24.Text = "Button25"
        '
        'b23
        '
        Me.b23.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b23.Location = New System.Drawing.Point(104, 152)
        Me.b23.Name = "b23"
        Me.b23.Size = New System.Drawing.Size(72, 24)
        Me.b23.TabIndex = 23
        Me.b23.Text = "Button26"
        '
        'b22
        '
        Me.b22.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b22.Location = New System.Drawing.Point(104, 128)
        Me.b22.Name = "b22"
        Me.b22.Size = New System.Drawing.Size(72, 24)
        Me.b22.TabIndex = 22
        Me.b22.Text = "Button27"
        '
        'b21
        '
        Me.b21.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b21.Location = New System.Drawing.Point(104, 104)
        Me.b21.Name = "b21"
        Me.b21.Size = New System.Drawing.Size(72, 24)
        Me.b21.TabIndex = 21
        Me.b21.Text = "Button28"
        '
        'b20
        '
        Me.b20.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b20.Location = New System.Drawing.Point(104, 80)
        Me.b20.Name = "b20"
        Me.b20.Size = New System.Drawing.Size(72, 24)
        Me.b20.TabIndex = 20
        Me.b20.Text = "Button29"
        '
        'b19
        '
        Me.b19.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b19.Location = New System.Drawing.Point(104, 56)
        Me.b19.Name = "b19"
        Me.b19.Size = New System.Drawing.Size(72, 24)
        Me.b19.TabIndex = 19
        Me.b19.Text = "Button30"
        '
        'b18
        '
        Me.b18.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b18.Location = New System.Drawing.Point(104, 32)
        Me.b18.Name = "b18"
        Me.b18.Size = New System.Drawing.Size(72, 24)
        Me.b18.TabIndex = 18
        Me.b18.Text = "Button31"
        '
        'b17
        '
        Me.b17.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b17.Location = New System.Drawing.Point(104, 8)
        Me.b17.Name = "b17"
        Me.b17.Size = New System.Drawing.Size(72, 24)
        Me.b17.TabIndex = 17
        Me.b17.Text = "Button32"
        '
        'b16
        '
        Me.b16.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b16.Location = New System.Drawing.Point(8, 368)
        Me.b16.Name = "b16"
        Me.b16.Size = New System.Drawing.Size(72, 24)
        Me.b16.TabIndex = 16
        Me.b16.Text = "Button14"
        '
        'b15
        '
        Me.b15.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b15.Location = New System.Drawing.Point(8, 344)
        Me.b15.Name = "b15"
        Me.b15.Size = New System.Drawing.Size(72, 24)
        Me.b15.TabIndex = 15
        Me.b15.Text = "Button15"
        '
        'b14
        '
        Me.b14.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b14.Location = New System.Drawing.Point(8, 320)
        Me.b14.Name = "b14"
        Me.b14.Size = New System.Drawing.Size(72, 24)
        Me.b14.TabIndex = 14
        Me.b14.Text = "Button16"
        '
        'b13
        '
        Me.b13.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b13.Location = New System.Drawing.Point(8, 296)
        Me.b13.Name = "b13"
        Me.b13.Size = New System.Drawing.Size(72, 24)
        Me.b13.TabIndex = 13
        Me.b13.Text = "Button17"
        '
        'b12
        '
        Me.b12.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b12.Location = New System.Drawing.Point(8, 272)
        Me.b12.Name = "b12"
        Me.b12.Size = New System.Drawing.Size(72, 24)
        Me.b12.TabIndex = 12
        Me.b12.Text = "Button10"
        '
        'b11
        '
        Me.b11.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b11.Location = New System.Drawing.Point(8, 248)
        Me.b11.Name = "b11"
        Me.b11.Size = New System.Drawing.Size(72, 24)
        Me.b11.TabIndex = 11
        Me.b11.Text = "Button11"
        '
        'b10
        '
        Me.b10.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b10.Location = New System.Drawing.Point(8, 224)
        Me.b10.Name = "b10"
        Me.b10.Size = New System.Drawing.Size(72, 24)
        Me.b10.TabIndex = 10
        Me.b10.Text = "Button12"
        '
        'b9
        '
        Me.b9.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b9.Location = New System.Drawing.Point(8, 200)
        Me.b9.Name = "b9"
        Me.b9.Size = New System.Drawing.Size(72, 24)
        Me.b9.TabIndex = 9
        Me.b9.Text = "Button13"
        '
        'b8
        '
        Me.b8.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b8.Location = New System.Drawing.Point(8, 176)
        Me.b8.Name = "b8"
        Me.b8.Size = New System.Drawing.Size(72, 24)
        Me.b8.TabIndex = 8
        Me.b8.Text = "Button6"
        '
        'b7
        '
        Me.b7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b7.Location = New System.Drawing.Point(8, 152)
        Me.b7.Name = "b7"
        Me.b7.Size = New System.Drawing.Size(72, 24)
        Me.b7.TabIndex = 7
        Me.b7.Text = "Button7"
        '
        'b6
        '
        Me.b6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b6.Location = New System.Drawing.Point(8, 128)
        Me.b6.Name = "b6"
        Me.b6.Size = New System.Drawing.Size(72, 24)
        Me.b6.TabIndex = 6
        Me.b6.Text = "Button8"
        '
        'b5
        '
        Me.b5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b5.Location = New System.Drawing.Point(8, 104)
        Me.b5.Name = "b5"
        Me.b5.Size = New System.Drawing.Size(72, 24)
        Me.b5.TabIndex = 5
        Me.b5.Text = "Button9"
        '
        'b4
        '
        Me.b4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b4.Location = New System.Drawing.Point(8, 80)
        Me.b4.Name = "b4"
        Me.b4.Size = New System.Drawing.Size(72, 24)
        Me.b4.TabIndex = 4
        Me.b4.Text = "Button4"
        '
        'b3
        '
        Me.b3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b3.Location = New System.Drawing.Point(8, 56)
        Me.b3.Name = "b3"
        Me.b3.Size = New System.Drawing.Size(72, 24)
        Me.b3.TabIndex = 3
        Me.b3.Text = "Button5"
        '
        'b2
        '
        Me.b2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b2.Location = New System.Drawing.Point(8, 32)
        Me.b2.Name = "b2"
        Me.b2.Size = New System.Drawing.Size(72, 24)
        Me.b2.TabIndex = 2
        Me.b2.Text = "Button3"
        '
        'b1
        '
        Me.b1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b1.Location = New System.Drawing.Point(8, 8)
        Me.b1.Name = "b1"
        Me.b1.Size = New System.Drawing.Size(72, 24)
        Me.b1.TabIndex = 1
        Me.b1.Text = "Button1"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Location = New System.Drawing.Point(42, 140)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(168, 16)
        Me.Label1.TabIndex = 418
        Me.Label1.Text = "Source"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label2.Location = New System.Drawing.Point(299, 140)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(168, 16)
        Me.Label2.TabIndex = 419
        Me.Label2.Text = "Destination"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gray
        Me.Panel2.Controls.Add(Me.b64)
        Me.Panel2.Controls.Add(Me.b63)
        Me.Panel2.Controls.Add(Me.b62)
        Me.Panel2.Controls.Add(Me.b61)
        Me.Panel2.Controls.Add(Me.b60)
        Me.Panel2.Controls.Add(Me.b59)
        Me.Panel2.Controls.Add(Me.b58)
        Me.Panel2.Controls.Add(Me.b57)
        Me.Panel2.Controls.Add(Me.b56)
        Me.Panel2.Controls.Add(Me.b55)
        Me.Panel2.Controls.Add(Me.b54)
        Me.Panel2.Controls.Add(Me.b53)
        Me.Panel2.Controls.Add(Me.b52)
        Me.Panel2.Controls.Add(Me.b51)
        Me.Panel2.Controls.Add(Me.b50)
        Me.Panel2.Controls.Add(Me.b49)
        Me.Panel2.Controls.Add(Me.b48)
        Me.Panel2.Controls.Add(Me.b47)
        Me.Panel2.Controls.Add(Me.b46)
        Me.Panel2.Controls.Add(Me.b45)
        Me.Panel2.Controls.Add(Me.b44)
        Me.Panel2.Controls.Add(Me.b43)
        Me.Panel2.Controls.Add(Me.b42)
        Me.Panel2.Controls.Add(Me.b41)
        Me.Panel2.Controls.Add(Me.b40)
        Me.Panel2.Controls.Add(Me.b39)
        Me.Panel2.Controls.Add(Me.b38)
        Me.Panel2.Controls.Add(Me.b37)
        Me.Panel2.Controls.Add(Me.b36)
        Me.Panel2.Controls.Add(Me.b35)
        Me.Panel2.Controls.Add(Me.b34)
        Me.Panel2.Controls.Add(Me.b33)
        Me.Panel2.Location = New System.Drawing.Point(290, 157)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(184, 400)
        Me.Panel2.TabIndex = 420
        '
        'b64
        '
        Me.b64.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b64.Location = New System.Drawing.Point(104, 368)
        Me.b64.Name = "b64"
        Me.b64.Size = New System.Drawing.Size(72, 24)
        Me.b64.TabIndex = 71
        Me.b64.Text = "Button2"
        '
        'b63
        '
        Me.b63.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b63.Location = New System.Drawing.Point(104, 344)
        Me.b63.Name = "b63"
        Me.b63.Size = New System.Drawing.Size(72, 24)
        Me.b63.TabIndex = 70
        Me.b63.Text = "Button18"
        '
        'b62
        '
        Me.b62.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b62.Location = New System.Drawing.Point(104, 320)
        Me.b62.Name = "b62"
        Me.b62.Size = New System.Drawing.Size(72, 24)
        Me.b62.TabIndex = 69
        Me.b62.Text = "Button19"
        '
        'b61
        '
        Me.b61.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b61.Location = New System.Drawing.Point(104, 296)
        Me.b61.Name = "b61"
        Me.b61.Size = New System.Drawing.Size(72, 24)
        Me.b61.TabIndex = 68
        Me.b61.Text = "Button20"
        '
        'b60
        '
        Me.b60.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b60.Location = New System.Drawing.Point(104, 272)
        Me.b60.Name = "b60"
        Me.b60.Size = New System.Drawing.Size(72, 24)
        Me.b60.TabIndex = 67
        Me.b60.Text = "Button21"
        '
        'b59
        '
        Me.b59.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b59.Location = New System.Drawing.Point(104, 248)
        Me.b59.Name = "b59"
        Me.b59.Size = New System.Drawing.Size(72, 24)
        Me.b59.TabIndex = 66
        Me.b59.Text = "Button22"
        '
        'b58
        '
        Me.b58.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b58.Location = New System.Drawing.Point(104, 224)
        Me.b58.Name = "b58"
        Me.b58.Size = New System.Drawing.Size(72, 24)
        Me.b58.TabIndex = 65
        Me.b58.Text = "Button23"
        '
        'b57
        '
        Me.b57.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b57.Location = New System.Drawing.Point(104, 200)
        Me.b57.Name = "b57"
        Me.b57.Size = New System.Drawing.Size(72, 24)
        Me.b57.TabIndex = 64
        Me.b57.Text = "Button24"
        '
        'b56
        '
        Me.b56.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b56.Location = New System.Drawing.Point(104, 176)
        Me.b56.Name = "b56"
        Me.b56.Size = New System.Drawing.Size(72, 24)
        Me.b56.TabIndex = 63
        Me.b56.Text = "Button25"
        '
        'b55
        '
        Me.b55.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b55.Location = New System.Drawing.Point(104, 152)
        Me.b55.Name = "b55"
        Me.b55.Size = New System.Drawing.Size(72, 24)
        Me.b55.TabIndex = 62
        Me.b55.Text = "Button26"
        '
        'b54
        '
        Me.b54.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b54.Location = New System.Drawing.Point(104, 128)
        Me.b54.Name = "b54"
        Me.b54.Size = New System.Drawing.Size(72, 24)
        Me.b54.TabIndex = 61
        Me.b54.Text = "Button27"
        '
        'b53
        '
        Me.b53.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b53.Location = New System.Drawing.Point(104, 104)
        Me.b53.Name = "b53"
        Me.b53.Size = New System.Drawing.Size(72, 24)
        Me.b53.TabIndex = 60
        Me.b53.Text = "Button28"
        '
        'b52
        '
        Me.b52.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b52.Location = New System.Drawing.Point(104, 80)
        Me.b52.Name = "b52"
        Me.b52.Size = New System.Drawing.Size(72, 24)
        Me.b52.TabIndex = 59
        Me.b52.Text = "Button29"
        '
        'b51
        '
        Me.b51.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b51.Location = New System.Drawing.Point(104, 56)
        Me.b51.Name = "b51"
        Me.b51.Size = New System.Drawing.Size(72, 24)
        Me.b51.TabIndex = 58
        Me.b51.Text = "Button30"
        '
        'b50
        '
        Me.b50.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b50.Location = New System.Drawing.Point(104, 32)
        Me.b50.Name = "b50"
        Me.b50.Size = New System.Drawing.Size(72, 24)
        Me.b50.TabIndex = 57
        Me.b50.Text = "Button31"
        '
        'b49
        '
        Me.b49.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b49.Location = New System.Drawing.Point(104, 8)
        Me.b49.Name = "b49"
        Me.b49.Size = New System.Drawing.Size(72, 24)
        Me.b49.TabIndex = 56
        Me.b49.Text = "Button32"
        '
        'b48
        '
        Me.b48.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b48.Location = New System.Drawing.Point(8, 368)
        Me.b48.Name = "b48"
        Me.b48.Size = New System.Drawing.Size(72, 24)
        Me.b48.TabIndex = 55
        Me.b48.Text = "Button14"
        '
        'b47
        '
        Me.b47.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b47.Location = New System.Drawing.Point(8, 344)
        Me.b47.Name = "b47"
        Me.b47.Size = New System.Drawing.Size(72, 24)
        Me.b47.TabIndex = 54
        Me.b47.Text = "Button15"
        '
        'b46
        '
        Me.b46.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b46.Location = New System.Drawing.Point(8, 320)
        Me.b46.Name = "b46"
        Me.b46.Size = New System.Drawing.Size(72, 24)
        Me.b46.TabIndex = 53
        Me.b46.Text = "Button16"
        '
        'b45
        '
        Me.b45.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b45.Location = New System.Drawing.Point(8, 296)
        Me.b45.Name = "b45"
        Me.b45.Size = New System.Drawing.Size(72, 24)
        Me.b45.TabIndex = 52
        Me.b45.Text = "Button17"
        '
        'b44
        '
        Me.b44.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b44.Location = New System.Drawing.Point(8, 272)
        Me.b44.Name = "b44"
        Me.b44.Size = New System.Drawing.Size(72, 24)
        Me.b44.TabIndex = 51
        Me.b44.Text = "Button10"
        '
        'b43
        '
        Me.b43.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b43.Location = New System.Drawing.Point(8, 248)
        Me.b43.Name = "b43"
        Me.b43.Size = New System.Drawing.Size(72, 24)
        Me.b43.TabIndex = 50
        Me.b43.Text = "Button11"
        '
        'b42
        '
        Me.b42.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b42.Location = New System.Drawing.Point(8, 224)
        Me.b42.Name = "b42"
        Me.b42.Size = New System.Drawing.Size(72, 24)
        Me.b42.TabIndex = 49
        Me.b42.Text = "Button12"
        '
        'b41
        '
        Me.b41.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b41.Location = New System.Drawing.Point(8, 200)
        Me.b41.Name = "b41"
        Me.b41.Size = New System.Drawing.Size(72, 24)
        Me.b41.TabIndex = 48
        Me.b41.Text = "Button13"
        '
        'b40
        '
        Me.b40.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b40.Location = New System.Drawing.Point(8, 176)
        Me.b40.Name = "b40"
        Me.b40.Size = New System.Drawing.Size(72, 24)
        Me.b40.TabIndex = 47
        Me.b40.Text = "Button6"
        '
        'b39
        '
        Me.b39.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b39.Location = New System.Drawing.Point(8, 152)
        Me.b39.Name = "b39"
        Me.b39.Size = New System.Drawing.Size(72, 24)
        Me.b39.TabIndex = 46
        Me.b39.Text = "Button7"
        '
        'b38
        '
        Me.b38.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b38.Location = New System.Drawing.Point(8, 128)
        Me.b38.Name = "b38"
        Me.b38.Size = New System.Drawing.Size(72, 24)
        Me.b38.TabIndex = 45
        Me.b38.Text = "Button8"
        '
        'b37
        '
        Me.b37.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b37.Location = New System.Drawing.Point(8, 104)
        Me.b37.Name = "b37"
        Me.b37.Size = New System.Drawing.Size(72, 24)
        Me.b37.TabIndex = 44
        Me.b37.Text = "Button9"
        '
        'b36
        '
        Me.b36.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b36.Location = New System.Drawing.Point(8, 80)
        Me.b36.Name = "b36"
        Me.b36.Size = New System.Drawing.Size(72, 24)
        Me.b36.TabIndex = 43
        Me.b36.Text = "Button4"
        '
        'b35
        '
        Me.b35.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b35.Location = New System.Drawing.Point(8, 56)
        Me.b35.Name = "b35"
        Me.b35.Size = New System.Drawing.Size(72, 24)
        Me.b35.TabIndex = 42
        Me.b35.Text = "Button5"
        '
        'b34
        '
        Me.b34.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b34.Location = New System.Drawing.Point(8, 32)
        Me.b34.Name = "b34"
        Me.b34.Size = New System.Drawing.Size(72, 24)
        Me.b34.TabIndex = 41
        Me.b34.Text = "Button3"
        '
        'b33
        '
        Me.b33.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.b33.Location = New System.Drawing.Point(8, 8)
        Me.b33.Name = "b33"
        Me.b33.Size = New System.Drawing.Size(72, 24)
        Me.b33.TabIndex = 40
        Me.b33.Text = "Button1"
        '
        'btnCopy
        '
        Me.btnCopy.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnCopy.Location = New System.Drawing.Point(163, 565)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(80, 32)
        Me.btnCopy.TabIndex = 421
        Me.btnCopy.Text = "Copy"
        '
        'btnClose
        '
        Me.btnClose.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnClose.Location = New System.Drawing.Point(267, 565)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 32)
        Me.btnClose.TabIndex = 422
        Me.btnClose.Text = "Close"
        '
        'Button1
        '
        Me.Button1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button1.Location = New System.Drawing.Point(8, 81)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 24)
        Me.Button1.TabIndex = 105
        Me.Button1.Text = "EQ-Freq"
        '
        'Button2
        '
        Me.Button2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button2.Location = New System.Drawing.Point(96, 81)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(88, 24)
        Me.Button2.TabIndex = 106
        Me.Button2.Text = "EQ-Depth"
        '
        'Button3
        '
        Me.Button3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button3.Location = New System.Drawing.Point(360, 81)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(88, 24)
        Me.Button3.TabIndex = 109
        Me.Button3.Text = "XOver-Freq"
        '
        'Button4
        '
        Me.Button4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button4.Location = New System.Drawing.Point(448, 81)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(88, 24)
        Me.Button4.TabIndex = 110
        Me.Button4.Text = "XOver-Slope"
        '
        'Button5
        '
        Me.Button5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button5.Location = New System.Drawing.Point(96, 105)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(88, 24)
        Me.Button5.TabIndex = 112
        Me.Button5.Text = "Comp-Rel"
        '
        'Button6
        '
        Me.Button6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button6.Location = New System.Drawing.Point(184, 105)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(88, 24)
        Me.Button6.TabIndex = 113
        Me.Button6.Text = "Comp-Ratio"
        '
        'Button7
        '
        Me.Button7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button7.Location = New System.Drawing.Point(272, 105)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(88, 24)
        Me.Button7.TabIndex = 114
        Me.Button7.Text = "Comp-Thresh"
        '
        'All
        '
        Me.All.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.All.Location = New System.Drawing.Point(221, 14)
        Me.All.Name = "All"
        Me.All.Size = New System.Drawing.Size(88, 24)
        Me.All.TabIndex = 1000
        Me.All.Text = "All"
        '
        'Copy
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.DimGray
        Me.ClientSize = New System.Drawing.Size(542, 616)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnCopy)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Compbtn)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Xbtn)
        Me.Controls.Add(Me.Mixbtn)
        Me.Controls.Add(Me.Dlybtn)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.EQBtn)
        Me.Controls.Add(Me.Polbtn)
        Me.Controls.Add(Me.Gainbtn)
        Me.Controls.Add(Me.All)
        Me.Controls.Add(Me.Mutebtn)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(550, 650)
        Me.MinimumSize = New System.Drawing.Size(550, 600)
        Me.Name = "Copy"
        Me.Text = "Copy"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProgDump
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProgDump))
        Me.Label1 = New System.Windows.Forms.Label
        Me.b1 = New System.Windows.Forms.Button
        Me.b2 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.b3 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.b6 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.b5 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.b4 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.b12 = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.b11 = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.b10 = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.b9 = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.b8 = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.b7 = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.b18 = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.b17 = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.b16 = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.b15 = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.b14 = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.b13 = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.b24 = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.b23 = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.b22 = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.b21 = New System.Windows.Forms.Button
        Me.Label22 = New System.Windows.Forms.Label
        Me.b20 = New System.Windows.Forms.Button
        Me.Label23 = New System.Windows.Forms.Label
        Me.b19 = New System.Windows.Forms.Button
        Me.Label24 = New System.Windows.Forms.Label
        Me.b30 = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.b29 = New System.Windows.Forms.Button
        Me.Label26 = New System.Windows.Forms.Label
        Me.b28 = New System.Windows.Forms.Button
        Me.Label27 = New System.Windows.Forms.Label
        Me.b27 = New System.Windows.Forms.Button
        Me.Label28 = New System.Windows.Forms.Label
        Me.b26 = New System.Windows.Forms.Button
        Me.Label29 = New System.Windows.Forms.Label
        Me.b25 = New System.Windows.Forms.Button
        Me.Label30 = New System.Windows.Forms.Label
        Me.Button31 = New System.Windows.Forms.Button
        Me.Button32 = New System.Windows.Forms.Button
        Me.Button33 = New System.Windows.Forms.Button
        Me.btnSend = New System.Windows.Forms.Button
        Me.Button35 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.progress = New System.Windows.Forms.ProgressBar
        Me.lblProgress = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gray
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label1.Location = New System.Drawing.Point(16, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Program 1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'b1
        '
        Me.b1.BackColor = System.Drawing.Color.Gray
        Me.b1.Enabled = False
        Me.b1.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.b1.Location = New System.Drawing.Point(104, 8)
        Me.b1.Name = "b1"
        Me.b1.Size = New System.Drawing.Size(176, 18)
        Me.b1.TabIndex = 1
        Me.b1.Tag = "1"
        Me.b1.Text = "Sys Default"
        Me.b1.UseVisualStyleBackColor = False
        '
        'b2
        '
        Me.b2.BackColor = System.Drawing.Color.Gray
        Me.b2.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.b2.Location = New System.Drawing.Point(104, 24)
        Me.b2.Name = "b2"
        Me.b2.Size = New System.Drawing.Size(176, 18)
        Me.b2.TabIndex = 3
        Me.b2.Tag = "2"
        Me.b2.Text = "Click here to add program"
        Me.b2.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Gray
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label2.Location = New System.Drawing.Point(16, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 18)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Program 2"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'b3
        '
        Me.b3.BackColor = System.Drawing.Color.Gray
        Me.b3.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.b3.Location = New System.Drawing.Point(104, 40)
        Me.b3.Name = "b3"
        Me.b3.Size = New System.Drawing.Size(176, 18)
        Me.b3.TabIndex = 5
        Me.b3.Tag = "3"
        Me.b3.Text = "Click here to add program"
        Me.b3.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Gray
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label3.Location = New System.Drawing.Point(16, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 18)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Program 3"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'b6
        '
        Me.b6.BackColor = System.Drawing.Color.Gray
        Me.b6.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.b6.Location = New System.Drawing.Point(104, 88)
        Me.b6.Name = "b6"
        Me.b6.Size = New System.Drawing.Size(176, 18)
        Me.b6.TabIndex = 11
        Me.b6.Tag = "6"
        Me.b6.Text = "Click here to add program"
        Me.b6.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Gray
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label4.Location = New System.Drawing.Point(16, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 18)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Program 6"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'b5
        '
        Me.b5.BackColor = System.Drawing.Color.Gray
        Me.b5.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.b5.Location = New System.Drawing.Point(104, 72)
        Me.b5.Name = "b5"
        Me.b5.Size = New System.Drawing.Size(176, 18)
        Me.b5.TabIndex = 9
        Me.b5.Tag = "5"
        Me.b5.Text = "Click here to add program"
        Me.b5.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Gray
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label5.Location = New System.Drawing.Point(16, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 18)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Program 5"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'b4
        '
        Me.b4.BackColor = System.Drawing.Color.Gray
        Me.b4.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.b4.Location = New System.Drawing.Point(104, 56)
        Me.b4.Name = "b4"
        Me.b4.Size = New System.Drawing.Size(176, 18)
        Me.b4.TabIndex = 7
        Me.b4.Tag = "4"
        Me.b4.Text = "Click here to add program"
        Me.b4.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Gray
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label6.Location = New System.Drawing.Point(16, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 18)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Program 4"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'b12
        '
        Me.b12.BackColor = System.Drawing.Color.Gray
        Me.b12.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.b12.Location = New System.Drawing.Point(104, 184)
        Me.b12.Name = "b12"
        Me.b12.Size = New System.Drawing.Size(176, 18)
        Me.b12.TabIndex = 23
        Me.b12.Tag = "12"
        Me.b12.Text = "Click here to add program"
        Me.b12.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Gray
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label7.Location = New System.Drawing.Point(16, 184)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 18)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "Program 12"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'b11
        '
        Me.b11.BackColor = System.Drawing.Color.Gray
        Me.b11.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.b11.Location = New System.Drawing.Point(104, 168)
        Me.b11.Name = "b11"
        Me.b11.Size = New System.Drawing.Size(176, 18)
        Me.b11.TabIndex = 21
        Me.b11.Tag = "11"
        Me.b11.Text = "Click here to add program"
        Me.b11.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Gray
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label8.Location = New System.Drawing.Point(16, 168)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 18)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Program 11"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'b10
        '
        Me.b10.BackColor = System.Drawing.Color.Gray
        Me.b10.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.b10.Location = New System.Drawing.Point(104, 152)
        Me.b10.Name = "b10"
        Me.b10.Size = New System.Drawing.Size(176, 18)
        Me.b10.TabIndex = 19
        Me.b10.Tag = "10"
        Me.b10.Text = "Click here to add program"
        Me.b10.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Gray
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label9.Location = New System.Drawing.Point(16, 152)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 18)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Program 10"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'b9
        '
        Me.b9.BackColor = System.Drawing.Color.Gray
        Me.b9.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.b9.Location = New System.Drawing.Point(104, 136)
        Me.b9.Name = "b9"
        Me.b9.Size = New System.Drawing.Size(176, 18)
        Me.b9.TabIndex = 17
        Me.b9.Tag = "9"
        Me.b9.Text = "Click here to add program"
        Me.b9.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Gray
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label10.Location = New System.Drawing.Point(16, 136)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 18)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Program 9"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'b8
        '
        Me.b8.BackColor = System.Drawing.Color.Gray
        Me.b8.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.b8.Location = New System.Drawing.Point(104, 120)
        Me.b8.Name = "b8"
        Me.b8.Size = New System.Drawing.Size(176, 18)
        Me.b8.TabIndex = 15
        Me.b8.Tag = "8"
        Me.b8.Text = "Click here to add program"
        Me.b8.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Gray
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label11.Location = New System.Drawing.Point(16, 120)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 18)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "Program 8"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'b7
        '
        Me.b7.BackColor = System.Drawing.Color.Gray
        Me.b7.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.b7.Location = New System.Drawing.Point(104, 104)
        Me.b7.Name = "b7"
        Me.b7.Size = New System.Drawing.Size(176, 18)
        Me.b7.TabIndex = 13
        Me.b7.Tag = "7"
        Me.b7.Text = "Click here to add program"
        Me.b7.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Gray
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label12.Location = New System.Drawing.Point(16, 104)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 18)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Program 7"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'b18
        '
        Me.b18.BackColor = System.Drawing.Color.Gray
        Me.b18.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.b18.Location = New System.Drawing.Point(104, 280)
        Me.b18.Name = "b18"
        Me.b18.Size = New System.Drawing.Size(176, 18)
        Me.b18.TabIndex = 35
        Me.b18.Tag = "18"
        Me.b18.Text = "Click here to add program"
        Me.b18.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Gray
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label13.Location = New System.Drawing.Point(16, 280)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 18)
        Me.Label13.TabIndex = 34
        Me.Label13.Text = "Program 18"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'b17
        '
        Me.b17.BackColor = System.Drawing.Color.Gray
        Me.b17.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.b17.Location = New System.Drawing.Point(104, 264)
        Me.b17.Name = "b17"
        Me.b17.Size = New System.Drawing.Size(176, 18)
        Me.b17.TabIndex = 33
        Me.b17.Tag = "17"
        Me.b17.Text = "Click here to add program"
        Me.b17.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Gray
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label14.Location = New System.Drawing.Point(16, 264)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 18)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "Program 17"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'b16
        '
        Me.b16.BackColor = System.Drawing.Color.Gray
        Me.b16.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.b16.Location = New System.Drawing.Point(104, 248)
        Me.b16.Name = "b16"
        Me.b16.Size = New System.Drawing.Size(176, 18)
        Me.b16.TabIndex = 31
        Me.b16.Tag = "16"
        Me.b16.Text = "Click here to add program"
        Me.b16.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Gray
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label15.Location = New System.Drawing.Point(16, 248)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(88, 18)
        Me.Label15.TabIndex = 30
        Me.Label15.Text = "Program 16"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'b15
        '
        Me.b15.BackColor = System.Drawing.Color.Gray
        Me.b15.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.b15.Location = New System.Drawing.Point(104, 232)
        Me.b15.Name = "b15"
        Me.b15.Size = New System.Drawing.Size(176, 18)
        Me.b15.TabIndex = 29
        Me.b15.Tag = "15"
        Me.b15.Text = "Click here to add program"
        Me.b15.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Gray
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label16.Location = New System.Drawing.Point(16, 232)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 18)
        Me.Label16.TabIndex = 28
        Me.Label16.Text = "Program 15"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'b14
        '
        Me.b14.BackColor = System.Drawing.Color.Gray
        Me.b14.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.b14.Location = New System.Drawing.Point(104, 216)
        Me.b14.Name = "b14"
        Me.b14.Size = New System.Drawing.Size(176, 18)
        Me.b14.TabIndex = 27
        Me.b14.Tag = "14"
        Me.b14.Text = "Click here to add program"
        Me.b14.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Gray
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label17.Location = New System.Drawing.Point(16, 216)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(88, 18)
        Me.Label17.TabIndex = 26
        Me.Label17.Text = "Program 14"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'b13
        '
        Me.b13.BackColor = System.Drawing.Color.Gray
        Me.b13.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.b13.Location = New System.Drawing.Point(104, 200)
        Me.b13.Name = "b13"
        Me.b13.Size = New System.Drawing.Size(176, 18)
        Me.b13.TabIndex = 25
        Me.b13.Tag = "13"
        Me.b13.Text = "Click here to add program"
        Me.b13.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Gray
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label18.Location = New System.Drawing.Point(16, 200)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 18)
        Me.Label18.TabIndex = 24
        Me.Label18.Text = "Program 13"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'b24
        '
        Me.b24.BackColor = System.Drawing.Color.Gray
        Me.b24.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.b24.Location = New System.Drawing.Point(104, 376)
        Me.b24.Name = "b24"
        Me.b24.Size = New System.Drawing.Size(176, 18)
        Me.b24.TabIndex = 47
        Me.b24.Tag = "24"
        Me.b24.Text = "Click here to add program"
        Me.b24.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Gray
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label19.Location = New System.Drawing.Point(16, 376)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(88, 18)
        Me.Label19.TabIndex = 46
        Me.Label19.Text = "Program 24"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'b23
        '
        Me.b23.BackColor = System.Drawing.Color.Gray
        Me.b23.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.b23.Location = New System.Drawing.Point(104, 360)
        Me.b23.Name = "b23"
        Me.b23.Size = New System.Drawing.Size(176, 18)
        Me.b23.TabIndex = 45
        Me.b23.Tag = "23"
        Me.b23.Text = "Click here to add program"
        Me.b23.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Gray
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label20.Location = New System.Drawing.Point(16, 360)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(88, 18)
        Me.Label20.TabIndex = 44
        Me.Label20.Text = "Program 23"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'b22
        '
        Me.b22.BackColor = System.Drawing.Color.Gray
        Me.b22.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.b22.Location = New System.Drawing.Point(104, 344)
        Me.b22.Name = "b22"
        Me.b22.Size = New System.Drawing.Size(176, 18)
        Me.b22.TabIndex = 43
        Me.b22.Tag = "22"
        Me.b22.Text = "Click here to add program"
        Me.b22.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Gray
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label21.Location = New System.Drawing.Point(16, 344)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(88, 18)
        Me.Label21.TabIndex = 42
        Me.Label21.Text = "Program 22"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'b21
        '
        Me.b21.BackColor = System.Drawing.Color.Gray
        Me.b21.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.b21.Location = New System.Drawing.Point(104, 328)
        Me.b21.Name = "b21"
        Me.b21.Size = New System.Drawing.Size(176, 18)
        Me.b21.TabIndex = 41
        Me.b21.Tag = "21"
        Me.b21.Text = "Click here to add program"
        Me.b21.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Gray
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label22.Location = New System.Drawing.Point(16, 328)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(88, 18)
        Me.Label22.TabIndex = 40
        Me.Label22.Text = "Program 21"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'b20
        '
        Me.b20.BackColor = System.Drawing.Color.Gray
        Me.b20.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.b20.Location = New System.Drawing.Point(104, 312)
        Me.b20.Name = "b20"
        Me.b20.Size = New System.Drawing.Size(176, 18)
        Me.b20.TabIndex = 39
        Me.b20.Tag = "20"
        Me.b20.Text = "Click here to add program"
        Me.b20.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Gray
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label23.Location = New System.Drawing.Point(16, 312)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(88, 18)
        Me.Label23.TabIndex = 38
        Me.Label23.Text = "Program 20"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'b19
        '
        Me.b19.BackColor = System.Drawing.Color.Gray
        Me.b19.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.b19.Location = New System.Drawing.Point(104, 296)
        Me.b19.Name = "b19"
        Me.b19.Size = New System.Drawing.Size(176, 18)
        Me.b19.TabIndex = 37
        Me.b19.Tag = "19"
        Me.b19.Text = "Click here to add program"
        Me.b19.UseVisualStyleBackColor = False
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Gray
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label24.Location = New System.Drawing.Point(16, 296)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(88, 18)
        Me.Label24.TabIndex = 36
        Me.Label24.Text = "Program 19"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'b30
        '
        Me.b30.BackColor = System.Drawing.Color.Gray
        Me.b30.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.b30.Location = New System.Drawing.Point(104, 472)
        Me.b30.Name = "b30"
        Me.b30.Size = New System.Drawing.Size(176, 18)
        Me.b30.TabIndex = 59
        Me.b30.Tag = "30"
        Me.b30.Text = "Click here to add program"
        Me.b30.UseVisualStyleBackColor = False
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Gray
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label25.Location = New System.Drawing.Point(16, 472)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(88, 18)
        Me.Label25.TabIndex = 58
        Me.Label25.Text = "Program 30"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'b29
        '
        Me.b29.BackColor = System.Drawing.Color.Gray
        Me.b29.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.b29.Location = New System.Drawing.Point(104, 456)
        Me.b29.Name = "b29"
        Me.b29.Size = New System.Drawing.Size(176, 18)
        Me.b29.TabIndex = 57
        Me.b29.Tag = "29"
        Me.b29.Text = "Click here to add program"
        Me.b29.UseVisualStyleBackColor = False
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Gray
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label26.Location = New System.Drawing.Point(16, 456)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(88, 18)
        Me.Label26.TabIndex = 56
        Me.Label26.Text = "Program 29"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'b28
        '
        Me.b28.BackColor = System.Drawing.Color.Gray
        Me.b28.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.b28.Location = New System.Drawing.Point(104, 440)
        Me.b28.Name = "b28"
        Me.b28.Size = New System.Drawing.Size(176, 18)
        Me.b28.TabIndex = 55
        Me.b28.Tag = "28"
        Me.b28.Text = "Click here to add program"
        Me.b28.UseVisualStyleBackColor = False
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Gray
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label27.Location = New System.Drawing.Point(16, 440)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(88, 18)
        Me.Label27.TabIndex = 54
        Me.Label27.Text = "Program 28"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'b27
        '
        Me.b27.BackColor = System.Drawing.Color.Gray
        Me.b27.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.b27.Location = New System.Drawing.Point(104, 424)
        Me.b27.Name = "b27"
        Me.b27.Size = New System.Drawing.Size(176, 18)
        Me.b27.TabIndex = 53
        Me.b27.Tag = "27"
        Me.b27.Text = "Click here to add program"
        Me.b27.UseVisualStyleBackColor = False
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Gray
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label28.Location = New System.Drawing.Point(16, 424)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(88, 18)
        Me.Label28.TabIndex = 52
        Me.Label28.Text = "Program 27"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'b26
        '
        Me.b26.BackColor = System.Drawing.Color.Gray
        Me.b26.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.b26.Location = New System.Drawing.Point(104, 408)
        Me.b26.Name = "b26"
        Me.b26.Size = New System.Drawing.Size(176, 18)
        Me.b26.TabIndex = 51
        Me.b26.Tag = "26"
        Me.b26.Text = "Click here to add program"
        Me.b26.UseVisualStyleBackColor = False
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Gray
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label29.Location = New System.Drawing.Point(16, 408)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(88, 18)
        Me.Label29.TabIndex = 50
        Me.Label29.Text = "Program 26"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'b25
        '
        Me.b25.BackColor = System.Drawing.Color.Gray
        Me.b25.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.b25.Location = New System.Drawing.Point(104, 392)
        Me.b25.Name = "b25"
        Me.b25.Size = New System.Drawing.Size(176, 18)
        Me.b25.TabIndex = 49
        Me.b25.Tag = "25"
        Me.b25.Text = "Click here to add program"
        Me.b25.UseVisualStyleBackColor = False
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Gray
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label30.Location = New System.Drawing.Point(16, 392)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(88, 18)
        Me.Label30.TabIndex = 48
        Me.Label30.Text = "Program 25"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button31
        '
        Me.Button31.BackColor = System.Drawing.Color.Gray
        Me.Button31.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button31.Location = New System.Drawing.Point(8, 496)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(88, 22)
        Me.Button31.TabIndex = 60
        Me.Button31.Text = "Load List"
        Me.Button31.UseVisualStyleBackColor = False
        '
        'Button32
        '
        Me.Button32.BackColor = System.Drawing.Color.Gray
        Me.Button32.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button32.Location = New System.Drawing.Point(8, 520)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(88, 22)
        Me.Button32.TabIndex = 61
        Me.Button32.Text = "Save List"
        Me.Button32.UseVisualStyleBackColor = False
        '
        'Button33
        '
        Me.Button33.BackColor = System.Drawing.Color.Gray
        Me.Button33.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button33.Location = New System.Drawing.Point(8, 544)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(88, 22)
        Me.Button33.TabIndex = 62
        Me.Button33.Text = "Clear List"
        Me.Button33.UseVisualStyleBackColor = False
        '
        'btnSend
        '
        Me.btnSend.BackColor = System.Drawing.Color.Gray
        Me.btnSend.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSend.Location = New System.Drawing.Point(103, 497)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(88, 32)
        Me.btnSend.TabIndex = 63
        Me.btnSend.Text = "To Device"
        Me.btnSend.UseVisualStyleBackColor = False
        '
        'Button35
        '
        Me.Button35.BackColor = System.Drawing.Color.Gray
        Me.Button35.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button35.Location = New System.Drawing.Point(199, 497)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(88, 32)
        Me.Button35.TabIndex = 64
        Me.Button35.Text = "Cancel"
        Me.Button35.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.progress)
        Me.Panel1.Controls.Add(Me.lblProgress)
        Me.Panel1.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel1.Location = New System.Drawing.Point(102, 532)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(191, 31)
        Me.Panel1.TabIndex = 65
        Me.Panel1.Visible = False
        '
        'progress
        '
        Me.progress.Location = New System.Drawing.Point(3, 15)
        Me.progress.Name = "progress"
        Me.progress.Size = New System.Drawing.Size(186, 15)
        Me.progress.TabIndex = 1
        '
        'lblProgress
        '
        Me.lblProgress.AutoSize = True
        Me.lblProgress.Location = New System.Drawing.Point(3, 1)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(144, 13)
        Me.lblProgress.TabIndex = 0
        Me.lblProgress.Text = "Program Download Complete"
        '
        'ProgDump
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.DimGray
        Me.ClientSize = New System.Drawing.Size(304, 566)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button35)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.Button33)
        Me.Controls.Add(Me.Button32)
        Me.Controls.Add(Me.Button31)
        Me.Controls.Add(Me.b30)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.b29)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.b28)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.b27)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.b26)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.b25)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.b24)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.b23)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.b22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.b21)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.b20)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.b19)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.b18)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.b17)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.b16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.b15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.b14)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.b13)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.b12)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.b11)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.b10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.b9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.b8)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.b7)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.b6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.b5)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.b4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.b3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.b2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.b1)
        Me.Controls.Add(Me.Label1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(312, 600)
        Me.MinimumSize = New System.Drawing.Size(312, 600)
        Me.Name = "ProgDump"
        Me.Text = "Download Programs"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents b1 As System.Windows.Forms.Button
    Friend WithEvents b2 As System.Windows.Forms.Button
    Friend WithEvents b3 As System.Windows.Forms.Button
    Friend WithEvents b6 As System.Windows.Forms.Button
    Friend WithEvents b5 As System.Windows.Forms.Button
    Friend WithEvents b4 As System.Windows.Forms.Button
    Friend WithEvents b12 As System.Windows.Forms.Button
    Friend WithEvents b11 As System.Windows.Forms.Button
    Friend WithEvents b10 As System.Windows.Forms.Button
    Friend WithEvents b9 As System.Windows.Forms.Button
    Friend WithEvents b8 As System.Windows.Forms.Button
    Friend WithEvents b7 As System.Windows.Forms.Button
    Friend WithEvents b18 As System.Windows.Forms.Button
    Friend WithEvents b17 As System.Windows.Forms.Button
    Friend WithEvents b16 As System.Windows.Forms.Button
    Friend WithEvents b15 As System.Windows.Forms.Button
    Friend WithEvents b14 As System.Windows.Forms.Button
    Friend WithEvents b13 As System.Windows.Forms.Button
    Friend WithEvents b24 As System.Windows.Forms.Button
    Friend WithEvents b23 As System.Windows.Forms.Button
    Friend WithEvents b22 As System.Windows.Forms.Button
    Friend WithEvents b21 As System.Windows.Forms.Button
    Friend WithEvents b20 As System.Windows.Forms.Button
    Friend WithEvents b19 As System.Windows.Forms.Button
    Friend WithEvents b30 As System.Windows.Forms.Button
    Friend WithEvents b29 As System.Windows.Forms.Button
    Friend WithEvents b28 As System.Windows.Forms.Button
    Friend WithEvents b27 As System.Windows.Forms.Button
    Friend WithEvents b26 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents progress As System.Windows.Forms.ProgressBar
    Friend WithEvents lblProgress As System.Windows.Forms.Label
    Friend WithEvents b25 As System.Windows.Forms.Button
End Class

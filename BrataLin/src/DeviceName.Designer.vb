<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DeviceName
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DeviceName))
        Me.n1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.num1 = New System.Windows.Forms.Label
        Me.m1 = New System.Windows.Forms.Label
        Me.m2 = New System.Windows.Forms.Label
        Me.num2 = New System.Windows.Forms.Label
        Me.n2 = New System.Windows.Forms.TextBox
        Me.m4 = New System.Windows.Forms.Label
        Me.num4 = New System.Windows.Forms.Label
        Me.n4 = New System.Windows.Forms.TextBox
        Me.m3 = New System.Windows.Forms.Label
        Me.num3 = New System.Windows.Forms.Label
        Me.n3 = New System.Windows.Forms.TextBox
        Me.m6 = New System.Windows.Forms.Label
        Me.num6 = New System.Windows.Forms.Label
        Me.n6 = New System.Windows.Forms.TextBox
        Me.m5 = New System.Windows.Forms.Label
        Me.num5 = New System.Windows.Forms.Label
        Me.n5 = New System.Windows.Forms.TextBox
        Me.m12 = New System.Windows.Forms.Label
        Me.num12 = New System.Windows.Forms.Label
        Me.n12 = New System.Windows.Forms.TextBox
        Me.m11 = New System.Windows.Forms.Label
        Me.num11 = New System.Windows.Forms.Label
        Me.n11 = New System.Windows.Forms.TextBox
        Me.m10 = New System.Windows.Forms.Label
        Me.num10 = New System.Windows.Forms.Label
        Me.n10 = New System.Windows.Forms.TextBox
        Me.m9 = New System.Windows.Forms.Label
        Me.num9 = New System.Windows.Forms.Label
        Me.n9 = New System.Windows.Forms.TextBox
        Me.m8 = New System.Windows.Forms.Label
        Me.num8 = New System.Windows.Forms.Label
        Me.n8 = New System.Windows.Forms.TextBox
        Me.m7 = New System.Windows.Forms.Label
        Me.num7 = New System.Windows.Forms.Label
        Me.n7 = New System.Windows.Forms.TextBox
        Me.m16 = New System.Windows.Forms.Label
        Me.num16 = New System.Windows.Forms.Label
        Me.n16 = New System.Windows.Forms.TextBox
        Me.m15 = New System.Windows.Forms.Label
        Me.num15 = New System.Windows.Forms.Label
        Me.n15 = New System.Windows.Forms.TextBox
        Me.m14 = New System.Windows.Forms.Label
        Me.num14 = New System.Windows.Forms.Label
        Me.n14 = New System.Windows.Forms.TextBox
        Me.m13 = New System.Windows.Forms.Label
        Me.num13 = New System.Windows.Forms.Label
        Me.n13 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.v16 = New System.Windows.Forms.Label
        Me.v15 = New System.Windows.Forms.Label
        Me.v14 = New System.Windows.Forms.Label
        Me.v13 = New System.Windows.Forms.Label
        Me.v12 = New System.Windows.Forms.Label
        Me.v11 = New System.Windows.Forms.Label
        Me.v10 = New System.Windows.Forms.Label
        Me.v9 = New System.Windows.Forms.Label
        Me.v8 = New System.Windows.Forms.Label
        Me.v7 = New System.Windows.Forms.Label
        Me.v6 = New System.Windows.Forms.Label
        Me.v5 = New System.Windows.Forms.Label
        Me.v4 = New System.Windows.Forms.Label
        Me.v3 = New System.Windows.Forms.Label
        Me.v2 = New System.Windows.Forms.Label
        Me.v1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'n1
        '
        Me.n1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.n1.Location = New System.Drawing.Point(88, 16)
        Me.n1.MaxLength = 16
        Me.n1.Name = "n1"
        Me.n1.Size = New System.Drawing.Size(124, 20)
        Me.n1.TabIndex = 3
        Me.n1.Tag = "1"
        Me.n1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightYellow
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(88, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Device Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Silver
        Me.btnClose.Location = New System.Drawing.Point(148, 344)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 28)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightYellow
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Device Number"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightYellow
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(212, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Device Model"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'num1
        '
        Me.num1.BackColor = System.Drawing.Color.LightGray
        Me.num1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.num1.Location = New System.Drawing.Point(0, 16)
        Me.num1.Name = "num1"
        Me.num1.Size = New System.Drawing.Size(88, 20)
        Me.num1.TabIndex = 8
        Me.num1.Text = "1"
        Me.num1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'm1
        '
        Me.m1.BackColor = System.Drawing.Color.LightGray
        Me.m1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m1.Location = New System.Drawing.Point(212, 16)
        Me.m1.Name = "m1"
        Me.m1.Size = New System.Drawing.Size(88, 20)
        Me.m1.TabIndex = 9
        Me.m1.Text = "Nav 4800"
        Me.m1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'm2
        '
        Me.m2.BackColor = System.Drawing.Color.LightGray
        Me.m2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m2.Location = New System.Drawing.Point(212, 36)
        Me.m2.Name = "m2"
        Me.m2.Size = New System.Drawing.Size(88, 20)
        Me.m2.TabIndex = 12
        Me.m2.Text = "Nav 4800"
        Me.m2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'num2
        '
        Me.num2.BackColor = System.Drawing.Color.LightGray
        Me.num2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.num2.Location = New System.Drawing.Point(0, 36)
        Me.num2.Name = "num2"
        Me.num2.Size = New System.Drawing.Size(88, 20)
        Me.num2.TabIndex = 11
        Me.num2.Text = "1"
        Me.num2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'n2
        '
        Me.n2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.n2.Location = New System.Drawing.Point(88, 36)
        Me.n2.MaxLength = 16
        Me.n2.Name = "n2"
        Me.n2.Size = New System.Drawing.Size(124, 20)
        Me.n2.TabIndex = 10
        Me.n2.Tag = "2"
        Me.n2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'm4
        '
        Me.m4.BackColor = System.Drawing.Color.LightGray
        Me.m4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m4.Location = New System.Drawing.Point(212, 76)
        Me.m4.Name = "m4"
        Me.m4.Size = New System.Drawing.Size(88, 20)
        Me.m4.TabIndex = 18
        Me.m4.Text = "Nav 4800"
        Me.m4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'num4
        '
        Me.num4.BackColor = System.Drawing.Color.LightGray
        Me.num4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.num4.Location = New System.Drawing.Point(0, 76)
        Me.num4.Name = "num4"
        Me.num4.Size = New System.Drawing.Size(88, 20)
        Me.num4.TabIndex = 17
        Me.num4.Text = "1"
        Me.num4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'n4
        '
        Me.n4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.n4.Location = New System.Drawing.Point(88, 76)
        Me.n4.MaxLength = 16
        Me.n4.Name = "n4"
        Me.n4.Size = New System.Drawing.Size(124, 20)
        Me.n4.TabIndex = 16
        Me.n4.Tag = "4"
        Me.n4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'm3
        '
        Me.m3.BackColor = System.Drawing.Color.LightGray
        Me.m3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m3.Location = New System.Drawing.Point(212, 56)
        Me.m3.Name = "m3"
        Me.m3.Size = New System.Drawing.Size(88, 20)
        Me.m3.TabIndex = 15
        Me.m3.Text = "Nav 4800"
        Me.m3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'num3
        '
        Me.num3.BackColor = System.Drawing.Color.LightGray
        Me.num3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.num3.Location = New System.Drawing.Point(0, 56)
        Me.num3.Name = "num3"
        Me.num3.Size = New System.Drawing.Size(88, 20)
        Me.num3.TabIndex = 14
        Me.num3.Text = "1"
        Me.num3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'n3
        '
        Me.n3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.n3.Location = New System.Drawing.Point(88, 56)
        Me.n3.MaxLength = 16
        Me.n3.Name = "n3"
        Me.n3.Size = New System.Drawing.Size(124, 20)
        Me.n3.TabIndex = 13
        Me.n3.Tag = "3"
        Me.n3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'm6
        '
        Me.m6.BackColor = System.Drawing.Color.LightGray
        Me.m6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m6.Location = New System.Drawing.Point(212, 116)
        Me.m6.Name = "m6"
        Me.m6.Size = New System.Drawing.Size(88, 20)
        Me.m6.TabIndex = 24
        Me.m6.Text = "Nav 4800"
        Me.m6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'num6
        '
        Me.num6.BackColor = System.Drawing.Color.LightGray
        Me.num6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.num6.Location = New System.Drawing.Point(0, 116)
        Me.num6.Name = "num6"
        Me.num6.Size = New System.Drawing.Size(88, 20)
        Me.num6.TabIndex = 23
        Me.num6.Text = "1"
        Me.num6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'n6
        '
        Me.n6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.n6.Location = New System.Drawing.Point(88, 116)
        Me.n6.MaxLength = 16
        Me.n6.Name = "n6"
        Me.n6.Size = New System.Drawing.Size(124, 20)
        Me.n6.TabIndex = 22
        Me.n6.Tag = "6"
        Me.n6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'm5
        '
        Me.m5.BackColor = System.Drawing.Color.LightGray
        Me.m5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m5.Location = New System.Drawing.Point(212, 96)
        Me.m5.Name = "m5"
        Me.m5.Size = New System.Drawing.Size(88, 20)
        Me.m5.TabIndex = 21
        Me.m5.Text = "Nav 4800"
        Me.m5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'num5
        '
        Me.num5.BackColor = System.Drawing.Color.LightGray
        Me.num5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.num5.Location = New System.Drawing.Point(0, 96)
        Me.num5.Name = "num5"
        Me.num5.Size = New System.Drawing.Size(88, 20)
        Me.num5.TabIndex = 20
        Me.num5.Text = "1"
        Me.num5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'n5
        '
        Me.n5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.n5.Location = New System.Drawing.Point(88, 96)
        Me.n5.MaxLength = 16
        Me.n5.Name = "n5"
        Me.n5.Size = New System.Drawing.Size(124, 20)
        Me.n5.TabIndex = 19
        Me.n5.Tag = "5"
        Me.n5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'm12
        '
        Me.m12.BackColor = System.Drawing.Color.LightGray
        Me.m12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m12.Location = New System.Drawing.Point(212, 236)
        Me.m12.Name = "m12"
        Me.m12.Size = New System.Drawing.Size(88, 20)
        Me.m12.TabIndex = 42
        Me.m12.Text = "Nav 4800"
        Me.m12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'num12
        '
        Me.num12.BackColor = System.Drawing.Color.LightGray
        Me.num12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.num12.Location = New System.Drawing.Point(0, 236)
        Me.num12.Name = "num12"
        Me.num12.Size = New System.Drawing.Size(88, 20)
        Me.num12.TabIndex = 41
        Me.num12.Text = "1"
        Me.num12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'n12
        '
        Me.n12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.n12.Location = New System.Drawing.Point(88, 236)
        Me.n12.MaxLength = 16
        Me.n12.Name = "n12"
        Me.n12.Size = New System.Drawing.Size(124, 20)
        Me.n12.TabIndex = 40
        Me.n12.Tag = "12"
        Me.n12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'm11
        '
        Me.m11.BackColor = System.Drawing.Color.LightGray
        Me.m11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m11.Location = New System.Drawing.Point(212, 216)
        Me.m11.Name = "m11"
        Me.m11.Size = New System.Drawing.Size(88, 20)
        Me.m11.TabIndex = 39
        Me.m11.Text = "Nav 4800"
        Me.m11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'num11
        '
        Me.num11.BackColor = System.Drawing.Color.LightGray
        Me.num11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.num11.Location = New System.Drawing.Point(0, 216)
        Me.num11.Name = "num11"
        Me.num11.Size = New System.Drawing.Size(88, 20)
        Me.num11.TabIndex = 38
        Me.num11.Text = "1"
        Me.num11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'n11
        '
        Me.n11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.n11.Location = New System.Drawing.Point(88, 216)
        Me.n11.MaxLength = 16
        Me.n11.Name = "n11"
        Me.n11.Size = New System.Drawing.Size(124, 20)
        Me.n11.TabIndex = 37
        Me.n11.Tag = "11"
        Me.n11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'm10
        '
        Me.m10.BackColor = System.Drawing.Color.LightGray
        Me.m10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m10.Location = New System.Drawing.Point(212, 196)
        Me.m10.Name = "m10"
        Me.m10.Size = New System.Drawing.Size(88, 20)
        Me.m10.TabIndex = 36
        Me.m10.Text = "Nav 4800"
        Me.m10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'num10
        '
        Me.num10.BackColor = System.Drawing.Color.LightGray
        Me.num10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.num10.Location = New System.Drawing.Point(0, 196)
        Me.num10.Name = "num10"
        Me.num10.Size = New System.Drawing.Size(88, 20)
        Me.num10.TabIndex = 35
        Me.num10.Text = "1"
        Me.num10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'n10
        '
        Me.n10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.n10.Location = New System.Drawing.Point(88, 196)
        Me.n10.MaxLength = 16
        Me.n10.Name = "n10"
        Me.n10.Size = New System.Drawing.Size(124, 20)
        Me.n10.TabIndex = 34
        Me.n10.Tag = "10"
        Me.n10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'm9
        '
        Me.m9.BackColor = System.Drawing.Color.LightGray
        Me.m9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m9.Location = New System.Drawing.Point(212, 176)
        Me.m9.Name = "m9"
        Me.m9.Size = New System.Drawing.Size(88, 20)
        Me.m9.TabIndex = 33
        Me.m9.Text = "Nav 4800"
        Me.m9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'num9
        '
        Me.num9.BackColor = System.Drawing.Color.LightGray
        Me.num9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.num9.Location = New System.Drawing.Point(0, 176)
        Me.num9.Name = "num9"
        Me.num9.Size = New System.Drawing.Size(88, 20)
        Me.num9.TabIndex = 32
        Me.num9.Text = "1"
        Me.num9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'n9
        '
        Me.n9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.n9.Location = New System.Drawing.Point(88, 176)
        Me.n9.MaxLength = 16
        Me.n9.Name = "n9"
        Me.n9.Size = New System.Drawing.Size(124, 20)
        Me.n9.TabIndex = 31
        Me.n9.Tag = "9"
        Me.n9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'm8
        '
        Me.m8.BackColor = System.Drawing.Color.LightGray
        Me.m8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m8.Location = New System.Drawing.Point(212, 156)
        Me.m8.Name = "m8"
        Me.m8.Size = New System.Drawing.Size(88, 20)
        Me.m8.TabIndex = 30
        Me.m8.Text = "Nav 4800"
        Me.m8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'num8
        '
        Me.num8.BackColor = System.Drawing.Color.LightGray
        Me.num8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.num8.Location = New System.Drawing.Point(0, 156)
        Me.num8.Name = "num8"
        Me.num8.Size = New System.Drawing.Size(88, 20)
        Me.num8.TabIndex = 29
        Me.num8.Text = "1"
        Me.num8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'n8
        '
        Me.n8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.n8.Location = New System.Drawing.Point(88, 156)
        Me.n8.MaxLength = 16
        Me.n8.Name = "n8"
        Me.n8.Size = New System.Drawing.Size(124, 20)
        Me.n8.TabIndex = 28
        Me.n8.Tag = "8"
        Me.n8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'm7
        '
        Me.m7.BackColor = System.Drawing.Color.LightGray
        Me.m7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m7.Location = New System.Drawing.Point(212, 136)
        Me.m7.Name = "m7"
        Me.m7.Size = New System.Drawing.Size(88, 20)
        Me.m7.TabIndex = 27
        Me.m7.Text = "Nav 4800"
        Me.m7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'num7
        '
        Me.num7.BackColor = System.Drawing.Color.LightGray
        Me.num7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.num7.Location = New System.Drawing.Point(0, 136)
        Me.num7.Name = "num7"
        Me.num7.Size = New System.Drawing.Size(88, 20)
        Me.num7.TabIndex = 26
        Me.num7.Text = "1"
        Me.num7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'n7
        '
        Me.n7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.n7.Location = New System.Drawing.Point(88, 136)
        Me.n7.MaxLength = 16
        Me.n7.Name = "n7"
        Me.n7.Size = New System.Drawing.Size(124, 20)
        Me.n7.TabIndex = 25
        Me.n7.Tag = "7"
        Me.n7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'm16
        '
        Me.m16.BackColor = System.Drawing.Color.LightGray
        Me.m16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m16.Location = New System.Drawing.Point(212, 316)
        Me.m16.Name = "m16"
        Me.m16.Size = New System.Drawing.Size(88, 20)
        Me.m16.TabIndex = 54
        Me.m16.Text = "Nav 4800"
        Me.m16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'num16
        '
        Me.num16.BackColor = System.Drawing.Color.LightGray
        Me.num16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.num16.Location = New System.Drawing.Point(0, 316)
        Me.num16.Name = "num16"
        Me.num16.Size = New System.Drawing.Size(88, 20)
        Me.num16.TabIndex = 53
        Me.num16.Text = "1"
        Me.num16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'n16
        '
        Me.n16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.n16.Location = New System.Drawing.Point(88, 316)
        Me.n16.MaxLength = 16
        Me.n16.Name = "n16"
        Me.n16.Size = New System.Drawing.Size(124, 20)
        Me.n16.TabIndex = 52
        Me.n16.Tag = "16"
        Me.n16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'm15
        '
        Me.m15.BackColor = System.Drawing.Color.LightGray
        Me.m15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m15.Location = New System.Drawing.Point(212, 296)
        Me.m15.Name = "m15"
        Me.m15.Size = New System.Drawing.Size(88, 20)
        Me.m15.TabIndex = 51
        Me.m15.Text = "Nav 4800"
        Me.m15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'num15
        '
        Me.num15.BackColor = System.Drawing.Color.LightGray
        Me.num15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.num15.Location = New System.Drawing.Point(0, 296)
        Me.num15.Name = "num15"
        Me.num15.Size = New System.Drawing.Size(88, 20)
        Me.num15.TabIndex = 50
        Me.num15.Text = "1"
        Me.num15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'n15
        '
        Me.n15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.n15.Location = New System.Drawing.Point(88, 296)
        Me.n15.MaxLength = 16
        Me.n15.Name = "n15"
        Me.n15.Size = New System.Drawing.Size(124, 20)
        Me.n15.TabIndex = 49
        Me.n15.Tag = "15"
        Me.n15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'm14
        '
        Me.m14.BackColor = System.Drawing.Color.LightGray
        Me.m14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m14.Location = New System.Drawing.Point(212, 276)
        Me.m14.Name = "m14"
        Me.m14.Size = New System.Drawing.Size(88, 20)
        Me.m14.TabIndex = 48
        Me.m14.Text = "Nav 4800"
        Me.m14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'num14
        '
        Me.num14.BackColor = System.Drawing.Color.LightGray
        Me.num14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.num14.Location = New System.Drawing.Point(0, 276)
        Me.num14.Name = "num14"
        Me.num14.Size = New System.Drawing.Size(88, 20)
        Me.num14.TabIndex = 47
        Me.num14.Text = "1"
        Me.num14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'n14
        '
        Me.n14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.n14.Location = New System.Drawing.Point(88, 276)
        Me.n14.MaxLength = 16
        Me.n14.Name = "n14"
        Me.n14.Size = New System.Drawing.Size(124, 20)
        Me.n14.TabIndex = 46
        Me.n14.Tag = "14"
        Me.n14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'm13
        '
        Me.m13.BackColor = System.Drawing.Color.LightGray
        Me.m13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m13.Location = New System.Drawing.Point(212, 256)
        Me.m13.Name = "m13"
        Me.m13.Size = New System.Drawing.Size(88, 20)
        Me.m13.TabIndex = 45
        Me.m13.Text = "Nav 4800"
        Me.m13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'num13
        '
        Me.num13.BackColor = System.Drawing.Color.LightGray
        Me.num13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.num13.Location = New System.Drawing.Point(0, 256)
        Me.num13.Name = "num13"
        Me.num13.Size = New System.Drawing.Size(88, 20)
        Me.num13.TabIndex = 44
        Me.num13.Text = "1"
        Me.num13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'n13
        '
        Me.n13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.n13.Location = New System.Drawing.Point(88, 256)
        Me.n13.MaxLength = 16
        Me.n13.Name = "n13"
        Me.n13.Size = New System.Drawing.Size(124, 20)
        Me.n13.TabIndex = 43
        Me.n13.Tag = "13"
        Me.n13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightYellow
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(300, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 16)
        Me.Label4.TabIndex = 55
        Me.Label4.Text = "Firmware Version"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'v16
        '
        Me.v16.BackColor = System.Drawing.Color.LightGray
        Me.v16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.v16.Location = New System.Drawing.Point(300, 316)
        Me.v16.Name = "v16"
        Me.v16.Size = New System.Drawing.Size(104, 20)
        Me.v16.TabIndex = 71
        Me.v16.Text = "Nav 4800"
        Me.v16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'v15
        '
        Me.v15.BackColor = System.Drawing.Color.LightGray
        Me.v15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.v15.Location = New System.Drawing.Point(300, 296)
        Me.v15.Name = "v15"
        Me.v15.Size = New System.Drawing.Size(104, 20)
        Me.v15.TabIndex = 70
        Me.v15.Text = "Nav 4800"
        Me.v15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'v14
        '
        Me.v14.BackColor = System.Drawing.Color.LightGray
        Me.v14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.v14.Location = New System.Drawing.Point(300, 276)
        Me.v14.Name = "v14"
        Me.v14.Size = New System.Drawing.Size(104, 20)
        Me.v14.TabIndex = 69
        Me.v14.Text = "Nav 4800"
        Me.v14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'v13
        '
        Me.v13.BackColor = System.Drawing.Color.LightGray
        Me.v13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.v13.Location = New System.Drawing.Point(300, 256)
        Me.v13.Name = "v13"
        Me.v13.Size = New System.Drawing.Size(104, 20)
        Me.v13.TabIndex = 68
        Me.v13.Text = "Nav 4800"
        Me.v13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'v12
        '
        Me.v12.BackColor = System.Drawing.Color.LightGray
        Me.v12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.v12.Location = New System.Drawing.Point(300, 236)
        Me.v12.Name = "v12"
        Me.v12.Size = New System.Drawing.Size(104, 20)
        Me.v12.TabIndex = 67
        Me.v12.Text = "Nav 4800"
        Me.v12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'v11
        '
        Me.v11.BackColor = System.Drawing.Color.LightGray
        Me.v11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.v11.Location = New System.Drawing.Point(300, 216)
        Me.v11.Name = "v11"
        Me.v11.Size = New System.Drawing.Size(104, 20)
        Me.v11.TabIndex = 66
        Me.v11.Text = "Nav 4800"
        Me.v11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'v10
        '
        Me.v10.BackColor = System.Drawing.Color.LightGray
        Me.v10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.v10.Location = New System.Drawing.Point(300, 196)
        Me.v10.Name = "v10"
        Me.v10.Size = New System.Drawing.Size(104, 20)
        Me.v10.TabIndex = 65
        Me.v10.Text = "Nav 4800"
        Me.v10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'v9
        '
        Me.v9.BackColor = System.Drawing.Color.LightGray
        Me.v9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.v9.Location = New System.Drawing.Point(300, 176)
        Me.v9.Name = "v9"
        Me.v9.Size = New System.Drawing.Size(104, 20)
        Me.v9.TabIndex = 64
        Me.v9.Text = "Nav 4800"
        Me.v9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'v8
        '
        Me.v8.BackColor = System.Drawing.Color.LightGray
        Me.v8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.v8.Location = New System.Drawing.Point(300, 156)
        Me.v8.Name = "v8"
        Me.v8.Size = New System.Drawing.Size(104, 20)
        Me.v8.TabIndex = 63
        Me.v8.Text = "Nav 4800"
        Me.v8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'v7
        '
        Me.v7.BackColor = System.Drawing.Color.LightGray
        Me.v7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.v7.Location = New System.Drawing.Point(300, 136)
        Me.v7.Name = "v7"
        Me.v7.Size = New System.Drawing.Size(104, 20)
        Me.v7.TabIndex = 62
        Me.v7.Text = "Nav 4800"
        Me.v7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'v6
        '
        Me.v6.BackColor = System.Drawing.Color.LightGray
        Me.v6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.v6.Location = New System.Drawing.Point(300, 116)
        Me.v6.Name = "v6"
        Me.v6.Size = New System.Drawing.Size(104, 20)
        Me.v6.TabIndex = 61
        Me.v6.Text = "Nav 4800"
        Me.v6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'v5
        '
        Me.v5.BackColor = System.Drawing.Color.LightGray
        Me.v5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.v5.Location = New System.Drawing.Point(300, 96)
        Me.v5.Name = "v5"
        Me.v5.Size = New System.Drawing.Size(104, 20)
        Me.v5.TabIndex = 60
        Me.v5.Text = "Nav 4800"
        Me.v5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'v4
        '
        Me.v4.BackColor = System.Drawing.Color.LightGray
        Me.v4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.v4.Location = New System.Drawing.Point(300, 76)
        Me.v4.Name = "v4"
        Me.v4.Size = New System.Drawing.Size(104, 20)
        Me.v4.TabIndex = 59
        Me.v4.Text = "Nav 4800"
        Me.v4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'v3
        '
        Me.v3.BackColor = System.Drawing.Color.LightGray
        Me.v3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.v3.Location = New System.Drawing.Point(300, 56)
        Me.v3.Name = "v3"
        Me.v3.Size = New System.Drawing.Size(104, 20)
        Me.v3.TabIndex = 58
        Me.v3.Text = "Nav 4800"
        Me.v3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'v2
        '
        Me.v2.BackColor = System.Drawing.Color.LightGray
        Me.v2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.v2.Location = New System.Drawing.Point(300, 36)
        Me.v2.Name = "v2"
        Me.v2.Size = New System.Drawing.Size(104, 20)
        Me.v2.TabIndex = 57
        Me.v2.Text = "Nav 4800"
        Me.v2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'v1
        '
        Me.v1.BackColor = System.Drawing.Color.LightGray
        Me.v1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.v1.Location = New System.Drawing.Point(300, 16)
        Me.v1.Name = "v1"
        Me.v1.Size = New System.Drawing.Size(104, 20)
        Me.v1.TabIndex = 56
        Me.v1.Text = "Nav 4800"
        Me.v1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DeviceName
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.DimGray
        Me.ClientSize = New System.Drawing.Size(404, 380)
        Me.Controls.Add(Me.v16)
        Me.Controls.Add(Me.v15)
        Me.Controls.Add(Me.v14)
        Me.Controls.Add(Me.v13)
        Me.Controls.Add(Me.v12)
        Me.Controls.Add(Me.v11)
        Me.Controls.Add(Me.v10)
        Me.Controls.Add(Me.v9)
        Me.Controls.Add(Me.v8)
        Me.Controls.Add(Me.v7)
        Me.Controls.Add(Me.v6)
        Me.Controls.Add(Me.v5)
        Me.Controls.Add(Me.v4)
        Me.Controls.Add(Me.v3)
        Me.Controls.Add(Me.v2)
        Me.Controls.Add(Me.v1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.m16)
        Me.Controls.Add(Me.num16)
        Me.Controls.Add(Me.n16)
        Me.Controls.Add(Me.m15)
        Me.Controls.Add(Me.num15)
        Me.Controls.Add(Me.n15)
        Me.Controls.Add(Me.m14)
        Me.Controls.Add(Me.num14)
        Me.Controls.Add(Me.n14)
        Me.Controls.Add(Me.m13)
        Me.Controls.Add(Me.num13)
        Me.Controls.Add(Me.n13)
        Me.Controls.Add(Me.m12)
        Me.Controls.Add(Me.num12)
        Me.Controls.Add(Me.n12)
        Me.Controls.Add(Me.m11)
        Me.Controls.Add(Me.num11)
        Me.Controls.Add(Me.n11)
        Me.Controls.Add(Me.m10)
        Me.Controls.Add(Me.num10)
        Me.Controls.Add(Me.n10)
        Me.Controls.Add(Me.m9)
        Me.Controls.Add(Me.num9)
        Me.Controls.Add(Me.n9)
        Me.Controls.Add(Me.m8)
        Me.Controls.Add(Me.num8)
        Me.Controls.Add(Me.n8)
        Me.Controls.Add(Me.m7)
        Me.Controls.Add(Me.num7)
        Me.Controls.Add(Me.n7)
        Me.Controls.Add(Me.m6)
        Me.Controls.Add(Me.num6)
        Me.Controls.Add(Me.n6)
        Me.Controls.Add(Me.m5)
        Me.Controls.Add(Me.num5)
        Me.Controls.Add(Me.n5)
        Me.Controls.Add(Me.m4)
        Me.Controls.Add(Me.num4)
        Me.Controls.Add(Me.n4)
        Me.Controls.Add(Me.m3)
        Me.Controls.Add(Me.num3)
        Me.Controls.Add(Me.n3)
        Me.Controls.Add(Me.m2)
        Me.Controls.Add(Me.num2)
        Me.Controls.Add(Me.n2)
        Me.Controls.Add(Me.m1)
        Me.Controls.Add(Me.num1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.n1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(412, 414)
        Me.Name = "DeviceName"
        Me.Text = "DeviceName"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents num1 As System.Windows.Forms.Label
    Friend WithEvents num2 As System.Windows.Forms.Label
    Friend WithEvents num3 As System.Windows.Forms.Label
    Friend WithEvents n1 As System.Windows.Forms.TextBox
    Friend WithEvents m1 As System.Windows.Forms.Label
    Friend WithEvents m2 As System.Windows.Forms.Label
    Friend WithEvents n2 As System.Windows.Forms.TextBox
    Friend WithEvents m4 As System.Windows.Forms.Label
    Friend WithEvents num4 As System.Windows.Forms.Label
    Friend WithEvents n4 As System.Windows.Forms.TextBox
    Friend WithEvents m3 As System.Windows.Forms.Label
    Friend WithEvents n3 As System.Windows.Forms.TextBox
    Friend WithEvents m6 As System.Windows.Forms.Label
    Friend WithEvents num6 As System.Windows.Forms.Label
    Friend WithEvents n6 As System.Windows.Forms.TextBox
    Friend WithEvents m5 As System.Windows.Forms.Label
    Friend WithEvents num5 As System.Windows.Forms.Label
    Friend WithEvents n5 As System.Windows.Forms.TextBox
    Friend WithEvents m12 As System.Windows.Forms.Label
    Friend WithEvents num12 As System.Windows.Forms.Label
    Friend WithEvents n12 As System.Windows.Forms.TextBox
    Friend WithEvents m11 As System.Windows.Forms.Label
    Friend WithEvents num11 As System.Windows.Forms.Label
    Friend WithEvents n11 As System.Windows.Forms.TextBox
    Friend WithEvents m10 As System.Windows.Forms.Label
    Friend WithEvents num10 As System.Windows.Forms.Label
    Friend WithEvents n10 As System.Windows.Forms.TextBox
    Friend WithEvents m9 As System.Windows.Forms.Label
    Friend WithEvents num9 As System.Windows.Forms.Label
    Friend WithEvents n9 As System.Windows.Forms.TextBox
    Friend WithEvents m8 As System.Windows.Forms.Label
    Friend WithEvents num8 As System.Windows.Forms.Label
    Friend WithEvents n8 As System.Windows.Forms.TextBox
    Friend WithEvents m7 As System.Windows.Forms.Label
    Friend WithEvents num7 As System.Windows.Forms.Label
    Friend WithEvents n7 As System.Windows.Forms.TextBox
    Friend WithEvents m16 As System.Windows.Forms.Label
    Friend WithEvents num16 As System.Windows.Forms.Label
    Friend WithEvents n16 As System.Windows.Forms.TextBox
    Friend WithEvents m15 As System.Windows.Forms.Label
    Friend WithEvents num15 As System.Windows.Forms.Label
    Friend WithEvents n15 As System.Windows.Forms.TextBox
    Friend WithEvents m14 As System.Windows.Forms.Label
    Friend WithEvents num14 As System.Windows.Forms.Label
    Friend WithEvents n14 As System.Windows.Forms.TextBox
    Friend WithEvents m13 As System.Windows.Forms.Label
    Friend WithEvents num13 As System.Windows.Forms.Label
    Friend WithEvents n13 As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents v16 As System.Windows.Forms.Label
    Friend WithEvents v15 As System.Windows.Forms.Label
    Friend WithEvents v14 As System.Windows.Forms.Label
    Friend WithEvents v13 As System.Windows.Forms.Label
    Friend WithEvents v12 As System.Windows.Forms.Label
    Friend WithEvents v11 As System.Windows.Forms.Label
    Friend WithEvents v10 As System.Windows.Forms.Label
    Friend WithEvents v9 As System.Windows.Forms.Label
    Friend WithEvents v8 As System.Windows.Forms.Label
    Friend WithEvents v7 As System.Windows.Forms.Label
    Friend WithEvents v6 As System.Windows.Forms.Label
    Friend WithEvents v5 As System.Windows.Forms.Label
    Friend WithEvents v4 As System.Windows.Forms.Label
    Friend WithEvents v3 As System.Windows.Forms.Label
    Friend WithEvents v2 As System.Windows.Forms.Label
    Friend WithEvents v1 As System.Windows.Forms.Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Hmeter
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents m1 As System.Windows.Forms.PictureBox
    Friend WithEvents m2 As System.Windows.Forms.PictureBox
    Friend WithEvents m4 As System.Windows.Forms.PictureBox
    Friend WithEvents m3 As System.Windows.Forms.PictureBox
    Friend WithEvents m8 As System.Windows.Forms.PictureBox
    Friend WithEvents m7 As System.Windows.Forms.PictureBox
    Friend WithEvents m6 As System.Windows.Forms.PictureBox
    Friend WithEvents m5 As System.Windows.Forms.PictureBox
    Friend WithEvents m15 As System.Windows.Forms.PictureBox
    Friend WithEvents m14 As System.Windows.Forms.PictureBox
    Friend WithEvents m13 As System.Windows.Forms.PictureBox
    Friend WithEvents m12 As System.Windows.Forms.PictureBox
    Friend WithEvents m10 As System.Windows.Forms.PictureBox
    Friend WithEvents m9 As System.Windows.Forms.PictureBox
    Friend WithEvents m11 As System.Windows.Forms.PictureBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.m1 = New System.Windows.Forms.PictureBox
        Me.m2 = New System.Windows.Forms.PictureBox
        Me.m4 = New System.Windows.Forms.PictureBox
        Me.m3 = New System.Windows.Forms.PictureBox
        Me.m8 = New System.Windows.Forms.PictureBox
        Me.m7 = New System.Windows.Forms.PictureBox
        Me.m6 = New System.Windows.Forms.PictureBox
        Me.m5 = New System.Windows.Forms.PictureBox
        Me.m15 = New System.Windows.Forms.PictureBox
        Me.m14 = New System.Windows.Forms.PictureBox
        Me.m13 = New System.Windows.Forms.PictureBox
        Me.m12 = New System.Windows.Forms.PictureBox
        Me.m10 = New System.Windows.Forms.PictureBox
        Me.m9 = New System.Windows.Forms.PictureBox
        Me.m11 = New System.Windows.Forms.PictureBox
        CType(Me.m1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'm1
        '
        Me.m1.BackColor = System.Drawing.Color.DarkGreen
        Me.m1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m1.Location = New System.Drawing.Point(2, 1)
        Me.m1.Name = "m1"
        Me.m1.Size = New System.Drawing.Size(4, 10)
        Me.m1.TabIndex = 0
        Me.m1.TabStop = False
        '
        'm2
        '
        Me.m2.BackColor = System.Drawing.Color.DarkGreen
        Me.m2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m2.Location = New System.Drawing.Point(6, 1)
        Me.m2.Name = "m2"
        Me.m2.Size = New System.Drawing.Size(4, 10)
        Me.m2.TabIndex = 16
        Me.m2.TabStop = False
        '
        'm4
        '
        Me.m4.BackColor = System.Drawing.Color.DarkGreen
        Me.m4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m4.Location = New System.Drawing.Point(14, 1)
        Me.m4.Name = "m4"
        Me.m4.Size = New System.Drawing.Size(4, 10)
        Me.m4.TabIndex = 18
        Me.m4.TabStop = False
        '
        'm3
        '
        Me.m3.BackColor = System.Drawing.Color.DarkGreen
        Me.m3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m3.Location = New System.Drawing.Point(10, 1)
        Me.m3.Name = "m3"
        Me.m3.Size = New System.Drawing.Size(4, 10)
        Me.m3.TabIndex = 17
        Me.m3.TabStop = False
        '
        'm8
        '
        Me.m8.BackColor = System.Drawing.Color.DarkGreen
        Me.m8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m8.Location = New System.Drawing.Point(30, 1)
        Me.m8.Name = "m8"
        Me.m8.Size = New System.Drawing.Size(4, 10)
        Me.m8.TabIndex = 22
        Me.m8.TabStop = False
        '
        'm7
        '
        Me.m7.BackColor = System.Drawing.Color.DarkGreen
        Me.m7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m7.Location = New System.Drawing.Point(26, 1)
        Me.m7.Name = "m7"
        Me.m7.Size = New System.Drawing.Size(4, 10)
        Me.m7.TabIndex = 21
        Me.m7.TabStop = False
        '
        'm6
        '
        Me.m6.BackColor = System.Drawing.Color.DarkGreen
        Me.m6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m6.Location = New System.Drawing.Point(22, 1)
        Me.m6.Name = "m6"
        Me.m6.Size = New System.Drawing.Size(4, 10)
        Me.m6.TabIndex = 20
        Me.m6.TabStop = False
        '
        'm5
        '
        Me.m5.BackColor = System.Drawing.Color.DarkGreen
        Me.m5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m5.Location = New System.Drawing.Point(18, 1)
        Me.m5.Name = "m5"
        Me.m5.Size = New System.Drawing.Size(4, 10)
        Me.m5.TabIndex = 19
        Me.m5.TabStop = False
        '
        'm15
        '
        Me.m15.BackColor = System.Drawing.Color.DarkRed
        Me.m15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m15.Location = New System.Drawing.Point(58, 1)
        Me.m15.Name = "m15"
        Me.m15.Size = New System.Drawing.Size(4, 10)
        Me.m15.TabIndex = 28
        Me.m15.TabStop = False
        '
        'm14
        '
        Me.m14.BackColor = System.Drawing.Color.Olive
        Me.m14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m14.Location = New System.Drawing.Point(54, 1)
        Me.m14.Name = "m14"
        Me.m14.Size = New System.Drawing.Size(4, 10)
        Me.m14.TabIndex = 27
        Me.m14.TabStop = False
        '
        'm13
        '
        Me.m13.BackColor = System.Drawing.Color.DarkGreen
        Me.m13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m13.Location = New System.Drawing.Point(50, 1)
        Me.m13.Name = "m13"
        Me.m13.Size = New System.Drawing.Size(4, 10)
        Me.m13.TabIndex = 26
        Me.m13.TabStop = False
        '
        'm12
        '
        Me.m12.BackColor = System.Drawing.Color.DarkGreen
        Me.m12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m12.Location = New System.Drawing.Point(46, 1)
        Me.m12.Name = "m12"
        Me.m12.Size = New System.Drawing.Size(4, 10)
        Me.m12.TabIndex = 25
        Me.m12.TabStop = False
        '
        'm10
        '
        Me.m10.BackColor = System.Drawing.Color.DarkGreen
        Me.m10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m10.Location = New System.Drawing.Point(38, 1)
        Me.m10.Name = "m10"
        Me.m10.Size = New System.Drawing.Size(4, 10)
        Me.m10.TabIndex = 24
        Me.m10.TabStop = False
        '
        'm9
        '
        Me.m9.BackColor = System.Drawing.Color.DarkGreen
        Me.m9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m9.Location = New System.Drawing.Point(34, 1)
        Me.m9.Name = "m9"
        Me.m9.Size = New System.Drawing.Size(4, 10)
        Me.m9.TabIndex = 23
        Me.m9.TabStop = False
        '
        'm11
        '
        Me.m11.BackColor = System.Drawing.Color.DarkGreen
        Me.m11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m11.Location = New System.Drawing.Point(42, 1)
        Me.m11.Name = "m11"
        Me.m11.Size = New System.Drawing.Size(4, 10)
        Me.m11.TabIndex = 29
        Me.m11.TabStop = False
        '
        'Hmeter
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.m11)
        Me.Controls.Add(Me.m15)
        Me.Controls.Add(Me.m14)
        Me.Controls.Add(Me.m13)
        Me.Controls.Add(Me.m12)
        Me.Controls.Add(Me.m10)
        Me.Controls.Add(Me.m9)
        Me.Controls.Add(Me.m8)
        Me.Controls.Add(Me.m7)
        Me.Controls.Add(Me.m6)
        Me.Controls.Add(Me.m5)
        Me.Controls.Add(Me.m4)
        Me.Controls.Add(Me.m3)
        Me.Controls.Add(Me.m2)
        Me.Controls.Add(Me.m1)
        Me.DoubleBuffered = True
        Me.Name = "Hmeter"
        Me.Size = New System.Drawing.Size(62, 12)
        CType(Me.m1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

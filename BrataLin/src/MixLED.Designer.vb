<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MixLED
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents m1 As System.Windows.Forms.PictureBox
    Friend WithEvents m2 As System.Windows.Forms.PictureBox
    Friend WithEvents m3 As System.Windows.Forms.PictureBox
    Friend WithEvents m6 As System.Windows.Forms.PictureBox
    Friend WithEvents m5 As System.Windows.Forms.PictureBox
    Friend WithEvents m4 As System.Windows.Forms.PictureBox
    Friend WithEvents m8 As System.Windows.Forms.PictureBox
    Friend WithEvents m7 As System.Windows.Forms.PictureBox
    Friend WithEvents n8 As System.Windows.Forms.PictureBox
    Friend WithEvents n7 As System.Windows.Forms.PictureBox
    Friend WithEvents n6 As System.Windows.Forms.PictureBox
    Friend WithEvents n5 As System.Windows.Forms.PictureBox
    Friend WithEvents n4 As System.Windows.Forms.PictureBox
    Friend WithEvents n3 As System.Windows.Forms.PictureBox
    Friend WithEvents n2 As System.Windows.Forms.PictureBox
    Friend WithEvents n1 As System.Windows.Forms.PictureBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MixLED))
        Me.m1 = New System.Windows.Forms.PictureBox
        Me.m2 = New System.Windows.Forms.PictureBox
        Me.m3 = New System.Windows.Forms.PictureBox
        Me.m6 = New System.Windows.Forms.PictureBox
        Me.m5 = New System.Windows.Forms.PictureBox
        Me.m4 = New System.Windows.Forms.PictureBox
        Me.m8 = New System.Windows.Forms.PictureBox
        Me.m7 = New System.Windows.Forms.PictureBox
        Me.n8 = New System.Windows.Forms.PictureBox
        Me.n7 = New System.Windows.Forms.PictureBox
        Me.n6 = New System.Windows.Forms.PictureBox
        Me.n5 = New System.Windows.Forms.PictureBox
        Me.n4 = New System.Windows.Forms.PictureBox
        Me.n3 = New System.Windows.Forms.PictureBox
        Me.n2 = New System.Windows.Forms.PictureBox
        Me.n1 = New System.Windows.Forms.PictureBox
        CType(Me.m1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.n8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.n7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.n6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.n5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.n4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.n3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.n2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.n1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'm1
        '
        Me.m1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.m1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m1.Location = New System.Drawing.Point(1, 1)
        Me.m1.Name = "m1"
        Me.m1.Size = New System.Drawing.Size(12, 8)
        Me.m1.TabIndex = 0
        Me.m1.TabStop = False
        '
        'm2
        '
        Me.m2.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.m2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m2.Location = New System.Drawing.Point(13, 1)
        Me.m2.Name = "m2"
        Me.m2.Size = New System.Drawing.Size(12, 8)
        Me.m2.TabIndex = 1
        Me.m2.TabStop = False
        '
        'm3
        '
        Me.m3.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.m3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m3.Location = New System.Drawing.Point(1, 9)
        Me.m3.Name = "m3"
        Me.m3.Size = New System.Drawing.Size(12, 8)
        Me.m3.TabIndex = 2
        Me.m3.TabStop = False
        '
        'm6
        '
        Me.m6.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.m6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m6.Location = New System.Drawing.Point(13, 17)
        Me.m6.Name = "m6"
        Me.m6.Size = New System.Drawing.Size(12, 8)
        Me.m6.TabIndex = 5
        Me.m6.TabStop = False
        '
        'm5
        '
        Me.m5.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.m5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m5.Location = New System.Drawing.Point(1, 17)
        Me.m5.Name = "m5"
        Me.m5.Size = New System.Drawing.Size(12, 8)
        Me.m5.TabIndex = 4
        Me.m5.TabStop = False
        '
        'm4
        '
        Me.m4.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.m4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m4.Location = New System.Drawing.Point(13, 9)
        Me.m4.Name = "m4"
        Me.m4.Size = New System.Drawing.Size(12, 8)
        Me.m4.TabIndex = 3
        Me.m4.TabStop = False
        '
        'm8
        '
        Me.m8.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.m8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m8.Location = New System.Drawing.Point(13, 25)
        Me.m8.Name = "m8"
        Me.m8.Size = New System.Drawing.Size(12, 8)
        Me.m8.TabIndex = 7
        Me.m8.TabStop = False
        '
        'm7
        '
        Me.m7.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.m7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m7.Location = New System.Drawing.Point(1, 25)
        Me.m7.Name = "m7"
        Me.m7.Size = New System.Drawing.Size(12, 8)
        Me.m7.TabIndex = 6
        Me.m7.TabStop = False
        '
        'n8
        '
        Me.n8.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.n8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.n8.Image = CType(resources.GetObject("n8.Image"), System.Drawing.Image)
        Me.n8.Location = New System.Drawing.Point(38, 132)
        Me.n8.Name = "n8"
        Me.n8.Size = New System.Drawing.Size(12, 8)
        Me.n8.TabIndex = 15
        Me.n8.TabStop = False
        '
        'n7
        '
        Me.n7.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.n7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.n7.Image = CType(resources.GetObject("n7.Image"), System.Drawing.Image)
        Me.n7.Location = New System.Drawing.Point(10, 128)
        Me.n7.Name = "n7"
        Me.n7.Size = New System.Drawing.Size(12, 8)
        Me.n7.TabIndex = 14
        Me.n7.TabStop = False
        '
        'n6
        '
        Me.n6.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.n6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.n6.Image = CType(resources.GetObject("n6.Image"), System.Drawing.Image)
        Me.n6.Location = New System.Drawing.Point(34, 116)
        Me.n6.Name = "n6"
        Me.n6.Size = New System.Drawing.Size(12, 8)
        Me.n6.TabIndex = 13
        Me.n6.TabStop = False
        '
        'n5
        '
        Me.n5.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.n5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.n5.Image = CType(resources.GetObject("n5.Image"), System.Drawing.Image)
        Me.n5.Location = New System.Drawing.Point(10, 114)
        Me.n5.Name = "n5"
        Me.n5.Size = New System.Drawing.Size(12, 8)
        Me.n5.TabIndex = 12
        Me.n5.TabStop = False
        '
        'n4
        '
        Me.n4.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.n4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.n4.Image = CType(resources.GetObject("n4.Image"), System.Drawing.Image)
        Me.n4.Location = New System.Drawing.Point(32, 102)
        Me.n4.Name = "n4"
        Me.n4.Size = New System.Drawing.Size(12, 8)
        Me.n4.TabIndex = 11
        Me.n4.TabStop = False
        '
        'n3
        '
        Me.n3.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.n3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.n3.Image = CType(resources.GetObject("n3.Image"), System.Drawing.Image)
        Me.n3.Location = New System.Drawing.Point(10, 102)
        Me.n3.Name = "n3"
        Me.n3.Size = New System.Drawing.Size(12, 8)
        Me.n3.TabIndex = 10
        Me.n3.TabStop = False
        '
        'n2
        '
        Me.n2.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.n2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.n2.Image = CType(resources.GetObject("n2.Image"), System.Drawing.Image)
        Me.n2.Location = New System.Drawing.Point(32, 84)
        Me.n2.Name = "n2"
        Me.n2.Size = New System.Drawing.Size(12, 8)
        Me.n2.TabIndex = 9
        Me.n2.TabStop = False
        '
        'n1
        '
        Me.n1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.n1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.n1.Image = CType(resources.GetObject("n1.Image"), System.Drawing.Image)
        Me.n1.Location = New System.Drawing.Point(10, 84)
        Me.n1.Name = "n1"
        Me.n1.Size = New System.Drawing.Size(12, 8)
        Me.n1.TabIndex = 8
        Me.n1.TabStop = False
        '
        'MixLED
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Controls.Add(Me.n8)
        Me.Controls.Add(Me.n7)
        Me.Controls.Add(Me.n6)
        Me.Controls.Add(Me.n5)
        Me.Controls.Add(Me.n4)
        Me.Controls.Add(Me.n3)
        Me.Controls.Add(Me.n2)
        Me.Controls.Add(Me.n1)
        Me.Controls.Add(Me.m8)
        Me.Controls.Add(Me.m7)
        Me.Controls.Add(Me.m6)
        Me.Controls.Add(Me.m5)
        Me.Controls.Add(Me.m4)
        Me.Controls.Add(Me.m3)
        Me.Controls.Add(Me.m2)
        Me.Controls.Add(Me.m1)
        Me.DoubleBuffered = True
        Me.Name = "MixLED"
        Me.Size = New System.Drawing.Size(26, 34)
        CType(Me.m1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.n8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.n7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.n6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.n5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.n4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.n3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.n2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.n1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VMeter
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VMeter))
        Me.meter1 = New System.Windows.Forms.PictureBox
        Me.meter2 = New System.Windows.Forms.PictureBox
        Me.meter3 = New System.Windows.Forms.PictureBox
        Me.meter4 = New System.Windows.Forms.PictureBox
        Me.meter5 = New System.Windows.Forms.PictureBox
        Me.meter6 = New System.Windows.Forms.PictureBox
        Me.meter7 = New System.Windows.Forms.PictureBox
        Me.meter8 = New System.Windows.Forms.PictureBox
        Me.meter9 = New System.Windows.Forms.PictureBox
        Me.meter10 = New System.Windows.Forms.PictureBox
        Me.meter11 = New System.Windows.Forms.PictureBox
        Me.meter12 = New System.Windows.Forms.PictureBox
        Me.meter13 = New System.Windows.Forms.PictureBox
        Me.meter14 = New System.Windows.Forms.PictureBox
        Me.meter15 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        CType(Me.meter1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.meter2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.meter3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.meter4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.meter5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.meter6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.meter7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.meter8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.meter9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.meter10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.meter11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.meter12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.meter13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.meter14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.meter15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'meter1
        '
        Me.meter1.Image = CType(resources.GetObject("meter1.Image"), System.Drawing.Image)
        Me.meter1.Location = New System.Drawing.Point(1, 129)
        Me.meter1.Name = "meter1"
        Me.meter1.Size = New System.Drawing.Size(28, 106)
        Me.meter1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.meter1.TabIndex = 21
        Me.meter1.TabStop = False
        '
        'meter2
        '
        Me.meter2.Image = CType(resources.GetObject("meter2.Image"), System.Drawing.Image)
        Me.meter2.Location = New System.Drawing.Point(1, 120)
        Me.meter2.Name = "meter2"
        Me.meter2.Size = New System.Drawing.Size(28, 106)
        Me.meter2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.meter2.TabIndex = 20
        Me.meter2.TabStop = False
        '
        'meter3
        '
        Me.meter3.Image = CType(resources.GetObject("meter3.Image"), System.Drawing.Image)
        Me.meter3.Location = New System.Drawing.Point(1, 111)
        Me.meter3.Name = "meter3"
        Me.meter3.Size = New System.Drawing.Size(28, 106)
        Me.meter3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.meter3.TabIndex = 19
        Me.meter3.TabStop = False
        '
        'meter4
        '
        Me.meter4.Image = CType(resources.GetObject("meter4.Image"), System.Drawing.Image)
        Me.meter4.Location = New System.Drawing.Point(1, 102)
        Me.meter4.Name = "meter4"
        Me.meter4.Size = New System.Drawing.Size(28, 106)
        Me.meter4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.meter4.TabIndex = 22
        Me.meter4.TabStop = False
        '
        'meter5
        '
        Me.meter5.Image = CType(resources.GetObject("meter5.Image"), System.Drawing.Image)
        Me.meter5.Location = New System.Drawing.Point(1, 93)
        Me.meter5.Name = "meter5"
        Me.meter5.Size = New System.Drawing.Size(28, 106)
        Me.meter5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.meter5.TabIndex = 25
        Me.meter5.TabStop = False
        '
        'meter6
        '
        Me.meter6.Image = CType(resources.GetObject("meter6.Image"), System.Drawing.Image)
        Me.meter6.Location = New System.Drawing.Point(1, 84)
        Me.meter6.Name = "meter6"
        Me.meter6.Size = New System.Drawing.Size(28, 106)
        Me.meter6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.meter6.TabIndex = 24
        Me.meter6.TabStop = False
        '
        'meter7
        '
        Me.meter7.Image = CType(resources.GetObject("meter7.Image"), System.Drawing.Image)
        Me.meter7.Location = New System.Drawing.Point(1, 75)
        Me.meter7.Name = "meter7"
        Me.meter7.Size = New System.Drawing.Size(28, 106)
        Me.meter7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.meter7.TabIndex = 23
        Me.meter7.TabStop = False
        '
        'meter8
        '
        Me.meter8.Image = CType(resources.GetObject("meter8.Image"), System.Drawing.Image)
        Me.meter8.Location = New System.Drawing.Point(1, 66)
        Me.meter8.Name = "meter8"
        Me.meter8.Size = New System.Drawing.Size(28, 106)
        Me.meter8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.meter8.TabIndex = 18
        Me.meter8.TabStop = False
        '
        'meter9
        '
        Me.meter9.Image = CType(resources.GetObject("meter9.Image"), System.Drawing.Image)
        Me.meter9.Location = New System.Drawing.Point(1, 57)
        Me.meter9.Name = "meter9"
        Me.meter9.Size = New System.Drawing.Size(28, 106)
        Me.meter9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.meter9.TabIndex = 13
        Me.meter9.TabStop = False
        '
        'meter10
        '
        Me.meter10.Image = CType(resources.GetObject("meter10.Image"), System.Drawing.Image)
        Me.meter10.Location = New System.Drawing.Point(1, 48)
        Me.meter10.Name = "meter10"
        Me.meter10.Size = New System.Drawing.Size(28, 106)
        Me.meter10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.meter10.TabIndex = 12
        Me.meter10.TabStop = False
        '
        'meter11
        '
        Me.meter11.Image = CType(resources.GetObject("meter11.Image"), System.Drawing.Image)
        Me.meter11.Location = New System.Drawing.Point(1, 39)
        Me.meter11.Name = "meter11"
        Me.meter11.Size = New System.Drawing.Size(28, 106)
        Me.meter11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.meter11.TabIndex = 11
        Me.meter11.TabStop = False
        '
        'meter12
        '
        Me.meter12.Image = CType(resources.GetObject("meter12.Image"), System.Drawing.Image)
        Me.meter12.Location = New System.Drawing.Point(1, 30)
        Me.meter12.Name = "meter12"
        Me.meter12.Size = New System.Drawing.Size(28, 106)
        Me.meter12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.meter12.TabIndex = 14
        Me.meter12.TabStop = False
        '
        'meter13
        '
        Me.meter13.Image = CType(resources.GetObject("meter13.Image"), System.Drawing.Image)
        Me.meter13.Location = New System.Drawing.Point(1, 21)
        Me.meter13.Name = "meter13"
        Me.meter13.Size = New System.Drawing.Size(28, 106)
        Me.meter13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.meter13.TabIndex = 17
        Me.meter13.TabStop = False
        '
        'meter14
        '
        Me.meter14.Image = CType(resources.GetObject("meter14.Image"), System.Drawing.Image)
        Me.meter14.Location = New System.Drawing.Point(1, 12)
        Me.meter14.Name = "meter14"
        Me.meter14.Size = New System.Drawing.Size(28, 106)
        Me.meter14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.meter14.TabIndex = 16
        Me.meter14.TabStop = False
        '
        'meter15
        '
        Me.meter15.Image = CType(resources.GetObject("meter15.Image"), System.Drawing.Image)
        Me.meter15.Location = New System.Drawing.Point(1, 2)
        Me.meter15.Name = "meter15"
        Me.meter15.Size = New System.Drawing.Size(28, 106)
        Me.meter15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.meter15.TabIndex = 15
        Me.meter15.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 236)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 26
        Me.PictureBox1.TabStop = False
        '
        'VMeter
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.meter1)
        Me.Controls.Add(Me.meter2)
        Me.Controls.Add(Me.meter3)
        Me.Controls.Add(Me.meter4)
        Me.Controls.Add(Me.meter5)
        Me.Controls.Add(Me.meter6)
        Me.Controls.Add(Me.meter7)
        Me.Controls.Add(Me.meter8)
        Me.Controls.Add(Me.meter9)
        Me.Controls.Add(Me.meter10)
        Me.Controls.Add(Me.meter11)
        Me.Controls.Add(Me.meter12)
        Me.Controls.Add(Me.meter13)
        Me.Controls.Add(Me.meter14)
        Me.Controls.Add(Me.meter15)
        Me.DoubleBuffered = True
        Me.Name = "VMeter"
        Me.Size = New System.Drawing.Size(31, 236)
        CType(Me.meter1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.meter2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.meter3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.meter4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.meter5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.meter6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.meter7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.meter8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.meter9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.meter10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.meter11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.meter12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.meter13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.meter14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.meter15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents meter1 As System.Windows.Forms.PictureBox
    Friend WithEvents meter2 As System.Windows.Forms.PictureBox
    Friend WithEvents meter3 As System.Windows.Forms.PictureBox
    Friend WithEvents meter4 As System.Windows.Forms.PictureBox
    Friend WithEvents meter5 As System.Windows.Forms.PictureBox
    Friend WithEvents meter6 As System.Windows.Forms.PictureBox
    Friend WithEvents meter7 As System.Windows.Forms.PictureBox
    Friend WithEvents meter8 As System.Windows.Forms.PictureBox
    Friend WithEvents meter9 As System.Windows.Forms.PictureBox
    Friend WithEvents meter10 As System.Windows.Forms.PictureBox
    Friend WithEvents meter11 As System.Windows.Forms.PictureBox
    Friend WithEvents meter12 As System.Windows.Forms.PictureBox
    Friend WithEvents meter13 As System.Windows.Forms.PictureBox
    Friend WithEvents meter14 As System.Windows.Forms.PictureBox
    Friend WithEvents meter15 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

End Class

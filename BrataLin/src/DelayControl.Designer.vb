<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DelayControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnUP As System.Windows.Forms.Button
    Friend WithEvents btnDOWN As System.Windows.Forms.Button
    Friend WithEvents Label1old As System.Windows.Forms.Label
    Friend WithEvents DelayText As System.Windows.Forms.TextBox
    Friend WithEvents lblNameold As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Timers.Timer

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DelayControl))
        Me.DelayText = New System.Windows.Forms.TextBox()
        Me.btnUP = New System.Windows.Forms.Button()
        Me.btnDOWN = New System.Windows.Forms.Button()
        Me.Label1old = New System.Windows.Forms.Label()
        Me.lblNameold = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Timers.Timer()
        Me.fbypoff = New System.Windows.Forms.PictureBox()
        Me.BPBtn = New System.Windows.Forms.PictureBox()
        Me.plus = New System.Windows.Forms.PictureBox()
        Me.minus = New System.Windows.Forms.PictureBox()
        Me.LightBG = New System.Windows.Forms.PictureBox()
        Me.darkblue = New System.Windows.Forms.PictureBox()
        Me.lightblue = New System.Windows.Forms.PictureBox()
        Me.plusimg = New System.Windows.Forms.PictureBox()
        Me.minusimg = New System.Windows.Forms.PictureBox()
        Me.DelayFeet = New System.Windows.Forms.TextBox()
        Me.DelayMeters = New System.Windows.Forms.TextBox()
        Me.lblName = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.TextBox()
        Me.Polimg = New System.Windows.Forms.PictureBox()
        Me.PolBtn = New System.Windows.Forms.PictureBox()
        CType(Me.Timer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fbypoff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BPBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.plus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.minus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LightBG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.darkblue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lightblue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.plusimg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.minusimg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Polimg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PolBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DelayText
        '
        Me.DelayText.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.DelayText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DelayText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DelayText.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.DelayText.Location = New System.Drawing.Point(5, 22)
        Me.DelayText.Name = "DelayText"
        Me.DelayText.Size = New System.Drawing.Size(73, 13)
        Me.DelayText.TabIndex = 1
        Me.DelayText.Tag = "0"
        Me.DelayText.Text = "000.000 mS"
        Me.DelayText.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnUP
        '
        Me.btnUP.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUP.Location = New System.Drawing.Point(97, 95)
        Me.btnUP.Name = "btnUP"
        Me.btnUP.Size = New System.Drawing.Size(36, 24)
        Me.btnUP.TabIndex = 1
        Me.btnUP.TabStop = False
        Me.btnUP.Text = "+"
        '
        'btnDOWN
        '
        Me.btnDOWN.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDOWN.Location = New System.Drawing.Point(235, 103)
        Me.btnDOWN.Name = "btnDOWN"
        Me.btnDOWN.Size = New System.Drawing.Size(36, 24)
        Me.btnDOWN.TabIndex = 2
        Me.btnDOWN.TabStop = False
        Me.btnDOWN.Text = "-"
        '
        'Label1old
        '
        Me.Label1old.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label1old.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1old.ForeColor = System.Drawing.Color.White
        Me.Label1old.Location = New System.Drawing.Point(108, 64)
        Me.Label1old.Name = "Label1old"
        Me.Label1old.Size = New System.Drawing.Size(14, 15)
        Me.Label1old.TabIndex = 5
        Me.Label1old.Text = "1"
        Me.Label1old.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblNameold
        '
        Me.lblNameold.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.lblNameold.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNameold.ForeColor = System.Drawing.Color.Black
        Me.lblNameold.Location = New System.Drawing.Point(95, 38)
        Me.lblNameold.Name = "lblNameold"
        Me.lblNameold.Size = New System.Drawing.Size(64, 17)
        Me.lblNameold.TabIndex = 0
        Me.lblNameold.Text = "Name"
        Me.lblNameold.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.SynchronizingObject = Me
        '
        'fbypoff
        '
        Me.fbypoff.BackgroundImage = CType(resources.GetObject("fbypoff.BackgroundImage"), System.Drawing.Image)
        Me.fbypoff.Image = CType(resources.GetObject("fbypoff.Image"), System.Drawing.Image)
        Me.fbypoff.Location = New System.Drawing.Point(60, 149)
        Me.fbypoff.Name = "fbypoff"
        Me.fbypoff.Size = New System.Drawing.Size(81, 21)
        Me.fbypoff.TabIndex = 159
        Me.fbypoff.TabStop = False
        Me.fbypoff.Visible = False
        '
        'BPBtn
        '
        Me.BPBtn.BackgroundImage = CType(resources.GetObject("BPBtn.BackgroundImage"), System.Drawing.Image)
        Me.BPBtn.Image = CType(resources.GetObject("BPBtn.Image"), System.Drawing.Image)
        Me.BPBtn.Location = New System.Drawing.Point(5, 86)
        Me.BPBtn.Name = "BPBtn"
        Me.BPBtn.Size = New System.Drawing.Size(76, 19)
        Me.BPBtn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.BPBtn.TabIndex = 161
        Me.BPBtn.TabStop = False
        '
        'plus
        '
        Me.plus.Image = CType(resources.GetObject("plus.Image"), System.Drawing.Image)
        Me.plus.Location = New System.Drawing.Point(5, 62)
        Me.plus.Name = "plus"
        Me.plus.Size = New System.Drawing.Size(37, 19)
        Me.plus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.plus.TabIndex = 162
        Me.plus.TabStop = False
        '
        'minus
        '
        Me.minus.Image = CType(resources.GetObject("minus.Image"), System.Drawing.Image)
        Me.minus.Location = New System.Drawing.Point(46, 62)
        Me.minus.Name = "minus"
        Me.minus.Size = New System.Drawing.Size(35, 19)
        Me.minus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.minus.TabIndex = 163
        Me.minus.TabStop = False
        '
        'LightBG
        '
        Me.LightBG.Image = CType(resources.GetObject("LightBG.Image"), System.Drawing.Image)
        Me.LightBG.Location = New System.Drawing.Point(191, 17)
        Me.LightBG.Name = "LightBG"
        Me.LightBG.Size = New System.Drawing.Size(100, 128)
        Me.LightBG.TabIndex = 164
        Me.LightBG.TabStop = False
        '
        'darkblue
        '
        Me.darkblue.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.darkblue.Image = CType(resources.GetObject("darkblue.Image"), System.Drawing.Image)
        Me.darkblue.Location = New System.Drawing.Point(295, 19)
        Me.darkblue.Name = "darkblue"
        Me.darkblue.Size = New System.Drawing.Size(106, 119)
        Me.darkblue.TabIndex = 164
        Me.darkblue.TabStop = False
        '
        'lightblue
        '
        Me.lightblue.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.lightblue.Image = CType(resources.GetObject("lightblue.Image"), System.Drawing.Image)
        Me.lightblue.Location = New System.Drawing.Point(189, 143)
        Me.lightblue.Name = "lightblue"
        Me.lightblue.Size = New System.Drawing.Size(100, 115)
        Me.lightblue.TabIndex = 164
        Me.lightblue.TabStop = False
        '
        'plusimg
        '
        Me.plusimg.BackgroundImage = CType(resources.GetObject("plusimg.BackgroundImage"), System.Drawing.Image)
        Me.plusimg.Image = CType(resources.GetObject("plusimg.Image"), System.Drawing.Image)
        Me.plusimg.Location = New System.Drawing.Point(323, 259)
        Me.plusimg.Name = "plusimg"
        Me.plusimg.Size = New System.Drawing.Size(100, 50)
        Me.plusimg.TabIndex = 165
        Me.plusimg.TabStop = False
        '
        'minusimg
        '
        Me.minusimg.BackgroundImage = CType(resources.GetObject("minusimg.BackgroundImage"), System.Drawing.Image)
        Me.minusimg.Image = CType(resources.GetObject("minusimg.Image"), System.Drawing.Image)
        Me.minusimg.Location = New System.Drawing.Point(319, 246)
        Me.minusimg.Name = "minusimg"
        Me.minusimg.Size = New System.Drawing.Size(100, 50)
        Me.minusimg.TabIndex = 166
        Me.minusimg.TabStop = False
        '
        'DelayFeet
        '
        Me.DelayFeet.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.DelayFeet.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DelayFeet.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DelayFeet.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.DelayFeet.Location = New System.Drawing.Point(5, 34)
        Me.DelayFeet.Name = "DelayFeet"
        Me.DelayFeet.Size = New System.Drawing.Size(73, 13)
        Me.DelayFeet.TabIndex = 0
        Me.DelayFeet.TabStop = False
        Me.DelayFeet.Tag = "1"
        Me.DelayFeet.Text = "000.000 mS"
        Me.DelayFeet.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DelayMeters
        '
        Me.DelayMeters.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.DelayMeters.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DelayMeters.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DelayMeters.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.DelayMeters.Location = New System.Drawing.Point(5, 46)
        Me.DelayMeters.Name = "DelayMeters"
        Me.DelayMeters.Size = New System.Drawing.Size(73, 13)
        Me.DelayMeters.TabIndex = 0
        Me.DelayMeters.TabStop = False
        Me.DelayMeters.Tag = "2"
        Me.DelayMeters.Text = "000.000 mS"
        Me.DelayMeters.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblName
        '
        Me.lblName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(16, 6)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(64, 13)
        Me.lblName.TabIndex = 167
        Me.lblName.TabStop = False
        Me.lblName.Text = "IN 1"
        Me.lblName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'label1
        '
        Me.label1.BackColor = System.Drawing.Color.Gray
        Me.label1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.ForeColor = System.Drawing.SystemColors.Window
        Me.label1.Location = New System.Drawing.Point(1, 6)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(14, 13)
        Me.label1.TabIndex = 168
        Me.label1.TabStop = False
        Me.label1.Text = "1"
        Me.label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Polimg
        '
        Me.Polimg.BackgroundImage = CType(resources.GetObject("Polimg.BackgroundImage"), System.Drawing.Image)
        Me.Polimg.Image = CType(resources.GetObject("Polimg.Image"), System.Drawing.Image)
        Me.Polimg.Location = New System.Drawing.Point(70, 241)
        Me.Polimg.Name = "Polimg"
        Me.Polimg.Size = New System.Drawing.Size(76, 19)
        Me.Polimg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Polimg.TabIndex = 169
        Me.Polimg.TabStop = False
        '
        'PolBtn
        '
        Me.PolBtn.Image = CType(resources.GetObject("PolBtn.Image"), System.Drawing.Image)
        Me.PolBtn.Location = New System.Drawing.Point(5, 109)
        Me.PolBtn.Name = "PolBtn"
        Me.PolBtn.Size = New System.Drawing.Size(76, 19)
        Me.PolBtn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PolBtn.TabIndex = 170
        Me.PolBtn.TabStop = False
        '
        'DelayControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Lime
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Controls.Add(Me.PolBtn)
        Me.Controls.Add(Me.Polimg)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.minusimg)
        Me.Controls.Add(Me.plusimg)
        Me.Controls.Add(Me.lightblue)
        Me.Controls.Add(Me.darkblue)
        Me.Controls.Add(Me.LightBG)
        Me.Controls.Add(Me.minus)
        Me.Controls.Add(Me.plus)
        Me.Controls.Add(Me.BPBtn)
        Me.Controls.Add(Me.fbypoff)
        Me.Controls.Add(Me.lblNameold)
        Me.Controls.Add(Me.Label1old)
        Me.Controls.Add(Me.btnDOWN)
        Me.Controls.Add(Me.btnUP)
        Me.Controls.Add(Me.DelayMeters)
        Me.Controls.Add(Me.DelayFeet)
        Me.Controls.Add(Me.DelayText)
        Me.DoubleBuffered = True
        Me.Name = "DelayControl"
        Me.Size = New System.Drawing.Size(441, 323)
        CType(Me.Timer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fbypoff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BPBtn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.plus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.minus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LightBG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.darkblue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lightblue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.plusimg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.minusimg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Polimg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PolBtn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents fbypoff As System.Windows.Forms.PictureBox
    Friend WithEvents BPBtn As System.Windows.Forms.PictureBox
    Friend WithEvents minus As System.Windows.Forms.PictureBox
    Friend WithEvents plus As System.Windows.Forms.PictureBox
    Friend WithEvents LightBG As System.Windows.Forms.PictureBox
    Friend WithEvents lightblue As System.Windows.Forms.PictureBox
    Friend WithEvents darkblue As System.Windows.Forms.PictureBox
    Friend WithEvents minusimg As System.Windows.Forms.PictureBox
    Friend WithEvents plusimg As System.Windows.Forms.PictureBox
    Friend WithEvents DelayMeters As System.Windows.Forms.TextBox
    Friend WithEvents DelayFeet As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.TextBox
    Friend WithEvents label1 As System.Windows.Forms.TextBox
    Friend WithEvents PolBtn As System.Windows.Forms.PictureBox
    Friend WithEvents Polimg As System.Windows.Forms.PictureBox
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewMatrix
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NewMatrix))
        Me.MixerBtn = New System.Windows.Forms.PictureBox()
        Me.StatLbl = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.pnlLines = New System.Windows.Forms.Panel()
        Me.mixbtnimg = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NavName = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Lines = New System.Windows.Forms.PictureBox()
        Me.Buttons = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.LastLoadlbl = New System.Windows.Forms.Label()
        Me.MatrixOutStrip8 = New BrataLin.MatrixOutStrip()
        Me.MatrixOutStrip7 = New BrataLin.MatrixOutStrip()
        Me.MatrixOutStrip6 = New BrataLin.MatrixOutStrip()
        Me.MatrixOutStrip5 = New BrataLin.MatrixOutStrip()
        Me.MatrixOutStrip4 = New BrataLin.MatrixOutStrip()
        Me.MatrixOutStrip3 = New BrataLin.MatrixOutStrip()
        Me.MatrixOutStrip2 = New BrataLin.MatrixOutStrip()
        Me.MatrixOutStrip1 = New BrataLin.MatrixOutStrip()
        Me.MatrixStrip8 = New BrataLin.MatrixStrip()
        Me.MatrixStrip7 = New BrataLin.MatrixStrip()
        Me.MatrixStrip6 = New BrataLin.MatrixStrip()
        Me.MatrixStrip5 = New BrataLin.MatrixStrip()
        Me.MatrixStrip4 = New BrataLin.MatrixStrip()
        Me.MatrixStrip3 = New BrataLin.MatrixStrip()
        Me.MatrixStrip2 = New BrataLin.MatrixStrip()
        Me.MatrixStrip1 = New BrataLin.MatrixStrip()
        Me.MicPreWarning = New System.Windows.Forms.Label()
        Me.MicPreTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.MixerBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLines.SuspendLayout()
        CType(Me.mixbtnimg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lines, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Buttons, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MixerBtn
        '
        Me.MixerBtn.BackgroundImage = CType(resources.GetObject("MixerBtn.BackgroundImage"), System.Drawing.Image)
        Me.MixerBtn.Image = CType(resources.GetObject("MixerBtn.Image"), System.Drawing.Image)
        Me.MixerBtn.Location = New System.Drawing.Point(78, 33)
        Me.MixerBtn.Name = "MixerBtn"
        Me.MixerBtn.Size = New System.Drawing.Size(60, 20)
        Me.MixerBtn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.MixerBtn.TabIndex = 2
        Me.MixerBtn.TabStop = False
        '
        'StatLbl
        '
        Me.StatLbl.BackColor = System.Drawing.Color.Gray
        Me.StatLbl.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatLbl.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.StatLbl.Location = New System.Drawing.Point(113, 7)
        Me.StatLbl.Name = "StatLbl"
        Me.StatLbl.Size = New System.Drawing.Size(464, 18)
        Me.StatLbl.TabIndex = 3
        Me.StatLbl.Text = "Label1"
        Me.StatLbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'pnlLines
        '
        Me.pnlLines.BackColor = System.Drawing.Color.Black
        Me.pnlLines.Controls.Add(Me.mixbtnimg)
        Me.pnlLines.Location = New System.Drawing.Point(379, 84)
        Me.pnlLines.Name = "pnlLines"
        Me.pnlLines.Size = New System.Drawing.Size(210, 573)
        Me.pnlLines.TabIndex = 223
        '
        'mixbtnimg
        '
        Me.mixbtnimg.BackgroundImage = CType(resources.GetObject("mixbtnimg.BackgroundImage"), System.Drawing.Image)
        Me.mixbtnimg.Image = CType(resources.GetObject("mixbtnimg.Image"), System.Drawing.Image)
        Me.mixbtnimg.Location = New System.Drawing.Point(78, 21)
        Me.mixbtnimg.Name = "mixbtnimg"
        Me.mixbtnimg.Size = New System.Drawing.Size(60, 20)
        Me.mixbtnimg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.mixbtnimg.TabIndex = 2
        Me.mixbtnimg.TabStop = False
        Me.mixbtnimg.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(16, 33)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(60, 20)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 224
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gray
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Location = New System.Drawing.Point(17, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 18)
        Me.Label1.TabIndex = 225
        Me.Label1.Text = "System Status:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavName
        '
        Me.NavName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavName.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.NavName.Location = New System.Drawing.Point(140, 33)
        Me.NavName.Name = "NavName"
        Me.NavName.Size = New System.Drawing.Size(270, 21)
        Me.NavName.TabIndex = 226
        Me.NavName.Text = "Navigator Shown: "
        Me.NavName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NavName.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(899, 33)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 20)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 227
        Me.PictureBox2.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label2.Location = New System.Drawing.Point(722, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(168, 15)
        Me.Label2.TabIndex = 228
        Me.Label2.Text = "Current Signal Routing View:"
        '
        'Lines
        '
        Me.Lines.Image = CType(resources.GetObject("Lines.Image"), System.Drawing.Image)
        Me.Lines.Location = New System.Drawing.Point(609, 8)
        Me.Lines.Name = "Lines"
        Me.Lines.Size = New System.Drawing.Size(100, 20)
        Me.Lines.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Lines.TabIndex = 227
        Me.Lines.TabStop = False
        Me.Lines.Visible = False
        '
        'Buttons
        '
        Me.Buttons.Image = CType(resources.GetObject("Buttons.Image"), System.Drawing.Image)
        Me.Buttons.Location = New System.Drawing.Point(609, 30)
        Me.Buttons.Name = "Buttons"
        Me.Buttons.Size = New System.Drawing.Size(100, 20)
        Me.Buttons.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Buttons.TabIndex = 227
        Me.Buttons.TabStop = False
        Me.Buttons.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label3.Location = New System.Drawing.Point(260, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 12)
        Me.Label3.TabIndex = 240
        Me.Label3.Tag = "2"
        Me.Label3.Text = "F2"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label4.Location = New System.Drawing.Point(215, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 12)
        Me.Label4.TabIndex = 240
        Me.Label4.Tag = "2"
        Me.Label4.Text = "F2"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label5.Location = New System.Drawing.Point(169, 61)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 12)
        Me.Label5.TabIndex = 240
        Me.Label5.Tag = "2"
        Me.Label5.Text = "F8"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label6.Location = New System.Drawing.Point(308, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 12)
        Me.Label6.TabIndex = 240
        Me.Label6.Tag = "2"
        Me.Label6.Text = "F3"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label7.Location = New System.Drawing.Point(350, 61)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 12)
        Me.Label7.TabIndex = 240
        Me.Label7.Tag = "2"
        Me.Label7.Text = "F4"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label8.Location = New System.Drawing.Point(602, 61)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 12)
        Me.Label8.TabIndex = 240
        Me.Label8.Tag = "2"
        Me.Label8.Text = "F7"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label9.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label9.Location = New System.Drawing.Point(652, 61)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 12)
        Me.Label9.TabIndex = 240
        Me.Label9.Tag = "2"
        Me.Label9.Text = "F5"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label10.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label10.Location = New System.Drawing.Point(699, 61)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(16, 12)
        Me.Label10.TabIndex = 240
        Me.Label10.Tag = "2"
        Me.Label10.Text = "F5"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label11.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label11.Location = New System.Drawing.Point(743, 61)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 12)
        Me.Label11.TabIndex = 240
        Me.Label11.Tag = "2"
        Me.Label11.Text = "F3"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label12.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label12.Location = New System.Drawing.Point(789, 61)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(16, 12)
        Me.Label12.TabIndex = 240
        Me.Label12.Tag = "2"
        Me.Label12.Text = "F9"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label13.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label13.Location = New System.Drawing.Point(837, 61)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(16, 12)
        Me.Label13.TabIndex = 240
        Me.Label13.Tag = "2"
        Me.Label13.Text = "F6"
        '
        'LastLoadlbl
        '
        Me.LastLoadlbl.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LastLoadlbl.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LastLoadlbl.Location = New System.Drawing.Point(417, 35)
        Me.LastLoadlbl.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LastLoadlbl.Name = "LastLoadlbl"
        Me.LastLoadlbl.Size = New System.Drawing.Size(241, 16)
        Me.LastLoadlbl.TabIndex = 241
        Me.LastLoadlbl.Text = "Last Load: 1: System Default (Edited)"
        Me.LastLoadlbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MatrixOutStrip8
        '
        Me.MatrixOutStrip8.BackgroundImage = CType(resources.GetObject("MatrixOutStrip8.BackgroundImage"), System.Drawing.Image)
        Me.MatrixOutStrip8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MatrixOutStrip8.Location = New System.Drawing.Point(494, 588)
        Me.MatrixOutStrip8.Name = "MatrixOutStrip8"
        Me.MatrixOutStrip8.SetMeter = CType(0, Short)
        Me.MatrixOutStrip8.Size = New System.Drawing.Size(515, 74)
        Me.MatrixOutStrip8.TabIndex = 8
        '
        'MatrixOutStrip7
        '
        Me.MatrixOutStrip7.BackgroundImage = CType(resources.GetObject("MatrixOutStrip7.BackgroundImage"), System.Drawing.Image)
        Me.MatrixOutStrip7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MatrixOutStrip7.Location = New System.Drawing.Point(494, 516)
        Me.MatrixOutStrip7.Name = "MatrixOutStrip7"
        Me.MatrixOutStrip7.SetMeter = CType(0, Short)
        Me.MatrixOutStrip7.Size = New System.Drawing.Size(515, 74)
        Me.MatrixOutStrip7.TabIndex = 7
        '
        'MatrixOutStrip6
        '
        Me.MatrixOutStrip6.BackgroundImage = CType(resources.GetObject("MatrixOutStrip6.BackgroundImage"), System.Drawing.Image)
        Me.MatrixOutStrip6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MatrixOutStrip6.Location = New System.Drawing.Point(494, 446)
        Me.MatrixOutStrip6.Name = "MatrixOutStrip6"
        Me.MatrixOutStrip6.SetMeter = CType(0, Short)
        Me.MatrixOutStrip6.Size = New System.Drawing.Size(515, 74)
        Me.MatrixOutStrip6.TabIndex = 6
        '
        'MatrixOutStrip5
        '
        Me.MatrixOutStrip5.BackgroundImage = CType(resources.GetObject("MatrixOutStrip5.BackgroundImage"), System.Drawing.Image)
        Me.MatrixOutStrip5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MatrixOutStrip5.Location = New System.Drawing.Point(494, 372)
        Me.MatrixOutStrip5.Name = "MatrixOutStrip5"
        Me.MatrixOutStrip5.SetMeter = CType(0, Short)
        Me.MatrixOutStrip5.Size = New System.Drawing.Size(515, 74)
        Me.MatrixOutStrip5.TabIndex = 5
        '
        'MatrixOutStrip4
        '
        Me.MatrixOutStrip4.BackgroundImage = CType(resources.GetObject("MatrixOutStrip4.BackgroundImage"), System.Drawing.Image)
        Me.MatrixOutStrip4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MatrixOutStrip4.Location = New System.Drawing.Point(494, 299)
        Me.MatrixOutStrip4.Name = "MatrixOutStrip4"
        Me.MatrixOutStrip4.SetMeter = CType(0, Short)
        Me.MatrixOutStrip4.Size = New System.Drawing.Size(515, 74)
        Me.MatrixOutStrip4.TabIndex = 4
        '
        'MatrixOutStrip3
        '
        Me.MatrixOutStrip3.BackgroundImage = CType(resources.GetObject("MatrixOutStrip3.BackgroundImage"), System.Drawing.Image)
        Me.MatrixOutStrip3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MatrixOutStrip3.Location = New System.Drawing.Point(494, 227)
        Me.MatrixOutStrip3.Name = "MatrixOutStrip3"
        Me.MatrixOutStrip3.SetMeter = CType(0, Short)
        Me.MatrixOutStrip3.Size = New System.Drawing.Size(515, 74)
        Me.MatrixOutStrip3.TabIndex = 3
        '
        'MatrixOutStrip2
        '
        Me.MatrixOutStrip2.BackgroundImage = CType(resources.GetObject("MatrixOutStrip2.BackgroundImage"), System.Drawing.Image)
        Me.MatrixOutStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MatrixOutStrip2.Location = New System.Drawing.Point(494, 154)
        Me.MatrixOutStrip2.Name = "MatrixOutStrip2"
        Me.MatrixOutStrip2.SetMeter = CType(0, Short)
        Me.MatrixOutStrip2.Size = New System.Drawing.Size(515, 74)
        Me.MatrixOutStrip2.TabIndex = 2
        '
        'MatrixOutStrip1
        '
        Me.MatrixOutStrip1.BackgroundImage = CType(resources.GetObject("MatrixOutStrip1.BackgroundImage"), System.Drawing.Image)
        Me.MatrixOutStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MatrixOutStrip1.Location = New System.Drawing.Point(494, 81)
        Me.MatrixOutStrip1.Name = "MatrixOutStrip1"
        Me.MatrixOutStrip1.SetMeter = CType(0, Short)
        Me.MatrixOutStrip1.Size = New System.Drawing.Size(515, 74)
        Me.MatrixOutStrip1.TabIndex = 1
        '
        'MatrixStrip8
        '
        Me.MatrixStrip8.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.MatrixStrip8.BackgroundImage = CType(resources.GetObject("MatrixStrip8.BackgroundImage"), System.Drawing.Image)
        Me.MatrixStrip8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MatrixStrip8.Location = New System.Drawing.Point(10, 588)
        Me.MatrixStrip8.Name = "MatrixStrip8"
        Me.MatrixStrip8.SetMeter = CType(0, Short)
        Me.MatrixStrip8.Size = New System.Drawing.Size(501, 74)
        Me.MatrixStrip8.TabIndex = 0
        '
        'MatrixStrip7
        '
        Me.MatrixStrip7.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.MatrixStrip7.BackgroundImage = CType(resources.GetObject("MatrixStrip7.BackgroundImage"), System.Drawing.Image)
        Me.MatrixStrip7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MatrixStrip7.Location = New System.Drawing.Point(10, 516)
        Me.MatrixStrip7.Name = "MatrixStrip7"
        Me.MatrixStrip7.SetMeter = CType(0, Short)
        Me.MatrixStrip7.Size = New System.Drawing.Size(501, 74)
        Me.MatrixStrip7.TabIndex = 0
        '
        'MatrixStrip6
        '
        Me.MatrixStrip6.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.MatrixStrip6.BackgroundImage = CType(resources.GetObject("MatrixStrip6.BackgroundImage"), System.Drawing.Image)
        Me.MatrixStrip6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MatrixStrip6.Location = New System.Drawing.Point(10, 446)
        Me.MatrixStrip6.Name = "MatrixStrip6"
        Me.MatrixStrip6.SetMeter = CType(0, Short)
        Me.MatrixStrip6.Size = New System.Drawing.Size(501, 74)
        Me.MatrixStrip6.TabIndex = 0
        '
        'MatrixStrip5
        '
        Me.MatrixStrip5.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.MatrixStrip5.BackgroundImage = CType(resources.GetObject("MatrixStrip5.BackgroundImage"), System.Drawing.Image)
        Me.MatrixStrip5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MatrixStrip5.Location = New System.Drawing.Point(10, 372)
        Me.MatrixStrip5.Name = "MatrixStrip5"
        Me.MatrixStrip5.SetMeter = CType(0, Short)
        Me.MatrixStrip5.Size = New System.Drawing.Size(501, 74)
        Me.MatrixStrip5.TabIndex = 0
        '
        'MatrixStrip4
        '
        Me.MatrixStrip4.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.MatrixStrip4.BackgroundImage = CType(resources.GetObject("MatrixStrip4.BackgroundImage"), System.Drawing.Image)
        Me.MatrixStrip4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MatrixStrip4.Location = New System.Drawing.Point(10, 299)
        Me.MatrixStrip4.Name = "MatrixStrip4"
        Me.MatrixStrip4.SetMeter = CType(0, Short)
        Me.MatrixStrip4.Size = New System.Drawing.Size(501, 74)
        Me.MatrixStrip4.TabIndex = 0
        '
        'MatrixStrip3
        '
        Me.MatrixStrip3.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.MatrixStrip3.BackgroundImage = CType(resources.GetObject("MatrixStrip3.BackgroundImage"), System.Drawing.Image)
        Me.MatrixStrip3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MatrixStrip3.Location = New System.Drawing.Point(10, 227)
        Me.MatrixStrip3.Name = "MatrixStrip3"
        Me.MatrixStrip3.SetMeter = CType(0, Short)
        Me.MatrixStrip3.Size = New System.Drawing.Size(501, 74)
        Me.MatrixStrip3.TabIndex = 0
        '
        'MatrixStrip2
        '
        Me.MatrixStrip2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.MatrixStrip2.BackgroundImage = CType(resources.GetObject("MatrixStrip2.BackgroundImage"), System.Drawing.Image)
        Me.MatrixStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MatrixStrip2.Location = New System.Drawing.Point(10, 154)
        Me.MatrixStrip2.Name = "MatrixStrip2"
        Me.MatrixStrip2.SetMeter = CType(0, Short)
        Me.MatrixStrip2.Size = New System.Drawing.Size(501, 74)
        Me.MatrixStrip2.TabIndex = 0
        '
        'MatrixStrip1
        '
        Me.MatrixStrip1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.MatrixStrip1.BackgroundImage = CType(resources.GetObject("MatrixStrip1.BackgroundImage"), System.Drawing.Image)
        Me.MatrixStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MatrixStrip1.Location = New System.Drawing.Point(10, 81)
        Me.MatrixStrip1.Name = "MatrixStrip1"
        Me.MatrixStrip1.SetMeter = CType(0, Short)
        Me.MatrixStrip1.Size = New System.Drawing.Size(501, 74)
        Me.MatrixStrip1.TabIndex = 0
        '
        'MicPreWarning
        '
        Me.MicPreWarning.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.MicPreWarning.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MicPreWarning.ForeColor = System.Drawing.Color.Red
        Me.MicPreWarning.Location = New System.Drawing.Point(92, 62)
        Me.MicPreWarning.Name = "MicPreWarning"
        Me.MicPreWarning.Size = New System.Drawing.Size(314, 18)
        Me.MicPreWarning.TabIndex = 242
        Me.MicPreWarning.Text = "Verify Mic Preamp Setting on back of Navigator!"
        Me.MicPreWarning.Visible = False
        '
        'MicPreTimer
        '
        Me.MicPreTimer.Interval = 500
        '
        'NewMatrix
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1022, 686)
        Me.Controls.Add(Me.MicPreWarning)
        Me.Controls.Add(Me.LastLoadlbl)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Buttons)
        Me.Controls.Add(Me.Lines)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.NavName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.pnlLines)
        Me.Controls.Add(Me.StatLbl)
        Me.Controls.Add(Me.MixerBtn)
        Me.Controls.Add(Me.MatrixOutStrip8)
        Me.Controls.Add(Me.MatrixOutStrip7)
        Me.Controls.Add(Me.MatrixOutStrip6)
        Me.Controls.Add(Me.MatrixOutStrip5)
        Me.Controls.Add(Me.MatrixOutStrip4)
        Me.Controls.Add(Me.MatrixOutStrip3)
        Me.Controls.Add(Me.MatrixOutStrip2)
        Me.Controls.Add(Me.MatrixOutStrip1)
        Me.Controls.Add(Me.MatrixStrip8)
        Me.Controls.Add(Me.MatrixStrip7)
        Me.Controls.Add(Me.MatrixStrip6)
        Me.Controls.Add(Me.MatrixStrip5)
        Me.Controls.Add(Me.MatrixStrip4)
        Me.Controls.Add(Me.MatrixStrip3)
        Me.Controls.Add(Me.MatrixStrip2)
        Me.Controls.Add(Me.MatrixStrip1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "NewMatrix"
        Me.Text = "NewMatrix"
        CType(Me.MixerBtn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLines.ResumeLayout(False)
        Me.pnlLines.PerformLayout()
        CType(Me.mixbtnimg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lines, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Buttons, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MatrixStrip1 As BrataLin.MatrixStrip
    Friend WithEvents MatrixStrip2 As BrataLin.MatrixStrip
    Friend WithEvents MatrixStrip3 As BrataLin.MatrixStrip
    Friend WithEvents MatrixStrip4 As BrataLin.MatrixStrip
    Friend WithEvents MatrixStrip5 As BrataLin.MatrixStrip
    Friend WithEvents MatrixStrip6 As BrataLin.MatrixStrip
    Friend WithEvents MatrixStrip7 As BrataLin.MatrixStrip
    Friend WithEvents MatrixStrip8 As BrataLin.MatrixStrip
    Friend WithEvents MatrixOutStrip1 As BrataLin.MatrixOutStrip
    Friend WithEvents MatrixOutStrip2 As BrataLin.MatrixOutStrip
    Friend WithEvents MatrixOutStrip3 As BrataLin.MatrixOutStrip
    Friend WithEvents MatrixOutStrip4 As BrataLin.MatrixOutStrip
    Friend WithEvents MatrixOutStrip5 As BrataLin.MatrixOutStrip
    Friend WithEvents MatrixOutStrip6 As BrataLin.MatrixOutStrip
    Friend WithEvents MatrixOutStrip7 As BrataLin.MatrixOutStrip
    Friend WithEvents MatrixOutStrip8 As BrataLin.MatrixOutStrip
    Friend WithEvents MixerBtn As System.Windows.Forms.PictureBox
    Friend WithEvents StatLbl As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents pnlLines As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents mixbtnimg As System.Windows.Forms.PictureBox
    Friend WithEvents NavName As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Lines As System.Windows.Forms.PictureBox
    Friend WithEvents Buttons As System.Windows.Forms.PictureBox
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
    Friend WithEvents LastLoadlbl As System.Windows.Forms.Label
    Friend WithEvents MicPreWarning As System.Windows.Forms.Label
    Friend WithEvents MicPreTimer As System.Windows.Forms.Timer
End Class

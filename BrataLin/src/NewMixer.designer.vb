<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewMixer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NewMixer))
        Me.StatTimer = New System.Windows.Forms.Timer(Me.components)
        Me.MatrixBtn = New System.Windows.Forms.PictureBox()
        Me.StatLbl = New System.Windows.Forms.Label()
        Me.Groups = New System.Windows.Forms.PictureBox()
        Me.OutGroups = New System.Windows.Forms.PictureBox()
        Me.Matrix = New System.Windows.Forms.PictureBox()
        Me.Mixer = New System.Windows.Forms.PictureBox()
        Me.NavName = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.matriximg = New System.Windows.Forms.PictureBox()
        Me.OutputsText = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LastLoadlbl = New System.Windows.Forms.Label()
        Me.MixerOutStrip8 = New BrataLin.MixerOutStrip()
        Me.MixerOutStrip7 = New BrataLin.MixerOutStrip()
        Me.MixerOutStrip6 = New BrataLin.MixerOutStrip()
        Me.MixerOutStrip5 = New BrataLin.MixerOutStrip()
        Me.MixerOutStrip4 = New BrataLin.MixerOutStrip()
        Me.MixerOutStrip3 = New BrataLin.MixerOutStrip()
        Me.MixerOutStrip2 = New BrataLin.MixerOutStrip()
        Me.MixerOutStrip1 = New BrataLin.MixerOutStrip()
        Me.MixerStrip8 = New BrataLin.MixerStrip()
        Me.MixerStrip7 = New BrataLin.MixerStrip()
        Me.MixerStrip6 = New BrataLin.MixerStrip()
        Me.MixerStrip5 = New BrataLin.MixerStrip()
        Me.MixerStrip4 = New BrataLin.MixerStrip()
        Me.MixerStrip3 = New BrataLin.MixerStrip()
        Me.MixerStrip2 = New BrataLin.MixerStrip()
        Me.MixerStrip1 = New BrataLin.MixerStrip()
        Me.MicPreWarning = New System.Windows.Forms.Label()
        Me.MicPreTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.MatrixBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Groups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OutGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Matrix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mixer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.matriximg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OutputsText, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatTimer
        '
        Me.StatTimer.Enabled = True
        '
        'MatrixBtn
        '
        Me.MatrixBtn.Location = New System.Drawing.Point(15, 35)
        Me.MatrixBtn.Name = "MatrixBtn"
        Me.MatrixBtn.Size = New System.Drawing.Size(61, 23)
        Me.MatrixBtn.TabIndex = 2
        Me.MatrixBtn.TabStop = False
        Me.MatrixBtn.Visible = False
        '
        'StatLbl
        '
        Me.StatLbl.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatLbl.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.StatLbl.Location = New System.Drawing.Point(111, 8)
        Me.StatLbl.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.StatLbl.Name = "StatLbl"
        Me.StatLbl.Size = New System.Drawing.Size(371, 14)
        Me.StatLbl.TabIndex = 2
        Me.StatLbl.Text = "System Status"
        Me.StatLbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Groups
        '
        Me.Groups.Image = CType(resources.GetObject("Groups.Image"), System.Drawing.Image)
        Me.Groups.Location = New System.Drawing.Point(766, 33)
        Me.Groups.Margin = New System.Windows.Forms.Padding(2)
        Me.Groups.Name = "Groups"
        Me.Groups.Size = New System.Drawing.Size(111, 20)
        Me.Groups.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Groups.TabIndex = 9
        Me.Groups.TabStop = False
        '
        'OutGroups
        '
        Me.OutGroups.Image = CType(resources.GetObject("OutGroups.Image"), System.Drawing.Image)
        Me.OutGroups.Location = New System.Drawing.Point(884, 33)
        Me.OutGroups.Margin = New System.Windows.Forms.Padding(2)
        Me.OutGroups.Name = "OutGroups"
        Me.OutGroups.Size = New System.Drawing.Size(126, 20)
        Me.OutGroups.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.OutGroups.TabIndex = 9
        Me.OutGroups.TabStop = False
        '
        'Matrix
        '
        Me.Matrix.BackgroundImage = CType(resources.GetObject("Matrix.BackgroundImage"), System.Drawing.Image)
        Me.Matrix.Image = CType(resources.GetObject("Matrix.Image"), System.Drawing.Image)
        Me.Matrix.Location = New System.Drawing.Point(14, 32)
        Me.Matrix.Margin = New System.Windows.Forms.Padding(2)
        Me.Matrix.Name = "Matrix"
        Me.Matrix.Size = New System.Drawing.Size(60, 20)
        Me.Matrix.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Matrix.TabIndex = 10
        Me.Matrix.TabStop = False
        '
        'Mixer
        '
        Me.Mixer.Image = CType(resources.GetObject("Mixer.Image"), System.Drawing.Image)
        Me.Mixer.Location = New System.Drawing.Point(75, 32)
        Me.Mixer.Margin = New System.Windows.Forms.Padding(2)
        Me.Mixer.Name = "Mixer"
        Me.Mixer.Size = New System.Drawing.Size(60, 20)
        Me.Mixer.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Mixer.TabIndex = 10
        Me.Mixer.TabStop = False
        '
        'NavName
        '
        Me.NavName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavName.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.NavName.Location = New System.Drawing.Point(137, 34)
        Me.NavName.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.NavName.Name = "NavName"
        Me.NavName.Size = New System.Drawing.Size(278, 14)
        Me.NavName.TabIndex = 2
        Me.NavName.Text = "Navigator Shown: "
        Me.NavName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NavName.Visible = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label2.Location = New System.Drawing.Point(14, 8)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 14)
        Me.Label2.TabIndex = 227
        Me.Label2.Text = "System Status:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'matriximg
        '
        Me.matriximg.Image = CType(resources.GetObject("matriximg.Image"), System.Drawing.Image)
        Me.matriximg.Location = New System.Drawing.Point(113, 31)
        Me.matriximg.Margin = New System.Windows.Forms.Padding(2)
        Me.matriximg.Name = "matriximg"
        Me.matriximg.Size = New System.Drawing.Size(60, 20)
        Me.matriximg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.matriximg.TabIndex = 10
        Me.matriximg.TabStop = False
        Me.matriximg.Visible = False
        '
        'OutputsText
        '
        Me.OutputsText.Image = CType(resources.GetObject("OutputsText.Image"), System.Drawing.Image)
        Me.OutputsText.Location = New System.Drawing.Point(541, 61)
        Me.OutputsText.Margin = New System.Windows.Forms.Padding(2)
        Me.OutputsText.Name = "OutputsText"
        Me.OutputsText.Size = New System.Drawing.Size(88, 18)
        Me.OutputsText.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.OutputsText.TabIndex = 238
        Me.OutputsText.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label1.Location = New System.Drawing.Point(481, 135)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(19, 13)
        Me.Label1.TabIndex = 239
        Me.Label1.Tag = "2"
        Me.Label1.Text = "F2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label3.Location = New System.Drawing.Point(521, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 13)
        Me.Label3.TabIndex = 239
        Me.Label3.Tag = "3"
        Me.Label3.Text = "F5"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label4.Location = New System.Drawing.Point(481, 173)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(19, 13)
        Me.Label4.TabIndex = 239
        Me.Label4.Tag = "2"
        Me.Label4.Text = "F2"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label5.Location = New System.Drawing.Point(481, 212)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(19, 13)
        Me.Label5.TabIndex = 239
        Me.Label5.Tag = "5"
        Me.Label5.Text = "F3"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label6.Location = New System.Drawing.Point(481, 248)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 13)
        Me.Label6.TabIndex = 239
        Me.Label6.Tag = "6"
        Me.Label6.Text = "F4"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label7.Location = New System.Drawing.Point(521, 212)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(19, 13)
        Me.Label7.TabIndex = 239
        Me.Label7.Tag = "7"
        Me.Label7.Text = "F6"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label8.Location = New System.Drawing.Point(521, 248)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(19, 13)
        Me.Label8.TabIndex = 239
        Me.Label8.Tag = "8"
        Me.Label8.Text = "F7"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label9.Location = New System.Drawing.Point(521, 135)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(19, 13)
        Me.Label9.TabIndex = 239
        Me.Label9.Tag = "3"
        Me.Label9.Text = "F5"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label10.Location = New System.Drawing.Point(521, 173)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(19, 13)
        Me.Label10.TabIndex = 239
        Me.Label10.Tag = "5"
        Me.Label10.Text = "F3"
        '
        'LastLoadlbl
        '
        Me.LastLoadlbl.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LastLoadlbl.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LastLoadlbl.Location = New System.Drawing.Point(421, 33)
        Me.LastLoadlbl.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LastLoadlbl.Name = "LastLoadlbl"
        Me.LastLoadlbl.Size = New System.Drawing.Size(229, 17)
        Me.LastLoadlbl.TabIndex = 2
        Me.LastLoadlbl.Text = "Last Load: 1: System Default (Edited)"
        Me.LastLoadlbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MixerOutStrip8
        '
        Me.MixerOutStrip8.BackgroundImage = CType(resources.GetObject("MixerOutStrip8.BackgroundImage"), System.Drawing.Image)
        Me.MixerOutStrip8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MixerOutStrip8.ClearGroups = Nothing
        Me.MixerOutStrip8.GetGroup = 0
        Me.MixerOutStrip8.Location = New System.Drawing.Point(954, 83)
        Me.MixerOutStrip8.Name = "MixerOutStrip8"
        Me.MixerOutStrip8.SetCnum = Nothing
        Me.MixerOutStrip8.SetMeter = 0
        Me.MixerOutStrip8.Size = New System.Drawing.Size(59, 575)
        Me.MixerOutStrip8.TabIndex = 237
        Me.MixerOutStrip8.Visible = False
        '
        'MixerOutStrip7
        '
        Me.MixerOutStrip7.BackgroundImage = CType(resources.GetObject("MixerOutStrip7.BackgroundImage"), System.Drawing.Image)
        Me.MixerOutStrip7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MixerOutStrip7.ClearGroups = Nothing
        Me.MixerOutStrip7.GetGroup = 0
        Me.MixerOutStrip7.Location = New System.Drawing.Point(895, 83)
        Me.MixerOutStrip7.Name = "MixerOutStrip7"
        Me.MixerOutStrip7.SetCnum = Nothing
        Me.MixerOutStrip7.SetMeter = 0
        Me.MixerOutStrip7.Size = New System.Drawing.Size(59, 575)
        Me.MixerOutStrip7.TabIndex = 237
        Me.MixerOutStrip7.Visible = False
        '
        'MixerOutStrip6
        '
        Me.MixerOutStrip6.BackgroundImage = CType(resources.GetObject("MixerOutStrip6.BackgroundImage"), System.Drawing.Image)
        Me.MixerOutStrip6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MixerOutStrip6.ClearGroups = Nothing
        Me.MixerOutStrip6.GetGroup = 0
        Me.MixerOutStrip6.Location = New System.Drawing.Point(836, 83)
        Me.MixerOutStrip6.Name = "MixerOutStrip6"
        Me.MixerOutStrip6.SetCnum = Nothing
        Me.MixerOutStrip6.SetMeter = 0
        Me.MixerOutStrip6.Size = New System.Drawing.Size(59, 575)
        Me.MixerOutStrip6.TabIndex = 237
        Me.MixerOutStrip6.Visible = False
        '
        'MixerOutStrip5
        '
        Me.MixerOutStrip5.BackgroundImage = CType(resources.GetObject("MixerOutStrip5.BackgroundImage"), System.Drawing.Image)
        Me.MixerOutStrip5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MixerOutStrip5.ClearGroups = Nothing
        Me.MixerOutStrip5.GetGroup = 0
        Me.MixerOutStrip5.Location = New System.Drawing.Point(777, 83)
        Me.MixerOutStrip5.Name = "MixerOutStrip5"
        Me.MixerOutStrip5.SetCnum = Nothing
        Me.MixerOutStrip5.SetMeter = 0
        Me.MixerOutStrip5.Size = New System.Drawing.Size(59, 575)
        Me.MixerOutStrip5.TabIndex = 237
        Me.MixerOutStrip5.Visible = False
        '
        'MixerOutStrip4
        '
        Me.MixerOutStrip4.BackgroundImage = CType(resources.GetObject("MixerOutStrip4.BackgroundImage"), System.Drawing.Image)
        Me.MixerOutStrip4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MixerOutStrip4.ClearGroups = Nothing
        Me.MixerOutStrip4.GetGroup = 0
        Me.MixerOutStrip4.Location = New System.Drawing.Point(718, 83)
        Me.MixerOutStrip4.Name = "MixerOutStrip4"
        Me.MixerOutStrip4.SetCnum = Nothing
        Me.MixerOutStrip4.SetMeter = 0
        Me.MixerOutStrip4.Size = New System.Drawing.Size(59, 575)
        Me.MixerOutStrip4.TabIndex = 237
        Me.MixerOutStrip4.Visible = False
        '
        'MixerOutStrip3
        '
        Me.MixerOutStrip3.BackgroundImage = CType(resources.GetObject("MixerOutStrip3.BackgroundImage"), System.Drawing.Image)
        Me.MixerOutStrip3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MixerOutStrip3.ClearGroups = Nothing
        Me.MixerOutStrip3.GetGroup = 0
        Me.MixerOutStrip3.Location = New System.Drawing.Point(659, 83)
        Me.MixerOutStrip3.Name = "MixerOutStrip3"
        Me.MixerOutStrip3.SetCnum = Nothing
        Me.MixerOutStrip3.SetMeter = 0
        Me.MixerOutStrip3.Size = New System.Drawing.Size(59, 575)
        Me.MixerOutStrip3.TabIndex = 237
        Me.MixerOutStrip3.Visible = False
        '
        'MixerOutStrip2
        '
        Me.MixerOutStrip2.BackgroundImage = CType(resources.GetObject("MixerOutStrip2.BackgroundImage"), System.Drawing.Image)
        Me.MixerOutStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MixerOutStrip2.ClearGroups = Nothing
        Me.MixerOutStrip2.GetGroup = 0
        Me.MixerOutStrip2.Location = New System.Drawing.Point(600, 83)
        Me.MixerOutStrip2.Name = "MixerOutStrip2"
        Me.MixerOutStrip2.SetCnum = Nothing
        Me.MixerOutStrip2.SetMeter = 0
        Me.MixerOutStrip2.Size = New System.Drawing.Size(59, 575)
        Me.MixerOutStrip2.TabIndex = 237
        Me.MixerOutStrip2.Visible = False
        '
        'MixerOutStrip1
        '
        Me.MixerOutStrip1.BackgroundImage = CType(resources.GetObject("MixerOutStrip1.BackgroundImage"), System.Drawing.Image)
        Me.MixerOutStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MixerOutStrip1.ClearGroups = Nothing
        Me.MixerOutStrip1.GetGroup = 0
        Me.MixerOutStrip1.Location = New System.Drawing.Point(541, 83)
        Me.MixerOutStrip1.Name = "MixerOutStrip1"
        Me.MixerOutStrip1.SetCnum = Nothing
        Me.MixerOutStrip1.SetMeter = 0
        Me.MixerOutStrip1.Size = New System.Drawing.Size(59, 575)
        Me.MixerOutStrip1.TabIndex = 237
        Me.MixerOutStrip1.Visible = False
        '
        'MixerStrip8
        '
        Me.MixerStrip8.BackgroundImage = CType(resources.GetObject("MixerStrip8.BackgroundImage"), System.Drawing.Image)
        Me.MixerStrip8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MixerStrip8.ClearGroups = Nothing
        Me.MixerStrip8.GetGroup = 0
        Me.MixerStrip8.Location = New System.Drawing.Point(421, 83)
        Me.MixerStrip8.Margin = New System.Windows.Forms.Padding(4)
        Me.MixerStrip8.Name = "MixerStrip8"
        Me.MixerStrip8.SetCnum = Nothing
        Me.MixerStrip8.SetMeter = 0
        Me.MixerStrip8.Size = New System.Drawing.Size(59, 575)
        Me.MixerStrip8.TabIndex = 236
        Me.MixerStrip8.Visible = False
        '
        'MixerStrip7
        '
        Me.MixerStrip7.BackgroundImage = CType(resources.GetObject("MixerStrip7.BackgroundImage"), System.Drawing.Image)
        Me.MixerStrip7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MixerStrip7.ClearGroups = Nothing
        Me.MixerStrip7.GetGroup = 0
        Me.MixerStrip7.Location = New System.Drawing.Point(362, 83)
        Me.MixerStrip7.Margin = New System.Windows.Forms.Padding(4)
        Me.MixerStrip7.Name = "MixerStrip7"
        Me.MixerStrip7.SetCnum = Nothing
        Me.MixerStrip7.SetMeter = 0
        Me.MixerStrip7.Size = New System.Drawing.Size(59, 575)
        Me.MixerStrip7.TabIndex = 236
        Me.MixerStrip7.Visible = False
        '
        'MixerStrip6
        '
        Me.MixerStrip6.BackgroundImage = CType(resources.GetObject("MixerStrip6.BackgroundImage"), System.Drawing.Image)
        Me.MixerStrip6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MixerStrip6.ClearGroups = Nothing
        Me.MixerStrip6.GetGroup = 0
        Me.MixerStrip6.Location = New System.Drawing.Point(303, 83)
        Me.MixerStrip6.Margin = New System.Windows.Forms.Padding(4)
        Me.MixerStrip6.Name = "MixerStrip6"
        Me.MixerStrip6.SetCnum = Nothing
        Me.MixerStrip6.SetMeter = 0
        Me.MixerStrip6.Size = New System.Drawing.Size(59, 575)
        Me.MixerStrip6.TabIndex = 236
        Me.MixerStrip6.Visible = False
        '
        'MixerStrip5
        '
        Me.MixerStrip5.BackgroundImage = CType(resources.GetObject("MixerStrip5.BackgroundImage"), System.Drawing.Image)
        Me.MixerStrip5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MixerStrip5.ClearGroups = Nothing
        Me.MixerStrip5.GetGroup = 0
        Me.MixerStrip5.Location = New System.Drawing.Point(244, 83)
        Me.MixerStrip5.Margin = New System.Windows.Forms.Padding(4)
        Me.MixerStrip5.Name = "MixerStrip5"
        Me.MixerStrip5.SetCnum = Nothing
        Me.MixerStrip5.SetMeter = 0
        Me.MixerStrip5.Size = New System.Drawing.Size(59, 575)
        Me.MixerStrip5.TabIndex = 236
        Me.MixerStrip5.Visible = False
        '
        'MixerStrip4
        '
        Me.MixerStrip4.BackgroundImage = CType(resources.GetObject("MixerStrip4.BackgroundImage"), System.Drawing.Image)
        Me.MixerStrip4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MixerStrip4.ClearGroups = Nothing
        Me.MixerStrip4.GetGroup = 0
        Me.MixerStrip4.Location = New System.Drawing.Point(185, 83)
        Me.MixerStrip4.Margin = New System.Windows.Forms.Padding(4)
        Me.MixerStrip4.Name = "MixerStrip4"
        Me.MixerStrip4.SetCnum = Nothing
        Me.MixerStrip4.SetMeter = 0
        Me.MixerStrip4.Size = New System.Drawing.Size(59, 575)
        Me.MixerStrip4.TabIndex = 236
        Me.MixerStrip4.Visible = False
        '
        'MixerStrip3
        '
        Me.MixerStrip3.BackgroundImage = CType(resources.GetObject("MixerStrip3.BackgroundImage"), System.Drawing.Image)
        Me.MixerStrip3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MixerStrip3.ClearGroups = Nothing
        Me.MixerStrip3.GetGroup = 0
        Me.MixerStrip3.Location = New System.Drawing.Point(126, 83)
        Me.MixerStrip3.Margin = New System.Windows.Forms.Padding(4)
        Me.MixerStrip3.Name = "MixerStrip3"
        Me.MixerStrip3.SetCnum = Nothing
        Me.MixerStrip3.SetMeter = 0
        Me.MixerStrip3.Size = New System.Drawing.Size(59, 575)
        Me.MixerStrip3.TabIndex = 236
        Me.MixerStrip3.Visible = False
        '
        'MixerStrip2
        '
        Me.MixerStrip2.BackgroundImage = CType(resources.GetObject("MixerStrip2.BackgroundImage"), System.Drawing.Image)
        Me.MixerStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MixerStrip2.ClearGroups = Nothing
        Me.MixerStrip2.GetGroup = 0
        Me.MixerStrip2.Location = New System.Drawing.Point(67, 83)
        Me.MixerStrip2.Margin = New System.Windows.Forms.Padding(4)
        Me.MixerStrip2.Name = "MixerStrip2"
        Me.MixerStrip2.SetCnum = Nothing
        Me.MixerStrip2.SetMeter = 0
        Me.MixerStrip2.Size = New System.Drawing.Size(59, 575)
        Me.MixerStrip2.TabIndex = 236
        Me.MixerStrip2.Visible = False
        '
        'MixerStrip1
        '
        Me.MixerStrip1.BackgroundImage = CType(resources.GetObject("MixerStrip1.BackgroundImage"), System.Drawing.Image)
        Me.MixerStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MixerStrip1.ClearGroups = Nothing
        Me.MixerStrip1.GetGroup = 0
        Me.MixerStrip1.Location = New System.Drawing.Point(8, 83)
        Me.MixerStrip1.Margin = New System.Windows.Forms.Padding(4)
        Me.MixerStrip1.Name = "MixerStrip1"
        Me.MixerStrip1.SetCnum = Nothing
        Me.MixerStrip1.SetMeter = 0
        Me.MixerStrip1.Size = New System.Drawing.Size(59, 575)
        Me.MixerStrip1.TabIndex = 236
        Me.MixerStrip1.Visible = False
        '
        'MicPreWarning
        '
        Me.MicPreWarning.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.MicPreWarning.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MicPreWarning.ForeColor = System.Drawing.Color.Red
        Me.MicPreWarning.Location = New System.Drawing.Point(89, 61)
        Me.MicPreWarning.Name = "MicPreWarning"
        Me.MicPreWarning.Size = New System.Drawing.Size(314, 18)
        Me.MicPreWarning.TabIndex = 240
        Me.MicPreWarning.Text = "Verify Mic Preamp Setting on back of Navigator!"
        Me.MicPreWarning.Visible = False
        '
        'MicPreTimer
        '
        Me.MicPreTimer.Interval = 500
        '
        'NewMixer
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1019, 667)
        Me.Controls.Add(Me.MicPreWarning)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.OutputsText)
        Me.Controls.Add(Me.MixerOutStrip8)
        Me.Controls.Add(Me.MixerOutStrip7)
        Me.Controls.Add(Me.MixerOutStrip6)
        Me.Controls.Add(Me.MixerOutStrip5)
        Me.Controls.Add(Me.MixerOutStrip4)
        Me.Controls.Add(Me.MixerOutStrip3)
        Me.Controls.Add(Me.MixerOutStrip2)
        Me.Controls.Add(Me.MixerOutStrip1)
        Me.Controls.Add(Me.MixerStrip8)
        Me.Controls.Add(Me.MixerStrip7)
        Me.Controls.Add(Me.MixerStrip6)
        Me.Controls.Add(Me.MixerStrip5)
        Me.Controls.Add(Me.MixerStrip4)
        Me.Controls.Add(Me.MixerStrip3)
        Me.Controls.Add(Me.MixerStrip2)
        Me.Controls.Add(Me.MixerStrip1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Mixer)
        Me.Controls.Add(Me.matriximg)
        Me.Controls.Add(Me.Matrix)
        Me.Controls.Add(Me.OutGroups)
        Me.Controls.Add(Me.Groups)
        Me.Controls.Add(Me.LastLoadlbl)
        Me.Controls.Add(Me.NavName)
        Me.Controls.Add(Me.StatLbl)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "NewMixer"
        CType(Me.MatrixBtn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Groups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OutGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Matrix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mixer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.matriximg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OutputsText, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatTimer As System.Windows.Forms.Timer
    Friend WithEvents MatrixBtn As System.Windows.Forms.PictureBox
    Friend WithEvents StatLbl As System.Windows.Forms.Label
    Friend WithEvents Groups As System.Windows.Forms.PictureBox
    Friend WithEvents OutGroups As System.Windows.Forms.PictureBox
    Friend WithEvents Matrix As System.Windows.Forms.PictureBox
    Friend WithEvents Mixer As System.Windows.Forms.PictureBox
    Friend WithEvents NavName As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents matriximg As System.Windows.Forms.PictureBox
    Friend WithEvents MixerStrip1 As BrataLin.MixerStrip
    Friend WithEvents MixerStrip2 As BrataLin.MixerStrip
    Friend WithEvents MixerStrip3 As BrataLin.MixerStrip
    Friend WithEvents MixerStrip4 As BrataLin.MixerStrip
    Friend WithEvents MixerStrip5 As BrataLin.MixerStrip
    Friend WithEvents MixerStrip6 As BrataLin.MixerStrip
    Friend WithEvents MixerStrip7 As BrataLin.MixerStrip
    Friend WithEvents MixerStrip8 As BrataLin.MixerStrip
    Friend WithEvents MixerOutStrip1 As BrataLin.MixerOutStrip
    Friend WithEvents MixerOutStrip2 As BrataLin.MixerOutStrip
    Friend WithEvents MixerOutStrip3 As BrataLin.MixerOutStrip
    Friend WithEvents MixerOutStrip4 As BrataLin.MixerOutStrip
    Friend WithEvents MixerOutStrip5 As BrataLin.MixerOutStrip
    Friend WithEvents MixerOutStrip6 As BrataLin.MixerOutStrip
    Friend WithEvents MixerOutStrip7 As BrataLin.MixerOutStrip
    Friend WithEvents MixerOutStrip8 As BrataLin.MixerOutStrip
    Friend WithEvents OutputsText As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LastLoadlbl As System.Windows.Forms.Label
    Friend WithEvents MicPreWarning As System.Windows.Forms.Label
    Friend WithEvents MicPreTimer As System.Windows.Forms.Timer
End Class

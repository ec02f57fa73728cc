<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MixerStrip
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MixerStrip))
        Me.cmb1 = New System.Windows.Forms.ComboBox
        Me.GainVal = New System.Windows.Forms.TextBox
        Me.TrimKnobImg = New System.Windows.Forms.PictureBox
        Me.TrimValueText = New System.Windows.Forms.Label
        Me.trimknoboff = New System.Windows.Forms.PictureBox
        CType(Me.TrimKnobImg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trimknoboff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmb1
        '
        Me.cmb1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb1.FormattingEnabled = True
        Me.cmb1.Location = New System.Drawing.Point(1, 552)
        Me.cmb1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb1.Name = "cmb1"
        Me.cmb1.Size = New System.Drawing.Size(58, 21)
        Me.cmb1.TabIndex = 7
        Me.cmb1.TabStop = False
        '
        'GainVal
        '
        Me.GainVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GainVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GainVal.Location = New System.Drawing.Point(1, 309)
        Me.GainVal.Name = "GainVal"
        Me.GainVal.Size = New System.Drawing.Size(58, 22)
        Me.GainVal.TabIndex = 1
        Me.GainVal.Text = "0.00"
        Me.GainVal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TrimKnobImg
        '
        Me.TrimKnobImg.Image = CType(resources.GetObject("TrimKnobImg.Image"), System.Drawing.Image)
        Me.TrimKnobImg.Location = New System.Drawing.Point(16, 128)
        Me.TrimKnobImg.Name = "TrimKnobImg"
        Me.TrimKnobImg.Size = New System.Drawing.Size(26, 23)
        Me.TrimKnobImg.TabIndex = 8
        Me.TrimKnobImg.TabStop = False
        Me.TrimKnobImg.Visible = False
        '
        'TrimValueText
        '
        Me.TrimValueText.BackColor = System.Drawing.SystemColors.ControlText
        Me.TrimValueText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrimValueText.ForeColor = System.Drawing.Color.Lime
        Me.TrimValueText.Location = New System.Drawing.Point(-3, 38)
        Me.TrimValueText.Name = "TrimValueText"
        Me.TrimValueText.Size = New System.Drawing.Size(66, 19)
        Me.TrimValueText.TabIndex = 9
        Me.TrimValueText.Text = "0"
        Me.TrimValueText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TrimValueText.Visible = False
        '
        'trimknoboff
        '
        Me.trimknoboff.Image = CType(resources.GetObject("trimknoboff.Image"), System.Drawing.Image)
        Me.trimknoboff.Location = New System.Drawing.Point(16, 154)
        Me.trimknoboff.Name = "trimknoboff"
        Me.trimknoboff.Size = New System.Drawing.Size(26, 23)
        Me.trimknoboff.TabIndex = 8
        Me.trimknoboff.TabStop = False
        Me.trimknoboff.Visible = False
        '
        'MixerStrip
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Controls.Add(Me.TrimValueText)
        Me.Controls.Add(Me.trimknoboff)
        Me.Controls.Add(Me.TrimKnobImg)
        Me.Controls.Add(Me.GainVal)
        Me.Controls.Add(Me.cmb1)
        Me.DoubleBuffered = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "MixerStrip"
        Me.Size = New System.Drawing.Size(62, 574)
        CType(Me.TrimKnobImg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trimknoboff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmb1 As System.Windows.Forms.ComboBox
    Friend WithEvents GainVal As System.Windows.Forms.TextBox
    Friend WithEvents TrimKnobImg As System.Windows.Forms.PictureBox
    Friend WithEvents TrimValueText As System.Windows.Forms.Label
    Friend WithEvents trimknoboff As System.Windows.Forms.PictureBox

End Class

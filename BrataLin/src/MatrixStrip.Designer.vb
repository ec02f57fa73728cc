<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MatrixStrip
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MatrixStrip))
        Me.TrimKnobImg = New System.Windows.Forms.PictureBox
        Me.TrimValueText = New System.Windows.Forms.Label
        Me.trimknoboff = New System.Windows.Forms.PictureBox
        CType(Me.TrimKnobImg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trimknoboff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TrimKnobImg
        '
        Me.TrimKnobImg.Image = CType(resources.GetObject("TrimKnobImg.Image"), System.Drawing.Image)
        Me.TrimKnobImg.Location = New System.Drawing.Point(415, 26)
        Me.TrimKnobImg.Name = "TrimKnobImg"
        Me.TrimKnobImg.Size = New System.Drawing.Size(25, 25)
        Me.TrimKnobImg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.TrimKnobImg.TabIndex = 0
        Me.TrimKnobImg.TabStop = False
        Me.TrimKnobImg.Visible = False
        '
        'TrimValueText
        '
        Me.TrimValueText.BackColor = System.Drawing.SystemColors.ControlText
        Me.TrimValueText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrimValueText.ForeColor = System.Drawing.Color.Lime
        Me.TrimValueText.Location = New System.Drawing.Point(21, 37)
        Me.TrimValueText.Name = "TrimValueText"
        Me.TrimValueText.Size = New System.Drawing.Size(66, 19)
        Me.TrimValueText.TabIndex = 10
        Me.TrimValueText.Text = "0"
        Me.TrimValueText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TrimValueText.Visible = False
        '
        'trimknoboff
        '
        Me.trimknoboff.Image = CType(resources.GetObject("trimknoboff.Image"), System.Drawing.Image)
        Me.trimknoboff.Location = New System.Drawing.Point(448, 27)
        Me.trimknoboff.Name = "trimknoboff"
        Me.trimknoboff.Size = New System.Drawing.Size(26, 23)
        Me.trimknoboff.TabIndex = 11
        Me.trimknoboff.TabStop = False
        Me.trimknoboff.Visible = False
        '
        'MatrixStrip
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Controls.Add(Me.trimknoboff)
        Me.Controls.Add(Me.TrimValueText)
        Me.Controls.Add(Me.TrimKnobImg)
        Me.DoubleBuffered = True
        Me.Name = "MatrixStrip"
        Me.Size = New System.Drawing.Size(602, 77)
        CType(Me.TrimKnobImg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trimknoboff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TrimKnobImg As System.Windows.Forms.PictureBox
    Friend WithEvents TrimValueText As System.Windows.Forms.Label
    Friend WithEvents trimknoboff As System.Windows.Forms.PictureBox

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MixerOutStrip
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MixerOutStrip))
        Me.cmb1 = New System.Windows.Forms.ComboBox
        Me.GainVal = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'cmb1
        '
        Me.cmb1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb1.FormattingEnabled = True
        Me.cmb1.Location = New System.Drawing.Point(1, 552)
        Me.cmb1.Name = "cmb1"
        Me.cmb1.Size = New System.Drawing.Size(58, 21)
        Me.cmb1.TabIndex = 6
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
        'MixerOutStrip
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Controls.Add(Me.GainVal)
        Me.Controls.Add(Me.cmb1)
        Me.DoubleBuffered = True
        Me.Name = "MixerOutStrip"
        Me.Size = New System.Drawing.Size(62, 574)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmb1 As System.Windows.Forms.ComboBox
    Friend WithEvents GainVal As System.Windows.Forms.TextBox

End Class

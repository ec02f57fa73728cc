<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Fader
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Knob As System.Windows.Forms.PictureBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Knob = New System.Windows.Forms.PictureBox
        CType(Me.Knob, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Knob
        '
        Me.Knob.BackColor = System.Drawing.Color.Silver
        Me.Knob.Location = New System.Drawing.Point(2, 155)
        Me.Knob.Name = "Knob"
        Me.Knob.Size = New System.Drawing.Size(16, 33)
        Me.Knob.TabIndex = 0
        Me.Knob.TabStop = False
        '
        'Fader
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.Knob)
        Me.DoubleBuffered = True
        Me.Name = "Fader"
        Me.Size = New System.Drawing.Size(20, 188)
        CType(Me.Knob, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

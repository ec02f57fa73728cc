<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Welcome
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Welcome))
        Me.Design = New System.Windows.Forms.PictureBox
        Me.Live = New System.Windows.Forms.PictureBox
        CType(Me.Design, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Live, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Design
        '
        Me.Design.BackgroundImage = CType(resources.GetObject("Design.BackgroundImage"), System.Drawing.Image)
        Me.Design.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Design.Image = CType(resources.GetObject("Design.Image"), System.Drawing.Image)
        Me.Design.Location = New System.Drawing.Point(152, 287)
        Me.Design.Name = "Design"
        Me.Design.Size = New System.Drawing.Size(144, 34)
        Me.Design.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Design.TabIndex = 0
        Me.Design.TabStop = False
        '
        'Live
        '
        Me.Live.BackgroundImage = CType(resources.GetObject("Live.BackgroundImage"), System.Drawing.Image)
        Me.Live.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Live.Image = CType(resources.GetObject("Live.Image"), System.Drawing.Image)
        Me.Live.Location = New System.Drawing.Point(313, 287)
        Me.Live.Name = "Live"
        Me.Live.Size = New System.Drawing.Size(143, 34)
        Me.Live.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Live.TabIndex = 1
        Me.Live.TabStop = False
        '
        'Welcome
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(606, 361)
        Me.Controls.Add(Me.Live)
        Me.Controls.Add(Me.Design)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Welcome"
        Me.Text = "Welcome"
        CType(Me.Design, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Live, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Design As System.Windows.Forms.PictureBox
    Friend WithEvents Live As System.Windows.Forms.PictureBox
End Class

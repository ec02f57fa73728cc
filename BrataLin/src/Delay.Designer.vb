<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Delay
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents DelayControl8 As DelayControl
    Friend WithEvents DelayControl7 As DelayControl
    Friend WithEvents DelayControl6 As DelayControl
    Friend WithEvents DelayControl5 As DelayControl
    Friend WithEvents DelayControl4 As DelayControl
    Friend WithEvents DelayControl3 As DelayControl
    Friend WithEvents DelayControl2 As DelayControl
    Friend WithEvents DelayControl1 As DelayControl
    Friend WithEvents DelayControl16 As DelayControl
    Friend WithEvents DelayControl15 As DelayControl
    Friend WithEvents DelayControl14 As DelayControl
    Friend WithEvents DelayControl13 As DelayControl
    Friend WithEvents DelayControl12 As DelayControl
    Friend WithEvents DelayControl11 As DelayControl
    Friend WithEvents DelayControl10 As DelayControl
    Friend WithEvents DelayControl9 As DelayControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents UpdateTimer As System.Timers.Timer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Delay))
        Me.UpdateTimer = New System.Timers.Timer
        Me.DelayControl16 = New BrataLin.DelayControl
        Me.DelayControl15 = New BrataLin.DelayControl
        Me.DelayControl14 = New BrataLin.DelayControl
        Me.DelayControl13 = New BrataLin.DelayControl
        Me.DelayControl12 = New BrataLin.DelayControl
        Me.DelayControl11 = New BrataLin.DelayControl
        Me.DelayControl10 = New BrataLin.DelayControl
        Me.DelayControl9 = New BrataLin.DelayControl
        Me.DelayControl6 = New BrataLin.DelayControl
        Me.DelayControl5 = New BrataLin.DelayControl
        Me.DelayControl4 = New BrataLin.DelayControl
        Me.DelayControl3 = New BrataLin.DelayControl
        Me.DelayControl2 = New BrataLin.DelayControl
        Me.DelayControl1 = New BrataLin.DelayControl
        Me.DelayControl7 = New BrataLin.DelayControl
        Me.DelayControl8 = New BrataLin.DelayControl
        CType(Me.UpdateTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UpdateTimer
        '
        Me.UpdateTimer.Enabled = True
        Me.UpdateTimer.SynchronizingObject = Me
        '
        'DelayControl16
        '
        Me.DelayControl16.BackColor = System.Drawing.Color.Lime
        Me.DelayControl16.BackgroundImage = CType(resources.GetObject("DelayControl16.BackgroundImage"), System.Drawing.Image)
        Me.DelayControl16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.DelayControl16.Location = New System.Drawing.Point(580, 206)
        Me.DelayControl16.Name = "DelayControl16"
        Me.DelayControl16.Size = New System.Drawing.Size(82, 135)
        Me.DelayControl16.TabIndex = 16
        '
        'DelayControl15
        '
        Me.DelayControl15.BackColor = System.Drawing.Color.Lime
        Me.DelayControl15.BackgroundImage = CType(resources.GetObject("DelayControl15.BackgroundImage"), System.Drawing.Image)
        Me.DelayControl15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.DelayControl15.Location = New System.Drawing.Point(498, 206)
        Me.DelayControl15.Name = "DelayControl15"
        Me.DelayControl15.Size = New System.Drawing.Size(82, 135)
        Me.DelayControl15.TabIndex = 15
        '
        'DelayControl14
        '
        Me.DelayControl14.BackColor = System.Drawing.Color.Lime
        Me.DelayControl14.BackgroundImage = CType(resources.GetObject("DelayControl14.BackgroundImage"), System.Drawing.Image)
        Me.DelayControl14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.DelayControl14.Location = New System.Drawing.Point(416, 206)
        Me.DelayControl14.Name = "DelayControl14"
        Me.DelayControl14.Size = New System.Drawing.Size(82, 135)
        Me.DelayControl14.TabIndex = 14
        '
        'DelayControl13
        '
        Me.DelayControl13.BackColor = System.Drawing.Color.Lime
        Me.DelayControl13.BackgroundImage = CType(resources.GetObject("DelayControl13.BackgroundImage"), System.Drawing.Image)
        Me.DelayControl13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.DelayControl13.Location = New System.Drawing.Point(334, 206)
        Me.DelayControl13.Name = "DelayControl13"
        Me.DelayControl13.Size = New System.Drawing.Size(82, 135)
        Me.DelayControl13.TabIndex = 13
        '
        'DelayControl12
        '
        Me.DelayControl12.BackColor = System.Drawing.Color.Lime
        Me.DelayControl12.BackgroundImage = CType(resources.GetObject("DelayControl12.BackgroundImage"), System.Drawing.Image)
        Me.DelayControl12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.DelayControl12.Location = New System.Drawing.Point(252, 206)
        Me.DelayControl12.Name = "DelayControl12"
        Me.DelayControl12.Size = New System.Drawing.Size(82, 135)
        Me.DelayControl12.TabIndex = 12
        '
        'DelayControl11
        '
        Me.DelayControl11.BackColor = System.Drawing.Color.Lime
        Me.DelayControl11.BackgroundImage = CType(resources.GetObject("DelayControl11.BackgroundImage"), System.Drawing.Image)
        Me.DelayControl11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.DelayControl11.Location = New System.Drawing.Point(170, 206)
        Me.DelayControl11.Name = "DelayControl11"
        Me.DelayControl11.Size = New System.Drawing.Size(82, 135)
        Me.DelayControl11.TabIndex = 11
        '
        'DelayControl10
        '
        Me.DelayControl10.BackColor = System.Drawing.Color.Lime
        Me.DelayControl10.BackgroundImage = CType(resources.GetObject("DelayControl10.BackgroundImage"), System.Drawing.Image)
        Me.DelayControl10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.DelayControl10.Location = New System.Drawing.Point(88, 206)
        Me.DelayControl10.Name = "DelayControl10"
        Me.DelayControl10.Size = New System.Drawing.Size(82, 135)
        Me.DelayControl10.TabIndex = 10
        '
        'DelayControl9
        '
        Me.DelayControl9.BackColor = System.Drawing.Color.Lime
        Me.DelayControl9.BackgroundImage = CType(resources.GetObject("DelayControl9.BackgroundImage"), System.Drawing.Image)
        Me.DelayControl9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.DelayControl9.Location = New System.Drawing.Point(6, 206)
        Me.DelayControl9.Name = "DelayControl9"
        Me.DelayControl9.Size = New System.Drawing.Size(82, 135)
        Me.DelayControl9.TabIndex = 9
        '
        'DelayControl6
        '
        Me.DelayControl6.BackColor = System.Drawing.Color.Lime
        Me.DelayControl6.BackgroundImage = CType(resources.GetObject("DelayControl6.BackgroundImage"), System.Drawing.Image)
        Me.DelayControl6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.DelayControl6.Location = New System.Drawing.Point(417, 24)
        Me.DelayControl6.Name = "DelayControl6"
        Me.DelayControl6.Size = New System.Drawing.Size(82, 135)
        Me.DelayControl6.TabIndex = 6
        '
        'DelayControl5
        '
        Me.DelayControl5.BackColor = System.Drawing.Color.Lime
        Me.DelayControl5.BackgroundImage = CType(resources.GetObject("DelayControl5.BackgroundImage"), System.Drawing.Image)
        Me.DelayControl5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.DelayControl5.Location = New System.Drawing.Point(335, 24)
        Me.DelayControl5.Name = "DelayControl5"
        Me.DelayControl5.Size = New System.Drawing.Size(82, 135)
        Me.DelayControl5.TabIndex = 5
        '
        'DelayControl4
        '
        Me.DelayControl4.BackColor = System.Drawing.Color.Lime
        Me.DelayControl4.BackgroundImage = CType(resources.GetObject("DelayControl4.BackgroundImage"), System.Drawing.Image)
        Me.DelayControl4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.DelayControl4.Location = New System.Drawing.Point(253, 24)
        Me.DelayControl4.Name = "DelayControl4"
        Me.DelayControl4.Size = New System.Drawing.Size(82, 135)
        Me.DelayControl4.TabIndex = 4
        '
        'DelayControl3
        '
        Me.DelayControl3.BackColor = System.Drawing.Color.Lime
        Me.DelayControl3.BackgroundImage = CType(resources.GetObject("DelayControl3.BackgroundImage"), System.Drawing.Image)
        Me.DelayControl3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.DelayControl3.Location = New System.Drawing.Point(171, 24)
        Me.DelayControl3.Name = "DelayControl3"
        Me.DelayControl3.Size = New System.Drawing.Size(82, 135)
        Me.DelayControl3.TabIndex = 3
        '
        'DelayControl2
        '
        Me.DelayControl2.BackColor = System.Drawing.Color.Lime
        Me.DelayControl2.BackgroundImage = CType(resources.GetObject("DelayControl2.BackgroundImage"), System.Drawing.Image)
        Me.DelayControl2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.DelayControl2.Location = New System.Drawing.Point(89, 24)
        Me.DelayControl2.Name = "DelayControl2"
        Me.DelayControl2.Size = New System.Drawing.Size(82, 135)
        Me.DelayControl2.TabIndex = 2
        '
        'DelayControl1
        '
        Me.DelayControl1.BackColor = System.Drawing.Color.Lime
        Me.DelayControl1.BackgroundImage = CType(resources.GetObject("DelayControl1.BackgroundImage"), System.Drawing.Image)
        Me.DelayControl1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.DelayControl1.Location = New System.Drawing.Point(7, 24)
        Me.DelayControl1.Name = "DelayControl1"
        Me.DelayControl1.Size = New System.Drawing.Size(82, 135)
        Me.DelayControl1.TabIndex = 1
        '
        'DelayControl7
        '
        Me.DelayControl7.BackColor = System.Drawing.Color.Lime
        Me.DelayControl7.BackgroundImage = CType(resources.GetObject("DelayControl7.BackgroundImage"), System.Drawing.Image)
        Me.DelayControl7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.DelayControl7.Location = New System.Drawing.Point(499, 24)
        Me.DelayControl7.Name = "DelayControl7"
        Me.DelayControl7.Size = New System.Drawing.Size(82, 135)
        Me.DelayControl7.TabIndex = 7
        '
        'DelayControl8
        '
        Me.DelayControl8.BackColor = System.Drawing.Color.Lime
        Me.DelayControl8.BackgroundImage = CType(resources.GetObject("DelayControl8.BackgroundImage"), System.Drawing.Image)
        Me.DelayControl8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.DelayControl8.Location = New System.Drawing.Point(581, 24)
        Me.DelayControl8.Name = "DelayControl8"
        Me.DelayControl8.Size = New System.Drawing.Size(82, 135)
        Me.DelayControl8.TabIndex = 8
        '
        'Delay
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Silver
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(670, 347)
        Me.Controls.Add(Me.DelayControl16)
        Me.Controls.Add(Me.DelayControl15)
        Me.Controls.Add(Me.DelayControl14)
        Me.Controls.Add(Me.DelayControl13)
        Me.Controls.Add(Me.DelayControl12)
        Me.Controls.Add(Me.DelayControl11)
        Me.Controls.Add(Me.DelayControl10)
        Me.Controls.Add(Me.DelayControl9)
        Me.Controls.Add(Me.DelayControl6)
        Me.Controls.Add(Me.DelayControl5)
        Me.Controls.Add(Me.DelayControl4)
        Me.Controls.Add(Me.DelayControl3)
        Me.Controls.Add(Me.DelayControl2)
        Me.Controls.Add(Me.DelayControl1)
        Me.Controls.Add(Me.DelayControl7)
        Me.Controls.Add(Me.DelayControl8)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Delay"
        Me.Text = "Delay"
        CType(Me.UpdateTimer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class

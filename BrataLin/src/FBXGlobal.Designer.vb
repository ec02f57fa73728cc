Partial Class FBXGlobal
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CmbWidth As System.Windows.Forms.ComboBox
    Friend WithEvents CmbDepth As System.Windows.Forms.ComboBox
    Friend WithEvents CmbSens As System.Windows.Forms.ComboBox
    Friend WithEvents CmbPers As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents UpdateTimer As System.Timers.Timer

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FBXGlobal))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.CmbWidth = New System.Windows.Forms.ComboBox
        Me.CmbDepth = New System.Windows.Forms.ComboBox
        Me.CmbSens = New System.Windows.Forms.ComboBox
        Me.CmbPers = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.UpdateTimer = New System.Timers.Timer
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmbThresh = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        CType(Me.UpdateTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Location = New System.Drawing.Point(16, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Max Filter Width"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label2.Location = New System.Drawing.Point(16, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Max Filter Depth"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label3.Location = New System.Drawing.Point(16, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Sensitivity"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label4.Location = New System.Drawing.Point(17, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Persistence"
        '
        'CmbWidth
        '
        Me.CmbWidth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbWidth.Location = New System.Drawing.Point(136, 8)
        Me.CmbWidth.Name = "CmbWidth"
        Me.CmbWidth.Size = New System.Drawing.Size(104, 21)
        Me.CmbWidth.TabIndex = 4
        '
        'CmbDepth
        '
        Me.CmbDepth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDepth.Location = New System.Drawing.Point(136, 40)
        Me.CmbDepth.Name = "CmbDepth"
        Me.CmbDepth.Size = New System.Drawing.Size(104, 21)
        Me.CmbDepth.TabIndex = 5
        '
        'CmbSens
        '
        Me.CmbSens.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSens.Location = New System.Drawing.Point(136, 72)
        Me.CmbSens.Name = "CmbSens"
        Me.CmbSens.Size = New System.Drawing.Size(104, 21)
        Me.CmbSens.TabIndex = 6
        '
        'CmbPers
        '
        Me.CmbPers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPers.Location = New System.Drawing.Point(136, 104)
        Me.CmbPers.Name = "CmbPers"
        Me.CmbPers.Size = New System.Drawing.Size(104, 21)
        Me.CmbPers.TabIndex = 7
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(272, 176)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(84, 34)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "Close"
        '
        'UpdateTimer
        '
        Me.UpdateTimer.Enabled = True
        Me.UpdateTimer.SynchronizingObject = Me
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label5.Location = New System.Drawing.Point(247, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(226, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Depth sets the MAXIMUM depth for FBX filters"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label6.Location = New System.Drawing.Point(247, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(226, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Width sets the MAXIMUM Width for FBX filters"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label7.Location = New System.Drawing.Point(248, 70)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(356, 13)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Sensitivity adjusts the level at which harmonics inhibit filters from being set."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label8.Location = New System.Drawing.Point(248, 102)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(430, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Persistence determines how long feedback must be present before an FBX filter wil" & _
            "l be set"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label9.Location = New System.Drawing.Point(248, 84)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(429, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Use lower values when there may be pure tones in the program, higher values for s" & _
            "peech."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label10.Location = New System.Drawing.Point(248, 116)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(351, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Larger values mean feedback must be present longer for a filter to be set."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label11.Location = New System.Drawing.Point(17, 140)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(63, 13)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Threshold"
        '
        'cmbThresh
        '
        Me.cmbThresh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbThresh.Location = New System.Drawing.Point(136, 136)
        Me.cmbThresh.Name = "cmbThresh"
        Me.cmbThresh.Size = New System.Drawing.Size(104, 21)
        Me.cmbThresh.TabIndex = 7
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label12.Location = New System.Drawing.Point(247, 140)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(216, 13)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "Threshold feedback level before setting filter"
        '
        'FBXGlobal
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.DimGray
        Me.ClientSize = New System.Drawing.Size(679, 224)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cmbThresh)
        Me.Controls.Add(Me.CmbPers)
        Me.Controls.Add(Me.CmbSens)
        Me.Controls.Add(Me.CmbDepth)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.CmbWidth)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(687, 258)
        Me.MinimumSize = New System.Drawing.Size(687, 258)
        Me.Name = "FBXGlobal"
        Me.Text = "FBX Global Parameters"
        CType(Me.UpdateTimer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbThresh As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class

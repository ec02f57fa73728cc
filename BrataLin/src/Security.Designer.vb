<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Security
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

    Friend WithEvents OutBypass As System.Windows.Forms.Button
    Friend WithEvents InBypass As System.Windows.Forms.Button
    Friend WithEvents Recall As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents InDucker As System.Windows.Forms.Button
    Friend WithEvents InGain As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Security))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Recall = New System.Windows.Forms.Button
        Me.OutBypass = New System.Windows.Forms.Button
        Me.InBypass = New System.Windows.Forms.Button
        Me.Mute = New System.Windows.Forms.Button
        Me.Sys = New System.Windows.Forms.Button
        Me.OutName = New System.Windows.Forms.Button
        Me.OutMix = New System.Windows.Forms.Button
        Me.OutComp = New System.Windows.Forms.Button
        Me.OutX = New System.Windows.Forms.Button
        Me.OutEQ = New System.Windows.Forms.Button
        Me.OutSig = New System.Windows.Forms.Button
        Me.InName = New System.Windows.Forms.Button
        Me.InComp = New System.Windows.Forms.Button
        Me.InFBXSet = New System.Windows.Forms.Button
        Me.InFBXGlob = New System.Windows.Forms.Button
        Me.InFBX = New System.Windows.Forms.Button
        Me.InEQ = New System.Windows.Forms.Button
        Me.InSig = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Button16 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label2 = New System.Windows.Forms.Label
        Me.InGain = New System.Windows.Forms.Button
        Me.InDucker = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gray
        Me.Panel1.Controls.Add(Me.InDucker)
        Me.Panel1.Controls.Add(Me.InGain)
        Me.Panel1.Controls.Add(Me.Recall)
        Me.Panel1.Controls.Add(Me.OutBypass)
        Me.Panel1.Controls.Add(Me.InBypass)
        Me.Panel1.Controls.Add(Me.Mute)
        Me.Panel1.Controls.Add(Me.Sys)
        Me.Panel1.Controls.Add(Me.OutName)
        Me.Panel1.Controls.Add(Me.OutMix)
        Me.Panel1.Controls.Add(Me.OutComp)
        Me.Panel1.Controls.Add(Me.OutX)
        Me.Panel1.Controls.Add(Me.OutEQ)
        Me.Panel1.Controls.Add(Me.OutSig)
        Me.Panel1.Controls.Add(Me.InName)
        Me.Panel1.Controls.Add(Me.InComp)
        Me.Panel1.Controls.Add(Me.InFBXSet)
        Me.Panel1.Controls.Add(Me.InFBXGlob)
        Me.Panel1.Controls.Add(Me.InFBX)
        Me.Panel1.Controls.Add(Me.InEQ)
        Me.Panel1.Controls.Add(Me.InSig)
        Me.Panel1.Location = New System.Drawing.Point(12, 52)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(360, 274)
        Me.Panel1.TabIndex = 19
        '
        'Recall
        '
        Me.Recall.Location = New System.Drawing.Point(244, 8)
        Me.Recall.Name = "Recall"
        Me.Recall.Size = New System.Drawing.Size(104, 24)
        Me.Recall.TabIndex = 32
        Me.Recall.Tag = "18"
        Me.Recall.Text = "Recall"
        '
        'OutBypass
        '
        Me.OutBypass.Location = New System.Drawing.Point(128, 152)
        Me.OutBypass.Name = "OutBypass"
        Me.OutBypass.Size = New System.Drawing.Size(104, 24)
        Me.OutBypass.TabIndex = 31
        Me.OutBypass.Tag = "17"
        Me.OutBypass.Text = "Out Bypass"
        '
        'InBypass
        '
        Me.InBypass.Location = New System.Drawing.Point(12, 224)
        Me.InBypass.Name = "InBypass"
        Me.InBypass.Size = New System.Drawing.Size(104, 24)
        Me.InBypass.TabIndex = 30
        Me.InBypass.Tag = "10"
        Me.InBypass.Text = "In Bypass"
        '
        'Mute
        '
        Me.Mute.Location = New System.Drawing.Point(244, 56)
        Me.Mute.Name = "Mute"
        Me.Mute.Size = New System.Drawing.Size(104, 24)
        Me.Mute.TabIndex = 29
        Me.Mute.Tag = "20"
        Me.Mute.Text = "Mute"
        '
        'Sys
        '
        Me.Sys.Location = New System.Drawing.Point(244, 32)
        Me.Sys.Name = "Sys"
        Me.Sys.Size = New System.Drawing.Size(104, 24)
        Me.Sys.TabIndex = 28
        Me.Sys.Tag = "19"
        Me.Sys.Text = "System"
        '
        'OutName
        '
        Me.OutName.Location = New System.Drawing.Point(128, 128)
        Me.OutName.Name = "OutName"
        Me.OutName.Size = New System.Drawing.Size(104, 24)
        Me.OutName.TabIndex = 27
        Me.OutName.Tag = "16"
        Me.OutName.Text = "Out Name"
        '
        'OutMix
        '
        Me.OutMix.Location = New System.Drawing.Point(128, 104)
        Me.OutMix.Name = "OutMix"
        Me.OutMix.Size = New System.Drawing.Size(104, 24)
        Me.OutMix.TabIndex = 26
        Me.OutMix.Tag = "15"
        Me.OutMix.Text = "Out Mixer"
        '
        'OutComp
        '
        Me.OutComp.Location = New System.Drawing.Point(128, 80)
        Me.OutComp.Name = "OutComp"
        Me.OutComp.Size = New System.Drawing.Size(104, 24)
        Me.OutComp.TabIndex = 25
        Me.OutComp.Tag = "14"
        Me.OutComp.Text = "Out Compressor"
        '
        'OutX
        '
        Me.OutX.Location = New System.Drawing.Point(128, 56)
        Me.OutX.Name = "OutX"
        Me.OutX.Size = New System.Drawing.Size(104, 24)
        Me.OutX.TabIndex = 24
        Me.OutX.Tag = "13"
        Me.OutX.Text = "Out Xover"
        '
        'OutEQ
        '
        Me.OutEQ.Location = New System.Drawing.Point(128, 32)
        Me.OutEQ.Name = "OutEQ"
        Me.OutEQ.Size = New System.Drawing.Size(104, 24)
        Me.OutEQ.TabIndex = 23
        Me.OutEQ.Tag = "12"
        Me.OutEQ.Text = "Out EQ"
        '
        'OutSig
        '
        Me.OutSig.Location = New System.Drawing.Point(128, 8)
        Me.OutSig.Name = "OutSig"
        Me.OutSig.Size = New System.Drawing.Size(104, 24)
        Me.OutSig.TabIndex = 22
        Me.OutSig.Tag = "11"
        Me.OutSig.Text = "Out Signal"
        '
        'InName
        '
        Me.InName.Location = New System.Drawing.Point(12, 200)
        Me.InName.Name = "InName"
        Me.InName.Size = New System.Drawing.Size(104, 24)
        Me.InName.TabIndex = 21
        Me.InName.Tag = "9"
        Me.InName.Text = "In Name"
        '
        'InComp
        '
        Me.InComp.Location = New System.Drawing.Point(12, 176)
        Me.InComp.Name = "InComp"
        Me.InComp.Size = New System.Drawing.Size(104, 24)
        Me.InComp.TabIndex = 20
        Me.InComp.Tag = "8"
        Me.InComp.Text = "In Compressor"
        '
        'InFBXSet
        '
        Me.InFBXSet.Location = New System.Drawing.Point(12, 128)
        Me.InFBXSet.Name = "InFBXSet"
        Me.InFBXSet.Size = New System.Drawing.Size(104, 24)
        Me.InFBXSet.TabIndex = 19
        Me.InFBXSet.Tag = "6"
        Me.InFBXSet.Text = "In FBX Setup"
        '
        'InFBXGlob
        '
        Me.InFBXGlob.Location = New System.Drawing.Point(12, 104)
        Me.InFBXGlob.Name = "InFBXGlob"
        Me.InFBXGlob.Size = New System.Drawing.Size(104, 24)
        Me.InFBXGlob.TabIndex = 18
        Me.InFBXGlob.Tag = "5"
        Me.InFBXGlob.Text = "In FBX Global"
        '
        'InFBX
        '
        Me.InFBX.Location = New System.Drawing.Point(12, 80)
        Me.InFBX.Name = "InFBX"
        Me.InFBX.Size = New System.Drawing.Size(104, 24)
        Me.InFBX.TabIndex = 17
        Me.InFBX.Tag = "4"
        Me.InFBX.Text = "In FBX"
        '
        'InEQ
        '
        Me.InEQ.Location = New System.Drawing.Point(12, 56)
        Me.InEQ.Name = "InEQ"
        Me.InEQ.Size = New System.Drawing.Size(104, 24)
        Me.InEQ.TabIndex = 16
        Me.InEQ.Tag = "3"
        Me.InEQ.Text = "In EQ"
        '
        'InSig
        '
        Me.InSig.Location = New System.Drawing.Point(12, 32)
        Me.InSig.Name = "InSig"
        Me.InSig.Size = New System.Drawing.Size(104, 24)
        Me.InSig.TabIndex = 15
        Me.InSig.Tag = "2"
        Me.InSig.Text = "In Signal"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gray
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.TextBox1)
        Me.Panel2.Location = New System.Drawing.Point(11, 332)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(360, 56)
        Me.Panel2.TabIndex = 20
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(38, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(270, 17)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Password-4 characters, case sensitive"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(149, 24)
        Me.TextBox1.MaxLength = 4
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(51, 20)
        Me.TextBox1.TabIndex = 23
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(227, 394)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(96, 32)
        Me.Button16.TabIndex = 22
        Me.Button16.Text = "Cancel"
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(59, 394)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(96, 32)
        Me.Button17.TabIndex = 21
        Me.Button17.Text = "OK"
        '
        'Timer1
        '
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Gray
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(11, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(362, 40)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Select the menus or functions you wish to lock out on the Navigator front panel. " & _
            " Create and enter a password to initiate the front panel lock out."
        '
        'InGain
        '
        Me.InGain.Location = New System.Drawing.Point(12, 8)
        Me.InGain.Name = "InGain"
        Me.InGain.Size = New System.Drawing.Size(104, 24)
        Me.InGain.TabIndex = 33
        Me.InGain.Tag = "1"
        Me.InGain.Text = "In Mic Gain"
        '
        'InDucker
        '
        Me.InDucker.Location = New System.Drawing.Point(12, 152)
        Me.InDucker.Name = "InDucker"
        Me.InDucker.Size = New System.Drawing.Size(104, 24)
        Me.InDucker.TabIndex = 34
        Me.InDucker.Tag = "7"
        Me.InDucker.Text = "Ducker"
        '
        'Security
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.DimGray
        Me.ClientSize = New System.Drawing.Size(392, 466)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(400, 500)
        Me.MinimumSize = New System.Drawing.Size(400, 400)
        Me.Name = "Security"
        Me.Text = "Security"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Mute As System.Windows.Forms.Button
    Friend WithEvents OutName As System.Windows.Forms.Button
    Friend WithEvents OutMix As System.Windows.Forms.Button
    Friend WithEvents OutComp As System.Windows.Forms.Button
    Friend WithEvents OutX As System.Windows.Forms.Button
    Friend WithEvents OutEQ As System.Windows.Forms.Button
    Friend WithEvents OutSig As System.Windows.Forms.Button
    Friend WithEvents InName As System.Windows.Forms.Button
    Friend WithEvents InComp As System.Windows.Forms.Button
    Friend WithEvents InFBXSet As System.Windows.Forms.Button
    Friend WithEvents InFBXGlob As System.Windows.Forms.Button
    Friend WithEvents InFBX As System.Windows.Forms.Button
    Friend WithEvents InEQ As System.Windows.Forms.Button
    Friend WithEvents InSig As System.Windows.Forms.Button
    Friend WithEvents Sys As System.Windows.Forms.Button
End Class

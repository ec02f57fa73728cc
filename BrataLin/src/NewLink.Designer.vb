<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewLink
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
        Me.groupBoxDetails = New System.Windows.Forms.GroupBox
        Me.label14 = New System.Windows.Forms.Label
        Me.comboBoxMod = New System.Windows.Forms.ComboBox
        Me.label3 = New System.Windows.Forms.Label
        Me.label13 = New System.Windows.Forms.Label
        Me.textBoxName = New System.Windows.Forms.TextBox
        Me.label2 = New System.Windows.Forms.Label
        Me.label12 = New System.Windows.Forms.Label
        Me.comboBoxIO = New System.Windows.Forms.ComboBox
        Me.label11 = New System.Windows.Forms.Label
        Me.label10 = New System.Windows.Forms.Label
        Me.label9 = New System.Windows.Forms.Label
        Me.label8 = New System.Windows.Forms.Label
        Me.label7 = New System.Windows.Forms.Label
        Me.label6 = New System.Windows.Forms.Label
        Me.label5 = New System.Windows.Forms.Label
        Me.label4 = New System.Windows.Forms.Label
        Me.comboBoxCh8 = New System.Windows.Forms.ComboBox
        Me.comboBoxDev8 = New System.Windows.Forms.ComboBox
        Me.comboBoxCh7 = New System.Windows.Forms.ComboBox
        Me.comboBoxDev7 = New System.Windows.Forms.ComboBox
        Me.comboBoxCh6 = New System.Windows.Forms.ComboBox
        Me.comboBoxDev6 = New System.Windows.Forms.ComboBox
        Me.comboBoxCh5 = New System.Windows.Forms.ComboBox
        Me.comboBoxDev5 = New System.Windows.Forms.ComboBox
        Me.comboBoxCh4 = New System.Windows.Forms.ComboBox
        Me.comboBoxDev4 = New System.Windows.Forms.ComboBox
        Me.comboBoxCh3 = New System.Windows.Forms.ComboBox
        Me.comboBoxDev3 = New System.Windows.Forms.ComboBox
        Me.comboBoxCh2 = New System.Windows.Forms.ComboBox
        Me.comboBoxDev2 = New System.Windows.Forms.ComboBox
        Me.comboBoxCh1 = New System.Windows.Forms.ComboBox
        Me.comboBoxDev1 = New System.Windows.Forms.ComboBox
        Me.groupBoxLink = New System.Windows.Forms.GroupBox
        Me.label1 = New System.Windows.Forms.Label
        Me.checkBoxEnable = New System.Windows.Forms.CheckBox
        Me.comboBoxLink = New System.Windows.Forms.ComboBox
        Me.OK = New System.Windows.Forms.Button
        Me.Cancel = New System.Windows.Forms.Button
        Me.groupBoxDetails.SuspendLayout()
        Me.groupBoxLink.SuspendLayout()
        Me.SuspendLayout()
        '
        'groupBoxDetails
        '
        Me.groupBoxDetails.BackColor = System.Drawing.Color.Transparent
        Me.groupBoxDetails.Controls.Add(Me.label14)
        Me.groupBoxDetails.Controls.Add(Me.comboBoxMod)
        Me.groupBoxDetails.Controls.Add(Me.label3)
        Me.groupBoxDetails.Controls.Add(Me.label13)
        Me.groupBoxDetails.Controls.Add(Me.textBoxName)
        Me.groupBoxDetails.Controls.Add(Me.label2)
        Me.groupBoxDetails.Controls.Add(Me.label12)
        Me.groupBoxDetails.Controls.Add(Me.comboBoxIO)
        Me.groupBoxDetails.Controls.Add(Me.label11)
        Me.groupBoxDetails.Controls.Add(Me.label10)
        Me.groupBoxDetails.Controls.Add(Me.label9)
        Me.groupBoxDetails.Controls.Add(Me.label8)
        Me.groupBoxDetails.Controls.Add(Me.label7)
        Me.groupBoxDetails.Controls.Add(Me.label6)
        Me.groupBoxDetails.Controls.Add(Me.label5)
        Me.groupBoxDetails.Controls.Add(Me.label4)
        Me.groupBoxDetails.Controls.Add(Me.comboBoxCh8)
        Me.groupBoxDetails.Controls.Add(Me.comboBoxDev8)
        Me.groupBoxDetails.Controls.Add(Me.comboBoxCh7)
        Me.groupBoxDetails.Controls.Add(Me.comboBoxDev7)
        Me.groupBoxDetails.Controls.Add(Me.comboBoxCh6)
        Me.groupBoxDetails.Controls.Add(Me.comboBoxDev6)
        Me.groupBoxDetails.Controls.Add(Me.comboBoxCh5)
        Me.groupBoxDetails.Controls.Add(Me.comboBoxDev5)
        Me.groupBoxDetails.Controls.Add(Me.comboBoxCh4)
        Me.groupBoxDetails.Controls.Add(Me.comboBoxDev4)
        Me.groupBoxDetails.Controls.Add(Me.comboBoxCh3)
        Me.groupBoxDetails.Controls.Add(Me.comboBoxDev3)
        Me.groupBoxDetails.Controls.Add(Me.comboBoxCh2)
        Me.groupBoxDetails.Controls.Add(Me.comboBoxDev2)
        Me.groupBoxDetails.Controls.Add(Me.comboBoxCh1)
        Me.groupBoxDetails.Controls.Add(Me.comboBoxDev1)
        Me.groupBoxDetails.Location = New System.Drawing.Point(1, 61)
        Me.groupBoxDetails.Name = "groupBoxDetails"
        Me.groupBoxDetails.Size = New System.Drawing.Size(354, 368)
        Me.groupBoxDetails.TabIndex = 3
        Me.groupBoxDetails.TabStop = False
        Me.groupBoxDetails.Text = "Details"
        '
        'label14
        '
        Me.label14.AutoSize = True
        Me.label14.Location = New System.Drawing.Point(17, 85)
        Me.label14.Name = "label14"
        Me.label14.Size = New System.Drawing.Size(42, 13)
        Me.label14.TabIndex = 28
        Me.label14.Text = "Module"
        '
        'comboBoxMod
        '
        Me.comboBoxMod.FormattingEnabled = True
        Me.comboBoxMod.Location = New System.Drawing.Point(93, 81)
        Me.comboBoxMod.Name = "comboBoxMod"
        Me.comboBoxMod.Size = New System.Drawing.Size(121, 21)
        Me.comboBoxMod.TabIndex = 27
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(17, 27)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(58, 13)
        Me.label3.TabIndex = 5
        Me.label3.Text = "Link Name"
        '
        'label13
        '
        Me.label13.AutoSize = True
        Me.label13.Location = New System.Drawing.Point(252, 120)
        Me.label13.Name = "label13"
        Me.label13.Size = New System.Drawing.Size(46, 13)
        Me.label13.TabIndex = 26
        Me.label13.Text = "Channel"
        '
        'textBoxName
        '
        Me.textBoxName.Location = New System.Drawing.Point(92, 24)
        Me.textBoxName.Name = "textBoxName"
        Me.textBoxName.Size = New System.Drawing.Size(121, 20)
        Me.textBoxName.TabIndex = 4
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(17, 53)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(68, 13)
        Me.label2.TabIndex = 3
        Me.label2.Text = "Input/Output"
        '
        'label12
        '
        Me.label12.AutoSize = True
        Me.label12.Location = New System.Drawing.Point(124, 120)
        Me.label12.Name = "label12"
        Me.label12.Size = New System.Drawing.Size(41, 13)
        Me.label12.TabIndex = 25
        Me.label12.Text = "Device"
        '
        'comboBoxIO
        '
        Me.comboBoxIO.FormattingEnabled = True
        Me.comboBoxIO.Location = New System.Drawing.Point(92, 50)
        Me.comboBoxIO.Name = "comboBoxIO"
        Me.comboBoxIO.Size = New System.Drawing.Size(121, 21)
        Me.comboBoxIO.TabIndex = 2
        '
        'label11
        '
        Me.label11.AutoSize = True
        Me.label11.Location = New System.Drawing.Point(17, 332)
        Me.label11.Name = "label11"
        Me.label11.Size = New System.Drawing.Size(45, 13)
        Me.label11.TabIndex = 24
        Me.label11.Text = "Group 8"
        '
        'label10
        '
        Me.label10.AutoSize = True
        Me.label10.Location = New System.Drawing.Point(17, 305)
        Me.label10.Name = "label10"
        Me.label10.Size = New System.Drawing.Size(45, 13)
        Me.label10.TabIndex = 23
        Me.label10.Text = "Group 7"
        '
        'label9
        '
        Me.label9.AutoSize = True
        Me.label9.Location = New System.Drawing.Point(17, 278)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(45, 13)
        Me.label9.TabIndex = 22
        Me.label9.Text = "Group 6"
        '
        'label8
        '
        Me.label8.AutoSize = True
        Me.label8.Location = New System.Drawing.Point(17, 251)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(45, 13)
        Me.label8.TabIndex = 21
        Me.label8.Text = "Group 5"
        '
        'label7
        '
        Me.label7.AutoSize = True
        Me.label7.Location = New System.Drawing.Point(17, 224)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(45, 13)
        Me.label7.TabIndex = 20
        Me.label7.Text = "Group 4"
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.Location = New System.Drawing.Point(17, 197)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(45, 13)
        Me.label6.TabIndex = 19
        Me.label6.Text = "Group 3"
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(17, 170)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(45, 13)
        Me.label5.TabIndex = 18
        Me.label5.Text = "Group 2"
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(17, 143)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(45, 13)
        Me.label4.TabIndex = 6
        Me.label4.Text = "Group 1"
        '
        'comboBoxCh8
        '
        Me.comboBoxCh8.FormattingEnabled = True
        Me.comboBoxCh8.Location = New System.Drawing.Point(219, 329)
        Me.comboBoxCh8.Name = "comboBoxCh8"
        Me.comboBoxCh8.Size = New System.Drawing.Size(121, 21)
        Me.comboBoxCh8.TabIndex = 17
        '
        'comboBoxDev8
        '
        Me.comboBoxDev8.FormattingEnabled = True
        Me.comboBoxDev8.Location = New System.Drawing.Point(92, 329)
        Me.comboBoxDev8.Name = "comboBoxDev8"
        Me.comboBoxDev8.Size = New System.Drawing.Size(121, 21)
        Me.comboBoxDev8.TabIndex = 16
        '
        'comboBoxCh7
        '
        Me.comboBoxCh7.FormattingEnabled = True
        Me.comboBoxCh7.Location = New System.Drawing.Point(219, 302)
        Me.comboBoxCh7.Name = "comboBoxCh7"
        Me.comboBoxCh7.Size = New System.Drawing.Size(121, 21)
        Me.comboBoxCh7.TabIndex = 15
        '
        'comboBoxDev7
        '
        Me.comboBoxDev7.FormattingEnabled = True
        Me.comboBoxDev7.Location = New System.Drawing.Point(92, 302)
        Me.comboBoxDev7.Name = "comboBoxDev7"
        Me.comboBoxDev7.Size = New System.Drawing.Size(121, 21)
        Me.comboBoxDev7.TabIndex = 14
        '
        'comboBoxCh6
        '
        Me.comboBoxCh6.FormattingEnabled = True
        Me.comboBoxCh6.Location = New System.Drawing.Point(219, 275)
        Me.comboBoxCh6.Name = "comboBoxCh6"
        Me.comboBoxCh6.Size = New System.Drawing.Size(121, 21)
        Me.comboBoxCh6.TabIndex = 13
        '
        'comboBoxDev6
        '
        Me.comboBoxDev6.FormattingEnabled = True
        Me.comboBoxDev6.Location = New System.Drawing.Point(92, 275)
        Me.comboBoxDev6.Name = "comboBoxDev6"
        Me.comboBoxDev6.Size = New System.Drawing.Size(121, 21)
        Me.comboBoxDev6.TabIndex = 12
        '
        'comboBoxCh5
        '
        Me.comboBoxCh5.FormattingEnabled = True
        Me.comboBoxCh5.Location = New System.Drawing.Point(219, 248)
        Me.comboBoxCh5.Name = "comboBoxCh5"
        Me.comboBoxCh5.Size = New System.Drawing.Size(121, 21)
        Me.comboBoxCh5.TabIndex = 11
        '
        'comboBoxDev5
        '
        Me.comboBoxDev5.FormattingEnabled = True
        Me.comboBoxDev5.Location = New System.Drawing.Point(92, 248)
        Me.comboBoxDev5.Name = "comboBoxDev5"
        Me.comboBoxDev5.Size = New System.Drawing.Size(121, 21)
        Me.comboBoxDev5.TabIndex = 10
        '
        'comboBoxCh4
        '
        Me.comboBoxCh4.FormattingEnabled = True
        Me.comboBoxCh4.Location = New System.Drawing.Point(219, 221)
        Me.comboBoxCh4.Name = "comboBoxCh4"
        Me.comboBoxCh4.Size = New System.Drawing.Size(121, 21)
        Me.comboBoxCh4.TabIndex = 9
        '
        'comboBoxDev4
        '
        Me.comboBoxDev4.FormattingEnabled = True
        Me.comboBoxDev4.Location = New System.Drawing.Point(92, 221)
        Me.comboBoxDev4.Name = "comboBoxDev4"
        Me.comboBoxDev4.Size = New System.Drawing.Size(121, 21)
        Me.comboBoxDev4.TabIndex = 8
        '
        'comboBoxCh3
        '
        Me.comboBoxCh3.FormattingEnabled = True
        Me.comboBoxCh3.Location = New System.Drawing.Point(219, 194)
        Me.comboBoxCh3.Name = "comboBoxCh3"
        Me.comboBoxCh3.Size = New System.Drawing.Size(121, 21)
        Me.comboBoxCh3.TabIndex = 7
        '
        'comboBoxDev3
        '
        Me.comboBoxDev3.FormattingEnabled = True
        Me.comboBoxDev3.Location = New System.Drawing.Point(92, 194)
        Me.comboBoxDev3.Name = "comboBoxDev3"
        Me.comboBoxDev3.Size = New System.Drawing.Size(121, 21)
        Me.comboBoxDev3.TabIndex = 6
        '
        'comboBoxCh2
        '
        Me.comboBoxCh2.FormattingEnabled = True
        Me.comboBoxCh2.Location = New System.Drawing.Point(219, 167)
        Me.comboBoxCh2.Name = "comboBoxCh2"
        Me.comboBoxCh2.Size = New System.Drawing.Size(121, 21)
        Me.comboBoxCh2.TabIndex = 5
        '
        'comboBoxDev2
        '
        Me.comboBoxDev2.FormattingEnabled = True
        Me.comboBoxDev2.Location = New System.Drawing.Point(92, 167)
        Me.comboBoxDev2.Name = "comboBoxDev2"
        Me.comboBoxDev2.Size = New System.Drawing.Size(121, 21)
        Me.comboBoxDev2.TabIndex = 4
        '
        'comboBoxCh1
        '
        Me.comboBoxCh1.FormattingEnabled = True
        Me.comboBoxCh1.Location = New System.Drawing.Point(219, 140)
        Me.comboBoxCh1.Name = "comboBoxCh1"
        Me.comboBoxCh1.Size = New System.Drawing.Size(121, 21)
        Me.comboBoxCh1.TabIndex = 3
        '
        'comboBoxDev1
        '
        Me.comboBoxDev1.FormattingEnabled = True
        Me.comboBoxDev1.Location = New System.Drawing.Point(92, 140)
        Me.comboBoxDev1.Name = "comboBoxDev1"
        Me.comboBoxDev1.Size = New System.Drawing.Size(121, 21)
        Me.comboBoxDev1.TabIndex = 2
        '
        'groupBoxLink
        '
        Me.groupBoxLink.BackColor = System.Drawing.Color.Transparent
        Me.groupBoxLink.Controls.Add(Me.label1)
        Me.groupBoxLink.Controls.Add(Me.checkBoxEnable)
        Me.groupBoxLink.Controls.Add(Me.comboBoxLink)
        Me.groupBoxLink.Location = New System.Drawing.Point(1, 2)
        Me.groupBoxLink.Name = "groupBoxLink"
        Me.groupBoxLink.Size = New System.Drawing.Size(354, 56)
        Me.groupBoxLink.TabIndex = 2
        Me.groupBoxLink.TabStop = False
        Me.groupBoxLink.Text = "Link Selection"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(16, 28)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(47, 13)
        Me.label1.TabIndex = 1
        Me.label1.Text = "Link No."
        '
        'checkBoxEnable
        '
        Me.checkBoxEnable.AutoSize = True
        Me.checkBoxEnable.Location = New System.Drawing.Point(248, 28)
        Me.checkBoxEnable.Name = "checkBoxEnable"
        Me.checkBoxEnable.Size = New System.Drawing.Size(59, 17)
        Me.checkBoxEnable.TabIndex = 2
        Me.checkBoxEnable.Text = "Enable"
        Me.checkBoxEnable.UseVisualStyleBackColor = True
        '
        'comboBoxLink
        '
        Me.comboBoxLink.FormattingEnabled = True
        Me.comboBoxLink.Location = New System.Drawing.Point(92, 24)
        Me.comboBoxLink.Name = "comboBoxLink"
        Me.comboBoxLink.Size = New System.Drawing.Size(121, 21)
        Me.comboBoxLink.TabIndex = 0
        '
        'OK
        '
        Me.OK.Location = New System.Drawing.Point(88, 448)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(75, 23)
        Me.OK.TabIndex = 4
        Me.OK.Text = "OK"
        Me.OK.UseVisualStyleBackColor = True
        '
        'Cancel
        '
        Me.Cancel.Location = New System.Drawing.Point(190, 448)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(75, 23)
        Me.Cancel.TabIndex = 5
        Me.Cancel.Text = "Cancel"
        Me.Cancel.UseVisualStyleBackColor = True
        '
        'NewLink
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(361, 486)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.groupBoxDetails)
        Me.Controls.Add(Me.groupBoxLink)
        Me.Name = "NewLink"
        Me.Text = "NewLink"
        Me.groupBoxDetails.ResumeLayout(False)
        Me.groupBoxDetails.PerformLayout()
        Me.groupBoxLink.ResumeLayout(False)
        Me.groupBoxLink.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents groupBoxDetails As System.Windows.Forms.GroupBox
    Private WithEvents label14 As System.Windows.Forms.Label
    Private WithEvents comboBoxMod As System.Windows.Forms.ComboBox
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents label13 As System.Windows.Forms.Label
    Private WithEvents textBoxName As System.Windows.Forms.TextBox
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents label12 As System.Windows.Forms.Label
    Private WithEvents comboBoxIO As System.Windows.Forms.ComboBox
    Private WithEvents label11 As System.Windows.Forms.Label
    Private WithEvents label10 As System.Windows.Forms.Label
    Private WithEvents label9 As System.Windows.Forms.Label
    Private WithEvents label8 As System.Windows.Forms.Label
    Private WithEvents label7 As System.Windows.Forms.Label
    Private WithEvents label6 As System.Windows.Forms.Label
    Private WithEvents label5 As System.Windows.Forms.Label
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents comboBoxCh8 As System.Windows.Forms.ComboBox
    Private WithEvents comboBoxDev8 As System.Windows.Forms.ComboBox
    Private WithEvents comboBoxCh7 As System.Windows.Forms.ComboBox
    Private WithEvents comboBoxDev7 As System.Windows.Forms.ComboBox
    Private WithEvents comboBoxCh6 As System.Windows.Forms.ComboBox
    Private WithEvents comboBoxDev6 As System.Windows.Forms.ComboBox
    Private WithEvents comboBoxCh5 As System.Windows.Forms.ComboBox
    Private WithEvents comboBoxDev5 As System.Windows.Forms.ComboBox
    Private WithEvents comboBoxCh4 As System.Windows.Forms.ComboBox
    Private WithEvents comboBoxDev4 As System.Windows.Forms.ComboBox
    Private WithEvents comboBoxCh3 As System.Windows.Forms.ComboBox
    Private WithEvents comboBoxDev3 As System.Windows.Forms.ComboBox
    Private WithEvents comboBoxCh2 As System.Windows.Forms.ComboBox
    Private WithEvents comboBoxDev2 As System.Windows.Forms.ComboBox
    Private WithEvents comboBoxCh1 As System.Windows.Forms.ComboBox
    Private WithEvents comboBoxDev1 As System.Windows.Forms.ComboBox
    Private WithEvents groupBoxLink As System.Windows.Forms.GroupBox
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents checkBoxEnable As System.Windows.Forms.CheckBox
    Private WithEvents comboBoxLink As System.Windows.Forms.ComboBox
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents Cancel As System.Windows.Forms.Button
End Class

' Lets the user set up connections for 16 devices. Each device has an on/off button, a COM port
' combo, an auto button and four IP boxes. The load step fills the combos, reads Startup.xst and
' refreshes the form. The click and selection handlers then write straight into shared arrays such
' as m_bComOnline and m_nComPort, and call UpdateConnectBtn. The Get*Handle functions map a device
' index from 0 to 15 onto its controls, and GetNetHandles points the shared Net1–Net4 fields at
' one device's boxes, so it must run before those fields are read.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Setup
	Inherits System.Windows.Forms.Form
	Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click
		SaveAndClose()
	End Sub
	
	''' <summary>
	''' Used by both OK and Design. UpdateNets runs first so the typed IP octets are in m_nComIP
	''' before SaveSetupFile writes Startup.xst.
	''' </summary>
	Public Sub SaveAndClose()
		Dim i As Integer
		'Ok button
		
		UpdateNets()
		Call SaveSetupFile("Startup.xst")
		' Only RadioButton1 means COM port mode; any other state is treated as Ethernet, the same
		' split as RadioButton1_CheckedChanged.
		If RadioButton1.Checked = True Then
			m_nComType = eComType.COMPORT
		Else
			m_nComType = eComType.ETHERNET
		End If
		Me.Close()
	End Sub
	
	Private Sub Setup_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim r As System.Drawing.Rectangle
		Dim i As Integer
		' With no stored device name the caption falls back to the form's Tag; + binds tighter
		' than &, so a Tag of 0 gives "Device 1".
		Text = m_strDevName(m_nDev)
		If Text = "" Then
			Text = "Device " & Tag + 1
		End If
		' Centres the form on the primary screen; a 1920-pixel-wide screen and a 400-pixel-wide
		' form give Left = 960 - 200 = 760.
		r = System.Windows.Forms.Screen.PrimaryScreen.Bounds
		Left = CInt((r.Width / 2) - (Width / 2))
		Top = CInt((r.Height / 2) - (Height / 2))
		
		' Every combo gets NONE at index 0 and COMn at index n, so a SelectedIndex later equals
		' the port number, with index 3 being COM3.
		For i = 0 To 15
			'setup all combos
			GetComboHandle(i).Items.Remove(0)
			GetComboHandle(i).Items.add("NONE") 'add 129  - 143
			GetComboHandle(i).Items.add("COM1") 'add 129  - 143
			GetComboHandle(i).Items.add("COM2") 'add 129  - 143
			GetComboHandle(i).Items.add("COM3") 'add 129  - 143
			GetComboHandle(i).Items.add("COM4") 'add 129  - 143
			GetComboHandle(i).Items.add("COM5") 'add 129  - 143
			GetComboHandle(i).Items.add("COM6") 'add 129  - 143
			GetComboHandle(i).Items.add("COM7") 'add 129  - 143
			GetComboHandle(i).Items.add("COM8") 'add 129  - 143
			GetComboHandle(i).Items.add("COM9") 'add 129  - 143
			GetComboHandle(i).Items.add("COM10") 'add 129  - 143
			GetComboHandle(i).Items.add("COM11") 'add 129  - 143
			GetComboHandle(i).Items.add("COM12") 'add 129  - 143
			GetComboHandle(i).Items.add("COM13") 'add 129  - 143
			GetComboHandle(i).Items.add("COM14") 'add 129  - 143
			GetComboHandle(i).Items.add("COM15") 'add 129  - 143
			GetComboHandle(i).Items.add("COM16") 'add 129  - 143
			GetComboHandle(i).Items.add("COM17") 'add 129  - 143
			GetComboHandle(i).Items.add("COM18") 'add 129  - 143
			GetComboHandle(i).Items.add("COM19") 'add 129  - 143
			GetComboHandle(i).Items.add("COM20") 'add 129  - 143
			GetComboHandle(i).Items.add("COM21") 'add 129  - 143
			GetComboHandle(i).Items.add("COM22") 'add 129  - 143
			GetComboHandle(i).Items.add("COM23") 'add 129  - 143
			GetComboHandle(i).Items.add("COM24") 'add 129  - 143
		Next 
		
		ReadSetupFile("Startup.xst")
		' Live mode is forced on each open, after the file is read and before the form and Connect
		' button are refreshed.
		m_bLiveMode = 1
		UpdateForm()
		UpdateConnectBtn()
	End Sub
	
	Private Sub RadioButton1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RadioButton1.CheckedChanged
		' Swaps the serial and network panels and relabels the column, setting m_nComType at once
		' rather than waiting for save.
		If RadioButton1.Checked = True Then
			Panel232.Visible = True
			Panelnet2.Visible = False
			m_nComType = eComType.COMPORT
			Label49.Text = "COM Port"
		Else
			Panel232.Visible = False
			Panelnet2.Visible = True
			m_nComType = eComType.ETHERNET
			Label49.Text = "IP Address"
		End If
	End Sub
	
	
	''' <summary>
	''' Maps a device index from 0 to 15 to its on/off button, Button1 to Button16; any other index
	''' returns Nothing. It returns Object so callers can set Enabled late-bound under Option Strict
	''' Off.
	''' </summary>
	Function GetButtonHandle(ByVal num As Integer) As Object
		Select Case num
			Case 0
				GetButtonHandle = Button1
			Case 1
				GetButtonHandle = Button2
			Case 2
				GetButtonHandle = Button3
			Case 3
				GetButtonHandle = Button4
			Case 4
				GetButtonHandle = Button5
			Case 5
				GetButtonHandle = Button6
			Case 6
				GetButtonHandle = Button7
			Case 7
				GetButtonHandle = Button8
			Case 8
				GetButtonHandle = Button9
			Case 9
				GetButtonHandle = Button10
			Case 10
				GetButtonHandle = Button11
			Case 11
				GetButtonHandle = Button12
			Case 12
				GetButtonHandle = Button13
			Case 13
				GetButtonHandle = Button14
			Case 14
				GetButtonHandle = Button15
			Case 15
				GetButtonHandle = Button16
		End Select
	End Function
	
	
	''' <summary>
	''' Same mapping for the auto buttons, Button17 to Button32; an index outside 0 to 15 gives
	''' Nothing.
	''' </summary>
	Function GetAutoHandle(ByVal num As Integer) As Object
		Select Case num
			Case 0
				GetAutoHandle = Button17
			Case 1
				GetAutoHandle = Button18
			Case 2
				GetAutoHandle = Button19
			Case 3
				GetAutoHandle = Button20
			Case 4
				GetAutoHandle = Button21
			Case 5
				GetAutoHandle = Button22
			Case 6
				GetAutoHandle = Button23
			Case 7
				GetAutoHandle = Button24
			Case 8
				GetAutoHandle = Button25
			Case 9
				GetAutoHandle = Button26
			Case 10
				GetAutoHandle = Button27
			Case 11
				GetAutoHandle = Button28
			Case 12
				GetAutoHandle = Button29
			Case 13
				GetAutoHandle = Button30
			Case 14
				GetAutoHandle = Button31
			Case 15
				GetAutoHandle = Button32
		End Select
	End Function
	
	
	''' <summary>
	''' Same mapping for the port combos; the load loop and the selection handler both depend on
	''' index n giving ComboBox(n+1).
	''' </summary>
	Function GetComboHandle(ByVal num As Integer) As Object
		Select Case num
			Case 0
				GetComboHandle = ComboBox1
			Case 1
				GetComboHandle = ComboBox2
			Case 2
				GetComboHandle = ComboBox3
			Case 3
				GetComboHandle = ComboBox4
			Case 4
				GetComboHandle = ComboBox5
			Case 5
				GetComboHandle = ComboBox6
			Case 6
				GetComboHandle = ComboBox7
			Case 7
				GetComboHandle = ComboBox8
			Case 8
				GetComboHandle = ComboBox9
			Case 9
				GetComboHandle = ComboBox10
			Case 10
				GetComboHandle = ComboBox11
			Case 11
				GetComboHandle = ComboBox12
			Case 12
				GetComboHandle = ComboBox13
			Case 13
				GetComboHandle = ComboBox14
			Case 14
				GetComboHandle = ComboBox15
			Case 15
				GetComboHandle = ComboBox16
		End Select
	End Function
	
	
	''' <summary>
	''' The on/off buttons carry Tags 1 to 16, so Tag - 1 is the device index. Each click flips that
	''' device's m_bComOnline flag and enables or disables its combo, auto button and four IP boxes
	''' to match.
	''' </summary>
	Private Sub Button1_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click, Button12.Click, Button13.Click, Button14.Click, Button15.Click, Button16.Click
		If m_bComOnline(eventSender.tag - 1) = 1 Then
			eventSender.backcolor = buttonOff
			GetComboHandle(eventSender.tag - 1).enabled = False
			GetAutoHandle(eventSender.tag - 1).enabled = False
			Call GetNetHandles(eventSender.tag - 1)
			Net1.enabled = False
			Net2.enabled = False
			Net3.enabled = False
			Net4.enabled = False
			m_bComOnline(eventSender.tag - 1) = 0
			' GetButtonHandle(Tag) is the next device's on/off button, so a toggle also decides
			' whether the following device can be clicked; Tag 3, which is device 2, affects
			' Button4. Tag 16 has no next device, hence the check.
			If eventSender.Tag < 16 Then
				GetButtonHandle(eventSender.tag).enabled = False
			End If
		Else
			eventSender.backcolor = buttonOn
			GetComboHandle(eventSender.tag - 1).enabled = True
			GetAutoHandle(eventSender.tag - 1).enabled = True
			Call GetNetHandles(eventSender.tag - 1)
			Net1.enabled = True
			Net2.enabled = True
			Net3.enabled = True
			Net4.enabled = True
			m_bComOnline(eventSender.tag - 1) = 1
			If eventSender.Tag < 16 Then
				GetButtonHandle(eventSender.tag).enabled = True
			End If
		End If
		UpdateConnectBtn()
	End Sub
	
	
	''' <summary>
	''' Points the shared Net1–Net4 at device dev's IP boxes, counting down from TextBox128. Device
	''' d uses TextBox(128-4d) down to TextBox(125-4d), so device 2 uses TextBox120, TextBox119,
	''' TextBox118 and TextBox117. Any other dev leaves the fields as they were.
	''' </summary>
	Sub GetNetHandles(ByVal dev As Integer)
		Select Case dev
			Case 0
				Net1 = TextBox128
				Net2 = TextBox127
				Net3 = TextBox126
				Net4 = TextBox125
			Case 1
				Net1 = TextBox124
				Net2 = TextBox123
				Net3 = TextBox122
				Net4 = TextBox121
			Case 2
				Net1 = TextBox120
				Net2 = TextBox119
				Net3 = TextBox118
				Net4 = TextBox117
			Case 3
				Net1 = TextBox116
				Net2 = TextBox115
				Net3 = TextBox114
				Net4 = TextBox113
			Case 4
				Net1 = TextBox112
				Net2 = TextBox111
				Net3 = TextBox110
				Net4 = TextBox109
			Case 5
				Net1 = TextBox108
				Net2 = TextBox107
				Net3 = TextBox106
				Net4 = TextBox105
			Case 6
				Net1 = TextBox104
				Net2 = TextBox103
				Net3 = TextBox102
				Net4 = TextBox101
			Case 7
				Net1 = TextBox100
				Net2 = TextBox99
				Net3 = TextBox98
				Net4 = TextBox97
			Case 8
				Net1 = TextBox96
				Net2 = TextBox95
				Net3 = TextBox94
				Net4 = TextBox93
			Case 9
				Net1 = TextBox92
				Net2 = TextBox91
				Net3 = TextBox90
				Net4 = TextBox89
			Case 10
				Net1 = TextBox88
				Net2 = TextBox87
				Net3 = TextBox86
				Net4 = TextBox85
			Case 11
				Net1 = TextBox84
				Net2 = TextBox83
				Net3 = TextBox82
				Net4 = TextBox81
			Case 12
				Net1 = TextBox80
				Net2 = TextBox79
				Net3 = TextBox78
				Net4 = TextBox77
			Case 13
				Net1 = TextBox76
				Net2 = TextBox75
				Net3 = TextBox74
				Net4 = TextBox73
			Case 14
				Net1 = TextBox72
				Net2 = TextBox71
				Net3 = TextBox70
				Net4 = TextBox69
			Case 15
				Net1 = TextBox68
				Net2 = TextBox67
				Net3 = TextBox66
				Net4 = TextBox65
		End Select
	End Sub
	
	''' <summary>
	''' The combos are tagged from 20 upward, so Tag - 20 is the device index. The stored port is
	''' the raw SelectedIndex: 0 for NONE, or n for COMn.
	''' </summary>
	Private Sub ComboBox1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox2.SelectedIndexChanged, ComboBox3.SelectedIndexChanged, ComboBox4.SelectedIndexChanged, ComboBox5.SelectedIndexChanged, ComboBox6.SelectedIndexChanged, ComboBox7.SelectedIndexChanged, ComboBox8.SelectedIndexChanged, ComboBox9.SelectedIndexChanged, ComboBox10.SelectedIndexChanged, ComboBox11.SelectedIndexChanged, ComboBox12.SelectedIndexChanged, ComboBox13.SelectedIndexChanged, ComboBox14.SelectedIndexChanged, ComboBox15.SelectedIndexChanged, ComboBox16.SelectedIndexChanged
		m_nComPort(eventSender.tag - 20) = GetComboHandle(eventSender.tag - 20).SelectedIndex
		UpdateConnectBtn()
	End Sub
	
	''' <summary>
	''' Design mode greys out Connect and then saves and closes the form straight away.
	''' </summary>
	Private Sub Designbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Designbtn.Click
		Designbtn.BackColor = buttonOn
		Livebtn.BackColor = buttonOff
		m_bLiveMode = 0
		UpdateForm()
		Connect.Enabled = False
		Connect.BackColor = buttonOff
		SaveAndClose()
	End Sub
	
	''' <summary>
	''' Live mode re-enables Connect but, unlike Design, leaves the form open.
	''' </summary>
	Private Sub Livebtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Livebtn.Click
		Designbtn.BackColor = buttonOff
		Livebtn.BackColor = buttonOn
		m_bLiveMode = 1
		UpdateForm()
		Connect.Enabled = True
		Connect.BackColor = System.Drawing.Color.LimeGreen
	End Sub
	
	''' <summary>
	''' Val reads leading digits and returns 0 for empty or non-numeric text, so "192abc" stores 192
	''' and a blank box stores 0.
	''' </summary>
	Private Sub UpdateNets()
		Dim i As Integer
		For i = 0 To 15
			Call GetNetHandles(i)
			m_nComIP(i, 0) = Val(Net1.text)
			m_nComIP(i, 1) = Val(Net2.text)
			m_nComIP(i, 2) = Val(Net3.text)
			m_nComIP(i, 3) = Val(Net4.text)
		Next 
	End Sub
	
	Private Sub NewSetup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NewSetup.Click
		' UpdateForm follows InitSetup so the controls show the reset shared values; nothing
		' reaches Startup.xst until SaveAndClose runs.
		InitSetup()
		UpdateForm()
	End Sub
End Class

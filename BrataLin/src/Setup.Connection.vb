' Runs the connection page of the Setup form, which shows sixteen device entries (a COM port
' choice or four IP fields each), starts a connection and can scan serial ports for a device.
' UpdateForm copies the shared connection globals into the controls. UpdateConnectBtn then enables
' Connect whenever any entry has a port or address, and every IP box edit calls it again.
' Connect_Click raises the connect flags and hands off to SaveAndClose. The per-device check
' buttons open each free COM port in turn through ComCheckSetup and wait on the one-shot Timer1 to
' see whether data arrives.
Partial Public Class Setup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fill colours that mark a button as on or off. UpdateForm and UpdateConnectBtn use them for
    ''' entry, mode and Connect buttons.
    ''' </summary>
    Dim buttonOn As Color, buttonOff As Color
    ''' <summary>
    ''' Net1 to Net3 are late-bound, so their members are resolved at run time. The code relies on
    ''' GetNetHandles(i) to point Net1 to Net4 at the four IP fields of entry i before they are
    ''' read. timeron is cleared only by Timer1_Tick and ends the wait loop in the port scan.
    ''' </summary>
    Dim Net1, Net2, Net3 As Object, timeron As Boolean
    Dim Net4 As Object
    ''' <summary>
    ''' UsedPorts is indexed by COM number and marks ports already claimed by a scan. PortsFound is
    ''' indexed by device minus one and holds the COM number found. It is tested as a Boolean, so
    ''' any nonzero number means that device already has a port.
    ''' </summary>
    Dim UsedPorts() As Boolean
    Dim PortsFound() As Integer

    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panelnet2 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Designbtn As System.Windows.Forms.Button
    Friend WithEvents Livebtn As System.Windows.Forms.Button
    Friend WithEvents Panel232 As System.Windows.Forms.Panel
    Friend WithEvents Connect As System.Windows.Forms.Button

#Region "Updateform"
    ''' <summary>
    ''' Refreshes all sixteen entries from the globals. Each entry gets its button colour, its port
    ''' index from m_nComPort, its four IP fields from m_nComIP, and fields enabled only when
    ''' m_bComOnline is 1. The mode buttons and the COM/Ethernet panels are set afterwards.
    ''' </summary>
    Public Sub UpdateForm()
        Dim i, j As Integer
        For i = 0 To 15
            If m_bComOnline(i) = 1 Then
                GetButtonHandle(i).backcolor = buttonOn
            Else
                GetButtonHandle(i).backcolor = buttonOff
            End If
            If m_bLiveMode = 0 Then
                Connect.BackColor = buttonOff '  disable until live
            Else
                Connect.BackColor = Color.LimeGreen
            End If
            GetComboHandle(i).selectedindex = m_nComPort(i)
            GetNetHandles(i)
            Net1.text = m_nComIP(i, 0)
            Net2.text = m_nComIP(i, 1)
            Net3.text = m_nComIP(i, 2)
            Net4.text = m_nComIP(i, 3)

            If m_bComOnline(i) = 1 Then
                ' enable all IP fields and Port selector
                Net1.enabled = True
                Net2.enabled = True
                Net3.enabled = True
                Net4.enabled = True
                GetComboHandle(i).enabled = True
            Else
                'disable all IP fields and Port selector
                Net1.enabled = False
                Net2.enabled = False
                Net3.enabled = False
                Net4.enabled = False
                GetComboHandle(i).enabled = False
            End If
            ' In live mode, tab button j+1 follows online flag j, so flag 0 drives button 1 and
            ' flag 14 drives button 15. In design mode, Connect is disabled and the tab buttons
            ' keep their state.
            If m_bLiveMode = 0 Then
                Connect.Enabled = False
            Else
                For j = 0 To 14
                    'we can explicitly set a button on the tabstrip state once
                    ' the rest of the system is running, but until then
                    ' these are disabled until live mode is established
                    If m_bComOnline(j) = 0 Then
                        GetButtonHandle(j + 1).enabled = False
                    Else
                        GetButtonHandle(j + 1).enabled = True
                    End If
                Next
            End If
        Next
        If m_bLiveMode = 0 Then
            Designbtn.BackColor = buttonOn ' set to on
            Livebtn.BackColor = buttonOff  ' disable until live
        Else
            Designbtn.BackColor = buttonOff  ' set to off
            Livebtn.BackColor = buttonOn ' enable live mode
            RadioButton1.Enabled = True
            RadioButton2.Enabled = True
        End If
        If m_nComType = eComType.COMPORT Then
            RadioButton1.Checked = True
            Panel232.Visible = True
            Panelnet2.Visible = False
            Label49.Text = "COM Port"
        Else
            RadioButton2.Checked = True
            Panel232.Visible = False
            Panelnet2.Visible = True
            m_nComType = eComType.ETHERNET
            Label49.Text = "IP Address"
        End If
        ' This runs after live mode enabled the radio buttons, so DoOnce(0) being True overrides
        ' that and locks the link type.
        If DoOnce(0) = True Then
            RadioButton1.Enabled = False
            RadioButton2.Enabled = False
        End If
    End Sub
#End Region

#Region "Setup kill"
    Private Sub Setup_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
        SetupOpen = False
    End Sub
#End Region

#Region "Setup_Move"
    ''' <summary>
    ''' Keeps the form from moving above MDITop by snapping its top edge back to that value.
    ''' </summary>
    Private Sub Setup_Move(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Move
        If Me.Top < MDITop Then
            Me.Top = MDITop
            Exit Sub
        End If
    End Sub
#End Region

#Region "Connect Button"
    Private Sub Connect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Connect.Click
        ' A closed serial port forces the status to Offline, so a stale status string cannot block
        ' a new attempt.
        If Comm1.IsOpen = False Then
            StatusStr = "Offline"
        End If
        If StatusStr <> "Offline" Then
            MsgBox("Navigator already connected")
            Exit Sub
        End If
        ConnectTimeout = 0
        ConnectStatus = 0
        ' The retry count for the current device is reset only when its TCP client is not
        ' connected.
        If TCP.ClientIsConnected(m_nDev) = False Then EnetTry(m_nDev) = 0
        If RadioButton2.Checked = True Then
            bPortSerial = False
        End If
        StatusStr = "Link: Connecting"
        ' The form itself does not connect; it sets DoConnect and the status, locks the link type
        ' and leaves the rest to SaveAndClose.
        DoConnect = True
        RadioButton1.Enabled = False
        RadioButton2.Enabled = False
        SaveAndClose()
    End Sub
#End Region

#Region "Cancel Button"
    Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
#End Region

#Region "Updateconnect"
    ''' <summary>
    ''' Connect is enabled if at least one of the sixteen entries is filled in. In COM mode, that
    ''' means a combo index above 0. In Ethernet mode, it means any IP field whose Val is above 0.
    ''' Val returns 0 for blank or non-numeric text, so entries of all zeros or blanks leave Connect
    ''' disabled, while one field holding 5 enables it.
    ''' </summary>
    Public Sub UpdateConnectBtn()
        Dim i As Integer
        Dim Foundone As Boolean
        Foundone = False
        For i = 0 To 15
            If m_nComType = eComType.COMPORT Then
                If GetComboHandle(i).SelectedIndex > 0 Then
                    Foundone = True
                End If
            Else
                GetNetHandles(i)
                If Val(Net1.Text) > 0 Or Val(Net2.Text) > 0 Or Val(Net3.Text) > 0 Or Val(Net4.Text) > 0 Then
                    Foundone = True
                End If
            End If
        Next
        If Foundone = True Then
            Connect.Enabled = True
            Connect.BackColor = buttonOn
        Else
            Connect.Enabled = False
            Connect.BackColor = buttonOff
        End If
    End Sub
#End Region

#Region "Condition TextBoxIP to required format"
    ''' <summary>
    ''' Text changes on the first four boxes and key releases on the 64 boxes from TextBox65 to
    ''' TextBox128 all re-evaluate the Connect button.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TextBox1.TextChanged, TextBox4.TextChanged, TextBox3.TextChanged, TextBox2.TextChanged, TextBox65.KeyUp, TextBox66.KeyUp, TextBox67.KeyUp, TextBox68.KeyUp, TextBox69.KeyUp, TextBox70.KeyUp, TextBox71.KeyUp, TextBox72.KeyUp, TextBox73.KeyUp, TextBox74.KeyUp, TextBox75.KeyUp, TextBox76.KeyUp, TextBox77.KeyUp, TextBox78.KeyUp, TextBox79.KeyUp, TextBox80.KeyUp, TextBox81.KeyUp, TextBox82.KeyUp, TextBox83.KeyUp, TextBox84.KeyUp, TextBox85.KeyUp, TextBox86.KeyUp, TextBox87.KeyUp, TextBox88.KeyUp, TextBox89.KeyUp, TextBox90.KeyUp, TextBox91.KeyUp, TextBox92.KeyUp, TextBox93.KeyUp, TextBox94.KeyUp, TextBox95.KeyUp, TextBox96.KeyUp, TextBox97.KeyUp, TextBox98.KeyUp, TextBox99.KeyUp, TextBox100.KeyUp, TextBox101.KeyUp, TextBox102.KeyUp, TextBox103.KeyUp, TextBox104.KeyUp, TextBox105.KeyUp, TextBox106.KeyUp, TextBox107.KeyUp, TextBox108.KeyUp, TextBox109.KeyUp, TextBox110.KeyUp, TextBox111.KeyUp, TextBox112.KeyUp, TextBox113.KeyUp, TextBox114.KeyUp, TextBox115.KeyUp, TextBox116.KeyUp, TextBox117.KeyUp, TextBox118.KeyUp, TextBox119.KeyUp, TextBox120.KeyUp, TextBox121.KeyUp, TextBox122.KeyUp, TextBox123.KeyUp, TextBox124.KeyUp, TextBox125.KeyUp, TextBox126.KeyUp, TextBox127.KeyUp, TextBox128.KeyUp

        UpdateConnectBtn()
    End Sub
#End Region

#Region "Help USB"
    Private Sub Helpbtn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Helpbtn.Click
        USBHelp.Show()
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RadioButton2.CheckedChanged


    End Sub


    Private Sub OpenConnectionSettingsFileToolStripMenuItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OpenConnectionSettingsFileToolStripMenuItem.Click
        ' reads a connection settings file and places it into the global connect parameters

        Dim FileAndPath As String

        Dim OpenFileDialog1 As New OpenFileDialog
        OpenFileDialog1.InitialDirectory = My.Application.Info.DirectoryPath
        OpenFileDialog1.Filter = "xst files (*.xst)|*.xst|All files (*.*)|*.*"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.RestoreDirectory = True

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            FileAndPath = OpenFileDialog1.FileName
            ' UpdateForm runs before UpdateConnectBtn, so the Connect state from the loaded
            ' entries overrides the one UpdateForm set from live mode.
            ReadSetupFile(FileAndPath)
            UpdateForm()
            UpdateConnectBtn()
        End If

    End Sub

    Private Sub SaveFileToolStripMenuItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveFileToolStripMenuItem.Click
        ' this copies the current connection parameters to a settings file
        On Error GoTo L_Error

        Dim FileAndPath As String
        Dim SaveFileDialog1 As New SaveFileDialog
        SaveFileDialog1.InitialDirectory = My.Application.Info.DirectoryPath
        SaveFileDialog1.Filter = "xst files (*.xst)|*.xst|All files (*.*)|*.*"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            FileAndPath = SaveFileDialog1.FileName
            ' UpdateNets runs just before the file is written. An error from either call jumps to
            ' L_Error, which shows the error description and number instead of throwing.
            UpdateNets()
            SaveSetupFile(FileAndPath)
        End If
        Exit Sub
L_Error:
        MsgBox("Error in SaveSetupFile, " & Err.Description & "," & Err.Number)

    End Sub

    Private Sub Baud_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Baud.Click
        BaudRate.Show()
    End Sub
#End Region

#Region "Commcheck"
    Private Sub Button17_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button20.Click, Button19.Click, Button18.Click, Button31.Click, Button30.Click, Button25.Click, Button24.Click, Button23.Click, Button22.Click, Button21.Click, Button29.Click, Button28.Click, Button27.Click, Button26.Click, Button17.Click, Button32.Click

        Dim TestDevice As Integer
        Dim i As Integer
        Dim success As Boolean
        ' The button Tag holds a 1-based device number. Combo and PortsFound indexes use
        ' TestDevice - 1, while GetComHandle takes TestDevice itself.
        TestDevice = eventSender.tag
        i = 0
        ComCheck = True
        If PortsFound(TestDevice - 1) Then
            MsgBox("Already found COM" & PortsFound(TestDevice - 1) & " for Device " & TestDevice)
            StatusStr = "Offline"
            ComCheck = False
            Exit Sub
        End If
        ' Tries COM1 to COM24 in turn. On the 25th pass, the i > 24 branch resets the comm state
        ' and exits directly.
        While True
            i = i + 1
            If i > 24 Then
                Form1.CommTimer.Enabled = False
                MsgBox("No valid COM ports found")
                Timer1.Enabled = False
                timeron = False
                StatusStr = "Offline"
                ComCheck = False
                WndStatus(0, "Offline")
                ConnectStatus = 0
                bCommError = False
                nTimerCtr = 0
                ConnectTimeout = 0
                nTimerStatus = 0
                bCommActive = True
                Exit Sub
            End If
            ' Ports already claimed by another device are skipped, so two devices cannot be given
            ' the same COM number.
            If Not UsedPorts(i) Then
                success = ComCheckSetup(i, TestDevice)  'try laptop serial port;
            End If
            If success Then
                'we might have a navigator on this location
                Form1.CommTimer.Enabled = True
                ReadMeter(TestDevice - 1)
                NewNavTimer()
                ' Timer1 fires once after 1000 ms, and its Tick clears timeron. Because DoEvents
                ' keeps the UI and timer ticks running, each opened port is given about one second
                ' to receive data.
                Timer1.Interval = 1000
                Timer1.Enabled = True
                timeron = True
                While timeron = True ' wait for a read timeout
                    Application.DoEvents()
                    NewNavTimer()
                End While
                ' At least 50 waiting bytes count as a device. ComCheckSetup emptied the input
                ' buffer first, so only bytes that arrived during the wait are counted.
                If GetComHandle(TestDevice).BytesToRead >= 50 Then
                    'set found data into appropriate com port device and exit
                    MsgBox("Found a Navigator on COM" & i & vbCr & "Now click Connect")
                    Form1.CommTimer.Enabled = False
                    ' The combo index is set to the COM number itself, so a device found on COM3
                    ' selects index 3.
                    GetComboHandle(TestDevice - 1).SelectedIndex = i
                    GetComHandle(TestDevice).close()
                    StatusStr = "Offline"
                    UsedPorts(i) = True
                    PortsFound(TestDevice - 1) = i

                    Exit While
                Else
                    ' On the last port tried with no data, the port is closed and the search ends.
                    ' The reset block below still runs.
                    If i >= 24 Then
                        GetComHandle(TestDevice).close()
                        MsgBox("No Navigators found")
                        Exit While
                    End If
                    success = False
                    ' no data here so close the port and try the next one
                    GetComHandle(TestDevice).close()
                    NewNavTimer()
                End If
            End If
        End While
        ' Every path out of the loop restores the same offline state as the i > 24 branch: timers
        ' stopped, status Offline, counters zeroed and bCommActive set.
        Form1.CommTimer.Enabled = False
        Timer1.Enabled = False
        timeron = False
        StatusStr = "Offline"
        ComCheck = False
        WndStatus(0, "Offline")
        ConnectStatus = 0
        bCommError = False
        nTimerCtr = 0
        ConnectTimeout = 0
        nTimerStatus = 0
        bCommActive = True

    End Sub
#End Region

#Region "COM Check Setup"
    ''' <summary>
    ''' Configures the device's serial port for COM PNum: the shared baud rate, two stop bits, 8
    ''' data bits and large buffers. It then opens the port and discards any pending input. Any
    ''' exception, such as a missing or busy port, returns False, and the connect flags are left
    ''' untouched in that case.
    ''' </summary>
    Public Function ComCheckSetup(ByVal PNum As Integer, ByVal TestDevice As Integer) As Boolean
        Try
            GetComHandle(TestDevice).portname = "Com" & PNum
            GetComHandle(TestDevice).baudrate = CommBaudRate
            GetComHandle(TestDevice).stopbits = IO.Ports.StopBits.Two
            GetComHandle(TestDevice).databits = 8
            GetComHandle(TestDevice).readbuffersize = 200000
            GetComHandle(TestDevice).writebuffersize = 16384
            GetComHandle(TestDevice).Open()
            GetComHandle(TestDevice).discardinbuffer()
            bPortSerial = True
            bConnect = True
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
#End Region

    Private Sub Timer1_Disposed(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Disposed

    End Sub

    ''' <summary>
    ''' Turns the timer off on its first tick, making it one-shot, and releases the wait loop in the
    ''' port scan.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        If Timer1.Enabled Then Timer1.Enabled = False
        timeron = False
    End Sub

    Private Sub TextBox125_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TextBox125.TextChanged

    End Sub
End Class

' Main MDI window of a device-control application. At load it fills global lookup tables, builds
' the shared control array and restores saved setup and XML state. It then takes the user through
' welcome, setup, and either connection or an offline demo before it enables its menus. Modal
' behaviour is imitated by showing a form and spinning Application.DoEvents until a global flag
' such as WelcomeOpen or SetupOpen is cleared. Device selection only sets flags in SwitchDevice;
' ViewTimer_Tick then swaps the mixer and matrix children and reloads menus, with CommTimer
' disabled during each swap.
Option Explicit On

Imports System.IO.Ports
Imports System.Threading

Public Class Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Form1_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragOver

    End Sub

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Configuration and CAD XML are written on every close; an exception here is not trapped,
        ' unlike the setup-file save in Form1_Closing.
        XmlConfigSave(True)
        XmlCADSave(True)
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any run-time error jumps to L4, which reports it and abandons the rest of startup, so
        ' the menus disabled below stay disabled.
        On Error GoTo L4

        ' ResetAllDone starts True; the program upload handler clears it while an upload runs and
        ' sets it again afterwards.
        ResetAllDone = True
        ' Default baud rate, set before ReadSetupFile runs later in this method.
        CommBaudRate = 115200
        Dim nCntI, nCntS, nCnt As Integer
        ' Blanks all 16 x 20000 file slots with null characters before any file is read.
        For nCntI = 0 To 15
            For nCntS = 0 To 19999
                m_nFile(nCntI, nCntS) = vbNullChar
            Next
        Next

        ' Both view forms are created once here and reused by ViewTimer_Tick and LaunchMainScreen;
        ' only the offline restart handler replaces them. Tag holds the device index.
        Mixerfrm = New NewMixer
        Mixerfrm.MdiParent = Me
        Mixerfrm.Tag = 0

        Matrixfrm = New NewMatrix
        Matrixfrm.MdiParent = Me
        Matrixfrm.Tag = 0

        ' Menus that act on device data stay disabled until startup reaches the end of this
        ' method.
        MenuItem1.Enabled = False
        MenuItem3.Enabled = False
        MenuItem23.Enabled = False
        MenuItem4.Enabled = False
        MenuItem15.Enabled = False
        MenuItem7.Enabled = False
        MenuItem12.Enabled = False
        MenuItem13.Enabled = False

        ' One display colour for each channel index 0-7.
        ChanColor(0) = Color.Red
        ChanColor(1) = Color.Aquamarine
        ChanColor(2) = Color.White
        ChanColor(3) = Color.Blue
        ChanColor(4) = Color.Green
        ChanColor(5) = Color.Yellow
        ChanColor(6) = Color.HotPink
        ChanColor(7) = Color.LimeGreen

        ' Ratio table: indexes 0-9 hold 10/(10+n), so index 4 is 10/14 = 5/7; indexes 10-27 hold
        ' 1/(n-8), so index 10 is 1/2 and index 27 is 1/19.
        EP_Ratio_Value(0) = 1 : EP_Ratio_Value(1) = 10 / 11 : EP_Ratio_Value(2) = 5 / 6
        EP_Ratio_Value(3) = 10 / 13 : EP_Ratio_Value(4) = 5 / 7 : EP_Ratio_Value(5) = 2 / 3
        EP_Ratio_Value(6) = 5 / 8 : EP_Ratio_Value(7) = 10 / 17 : EP_Ratio_Value(8) = 5 / 9
        EP_Ratio_Value(9) = 10 / 19 : EP_Ratio_Value(10) = 1 / 2 : EP_Ratio_Value(11) = 1 / 3
        EP_Ratio_Value(12) = 1 / 4 : EP_Ratio_Value(13) = 1 / 5 : EP_Ratio_Value(14) = 1 / 6
        EP_Ratio_Value(15) = 1 / 7 : EP_Ratio_Value(16) = 1 / 8 : EP_Ratio_Value(17) = 1 / 9
        EP_Ratio_Value(18) = 1 / 10 : EP_Ratio_Value(19) = 1 / 11 : EP_Ratio_Value(20) = 1 / 12
        EP_Ratio_Value(21) = 1 / 13 : EP_Ratio_Value(22) = 1 / 14 : EP_Ratio_Value(23) = 1 / 15
        EP_Ratio_Value(24) = 1 / 16 : EP_Ratio_Value(25) = 1 / 17 : EP_Ratio_Value(26) = 1 / 18
        EP_Ratio_Value(27) = 1 / 19

        ' Crossover type names, indexed by type code 0-4.
        strXType(0) = "None"
        strXType(1) = "Butterworth"
        strXType(2) = "LR"
        strXType(3) = "Bessel"
        strXType(4) = "FIR"
        ' FIR slope names follow a pattern: index i gives 50*(i\4+1) taps and 60+20*(i Mod 4) dB,
        ' so index 13 is 200 taps at 80 dB.
        strXSlopeFIR(0) = "50T/60dB"
        strXSlopeFIR(1) = "50T/80dB"
        strXSlopeFIR(2) = "50T/100dB"
        strXSlopeFIR(3) = "50T/120dB"
        strXSlopeFIR(4) = "100T/60dB"
        strXSlopeFIR(5) = "100T/80dB"
        strXSlopeFIR(6) = "100T/100dB"
        strXSlopeFIR(7) = "100T/120dB"
        strXSlopeFIR(8) = "150T/60dB"
        strXSlopeFIR(9) = "150T/80dB"
        strXSlopeFIR(10) = "150T/100dB"
        strXSlopeFIR(11) = "150T/120dB"
        strXSlopeFIR(12) = "200T/60dB"
        strXSlopeFIR(13) = "200T/80dB"
        strXSlopeFIR(14) = "200T/100dB"
        strXSlopeFIR(15) = "200T/120dB"
        strXSlopeFIR(16) = "250T/60dB"
        strXSlopeFIR(17) = "250T/80dB"
        strXSlopeFIR(18) = "250T/100dB"
        strXSlopeFIR(19) = "250T/120dB"
        strXSlopeFIR(20) = "300T/60dB"
        strXSlopeFIR(21) = "300T/80dB"
        strXSlopeFIR(22) = "300T/100dB"
        strXSlopeFIR(23) = "300T/120dB"

        ' Setup menu captions, indexes 0-13.
        strSetupMenu(0) = "Log On"
        strSetupMenu(1) = "Connection"
        strSetupMenu(2) = "Link"
        strSetupMenu(3) = "Copy"
        strSetupMenu(4) = "Preferences"
        strSetupMenu(5) = "Users"
        strSetupMenu(6) = "Version"
        strSetupMenu(7) = "Program Recall"
        strSetupMenu(8) = "Program Store"
        strSetupMenu(9) = "Download Programs"
        strSetupMenu(10) = "Upload Programs"
        strSetupMenu(11) = "Device"
        strSetupMenu(12) = "Security Lock"
        strSetupMenu(13) = "View and Print Data"

        ' Default channel names for device row 0: indexes 0-7 are inputs and 8-15 are outputs.
        m_strDatChName(0, 0) = "In 1"
        m_strDatChName(0, 1) = "In 2"
        m_strDatChName(0, 2) = "In 3"
        m_strDatChName(0, 3) = "In 4"
        m_strDatChName(0, 4) = "In 5"
        m_strDatChName(0, 5) = "In 6"
        m_strDatChName(0, 6) = "In 7"
        m_strDatChName(0, 7) = "In 8"
        m_strDatChName(0, 8) = "Out 1"
        m_strDatChName(0, 9) = "Out 2"
        m_strDatChName(0, 10) = "Out 3"
        m_strDatChName(0, 11) = "Out 4"
        m_strDatChName(0, 12) = "Out 5"
        m_strDatChName(0, 13) = "Out 6"
        m_strDatChName(0, 14) = "Out 7"
        m_strDatChName(0, 15) = "Out 8"

        ' Channel counts go to whichever device index m_nDev holds at load, because this method
        ' does not set it.
        InChCount(m_nDev) = 8
        OutChCount(m_nDev) = 8

        LoadingPreset = False
        m_nTemp = 22.222221

        ' Each of the 16 x 16 compressor revert slots gets the same four defaults: 0, 40, 16 and
        ' 2.
        For nCntI = 0 To 15
            For nCntS = 0 To 15
                CompPresetRevert(nCntI, nCntS, 0) = 0
                CompPresetRevert(nCntI, nCntS, 1) = 4 * 10
                CompPresetRevert(nCntI, nCntS, 2) = 1 * 16
                CompPresetRevert(nCntI, nCntS, 3) = 2
            Next nCntS
        Next nCntI

        Config.Init()

        ' Four device system records, each initialised with its own index, with firmware
        ' defaulting to 01.00.
        For nCntI = 0 To 3
            DatSys(nCntI) = New cDatSys
            DatSys(nCntI).Init(nCntI)
            FirmwareVersion(nCntI) = "01.00"
        Next nCntI

        ' Object pools are pre-allocated: 20 windows, 1000 controls and 101 modules, because the
        ' upper bound of 0 To 100 is inclusive.
        For nCntI = 0 To 19
            Wnd(nCntI) = New cWnd
        Next nCntI

        For nCntI = 0 To 999
            Ctl(nCntI) = New cCtl
        Next nCntI

        For nCntI = 0 To 100
            Modu(nCntI) = New Moduc
        Next nCntI

        ' Dat is 5 x 3 x 9; the first slot of the middle dimension is initialised with False and
        ' the other two with True.
        For nCntI = 0 To 4
            For nCntS = 0 To 2
                For nCnt = 0 To 8
                    Dat(nCntI, nCntS, nCnt) = New cDat
                    If nCntS = 0 Then
                        Dat(nCntI, nCntS, nCnt).Init(False)
                    Else
                        Dat(nCntI, nCntS, nCnt).Init(True)
                    End If
                Next nCnt
            Next nCntS
        Next nCntI

        Dim strTemp As String
        Dim catalogue As ToolTip

        ' The hard-coded Ctl indexes below assume each CtlNew call fills the next index in order,
        ' starting at 0. Inserting or removing a call shifts every later index. Indexes 0-15 are
        ' mute buttons.
        For nCntI = 0 To 8 * 2 - 1  'mutes
            CtlNew(0, "Button")
            Ctl(nCntI).SetParamRaw(1, "MUT0")
            strTemp = CStr(nCntI)
            ' Parameter 5 is the channel 0-7 and parameter 4 the bank: 0 for the first eight and 1
            ' for the next eight, so index 11 becomes channel 3, bank 1.
            If nCntI < 8 Then
                Ctl(nCntI).SetParamRaw(5, strTemp)
                Ctl(nCntI).SetParamRaw(4, "0")
            Else
                ' strTemp holds a numeric string, and implicit conversion lets it be subtracted,
                ' so "13" becomes "5".
                strTemp = CStr(strTemp - 8)
                Ctl(nCntI).SetParamRaw(5, strTemp)
                Ctl(nCntI).SetParamRaw(4, "1")
            End If
        Next nCntI
        ' Indexes 16-31 are polarity buttons with the same channel and bank split, offset by 16;
        ' index 27 gives channel 3, bank 1.
        For nCntI = 16 To 8 * 2 * 2 - 1 'polarity and phases
            CtlNew(0, "Button")
            Ctl(nCntI).SetParamRaw(1, "POL0")
            strTemp = CStr(nCntI - 16)
            If nCntI < 24 Then
                Ctl(nCntI).SetParamRaw(5, strTemp)
                Ctl(nCntI).SetParamRaw(4, "0")
            Else
                strTemp = CStr(strTemp - 8)
                Ctl(nCntI).SetParamRaw(5, strTemp)
                Ctl(nCntI).SetParamRaw(4, "1")
            End If
        Next nCntI
        ' Indexes 32-39 are mix faders for channels 0-7, all in bank 1.
        For nCntI = 8 * 2 * 2 To 8 * 2 * 2 + 8 - 1
            CtlNew(0, "Fader")
            Ctl(nCntI).SetParamRaw(1, "MIX0")
            strTemp = CStr(nCntI - 8 * 2 * 2)
            Ctl(nCntI).SetParamRaw(5, strTemp)
            Ctl(nCntI).SetParamRaw(4, "1")
        Next nCntI

        ' Indexes 40-43 are compressor faders and 44-48 are further faders, addressed as 8*5 plus
        ' an offset.
        CtlNew(0, "Fader")                 'compressor threshold
        Ctl(8 * 5).SetParamRaw(1, "CMT0")
        CtlNew(0, "Fader")                 'attack
        Ctl(8 * 5 + 1).SetParamRaw(1, "CMA0")
        CtlNew(0, "Fader")                 'release
        Ctl(8 * 5 + 2).SetParamRaw(1, "CMR0")
        CtlNew(0, "Fader")                 'expansion
        Ctl(8 * 5 + 3).SetParamRaw(1, "CMX0")

        CtlNew(0, "Fader")
        Ctl(8 * 5 + 4).SetParamRaw(1, "FMDP")
        CtlNew(0, "Fader")
        Ctl(8 * 5 + 5).SetParamRaw(1, "FWID")
        CtlNew(0, "Fader")
        Ctl(8 * 5 + 6).SetParamRaw(1, "FSEN")
        CtlNew(0, "Fader")
        Ctl(8 * 5 + 7).SetParamRaw(1, "FPER")
        CtlNew(0, "Fader")
        Ctl(8 * 5 + 8).SetParamRaw(1, "FTHS")

        ' Four groups of nine EQ shuttles sit at 49-57, 58-66, 67-75 and 76-84.
        For nCntI = 49 To 57
            CtlNew(0, "Shuttle")
            Ctl(nCntI).SetParamRaw(1, "EQB0")
        Next nCntI
        For nCntI = 58 To 66
            CtlNew(0, "Shuttle")
            Ctl(nCntI).SetParamRaw(1, "EQL0")
        Next nCntI
        For nCntI = 67 To 75
            CtlNew(0, "Shuttle")
            Ctl(nCntI).SetParamRaw(1, "EQF0")
        Next nCntI
        For nCntI = 76 To 84
            CtlNew(0, "Shuttle")
            Ctl(nCntI).SetParamRaw(1, "EQT0")
        Next nCntI

        ' Bypass buttons sit at 85-88, followed by four more buttons at 89-92.
        CtlNew(0, "Button")
        Ctl(85).SetParamRaw(1, "BPEQ")
        CtlNew(0, "Button")
        Ctl(86).SetParamRaw(1, "BPDY")
        CtlNew(0, "Button")
        Ctl(87).SetParamRaw(1, "BPCP")
        CtlNew(0, "Button")
        Ctl(88).SetParamRaw(1, "BPXR")

        CtlNew(0, "Button")
        Ctl(89).SetParamRaw(1, "FLCK")
        CtlNew(0, "Button")
        Ctl(90).SetParamRaw(1, "FBYP")
        CtlNew(0, "Button")
        Ctl(91).SetParamRaw(1, "FSET")
        CtlNew(0, "Button")
        Ctl(92).SetParamRaw(1, "FRST")

        ' Seventeen level faders sit at 93-109, and seventeen delay shuttles follow at 110-126.
        For nCntI = 93 To 109
            CtlNew(0, "Fader")
            Ctl(nCntI).SetParamRaw(1, "LVL0")
        Next nCntI

        For nCntI = 110 To 126
            CtlNew(0, "Shuttle")
            Ctl(nCntI).SetParamRaw(1, "DLY3")
        Next nCntI

        ' Pairs of crossover shuttles sit at 127-128, 129-130 and 131-132, followed by seventeen
        ' shuttles at 133-149.
        For nCntI = 127 To 128
            CtlNew(0, "Shuttle")
            Ctl(nCntI).SetParamRaw(1, "XRF0")
        Next nCntI
        For nCntI = 129 To 130
            CtlNew(0, "Shuttle")
            Ctl(nCntI).SetParamRaw(1, "XRS0")
        Next nCntI
        For nCntI = 131 To 132
            CtlNew(0, "Shuttle")
            Ctl(nCntI).SetParamRaw(1, "XRT0")
        Next nCntI

        For nCntI = 133 To 149
            CtlNew(0, "Shuttle")
            Ctl(nCntI).SetParamRaw(1, "CHN0")
        Next nCntI

        ' The last eight controls are numbered from 150 by a running counter and end at 157.
        nCntI = 150

        CtlNew(0, "Button")
        Ctl(nCntI).SetParamRaw(1, "FTYP")
        nCntI = nCntI + 1
        CtlNew(0, "Button")
        Ctl(nCntI).SetParamRaw(1, "%ND0")
        nCntI = nCntI + 1
        CtlNew(0, "Button")
        Ctl(nCntI).SetParamRaw(1, "FFRQ")
        nCntI = nCntI + 1
        CtlNew(0, "Button")
        Ctl(nCntI).SetParamRaw(1, "FLVL")
        nCntI = nCntI + 1
        CtlNew(0, "Button")
        Ctl(nCntI).SetParamRaw(1, "FBNW")
        nCntI = nCntI + 1
        CtlNew(0, "Shuttle")
        Ctl(nCntI).SetParamRaw(1, "DPRI")
        nCntI = nCntI + 1
        CtlNew(0, "Shuttle")
        Ctl(nCntI).SetParamRaw(1, "%DGO")
        nCntI = nCntI + 1
        CtlNew(0, "Shuttle")
        Ctl(nCntI).SetParamRaw(1, "MIC0")


        ' nCtlCount is one past the last index used, which is 158.
        nCtlCount = nCntI + 1

        MDITop = 0

        ' CommTimer ticks every 10 ms once enabled; it stays off until a connection is started.
        CommTimer.Interval = 10

        MixerView = False

        MenuItem20.Checked = False
        ' The view preference starts as the matrix.
        MenuItem21.Checked = True

        ' Live mode is assumed before the welcome form; the branch after the welcome loop reads
        ' whatever value is left in m_bLiveMode.
        m_bLiveMode = 1

        SendUsrMessage("Offline")

        ' Saved setup, configuration, module, per-device data for devices 0-3 and CAD state are
        ' read in this order before the device icons are refreshed.
        ReadSetupFile("Startup.xst")

        XmlConfigOpen(True)
        XmlModulesOpen()

        For nCntI = 0 To 3
            XmlDatOpen(nCntI, True)
        Next nCntI

        XmlCADOpen(True)

        UpdateDevices()

        PCFileNew(0)

        InitDemoMode()

        ' One tooltip object serves all 16 device icons and labels; default device names run from
        ' Device 1 to Device 16.
        catalogue = New ToolTip()

        'tool help
        catalogue.AutoPopDelay = 5000
        catalogue.InitialDelay = 500
        catalogue.ReshowDelay = 500
        catalogue.ShowAlways = True

        For nCntI = 0 To 15
            catalogue.SetToolTip(GetDevHandle(nCntI), "Click to launch control screen")
            catalogue.SetToolTip(GetDevLblHandle(nCntI), "Click to launch control screen")
            m_strDevName(nCntI) = "Device " & CStr(nCntI + 1)
        Next nCntI

        DoConnect = False

        ' Shows the welcome form and spins the message loop until WelcomeOpen is cleared, which
        ' imitates a modal dialog while the main form keeps processing events.
        Dim welcomeForm As New Welcome
        welcomeForm.Show()
        welcomeForm.BringToFront()
        WelcomeOpen = True
        Do While WelcomeOpen
            Application.DoEvents()
        Loop

        ' Any mode other than live skips setup and goes to the offline demo navigator.
        If m_bLiveMode <> 1 Then GoTo OfflineMode

' L1 is re-entered after a failed port open or a failed connection, so the user returns to setup
' each time.
L1:     DoConnect = False

        Dim SetupTmp As New Setup
        SetupOpen = True
        SetupTmp.Show()
        SetupTmp.BringToFront()

        ' While setup is open, the status label is copied from StatusStr on each pass of the loop.
        Do While SetupOpen
            Application.DoEvents()
            If Stattxt.Text <> StatusStr Then Stattxt.Text = StatusStr
        Loop

        ' Device menu entries 2-16 appear for each device index 1-15 marked online; the entry for
        ' device 1 is not changed here.
        If m_bComOnline(1) = 1 Then MenuDev2.Visible = True
        If m_bComOnline(2) = 1 Then MenuDev3.Visible = True
        If m_bComOnline(3) = 1 Then MenuDev4.Visible = True
        If m_bComOnline(4) = 1 Then MenuDev5.Visible = True
        If m_bComOnline(5) = 1 Then MenuDev6.Visible = True
        If m_bComOnline(6) = 1 Then MenuDev7.Visible = True
        If m_bComOnline(7) = 1 Then MenuDev8.Visible = True
        If m_bComOnline(8) = 1 Then MenuDev9.Visible = True
        If m_bComOnline(9) = 1 Then MenuDev10.Visible = True
        If m_bComOnline(10) = 1 Then MenuDev11.Visible = True
        If m_bComOnline(11) = 1 Then MenuDev12.Visible = True
        If m_bComOnline(12) = 1 Then MenuDev13.Visible = True
        If m_bComOnline(13) = 1 Then MenuDev14.Visible = True
        If m_bComOnline(14) = 1 Then MenuDev15.Visible = True
        If m_bComOnline(15) = 1 Then MenuDev16.Visible = True
        GoTo L0

' Offline path: shows the demo navigator and the menu entry that restarts it later, then waits for
' DemoNavOpen to clear.
OfflineMode:

        Dim OfflineTmp As New DemoNav
        OfflineTmp.Show()
        OfflineTmp.BringToFront()
        MenuItem24.Visible = True

        DemoNavOpen = True
        Do While DemoNavOpen
            Application.DoEvents()
        Loop

' Both paths meet here, and the icons are refreshed for the current status.
L0:     Stattxt.Text = StatusStr
        UpdateDevices()

        'check if DoConnect flag is true - either connection selected
        'or connection lost.

        If DoConnect Then
            ' The transmit pointer is reset before the port is opened.
            nTxPtr = 0
            DoConnect = False

            ' A True result from InitPort is treated as failure: status returns to Offline and
            ' setup is shown again.
            If InitPort() Then
                StatusStr = "Offline"
                DoConnect = False
                GoTo L1
            End If

            CommTimer.Enabled = True

            ' Waits for ConnectStatus to leave 0. A value of 2 means failure; any other non-zero
            ' value continues to L2.
            Do While ConnectStatus = 0
                Application.DoEvents()
            Loop

            ' On failure, any of ports 1-4 that are open are closed and the per-device DoOnce
            ' flags are cleared. The ConnectFailed form is then shown until CFOpen clears, and
            ' control returns to setup.
            If ConnectStatus = 2 Then
                Dim nDev As Integer
                For nDev = 1 To 4
                    If GetComHandle(nDev).isopen = True Then
                        GetComHandle(nDev).close()
                    End If
                Next
                nTxPtr = 0
                For nCntI = 0 To 15
                    DoOnce(nCntI) = False
                Next nCntI

                ConnectFailed.Show()
                Do While CFOpen
                    Application.DoEvents()
                Loop

                CommTimer.Enabled = False
                StatusStr = "Offline"
                GoTo L1
            End If
            ' A successful connection skips LaunchMainScreen.
            GoTo L2

        End If

        ' Without a connection request, the main screen is launched only when live mode is 0.
        If m_bLiveMode = 0 Then
            LaunchMainScreen()
        End If

' The Connect menu item is disabled when live mode is 0.
L2:     If m_bLiveMode = 0 Then
            MenuItem19.Enabled = False
        Else
            MenuItem19.Enabled = True
        End If

        UpdateDevices()

        ' Startup has finished, so the menus disabled at the top are enabled again.
        MenuItem1.Enabled = True
        MenuItem3.Enabled = True
        MenuItem23.Enabled = True
        MenuItem4.Enabled = True
        MenuItem15.Enabled = True
        MenuItem7.Enabled = True
        MenuItem12.Enabled = True
        MenuItem13.Enabled = True

        Exit Sub
L4:     MsgBox("Error in Form1Load, " & Err.Description & "," & Err.Number)

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click

    End Sub

    Private Sub Form1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

    End Sub


    ''' <summary>
    ''' Runs on each CommTimer interval. Any error from NewNavTimer is swallowed, so a failed tick
    ''' ends silently and the next tick still runs.
    ''' </summary>
    Private Sub CommTimer_Elapsed(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs) Handles CommTimer.Elapsed
        On Error GoTo L0
        NewNavTimer()
        Exit Sub
L0:
    End Sub

    ''' <summary>
    ''' Closes a transfer on device nDev according to m_nTransfer: 1 is link, 2 downsync, 3 upload
    ''' and 4 download. Link and downsync drop the state to 0, while upload and download return it
    ''' to 1. bFLAG chooses success or failure text. Only a successful link reads the upsync file
    ''' and marks the device connected; an upload writes its file either way. m_nMode is reset for
    ''' every state value, including values that match no case.
    ''' </summary>
    Sub EndTxfr(ByVal nDev As Integer, ByVal bFLAG As Boolean)
        On Error GoTo L0
        Select Case m_nTransfer(nDev)
            Case 1
                m_nTransfer(nDev) = 0
                If bFLAG Then
                    ShowProgress("Link: Connected")
                    UpsyncFileRead(nDev)
                    m_bDevConnect(nDev) = True
                Else
                    m_bDevConnect(nDev) = False
                End If
            Case 3
                m_nTransfer(nDev) = 1
                If bFLAG Then
                    ShowProgress("Upload: Finished")
                Else
                    ShowProgress("Upload: Failed")
                End If
                UploadFileWrite(nDev)
            Case 2
                m_nTransfer(nDev) = 0
                If bFLAG Then
                    ShowProgress("Link: Connected")
                Else
                    ShowProgress("DownSync: Failed")
                End If
            Case 4
                m_nTransfer(nDev) = 1
                If bFLAG Then
                    ShowProgress("Download: Finished")
                Else
                    ShowProgress("Download: Failed")
                End If
        End Select
        m_nMode(nDev) = 0
        Exit Sub
L0:     MsgBox("Error in EndTxFr, " & Err.Description & "," & Err.Number)
    End Sub

    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        On Error GoTo L0

        ' Writes the startup setup file that Form1_Load reads back with ReadSetupFile.
        SaveSetupFile("Startup.xst")
        Exit Sub
L0:     MsgBox("Error in Form1_Closing, " & Err.Description & "," & Err.Number & "," & Err.Source)
    End Sub
    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' Save-as for the setup file; cancelling the dialog writes nothing.
    ''' </summary>
    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        On Error GoTo L0

        Dim mySaveFileDialog As New SaveFileDialog
        mySaveFileDialog.InitialDirectory = My.Application.Info.DirectoryPath
        mySaveFileDialog.Filter = "xst files (*.xst)|*.xst|All files (*.*)|*.*"
        mySaveFileDialog.FilterIndex = 1
        mySaveFileDialog.RestoreDirectory = True
        Dim filename As String

        If mySaveFileDialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            filename = mySaveFileDialog.FileName
            SaveSetupFile(filename)

        End If

        Exit Sub
L0:     MsgBox("Error in SaveSetupFile, " & Err.Description & "," & Err.Number)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click

    End Sub

    ''' <summary>
    ''' Connect is refused unless StatusStr is exactly "Offline". The InitPort result is not checked
    ''' here, and EnetTry for the current device is reset before the comm timer starts.
    ''' </summary>
    Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
        On Error GoTo L0

        If StatusStr <> "Offline" Then
            MsgBox("Navigator already connected")
            Exit Sub
        End If

        InitPort()
        EnetTry(m_nDev) = 0
        CommTimer.Enabled = True
        Exit Sub

L0:     MsgBox("Error in Connect, " & Err.Description & "," & Err.Number)
    End Sub

    ''' <summary>
    ''' Opens setup as an MDI child and waits on SetupOpen. Afterwards it updates the Connect item,
    ''' opens the port if setup asked for a connection, and refreshes the icons.
    ''' </summary>
    Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem18.Click

        Dim SetupTmp As New Setup
        SetupTmp.MdiParent = Me

        SetupOpen = True

        SetupTmp.Show()
        SetupTmp.BringToFront()

        Do While SetupOpen
            Application.DoEvents()

        Loop

        If m_bLiveMode = False Then
            MenuItem19.Enabled = False
        Else
            MenuItem19.Enabled = True
        End If

        If DoConnect Then
            DoConnect = False
            InitPort()
            CommTimer.Enabled = True
        End If

        UpdateDevices()

    End Sub

    ''' <summary>
    ''' Loads a chosen setup file; cancelling leaves the settings unchanged.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        Dim myOpenFileDialog As New OpenFileDialog()
        myOpenFileDialog.InitialDirectory = My.Application.Info.DirectoryPath
        myOpenFileDialog.Filter = "xst files (*.xst)|*.xst|All files (*.*)|*.*"
        myOpenFileDialog.FilterIndex = 1
        myOpenFileDialog.RestoreDirectory = True
        Dim filename As String

        If myOpenFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            filename = myOpenFileDialog.FileName
            ReadSetupFile(filename)

        End If
    End Sub

    ''' <summary>
    ''' A No answer leaves everything as it was. After InitSetup resets the parameters, the save
    ''' dialog is optional, so cancelling keeps the reset values in memory without writing a file.
    ''' </summary>
    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        Dim filename As String
        'reset all
        Dim yesno As Integer
        Dim mySaveFileDialog As New SaveFileDialog

        yesno = MsgBox("All Setup Parameters will be reset. Continue?", vbYesNo, "Navigator")
        If yesno = vbNo Then Exit Sub
        InitSetup()
        mySaveFileDialog.InitialDirectory = "c:\program files\Valviza"
        mySaveFileDialog.Filter = "xst files (*.xst)|*.xst|All files (*.*)|*.*"
        mySaveFileDialog.FilterIndex = 1
        mySaveFileDialog.RestoreDirectory = True

        If mySaveFileDialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            filename = mySaveFileDialog.FileName
            SaveSetupFile(filename)

        End If
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    ''' <summary>
    ''' Keeps the status panel as wide as the main window.
    ''' </summary>
    Private Sub Form1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        StatPanel.Width = Me.Width
    End Sub

    ''' <summary>
    ''' Sets the mixer as the preferred view. The mixer form is shown once if the program is
    ''' offline, or if user password 0 matches the password of the device in the sender's Tag.
    ''' Otherwise a log-on form is opened for that device.
    ''' </summary>
    Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
        MixerView = True
        MenuItem20.Checked = True
        MenuItem21.Checked = False
        On Error GoTo L0
        If (m_bLiveMode = False) Or (m_strUserPassword(0) = m_strDevPassword(sender.tag)) Then
            If Not MixerOpen(0) Then
                MixerOpen(0) = True
                Mixerfrm.Show()
                Matrixfrm.SendToBack()
                Mixerfrm.BringToFront()
            End If
        Else
            Dim LogOnTmp As New LogOn
            LogOnTmp.MdiParent = Me
            LogOnTmp.Tag = sender.tag
            LogOnTmp.Show()
        End If
        Exit Sub
L0:     MsgBox("Error in Dev1Click, " & Err.Description & "," & Err.Number)
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Dim TmpForm As New NewLink
        TmpForm.MdiParent = Me
        TmpForm.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        Dim TmpForm As New Copy
        TmpForm.MdiParent = Me
        TmpForm.Show()
    End Sub

    Private Sub MenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If EQopen Then Exit Sub
        EQopen = True
        Chan = 0

        Dim TmpForm As New Plot
        TmpForm.MdiParent = Me
        TmpForm.Show()

    End Sub

    Private Sub MenuItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If CompOpen Then Exit Sub
        CompOpen = True
        Chan = 0
        Dim TmpForm As New Compressor
        TmpForm.MdiParent = Me
        TmpForm.Show()

    End Sub

    Private Sub MenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If EQopen Then Exit Sub
        EQopen = True
        Chan = 0
        Dim TmpForm As New Plot
        TmpForm.MdiParent = Me
        TmpForm.Show()

    End Sub

    Private Sub MenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If EQopen Then Exit Sub
        EQopen = True
        Chan = 8    'gains
        Dim TmpForm As New Plot
        TmpForm.MdiParent = Me
        TmpForm.Show()
    End Sub

    Private Sub MenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DelayOpen Then Exit Sub
        DelayOpen = True
        Chan = 0
        Dim TmpForm As New Delay
        TmpForm.MdiParent = Me
        TmpForm.Show()
    End Sub

    Private Sub MenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If GainOpen Then Exit Sub
        GainOpen = True
        Chan = 8
        Dim TmpForm As New Gainfrm
        TmpForm.MdiParent = Me
        TmpForm.Show()
    End Sub

    ''' <summary>
    ''' Saves the data file of the current device.
    ''' </summary>
    Private Sub MenuCLOSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCLOSE.Click
        XmlDatSave(m_nDev)
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Maps indexes 0-15 to the device icon controls. With no return type the result is Object, so
    ''' callers use late-bound members such as tag and visible. Any other index returns Nothing.
    ''' </summary>
    Function GetDevHandle(ByVal Num As Integer)
        On Error GoTo L0
        Select Case Num

            Case 0 : Return Dev1
            Case 1 : Return dev2
            Case 2 : Return dev3
            Case 3 : Return dev4
            Case 4 : Return dev5
            Case 5 : Return dev6
            Case 6 : Return dev7
            Case 7 : Return dev8
            Case 8 : Return dev9
            Case 9 : Return dev10
            Case 10 : Return dev11
            Case 11 : Return dev12
            Case 12 : Return dev13
            Case 13 : Return dev14
            Case 14 : Return dev15
            Case 15 : Return dev16
        End Select

        Exit Function
L0:     MsgBox("Error in GetDevHandle, " & Err.Description & "," & Err.Number)
    End Function

    ''' <summary>
    ''' Same mapping as GetDevHandle, for the device labels.
    ''' </summary>
    Function GetDevLblHandle(ByVal Num As Integer)
        On Error GoTo L0
        Select Case Num
            Case 0 : Return DevLbl1
            Case 1 : Return devlbl2
            Case 2 : Return devlbl3
            Case 3 : Return devlbl4
            Case 4 : Return devlbl5
            Case 5 : Return devlbl6
            Case 6 : Return devlbl7
            Case 7 : Return devlbl8
            Case 8 : Return devlbl9
            Case 9 : Return devlbl10
            Case 10 : Return devlbl11
            Case 11 : Return devlbl12
            Case 12 : Return devlbl13
            Case 13 : Return devlbl14
            Case 14 : Return devlbl15
            Case 15 : Return devlbl16
        End Select

        Exit Function
L0:     MsgBox("Error in GetDevLblHandle, " & Err.Description & "," & Err.Number)
    End Function
    ''' <summary>
    ''' Stamps each icon and label with its index so that the shared click handler can read
    ''' sender.tag. Devices not marked online are hidden. Online ones are shown green with the off
    ''' image only while status is Offline or Link: Connecting; otherwise they are left as they are.
    ''' </summary>
    Sub UpdateDevices()
        On Error GoTo L0
        Dim nCnt As Integer
        For nCnt = 0 To 15
            GetDevHandle(nCnt).tag = nCnt
            GetDevLblHandle(nCnt).tag = nCnt
            If m_bComOnline(nCnt) = 0 Then
                GetDevHandle(nCnt).visible = False
                GetDevLblHandle(nCnt).visible = False
            Else
                If (StatusStr = "Offline") Or (StatusStr = "Link: Connecting") Then

                    GetDevHandle(nCnt).image = devoff.Image
                    GetDevLblHandle(nCnt).text = "Device " & CStr(nCnt + 1)
                    GetDevLblHandle(nCnt).backcolor = Color.Green
                    GetDevHandle(nCnt).visible = True
                    GetDevLblHandle(nCnt).visible = True
                End If
            End If

        Next nCnt
        ' The icon for device 0 is shown while Offline even when that device is not marked online.
        If StatusStr = "Offline" Then
            GetDevHandle(0).image = devoff.Image
            GetDevHandle(0).visible = True
            GetDevLblHandle(0).visible = True
            GetDevLblHandle(0).backcolor = Color.Green
        End If

        Exit Sub
L0:     MsgBox("Error in UpdateDevices, " & Err.Description & "," & Err.Number)
    End Sub
    ''' <summary>
    ''' One handler serves all 32 icons and labels: the Tag set in UpdateDevices gives the device
    ''' index, and the status panel is hidden.
    ''' </summary>
    Sub Dev1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dev1.Click, dev2.Click, dev3.Click, dev4.Click, dev5.Click, dev6.Click, dev7.Click, dev8.Click, dev9.Click, dev10.Click, dev11.Click, dev12.Click, dev13.Click, dev14.Click, dev15.Click, dev16.Click, DevLbl1.Click, devlbl2.Click, devlbl3.Click, devlbl4.Click, devlbl5.Click, devlbl6.Click, devlbl7.Click, devlbl8.Click, devlbl9.Click, devlbl10.Click, devlbl11.Click, devlbl12.Click, devlbl13.Click, devlbl14.Click, devlbl15.Click, devlbl16.Click
        SwitchDevice(sender.tag)
        StatPanel.Visible = False
        Exit Sub
L0:     MsgBox("Error in Dev1Click, " & Err.Description & "," & Err.Number)
    End Sub

    ''' <summary>
    ''' Applies the log-on rule for device 0. If it passes, only the open flag for the preferred
    ''' view is set, or the view is reported as already open. If it fails, a log-on form opens for
    ''' device 0.
    ''' </summary>
    Sub LaunchScreen()
        On Error GoTo L0

        If (m_bLiveMode = False) Or (m_strUserPassword(0) = m_strDevPassword(0)) Then
            'MixerView is a global for the user view preference
            If MixerView Then
                If Not MixerOpen(0) Then
                    MixerOpen(0) = True
                Else
                    MsgBox("The Mixer for " & m_strDevName(0) & " is already open")
                End If
            Else
                If Not MatrixOpen(0) Then
                    MatrixOpen(0) = True
                Else
                    MsgBox("The Matrix for " & m_strDevName(0) & " is already open")
                End If
            End If
        Else
            Dim LogOnTmp As New LogOn
            LogOnTmp.MdiParent = Me
            LogOnTmp.Tag = 0
            LogOnTmp.Show()
        End If
        Exit Sub
L0:     MsgBox("Error in Dev1Click, " & Err.Description & "," & Err.Number)
    End Sub

    ''' <summary>
    ''' Shows the mixer for the current device and hides the matrix, which forces MixerView to True.
    ''' A caller that wants the earlier preference must restore it afterwards.
    ''' </summary>
    Sub LaunchMainScreen()
        StatPanel.Visible = False
        MixerOpen(0) = True
        MixerView = True

        Mixerfrm.MdiParent = Me
        Mixerfrm.Tag = m_nDev
        Mixerfrm.Show()
        Matrixfrm.SendToBack()
        Matrixfrm.Visible = False
        Mixerfrm.BringToFront()
        MixerLoading = False
    End Sub

    ''' <summary>
    ''' Sets the matrix as the preferred view and, if the log-on rule passes for the sender's
    ''' device, marks that device's matrix as open. The visible swap is left to ViewTimer_Tick,
    ''' which acts on MixerView and MixerOpen.
    ''' </summary>
    Private Sub MenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem21.Click
        MixerView = False
        MenuItem20.Checked = False
        MenuItem21.Checked = True
        On Error GoTo L0
        If (m_bLiveMode = False) Or (m_strUserPassword(0) = m_strDevPassword(sender.tag)) Then
            If Not MatrixOpen(sender.tag) Then
                MatrixOpen(sender.tag) = True
            End If
        End If
        Exit Sub
L0:     MsgBox("Error in Dev1Click, " & Err.Description & "," & Err.Number)
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        Dim TmpForm As New DeviceName
        TmpForm.MdiParent = Me
        TmpForm.Show()
    End Sub

    ''' <summary>
    ''' The recall form takes the Tag of the active MDI child, which holds a device index, or 0 when
    ''' no child is active.
    ''' </summary>
    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        If RecallOpen Then Exit Sub
        Dim ProgRecallTmp As New ProgRecall
        ProgRecallTmp.MdiParent = Me
        Dim FrmTmp As Form
        FrmTmp = ActiveMdiChild
        If Not FrmTmp Is Nothing Then
            ProgRecallTmp.Tag = ActiveMdiChild.Tag
        Else
            ProgRecallTmp.Tag = 0
        End If
        ProgRecallTmp.Show()

    End Sub

    ''' <summary>
    ''' Uses the same device-index choice as the recall handler.
    ''' </summary>
    Private Sub MenuItem17_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        If SaveOpen Then Exit Sub
        Dim ProgSave As New ProgSave

        ProgSave.MdiParent = Me
        Dim FrmTmp As Form
        FrmTmp = ActiveMdiChild
        If Not FrmTmp Is Nothing Then
            ProgSave.Tag = ActiveMdiChild.Tag
        Else
            ProgSave.Tag = 0
        End If
        ProgSave.Show()


    End Sub

    ''' <summary>
    ''' Opens a data file for the current device and, if it loaded, sends everything to the device.
    ''' The loop strips the path up to the last backslash; once none remains, Mid with start 1
    ''' leaves the name unchanged and the loop stops. The last five characters are then dropped, so
    ''' a 12-character name keeps its first 7 for the Last Load text.
    ''' </summary>
    Private Sub MenuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuOpen.Click
        Dim bOK As Boolean
        Dim nCnt As Integer
        bOK = XmlDatOpen(m_nDev, False)

        If bOK Then
            SendAll(m_nDev, False)
            nCnt = InStr(LastFile, "\")
            While nCnt <> 0
                nCnt = InStr(LastFile, "\")
                LastFile = Mid(LastFile, nCnt + 1)
            End While
            LastFile = Mid(LastFile, 1, Len(LastFile) - 4 - 1)
            LastLoad = "Last Load: FILE: " & LastFile
        End If

    End Sub

    ''' <summary>
    ''' DumpOpen keeps the dump form to one instance at a time.
    ''' </summary>
    Private Sub MenuItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem31.Click
        If DumpOpen Then Exit Sub
        DumpOpen = True
        Dim Dump As New ProgDump

        Dump.MdiParent = Me
        Dim FrmTmp As Form
        FrmTmp = ActiveMdiChild
        If Not FrmTmp Is Nothing Then
            Dump.Tag = ActiveMdiChild.Tag
        Else
            Dump.Tag = 0
        End If
        Dump.Show()

    End Sub

    ''' <summary>
    ''' SecurityOpen keeps the security form to one instance at a time; the form takes the device
    ''' index of the active child, or 0.
    ''' </summary>
    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        If SecurityOpen Then Exit Sub
        SecurityOpen = True
        Dim SecurityTmp As New Security

        SecurityTmp.MdiParent = Me
        Dim FrmTmp As Form
        FrmTmp = ActiveMdiChild
        If Not FrmTmp Is Nothing Then
            SecurityTmp.Tag = ActiveMdiChild.Tag
        Else
            SecurityTmp.Tag = 0
        End If
        SecurityTmp.Show()

    End Sub

    Private Sub MenuItem33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem33.Click
        If PreferencesOpen Then Exit Sub
        PreferencesOpen = True
        Dim PreferencesTmp As New Prefs

        PreferencesTmp.MdiParent = Me
        PreferencesTmp.Show()
    End Sub

    ''' <summary>
    ''' Uploads 30 programs from the current device, from the last to the first. For each one it
    ''' recalls the program and waits for ProgRecallAck, then requests an upsync and waits for
    ''' UpsyncAck, then saves a PC data file. At nCnt = 29 the status reads "Uploading Program 1"
    ''' and DumpString is "Program 30".
    ''' </summary>
    Private Sub MenuItem32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem32.Click
        Dim nCnt, yesno, nSave As Integer

        Dim FrmTmp As Form
        FrmTmp = ActiveMdiChild
        If Not FrmTmp Is Nothing Then
            nSave = ActiveMdiChild.Tag
        Else
            nSave = 0
        End If
        yesno = MsgBox("This action will overwrite programs with default names in the PC." & vbCrLf & vbCrLf & "Are you sure you want to continue?", vbYesNo, "Navigator")
        If yesno <> vbYes Then Exit Sub
        ' ProgramUpload and ResetAllDone mark an upload in progress. After the loop, both are
        ' restored and upload mode on the device is switched off, even after a timeout.
        ProgramUpload = True
        ResetAllDone = False
        SendProgUpload(m_nDev, 1)
        For nCnt = 29 To 0 Step -1
            WndStatus(m_nDev, "Uploading Program " & 30 - nCnt)

            SendProgRecall(m_nDev, nCnt)
            ProgRecallAck = False
            UploadTimeout = False
            ' Each step waits up to 30 s for its acknowledgement. UploadTimer sets UploadTimeout
            ' once and then disables itself. A timeout ends the loop; upload mode still ends below.
            UploadTimer.Interval = 30000
            UploadTimer.Enabled = True
            Do While Not (ProgRecallAck Or UploadTimeout)
                Application.DoEvents()
            Loop
            UploadTimer.Enabled = False
            If UploadTimeout Then
                MsgBox("Error Uploading Program-Timeout")
                Exit For
            End If
            UpSync(m_nDev)
            UpsyncAck = False
            UploadTimeout = False
            UploadTimer.Interval = 30000
            UploadTimer.Enabled = True
            Do While Not (UpsyncAck Or UploadTimeout)
                Application.DoEvents()
            Loop
            UploadTimer.Enabled = False
            If UploadTimeout = False Then
                DumpString = "Program " & nCnt + 1
                XmlDatSave(m_nDev)
            Else
                MsgBox("Error Uploading Program-Timeout")
                Exit For
            End If
        Next
        SendProgUpload(m_nDev, 0)
        ResetAllDone = True
        ProgramUpload = False

    End Sub

    Private Sub Form1_ChangeUICues(ByVal sender As Object, ByVal e As System.Windows.Forms.UICuesEventArgs) Handles MyBase.ChangeUICues

    End Sub

    Private Sub MenuItem34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem34.Click
        If AboutOpen Then Exit Sub
        AboutOpen = True
        Dim AboutTmp As New About
        AboutTmp.MdiParent = Me
        AboutTmp.Show()

    End Sub

    Private Sub MenuItem35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem35.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Factory reset of the PC-side link data: every link name is blanked, every link flag and the
    ''' 16 x 16 grid of each link are cleared, and SendAll with True then pushes the state to the
    ''' current device.
    ''' </summary>
    Private Sub MenuItem29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem29.Click
        Dim yesno, nSave As Integer
        Dim nCntI, nCntS, nCnt As Integer

        Dim FrmTmp As Form
        FrmTmp = ActiveMdiChild
        If Not FrmTmp Is Nothing Then
            nSave = ActiveMdiChild.Tag
        Else
            nSave = 0
        End If

        If vbYes <> MsgBox("This will reset your Navigator to factory default settings. Are you sure you want to do this?", vbYesNo, "Navigator") Then _
            Exit Sub

        For nCntI = 0 To 99   'link 99 is the 100th link
            m_strLinkName(nCntI) = ""
            m_bLinkMute(nCntI) = False
            m_bLinkGain(nCntI) = False
            m_bLinkPolarity(nCntI) = False
            m_bLinkEQ(nCntI) = False
            m_bLinkDelay(nCntI) = False
            m_bLinkMix(nCntI) = False
            m_bLinkXOver(nCntI) = False
            m_bLinkComp(nCntI) = False
            For nCntS = 0 To 15
                For nCnt = 0 To 15
                    m_bLink(nCntI, nCntS, nCnt) = False
                Next nCnt
            Next nCntS
        Next nCntI
        SendAll(m_nDev, True)
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ViewData.Show()
    End Sub

    Private Sub MenuItem30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem30.Click
        If SecurityOpen Then Exit Sub
        SecurityOpen = True
        Dim SecurityTmp As New Security

        SecurityTmp.MdiParent = Me
        Dim FrmTmp As Form
        FrmTmp = ActiveMdiChild
        If Not FrmTmp Is Nothing Then
            SecurityTmp.Tag = ActiveMdiChild.Tag
        Else
            SecurityTmp.Tag = 0
        End If
        SecurityTmp.Show()
    End Sub

    ''' <summary>
    ''' Toggles the routing lines on the matrix form; RouteLines mirrors the check mark, and both
    ''' the form and its line panel are repainted.
    ''' </summary>
    Private Sub MenuItem14_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        If MenuItem14.Checked Then
            MenuItem14.Checked = False
            Matrixfrm.pnlLines.Visible = False
            RouteLines = False
        Else
            MenuItem14.Checked = True
            Matrixfrm.pnlLines.Visible = True
            RouteLines = True
        End If
        Matrixfrm.Refresh()
        Matrixfrm.pnlLines.Refresh()
    End Sub

    Private Sub MenuItem22_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem22.Click
        XmlFileView()
    End Sub

    ''' <summary>
    ''' Matches the open form to the view preference for the current device. CommTimer is disabled
    ''' for the whole of each swap. DeviceChanged, the cleared upsync-loaded flag, UpdateScreen = -1
    ''' and Switching are all set before the timer is enabled again.
    ''' </summary>
    Private Sub ViewTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewTimer.Tick
        If (MixerView = False) And (MixerOpen(m_nDev)) Then
            CommTimer.Enabled = False
            MixerOpen(m_nDev) = False
            Matrixfrm.MdiParent = Me
            Matrixfrm.Tag = m_nDev
            Matrixfrm.Show()
            Mixerfrm.SendToBack()
            Matrixfrm.BringToFront()
            DeviceChanged = True
            UpsyncLoadedMatrix(m_nDev) = False
            UpdateScreen(m_nDev) = -1
            Switching = True
            CommTimer.Enabled = True
        End If
        If (MixerView) And (Not MixerOpen(m_nDev)) Then
            CommTimer.Enabled = False
            Mixerfrm.MdiParent = Me
            Mixerfrm.Tag = m_nDev
            Mixerfrm.Show()
            MixerOpen(m_nDev) = True
            Matrixfrm.SendToBack()
            Mixerfrm.BringToFront()
            DeviceChanged = True
            UpsyncLoadedMixer(m_nDev) = False
            UpdateScreen(m_nDev) = -1
            Switching = True

            CommTimer.Enabled = True
        End If
        ' LoadMenus is raised by SwitchDevice, so the menus are adjusted once per switch. The mic
        ' preamp entry is hidden for the six listed product names.
        If LoadMenus Then
            LoadMenus = False
            If (m_strProductName(m_nDev) = "NAV240") Or (m_strProductName(m_nDev) = "NAV360") Or (m_strProductName(m_nDev) = "NAV480") Or _
            (m_strProductName(m_nDev) = "NAV240S") Or (m_strProductName(m_nDev) = "NAV360S") Or (m_strProductName(m_nDev) = "NAV480S") Then
                MenuItem36.Visible = False    'condeser mic preamps
            Else
                MenuItem36.Visible = True    'condeser mic preamps
            End If

            If DigitalIOVal(m_nDev, 8) = 1 Then
                MenuItem37.Visible = True    'digital IO
            Else

                MenuItem37.Visible = True    'digital IO (changing over to Enet for everbody now)

            End If
            If (Mid(m_strProductName(m_nDev), 1, 7) = "NAV4802") Or (Mid(m_strProductName(m_nDev), 1, 7) = "NAV8802") Then
                MenuItem38.Visible = True  'Enet Settings

            Else
                MenuItem38.Visible = True   'Enet settings
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only updates state: the new device index plus the flags read by ViewTimer_Tick and other
    ''' code. No form is shown here.
    ''' </summary>
    Public Sub SwitchDevice(ByVal dev As Integer)
        m_nDev = dev
        DeviceChanged = True
        LoadMenus = True
        UpsyncLoadedMatrix(m_nDev) = False
        UpsyncLoadedMixer(m_nDev) = False

    End Sub

    ''' <summary>
    ''' Device menu entries carry their device index in Tag.
    ''' </summary>
    Private Sub MenuDev1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDev1.Click, MenuDev2.Click, MenuDev3.Click, MenuDev4.Click, MenuDev5.Click, MenuDev6.Click, MenuDev7.Click, MenuDev8.Click, MenuDev9.Click, MenuDev10.Click, MenuDev11.Click, MenuDev12.Click, MenuDev13.Click, MenuDev14.Click, MenuDev15.Click, MenuDev16.Click
        SwitchDevice(sender.tag)

    End Sub

    ''' <summary>
    ''' Restarts offline demo mode. After the modal demo navigator closes, both view forms are
    ''' closed and replaced. The saved preference is then restored, because LaunchMainScreen forces
    ''' the mixer.
    ''' </summary>
    Private Sub MenuItem24_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem24.Click
        'start offline mode
        Dim OfflineTmp As New DemoNav
        Dim TmpView As Boolean

        TmpView = MixerView
        OfflineTmp.ShowDialog(Me)
        OfflineTmp.BringToFront()
        Mixerfrm.Close()
        Matrixfrm.Close()
        Mixerfrm = New NewMixer
        Matrixfrm = New NewMatrix
        LaunchMainScreen()
        MixerView = TmpView

    End Sub

    ''' <summary>
    ''' Each wait in the upload loop gets one tick: the handler flags a timeout and disables the
    ''' timer.
    ''' </summary>
    Private Sub UploadTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UploadTimer.Tick
        UploadTimeout = True
        UploadTimer.Enabled = False
    End Sub

    ''' <summary>
    ''' Marks the current device in lime with the on image and the others in green with the off
    ''' image. It then shows the status panel that Dev1_Click hides.
    ''' </summary>
    Private Sub MenuItem25_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem25.Click
        Dim nCnt As Integer
        For nCnt = 0 To 15
            If m_nDev = nCnt Then
                GetDevHandle(nCnt).image = Devon.Image
                GetDevLblHandle(nCnt).BackColor = Color.Lime
            Else
                GetDevHandle(nCnt).image = devoff.Image
                GetDevLblHandle(nCnt).BackColor = Color.Green
            End If
        Next nCnt

        Stattxt.Text = StatusStr

        StatPanel.Visible = True
    End Sub

    ''' <summary>
    ''' End stops the whole process once the main window has closed, which also ends any DoEvents
    ''' loops and timers.
    ''' </summary>
    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        End
    End Sub

    Private Sub MenuItem26_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem26.Click
        ValueHelp.Show()
    End Sub

    Private Sub MenuItem27_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem27.Click
        Try
            Dim Str As String
            ' The guide file is expected beside the executable; a failure to start the browser is
            ' reported in a message box.
            Str = IO.Path.Combine(Application.StartupPath, "Navigator2-Op-Guide-071129WEB.pdf")
            System.Diagnostics.Process.Start("iexplore.exe", Str)
        Catch
            MessageBox.Show("Error opening Navigator Op Guide")
        End Try

    End Sub

    Private Sub MenuItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem28.Click
        Ducker.Show()
    End Sub
    Private Sub MenuItem36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem36.Click

        MicPre.Show()
    End Sub

    Private Sub MenuItem37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem37.Click
        DigitalIO.Show()
    End Sub

    Private Sub MenuItem38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem38.Click
        Enet.Show()
    End Sub

    Private Sub MenuItem39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem39.Click
        WPSetup.Show()
    End Sub

    Private Sub MenuItem40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem40.Click
        SetDevice.Show()
    End Sub

    ''' <summary>
    ''' Polls for TCP data only when the communication type is 1, an Ethernet attempt is marked for
    ''' the current device, and its client is connected.
    ''' </summary>
    Private Sub EnetTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnetTimer.Tick
        If (m_nComType = 1) And (EnetTry(m_nDev) = 1) And (TCP.ClientIsConnected(m_nDev) = True) Then
            TCP.AsynchronousClient.Receive(m_nDev)
        End If
    End Sub

    Private Sub MenuItem41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem41.Click
        EnetHelp.Show()
    End Sub

    Private Sub MenuItem42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem42.Click
        DevNumHelp.Show()
    End Sub

    Private Sub MenuItem43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem43.Click
        BaudRate.Show()
    End Sub

    Private Sub MenuItem44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem44.Click
        ' A failure to start the browser shows the same message as the guide menu item.
        Try
            Dim Str As String
            Str = "http://203.0.113.10/Pro_FAQ_NAV_index.htm"

            System.Diagnostics.Process.Start("iexplore.exe", Str)
        Catch
            MessageBox.Show("Error opening Navigator Op Guide")
        End Try
    End Sub
End Class

' Shows one device's 8x8 routing matrix as sixteen channel strips, eight inputs and eight outputs,
' and keeps them in step with the device's parameter store. Strip events and function keys do one
' of two things. Some write a parameter with DatSet and raise a bit in the device's UpdateScreen
' word. Others open or reuse shared child windows through global open flags and Chan. Timer1 runs
' NewNavMatrixTimer, which tests those bits with CheckMatrixUpdate, reads each affected parameter
' back with DatGet, pushes it to the strips and clears only the bits it handled. Load must finish
' before Paint shows strips, and setting UpsyncLoadedMatrix to False makes the next tick refresh
' every section.
Option Strict Off
Option Explicit On

Imports System.ComponentModel

''' <summary>
''' Strips are numbered three ways here. Strip events pass Index 1-8 for inputs and 9-16 for
''' outputs, and GetChanstripHandle uses the same 1-16 numbers. GetStripHandle uses 0-15.
''' </summary>
Public Class NewMatrix
    ''' <summary>
    ''' Stays True until the last step of NewMatrix_Load. Paint only draws the title and makes
    ''' strips visible once it is False, so paints raised during Load leave the strips as the
    ''' designer set them.
    ''' </summary>
    Dim Loading As Boolean = True
    ''' <summary>
    ''' Remaining blink ticks for MicPreWarning. TrimChanged sets it to 6 and MicPreTimer_Tick
    ''' counts it down to zero.
    ''' </summary>
    Dim MicPreTimeout As Integer
    ''' <summary>
    ''' Function keys open the side windows. The EQ plot, compressor and gain matrix each have one
    ''' shared instance with an open flag and an input/output flag. F2, F4 and F8 ask for the input
    ''' version with Chan 0, while F5, F6 and F9 ask for the output version with Chan 8. If nothing
    ''' is open, a new window is made. If the open one is for the other side, it is closed and
    ''' rebuilt. Otherwise it is only raised and maximized. F3 and F7 have no side flag and just
    ''' open or raise.
    ''' </summary>
    Private Sub NewMatrix_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyValue = Keys.F2 Then                            ' open EQ
            If EQopen = False Then
                EQopen = True
                InputEQ = True
                ' Chan and InputEQ are set before New Plot, so they are already in place when the
                ' new window is built and shown.
                Chan = 0
                NewMDIChildPlot = New Plot
                NewMDIChildPlot.Tag = m_nDev
                NewMDIChildPlot.Show()
            Else
                If InputEQ <> True Then
                    ' The open plot is for the outputs, so it is closed and a new one made for the
                    ' inputs rather than retargeted; EQopen is set again after Show.
                    NewMDIChildPlot.Close()
                    InputEQ = True
                    Chan = 0
                    NewMDIChildPlot = New Plot
                    NewMDIChildPlot.Tag = m_nDev
                    NewMDIChildPlot.Show()
                    EQopen = True
                Else
                    NewMDIChildPlot.BringToFront()
                    NewMDIChildPlot.WindowState = FormWindowState.Maximized
                End If
            End If
        ElseIf e.KeyValue = Keys.F5 Then                            ' open EQ
            If EQopen = False Then
                EQopen = True
                InputEQ = False
                ' 8 is the first output channel in the 0-15 numbering that the strip handlers
                ' produce with Index - 1.
                Chan = 8
                NewMDIChildPlot = New Plot
                NewMDIChildPlot.Tag = m_nDev
                NewMDIChildPlot.Show()
            Else
                If InputEQ = True Then
                    NewMDIChildPlot.Close()
                    InputEQ = False
                    Chan = 8
                    NewMDIChildPlot = New Plot
                    NewMDIChildPlot.Tag = m_nDev
                    NewMDIChildPlot.Show()
                    EQopen = True
                Else
                    NewMDIChildPlot.BringToFront()
                    NewMDIChildPlot.WindowState = FormWindowState.Maximized
                End If
            End If
        ElseIf e.KeyValue = Keys.F3 Then        ' open Delay 
            If DelayOpen = False Then
                DelayOpen = True
                NewMDIChildDelay = New Delay
                ' Me.Tag holds m_nDev once Load has run, so this is the same device number the
                ' other windows receive.
                NewMDIChildDelay.Tag = Me.Tag
                NewMDIChildDelay.Show()
            Else
                NewMDIChildDelay.BringToFront()
                NewMDIChildDelay.WindowState = FormWindowState.Maximized
            End If
        ElseIf e.KeyValue = Keys.F4 Then                             ' open Compressor 
            If CompOpen = False Then
                CompOpen = True
                InputComp = True
                Chan = 0
                NewMDIChildComp = New Compressor
                NewMDIChildComp.Tag = Me.Tag
                NewMDIChildComp.Show()
            Else
                If InputComp <> True Then
                    NewMDIChildComp.Close()
                    InputComp = True
                    Chan = 0
                    NewMDIChildComp = New Compressor
                    NewMDIChildComp.Tag = m_nDev
                    NewMDIChildComp.Show()
                    CompOpen = True
                Else
                    NewMDIChildComp.BringToFront()
                    NewMDIChildComp.WindowState = FormWindowState.Maximized
                End If
            End If
        ElseIf e.KeyValue = Keys.F6 Then                             ' open Compressor 
            If CompOpen = False Then
                CompOpen = True
                InputComp = False
                Chan = 8
                NewMDIChildComp = New Compressor
                NewMDIChildComp.Tag = Me.Tag
                NewMDIChildComp.Show()
            Else
                If InputComp = True Then
                    NewMDIChildComp.Close()
                    InputComp = False
                    Chan = 8
                    NewMDIChildComp = New Compressor
                    NewMDIChildComp.Tag = m_nDev
                    NewMDIChildComp.Show()
                    CompOpen = True
                Else
                    NewMDIChildComp.BringToFront()
                    NewMDIChildComp.WindowState = FormWindowState.Maximized
                End If
            End If
        ElseIf e.KeyValue = Keys.F7 Then                             ' open gain input
            If GainOpen = False Then
                GainOpen = True
                NewMDIChildGainfrm = New Gainfrm
                NewMDIChildGainfrm.Tag = Me.Tag
                Chan = 0
                NewMDIChildGainfrm.Show()
            Else
                NewMDIChildGainfrm.BringToFront()
                NewMDIChildGainfrm.WindowState = FormWindowState.Maximized
            End If
        ElseIf e.KeyValue = Keys.F8 Then                             ' open gain matrix
            If GainMatrixOpen = False Then
                GainMatrixOpen = True
                InputGain = True
                Chan = 0
                NewMDIChildGainMatrix = New GainMatrix
                NewMDIChildGainMatrix.Tag = m_nDev
                NewMDIChildGainMatrix.Show()
            Else
                If InputGain <> True Then
                    NewMDIChildGainMatrix.Close()
                    InputGain = True
                    Chan = 0
                    NewMDIChildGainMatrix = New GainMatrix
                    NewMDIChildGainMatrix.Tag = m_nDev
                    NewMDIChildGainMatrix.Show()
                    GainMatrixOpen = True
                Else
                    NewMDIChildGainMatrix.BringToFront()
                    NewMDIChildGainMatrix.WindowState = FormWindowState.Maximized
                End If
            End If
        ElseIf e.KeyValue = Keys.F9 Then                             ' open gainMatrix 
            If GainMatrixOpen = False Then
                GainMatrixOpen = True
                InputGain = False
                Chan = 8
                NewMDIChildGainMatrix = New GainMatrix
                NewMDIChildGainMatrix.Tag = m_nDev
                NewMDIChildGainMatrix.Show()
            Else
                If InputGain = True Then
                    NewMDIChildGainMatrix.Close()
                    InputGain = False
                    Chan = 8
                    NewMDIChildGainMatrix = New GainMatrix
                    NewMDIChildGainMatrix.Tag = m_nDev
                    NewMDIChildGainMatrix.Show()
                    GainMatrixOpen = True
                Else
                    NewMDIChildGainMatrix.BringToFront()
                    NewMDIChildGainMatrix.WindowState = FormWindowState.Maximized
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Builds the title, sets size and colours, numbers and names all sixteen strips and narrows
    ''' their views for smaller devices. It then loads the routing state and switches mic preamps on
    ''' for the product names listed below.
    ''' </summary>
    Private Sub NewMatrix_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Tag = m_nDev
        MatrixName = "Device " & m_nDev + 1
        ' The stored name is trimmed only for this emptiness test; the untrimmed value is what
        ' gets appended.
        If Trim(DatSys(m_nDev).GetParamStr("Str_DevName", 0)) <> "" Then
            MatrixName = MatrixName & ": " & DatSys(m_nDev).GetParamStr("Str_DevName", 0)
        End If
        MatrixName = MatrixName + " - Matrix View"

        NavName.Text = MatrixName


        Me.Width = 1012
        Me.Height = 671
        Text = NavName.Text


        NavName.BackColor = Color.FromArgb(RGB(47, 57, 67))
        StatLbl.BackColor = Color.FromArgb(RGB(47, 57, 67))

        ' The main form's status panel is hidden while this view is up; StatLbl here receives
        ' StatusStr on every timer tick instead.
        Form1.StatPanel.Visible = False
        StatLbl.BackColor = Color.FromArgb(RGB(34, 46, 60))
        LastLoadlbl.BackColor = Color.FromArgb(RGB(47, 57, 67))
        Label1.BackColor = Color.FromArgb(RGB(34, 46, 60))
        Label2.BackColor = Label1.BackColor
        Me.Left = 0
        Me.Top = 0

        ' The shown channel number runs 1-8 in each bank. The Index values set below are the 1-16
        ' numbers every strip event reports back to this form's handlers.
        MatrixStrip1.SetChannelNumber = 1
        MatrixStrip2.SetChannelNumber = 2
        MatrixStrip3.SetChannelNumber = 3
        MatrixStrip4.SetChannelNumber = 4
        MatrixStrip5.SetChannelNumber = 5
        MatrixStrip6.SetChannelNumber = 6
        MatrixStrip7.SetChannelNumber = 7
        MatrixStrip8.SetChannelNumber = 8

        ' Names come from m_strDatChName for this device: columns 0-7 for inputs and 8-15 for
        ' outputs. The timer later replaces them from Int_CHN0 whenever the name bit is set.
        MatrixStrip1.SetChannelName = m_strDatChName(m_nDev, 0)
        MatrixStrip2.SetChannelName = m_strDatChName(m_nDev, 1)
        MatrixStrip3.SetChannelName = m_strDatChName(m_nDev, 2)
        MatrixStrip4.SetChannelName = m_strDatChName(m_nDev, 3)
        MatrixStrip5.SetChannelName = m_strDatChName(m_nDev, 4)
        MatrixStrip6.SetChannelName = m_strDatChName(m_nDev, 5)
        MatrixStrip7.SetChannelName = m_strDatChName(m_nDev, 6)
        MatrixStrip8.SetChannelName = m_strDatChName(m_nDev, 7)

        MatrixOutStrip1.SetChannelName = m_strDatChName(m_nDev, 8)
        MatrixOutStrip2.SetChannelName = m_strDatChName(m_nDev, 9)
        MatrixOutStrip3.SetChannelName = m_strDatChName(m_nDev, 10)
        MatrixOutStrip4.SetChannelName = m_strDatChName(m_nDev, 11)
        MatrixOutStrip5.SetChannelName = m_strDatChName(m_nDev, 12)
        MatrixOutStrip6.SetChannelName = m_strDatChName(m_nDev, 13)
        MatrixOutStrip7.SetChannelName = m_strDatChName(m_nDev, 14)
        MatrixOutStrip8.SetChannelName = m_strDatChName(m_nDev, 15)

        MatrixOutStrip1.SetChannelNumber = 1
        MatrixOutStrip2.SetChannelNumber = 2
        MatrixOutStrip3.SetChannelNumber = 3
        MatrixOutStrip4.SetChannelNumber = 4
        MatrixOutStrip5.SetChannelNumber = 5
        MatrixOutStrip6.SetChannelNumber = 6
        MatrixOutStrip7.SetChannelNumber = 7
        MatrixOutStrip8.SetChannelNumber = 8

        MatrixStrip1.Index(1) = 1
        MatrixStrip2.Index(2) = 2
        MatrixStrip3.Index(3) = 3
        MatrixStrip4.Index(4) = 4
        MatrixStrip5.Index(5) = 5
        MatrixStrip6.Index(6) = 6
        MatrixStrip7.Index(7) = 7
        MatrixStrip8.Index(8) = 8

        MatrixOutStrip1.Index(9) = 9
        MatrixOutStrip2.Index(10) = 10
        MatrixOutStrip3.Index(11) = 11
        MatrixOutStrip4.Index(12) = 12
        MatrixOutStrip5.Index(13) = 13
        MatrixOutStrip6.Index(14) = 14
        MatrixOutStrip7.Index(15) = 15
        MatrixOutStrip8.Index(16) = 16
        ' The cached counts in m_nChInNum and m_nChOutNum are what the timer's mix-label loop uses
        ' as the number of inputs.
        m_nChInNum(m_nDev) = InChCount(m_nDev)
        m_nChOutNum(m_nDev) = OutChCount(m_nDev)

        ' Only the strip views are narrowed here; hiding strips for smaller devices is done in
        ' LoadChannels.
        If InChCount(m_nDev) <> 8 Then
            If InChCount(m_nDev) = 2 Then
                MatrixOutStrip1.SetInChanView(2) = 2
                MatrixOutStrip2.SetInChanView(2) = 2
                MatrixOutStrip3.SetInChanView(2) = 2
                MatrixOutStrip4.SetInChanView(2) = 2

            End If
            If InChCount(m_nDev) = 3 Then
                MatrixOutStrip1.SetInChanView(4) = 4
                MatrixOutStrip2.SetInChanView(4) = 4
                MatrixOutStrip3.SetInChanView(4) = 4
                MatrixOutStrip4.SetInChanView(4) = 4
                MatrixOutStrip5.SetInChanView(4) = 4
                MatrixOutStrip6.SetInChanView(4) = 4

            End If
            If InChCount(m_nDev) = 4 Then
                MatrixOutStrip1.SetInChanView(4) = 4
                MatrixOutStrip2.SetInChanView(4) = 4
                MatrixOutStrip3.SetInChanView(4) = 4
                MatrixOutStrip4.SetInChanView(4) = 4
                MatrixOutStrip5.SetInChanView(4) = 4
                MatrixOutStrip6.SetInChanView(4) = 4
                MatrixOutStrip7.SetInChanView(4) = 4
                MatrixOutStrip8.SetInChanView(4) = 4

            End If


        End If

        ' An output count of 4 or 6 narrows the view on the first two or three input strips. Any
        ' other count leaves the views as they are.
        If OutChCount(m_nDev) <> 8 Then
            If OutChCount(m_nDev) = 4 Then
                MatrixStrip1.SetOutChanView(4) = 4
                MatrixStrip2.SetOutChanView(4) = 4

            End If
            If OutChCount(m_nDev) = 6 Then
                MatrixStrip1.SetOutChanView(6) = 6
                MatrixStrip2.SetOutChanView(6) = 6
                MatrixStrip3.SetOutChanView(6) = 6

            End If
        End If

        ' RouteLines is not a member of this form, so the lines-or-buttons choice made earlier
        ' carries over. The panel and the toggle picture are set to match it.
        If RouteLines = True Then
            pnlLines.Visible = True
            RouteLines = True
            PictureBox2.Image = Lines.Image
        Else
            pnlLines.Visible = False
            RouteLines = False
            PictureBox2.Image = Buttons.Image
        End If


        pnlLines.Refresh()

        ' UpdateInputSource runs first and raises bits in the update flags. UpsyncLoadedMatrix is
        ' then set to False, so the first timer tick treats every flag as set and fills all labels
        ' from stored data.
        UpdateInputSource()

        UpsyncLoadedMatrix(m_nDev) = False
        Application.DoEvents()


        ' For the six product names listed, the preamps on all eight input strips are switched on
        ' at load. The timer mirrors preamp state from MicPreVal only for two other names.
        If m_strProductName(m_nDev) = "NAV240" Or m_strProductName(m_nDev) = "NAV360" Or m_strProductName(m_nDev) = "NAV480" Or m_strProductName(m_nDev) = "NAV240S" Or m_strProductName(m_nDev) = "NAV360S" Or m_strProductName(m_nDev) = "NAV480S" Then
            ' init mic preamps
            Dim j As Integer

            ' j 0-7 are the input strips in GetStripHandle numbering.
            For j = 0 To 7
                GetStripHandle(j).setmicpreon = 1
            Next
        End If
        ' Cleared last, so Paint starts showing strips only after each strip has its number, name
        ' and view.
        Loading = False
    End Sub

    ''' <summary>
    ''' Manual hit test against MixerBtn's bounds in form coordinates. The comparisons are strict,
    ''' so a click exactly on an edge pixel does nothing.
    ''' </summary>
    Private Sub NewMatrix_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseClick
        If e.X > MixerBtn.Left And e.X < MixerBtn.Left + MixerBtn.Width And e.Y > MixerBtn.Top And e.Y < MixerBtn.Top + MixerBtn.Height Then
            SwitchToMixer()
        End If
    End Sub

    ''' <summary>
    ''' Toggles one crosspoint of the routing table, card 1 with cluster as input and channel as
    ''' output, whichever bank raised the event. ChanNum is 0-based. Input strip 3 (Index 3) with
    ''' ChanNum 4 gives cluster 2, channel 4. Output strip 5 (Index 13) with ChanNum 2 gives channel
    ''' 4, cluster 2. Both reach the same cell.
    ''' </summary>
    Private Sub ChanStripInput1_ChanSelChanged(ByVal Index As Integer, ByVal ChanNum As Integer, ByVal State As Boolean) Handles MatrixStrip1.ChanSelChanged, MatrixStrip2.ChanSelChanged, MatrixStrip3.ChanSelChanged, MatrixStrip4.ChanSelChanged, MatrixStrip5.ChanSelChanged, MatrixStrip6.ChanSelChanged, MatrixStrip7.ChanSelChanged, MatrixStrip8.ChanSelChanged, MatrixOutStrip1.ChanSelChanged, MatrixOutStrip2.ChanSelChanged, MatrixOutStrip3.ChanSelChanged, MatrixOutStrip4.ChanSelChanged, MatrixOutStrip5.ChanSelChanged, MatrixOutStrip6.ChanSelChanged, MatrixOutStrip7.ChanSelChanged, MatrixOutStrip8.ChanSelChanged
        Dim iIndex As New ArrayList
        Dim i As Integer
        For i = 0 To 4
            iIndex.Add(-1)
        Next
        iIndex(idxCARD) = 1
        iIndex(idxDEVICE) = m_nDev
        Dim strAddr As String = "Int_MIX0"
        If Index < 9 Then
            iIndex(idxCHANNEL) = ChanNum
            iIndex(idxCLUSTER) = Index - 1

            ' The direction comes from the stored value, not from State: a zero cell is written as
            ' 137 and any non-zero cell as 0.
            If DatGet(strAddr, iIndex) = 0 Then
                DatSet(32, iIndex, 137)
            Else
                DatSet(32, iIndex, 0)
            End If
        Else
            iIndex(idxCHANNEL) = Index - 9
            iIndex(idxCLUSTER) = ChanNum
            If DatGet(strAddr, iIndex) = 0 Then
                DatSet(32, iIndex, 137)
            Else
                DatSet(32, iIndex, 0)
            End If
        End If
        ' Re-reading the whole table redraws the selection buttons on both banks, so the strip at
        ' the other end of the same crosspoint shows the change too.
        UpdateInputSource()
    End Sub

    ''' <summary>
    ''' Copies the 8x8 routing table into the selection buttons of all sixteen strips, counting any
    ''' value above zero as routed. Input strip i+1 shows cluster i across channels 0-7, and output
    ''' strip i+9 shows channel i across clusters 0-7. It then raises bit &amp;H800, which the timer
    ''' uses to rebuild the output mix labels, in UpdateScreen and in both upsync values.
    ''' </summary>
    Sub UpdateInputSource()
        Dim w As Object
        Dim iIndex As New ArrayList
        Dim i As Integer
        Dim j As Integer
        Dim iVal As Integer
        For i = 0 To 4
            iIndex.Add(-1)
        Next
        ' Per-strip settings use card 0 for inputs and card 1 for outputs. The routing cells used
        ' here all live on card 1.
        iIndex(idxCARD) = 1
        iIndex(idxDEVICE) = m_nDev
        Dim strAddr As String = "Int_MIX0"
        For i = 0 To 7
            iIndex(idxCLUSTER) = i
            w = GetChanstripHandle(i + 1)
            For j = 0 To 7
                iIndex(idxCHANNEL) = j
                iVal = DatGet(strAddr, iIndex)
                If iVal > 0 Then
                    w.SetChanSel(j, True) = True
                Else
                    w.SetChanSel(j, False) = False
                End If
            Next
        Next
        For i = 0 To 7
            w = GetChanstripHandle(i + 9)
            iIndex(idxCHANNEL) = i
            For j = 0 To 7
                iIndex(idxCLUSTER) = j
                iVal = DatGet(strAddr, iIndex)
                If iVal > 0 Then
                    w.SetChanSel(j, True) = True
                Else
                    w.SetChanSel(j, False) = False
                End If
            Next
        Next

        ' This runs on every call, including the one from the timer. That call comes before the
        ' timer's final mask, so the timer clears this bit again in the same pass.
        UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or &H800&

        UpsyncLoadedMatrix(m_nDev) = (UpsyncLoadedMatrix(m_nDev) Or &H800&)
        UpsyncLoadedMixer(m_nDev) = (UpsyncLoadedMixer(m_nDev) Or &H800&)
    End Sub
    ''' <summary>
    ''' Maps the 1-16 strip number from strip events to its control: 1-8 are the input strips and
    ''' 9-16 the output strips. Any other value leaves the untyped return at Nothing, so a
    ''' late-bound call on the result fails.
    ''' </summary>
    Function GetChanstripHandle(ByVal nCh As Integer)
        Select Case nCh
            Case 1
                GetChanstripHandle = MatrixStrip1
            Case 2
                GetChanstripHandle = MatrixStrip2
            Case 3
                GetChanstripHandle = MatrixStrip3
            Case 4
                GetChanstripHandle = MatrixStrip4
            Case 5
                GetChanstripHandle = MatrixStrip5
            Case 6
                GetChanstripHandle = MatrixStrip6
            Case 7
                GetChanstripHandle = MatrixStrip7
            Case 8
                GetChanstripHandle = MatrixStrip8
            Case 9
                GetChanstripHandle = MatrixOutStrip1
            Case 10
                GetChanstripHandle = MatrixOutStrip2
            Case 11
                GetChanstripHandle = MatrixOutStrip3
            Case 12
                GetChanstripHandle = MatrixOutStrip4
            Case 13
                GetChanstripHandle = MatrixOutStrip5
            Case 14
                GetChanstripHandle = MatrixOutStrip6
            Case 15
                GetChanstripHandle = MatrixOutStrip7
            Case 16
                GetChanstripHandle = MatrixOutStrip8
        End Select
    End Function
    ''' <summary>
    ''' Opens the shared compressor window on strip Index - 1 (0-15). Unlike F4 and F6, it does not
    ''' set InputComp. An already open window is only raised, whichever strip it was opened for.
    ''' </summary>
    Private Sub MatrixStrip1_CompClick(ByVal Index As Integer) Handles MatrixStrip1.CompClick, MatrixStrip2.CompClick, MatrixStrip3.CompClick, MatrixStrip4.CompClick, MatrixStrip5.CompClick, MatrixStrip6.CompClick, MatrixStrip7.CompClick, MatrixStrip8.CompClick, MatrixOutStrip1.CompClick, MatrixOutStrip2.CompClick, MatrixOutStrip3.CompClick, MatrixOutStrip4.CompClick, MatrixOutStrip5.CompClick, MatrixOutStrip6.CompClick, MatrixOutStrip7.CompClick, MatrixOutStrip8.CompClick
        If CompOpen = False Then
            CompOpen = True
            Chan = Index - 1
            NewMDIChildComp = New Compressor
            NewMDIChildComp.Tag = m_nDev
            NewMDIChildComp.Show()
        Else
            NewMDIChildComp.BringToFront()
            NewMDIChildComp.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub MatrixStrip1_ContextMenuStripChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MatrixStrip1.ContextMenuStripChanged


    End Sub

    ''' <summary>
    ''' Every strip opens the same delay window. Index is not used, and the window gets only the
    ''' device number in Tag.
    ''' </summary>
    Private Sub MatrixOutStrip1_DelayClick(ByVal Index As Integer) Handles MatrixStrip1.DelayClick, MatrixOutStrip1.DelayClick, MatrixStrip2.DelayClick, MatrixOutStrip2.DelayClick, MatrixStrip3.DelayClick, MatrixOutStrip3.DelayClick, MatrixStrip4.DelayClick, MatrixOutStrip4.DelayClick, MatrixStrip5.DelayClick, MatrixOutStrip5.DelayClick, MatrixStrip6.DelayClick, MatrixOutStrip6.DelayClick, MatrixStrip7.DelayClick, MatrixOutStrip7.DelayClick, MatrixStrip8.DelayClick, MatrixOutStrip8.DelayClick
        If DelayOpen = False Then
            DelayOpen = True
            NewMDIChildDelay = New Delay
            NewMDIChildDelay.Tag = m_nDev
            NewMDIChildDelay.Show()
        Else
            NewMDIChildDelay.BringToFront()
            NewMDIChildDelay.WindowState = FormWindowState.Maximized
        End If
    End Sub

    ''' <summary>
    ''' Shared by EQ clicks on all strips and FBX clicks on the input strips; Index above 8 means an
    ''' output strip. Chan is Index - 1, so output strip 2 (Index 10) opens the plot on channel 9.
    ''' An open plot for the other side is closed and rebuilt. One for the same side is only raised,
    ''' even if it shows another channel.
    ''' </summary>
    Private Sub MatrixStrip1_EQClick(ByVal Index As Integer) Handles MatrixStrip2.EQClick, MatrixStrip3.EQClick, MatrixStrip4.EQClick, MatrixStrip5.EQClick, MatrixStrip6.EQClick, MatrixStrip7.EQClick, MatrixStrip8.EQClick, MatrixStrip1.EQClick, MatrixStrip1.FBXClick, MatrixStrip2.FBXClick, MatrixStrip3.FBXClick, MatrixStrip4.FBXClick, MatrixStrip5.FBXClick, MatrixStrip6.FBXClick, MatrixStrip7.FBXClick, MatrixStrip8.FBXClick, MatrixOutStrip1.EQClick, MatrixOutStrip2.EQClick, MatrixOutStrip3.EQClick, MatrixOutStrip4.EQClick, MatrixOutStrip5.EQClick, MatrixOutStrip6.EQClick, MatrixOutStrip7.EQClick, MatrixOutStrip8.EQClick

        If EQopen = False Then
            EQopen = True
            If Index > 8 Then
                InputEQ = False
            Else
                InputEQ = True
            End If

            Chan = Index - 1
            NewMDIChildPlot = New Plot
            NewMDIChildPlot.Tag = m_nDev
            NewMDIChildPlot.Show()
        ElseIf (Index > 8 And InputEQ = True) Or (Index < 9 And InputEQ = False) Then
            NewMDIChildPlot.Close()
            If Index > 8 Then
                InputEQ = False
            Else
                InputEQ = True
            End If
            Chan = Index - 1
            NewMDIChildPlot = New Plot
            NewMDIChildPlot.Tag = m_nDev
            NewMDIChildPlot.Show()
            EQopen = True
        ElseIf (Index > 8 And InputEQ = True) Or (Index < 9 And InputEQ = False) Then
            NewMDIChildPlot.Close()
            If Index > 8 Then
                InputEQ = False
            Else
                InputEQ = True
            End If
            Chan = Index - 1
            NewMDIChildPlot = New Plot
            NewMDIChildPlot.Tag = m_nDev
            NewMDIChildPlot.Show()
            EQopen = True

        Else
            NewMDIChildPlot.BringToFront()
            NewMDIChildPlot.WindowState = FormWindowState.Maximized
        End If
    End Sub
    ''' <summary>
    ''' FBX on an output strip opens the EQ plot the same way, but an open plot is only raised,
    ''' whichever side it shows.
    ''' </summary>
    Private Sub MatrixOutStrip1_FBXClick(ByVal Index As Integer) Handles MatrixOutStrip1.FBXClick, MatrixOutStrip2.FBXClick, MatrixOutStrip3.FBXClick, MatrixOutStrip4.FBXClick, MatrixOutStrip5.FBXClick, MatrixOutStrip6.FBXClick, MatrixOutStrip7.FBXClick, MatrixOutStrip8.FBXClick

        If EQopen = False Then
            EQopen = True
            If Index > 8 Then
                InputEQ = False
            Else
                InputEQ = True
            End If

            Chan = Index - 1
            NewMDIChildPlot = New Plot
            NewMDIChildPlot.Tag = m_nDev
            NewMDIChildPlot.Show()

        Else
            NewMDIChildPlot.BringToFront()
            NewMDIChildPlot.WindowState = FormWindowState.Maximized
        End If
    End Sub

    ''' <summary>
    ''' Output strips pass Index 9-16, so Index - 9 gives the output number 0-7 for the gain window.
    ''' </summary>
    Private Sub MatrixOutStrip1_MixClick(ByVal Index As Integer) Handles MatrixOutStrip1.MixClick, MatrixOutStrip2.MixClick, MatrixOutStrip3.MixClick, MatrixOutStrip4.MixClick, MatrixOutStrip5.MixClick, MatrixOutStrip6.MixClick, MatrixOutStrip7.MixClick, MatrixOutStrip8.MixClick

        If GainOpen = False Then
            GainOpen = True
            Chan = Index - 9
            NewMDIChildGainfrm = New Gainfrm
            NewMDIChildGainfrm.Tag = m_nDev
            NewMDIChildGainfrm.Show()
        Else
            NewMDIChildGainfrm.BringToFront()
            NewMDIChildGainfrm.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub MatrixStrip1_FBXClick(ByVal Index As Integer)

        If EQopen = False Then
            EQopen = True
            If Index > 8 Then
                InputEQ = False
            Else
                InputEQ = True
            End If

            Chan = Index - 1
            NewMDIChildPlot = New Plot
            NewMDIChildPlot.Tag = m_nDev
            NewMDIChildPlot.Show()
        Else
            NewMDIChildPlot.BringToFront()

        End If
    End Sub

    ''' <summary>
    ''' Opens the gain matrix on strip Index - 1, with InputGain True for Index 1-8. Reuse follows
    ''' the same side rule as the EQ plot.
    ''' </summary>
    Private Sub MatrixStrip1_GainClick(ByVal Index As Integer) Handles MatrixStrip1.GainClick, MatrixStrip3.GainClick, MatrixStrip2.GainClick, MatrixStrip4.GainClick, MatrixStrip5.GainClick, MatrixStrip6.GainClick, MatrixStrip7.GainClick, MatrixStrip8.GainClick, MatrixOutStrip1.GainClick, MatrixOutStrip2.GainClick, MatrixOutStrip3.GainClick, MatrixOutStrip4.GainClick, MatrixOutStrip5.GainClick, MatrixOutStrip6.GainClick, MatrixOutStrip7.GainClick, MatrixOutStrip8.GainClick
        If GainMatrixOpen = False Then
            GainMatrixOpen = True
            InputGain = Index < 9
            Chan = Index - 1
            NewMDIChildGainMatrix = New GainMatrix
            NewMDIChildGainMatrix.Tag = m_nDev
            NewMDIChildGainMatrix.Show()
        ElseIf (Index > 8 And InputGain = True) Or (Index < 9 And InputGain = False) Then
            NewMDIChildGainMatrix.Close()
            If Index > 8 Then
                InputGain = False
            Else
                InputGain = True
            End If

            Chan = Index - 1
            NewMDIChildGainMatrix = New GainMatrix
            NewMDIChildGainMatrix.Tag = m_nDev
            NewMDIChildGainMatrix.Show()
            GainMatrixOpen = True
        Else
            NewMDIChildGainMatrix.BringToFront()
            NewMDIChildGainMatrix.WindowState = FormWindowState.Maximized
        End If

    End Sub

    ''' <summary>
    ''' Writes one strip's mute value and raises bit 2, which makes the timer read Int_MUT0 back
    ''' into every strip. Inputs use card 0 and outputs card 1, each with a 0-based channel, so
    ''' Index 11 becomes card 1, channel 2.
    ''' </summary>
    Private Sub MatrixStrip1_MuteClick(ByVal Index As Integer, ByVal val As Integer) Handles MatrixStrip1.MuteClick, MatrixStrip2.MuteClick, MatrixStrip3.MuteClick, MatrixStrip4.MuteClick, MatrixStrip5.MuteClick, MatrixStrip6.MuteClick, MatrixStrip7.MuteClick, MatrixStrip8.MuteClick, MatrixOutStrip1.MuteClick, MatrixOutStrip2.MuteClick, MatrixOutStrip3.MuteClick, MatrixOutStrip4.MuteClick, MatrixOutStrip5.MuteClick, MatrixOutStrip6.MuteClick, MatrixOutStrip7.MuteClick, MatrixOutStrip8.MuteClick
        Dim iIndex As New ArrayList
        Dim i As Integer
        For i = 0 To 4
            iIndex.Add(-1)
        Next
        iIndex(idxDEVICE) = m_nDev

        If Index < 9 Then
            iIndex(idxCARD) = 0
            iIndex(idxCHANNEL) = Index - 1
        Else
            iIndex(idxCARD) = 1
            iIndex(idxCHANNEL) = Index - 9
        End If
        iIndex(idxCLUSTER) = 0
        DatSet(Index - 1, iIndex, val)

        UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 2&

    End Sub

    ''' <summary>
    ''' Each tick runs one refresh pass in NewNavMatrixTimer.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        NewNavMatrixTimer()

    End Sub

    ''' <summary>
    ''' 0-based twin of GetChanstripHandle: 0-7 are the input strips, 8-15 the output strips, and
    ''' any other value gives Nothing. The timer's loop variable x and the load-time preamp loop use
    ''' this numbering.
    ''' </summary>
    Function GetStripHandle(ByVal index As Integer)
        Select Case index
            Case 0
                GetStripHandle = MatrixStrip1
            Case 1
                GetStripHandle = MatrixStrip2
            Case 2
                GetStripHandle = MatrixStrip3
            Case 3
                GetStripHandle = MatrixStrip4
            Case 4
                GetStripHandle = MatrixStrip5
            Case 5
                GetStripHandle = MatrixStrip6
            Case 6
                GetStripHandle = MatrixStrip7
            Case 7
                GetStripHandle = MatrixStrip8
            Case 8
                GetStripHandle = MatrixOutStrip1
            Case 9
                GetStripHandle = MatrixOutStrip2
            Case 10
                GetStripHandle = MatrixOutStrip3
            Case 11
                GetStripHandle = MatrixOutStrip4
            Case 12
                GetStripHandle = MatrixOutStrip5
            Case 13
                GetStripHandle = MatrixOutStrip6
            Case 14
                GetStripHandle = MatrixOutStrip7
            Case 15
                GetStripHandle = MatrixOutStrip8
        End Select
    End Function
    ''' <summary>
    ''' Stores a new channel name as six characters, one per cluster 0-5 of the strip's channel,
    ''' then makes both matrix and mixer views reload.
    ''' </summary>
    Private Sub MatrixStrip1_NameChanged(ByVal Index As Integer, ByVal Value As String) Handles MatrixStrip1.NameChanged, MatrixStrip2.NameChanged, MatrixStrip3.NameChanged, MatrixStrip4.NameChanged, MatrixStrip5.NameChanged, MatrixStrip6.NameChanged, MatrixStrip7.NameChanged, MatrixStrip8.NameChanged, MatrixOutStrip1.NameChanged, MatrixOutStrip2.NameChanged, MatrixOutStrip3.NameChanged, MatrixOutStrip4.NameChanged, MatrixOutStrip5.NameChanged, MatrixOutStrip6.NameChanged, MatrixOutStrip7.NameChanged, MatrixOutStrip8.NameChanged
        ' Only the first six characters are kept; Mid$ on a shorter string returns all of it.
        Dim sNameChange As String = Mid$(Value, 1, 6)

        Dim iIndex As New ArrayList
        Dim SendStr As String

        Dim i As Integer
        For i = 0 To 4
            iIndex.Add(-1)
        Next
        iIndex(idxDEVICE) = m_nDev


        If Index < 9 Then
            iIndex(idxCARD) = 0
            iIndex(idxCHANNEL) = Index - 1
        Else
            iIndex(idxCARD) = 1
            iIndex(idxCHANNEL) = Index - 9
        End If
        iIndex(idxCLUSTER) = 0

        ' Short names are padded with spaces. For ab the loop runs i = 2 to 6 and adds five,
        ' giving seven characters, of which only the first six are sent below.
        If Len(sNameChange) < 6 Then
            SendStr = sNameChange
            For i = Len(sNameChange) To 6
                SendStr = SendStr + " "
            Next
        Else
            SendStr = sNameChange
        End If
        ' StrEncode may change the length, so the send loop falls back to a space for any position
        ' past the end.
        SendStr = sys.StrEncode(SendStr, nChNameLen)

        Dim XX As Char

        For i = 1 To 6
            iIndex(idxCLUSTER) = i - 1
            If i <= SendStr.Length Then
                XX = Mid$(SendStr, i, 1)
            Else
                XX = " "
            End If
            ' Each character goes out as its code minus one. The timer adds one back when it reads
            ' Int_CHN0 and uses the result as a position in its lookup string.
            DatSet(&H85, iIndex, AscW(XX) - 1)
        Next

        ' This is an assignment, not an Or, so any other bits pending for this device are replaced
        ' by the name bit. The two False values that follow make the next tick of each view
        ' refresh everything anyway.
        UpdateScreen(m_nDev) = &H80000

        UpsyncLoadedMixer(m_nDev) = False
        UpsyncLoadedMatrix(m_nDev) = False
    End Sub

    ''' <summary>
    ''' Draws one line per routed crosspoint across the panel, only within the device's input and
    ''' output counts, in a colour picked per input from Colors.
    ''' </summary>
    Private Sub pnlLines_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlLines.Paint
        Dim offset As Integer = 73
        Dim MyPen As New System.Drawing.Pen(System.Drawing.Color.Red, 1)
        Dim Colors(8) As System.Drawing.Color
        Colors(0) = System.Drawing.Color.Red
        Colors(1) = System.Drawing.Color.Green
        Colors(2) = System.Drawing.Color.Fuchsia
        Colors(3) = System.Drawing.Color.Purple
        Colors(4) = System.Drawing.Color.Teal
        Colors(5) = System.Drawing.Color.Brown
        Colors(6) = System.Drawing.Color.Yellow
        Colors(7) = System.Drawing.Color.DarkMagenta
        Dim w As Object
        Dim iIndex As New ArrayList
        Dim i As Integer
        Dim j As Integer
        Dim iVal As Integer
        For i = 0 To 4
            iIndex.Add(-1)
        Next
        iIndex(idxCARD) = 1
        iIndex(idxDEVICE) = m_nDev
        Dim strAddr As String = "Int_MIX0"
        Dim iVal1 As Integer, iVal2 As Integer, x1 As Integer, y2 As Integer

        For i = 0 To InChCount(m_nDev) - 1
            MyPen.Color = Colors(i)
            iIndex(idxCLUSTER) = i
            w = GetChanstripHandle(i + 1)
            For j = 0 To OutChCount(m_nDev) - 1
                iIndex(idxCHANNEL) = j
                iVal = DatGet(strAddr, iIndex)
                If iVal > 0 Then
                    iVal1 = 3
                    iVal2 = pnlLines.Width - 3
                    ' x1 and y2 are the left and right heights. The left end sits in input i's
                    ' 73-pixel block at output slot j, and the right end in output j's block at
                    ' input slot i, with 6-pixel slots. For i = 1, j = 2 the line runs from
                    ' 17+12+73 = 102 to 17+146+6 = 169.
                    x1 = 17 + (j * 6) + i * offset
                    y2 = 17 + (j * offset) + i * 6
                    e.Graphics.DrawLine(MyPen, iVal1, x1, iVal2, y2)
                End If
            Next
        Next
        ' The pen is made per paint and disposed here. The Graphics object belongs to the event
        ' and is left alone.
        MyPen.Dispose()
    End Sub

    ''' <summary>
    ''' In matrix view, keeps the lines panel's visibility in step with RouteLines, which is not
    ''' held by this form. Once Load is done it also draws the title and shows the strips.
    ''' </summary>
    Private Sub NewMatrix_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        If MixerView = False Then
            If RouteLines = False Then
                pnlLines.Visible = False
            Else
                pnlLines.Visible = True
                pnlLines.Refresh()
            End If
        End If

        ' Once Load has finished, this block shows the strips. It only ever shows strips; hiding
        ' them for smaller devices is left to LoadChannels.
        If MixerView = False And Loading = False Then
            ' The title is drawn at NavName's position, 3 pixels lower, in bold white.
            e.Graphics.DrawString(MatrixName, New Font("arial", 9, FontStyle.Bold), New SolidBrush(Color.White), NavName.Left, NavName.Top + 3)
            If InChCount(m_nDev) = 2 Then
                MatrixStrip1.Visible = True
                MatrixStrip2.Visible = True
                MatrixOutStrip1.Visible = True
                MatrixOutStrip2.Visible = True
                MatrixOutStrip3.Visible = True
                MatrixOutStrip4.Visible = True
            ElseIf InChCount(m_nDev) = 3 Then
                MatrixStrip1.Visible = True
                MatrixStrip2.Visible = True
                MatrixStrip3.Visible = True
                MatrixOutStrip1.Visible = True
                MatrixOutStrip2.Visible = True
                MatrixOutStrip3.Visible = True
                MatrixOutStrip4.Visible = True
                MatrixOutStrip5.Visible = True
                MatrixOutStrip6.Visible = True

            ElseIf InChCount(m_nDev) = 4 Then
                MatrixStrip1.Visible = True
                MatrixStrip2.Visible = True
                MatrixStrip3.Visible = True
                MatrixStrip4.Visible = True
                MatrixOutStrip1.Visible = True
                MatrixOutStrip2.Visible = True
                MatrixOutStrip3.Visible = True
                MatrixOutStrip4.Visible = True
                MatrixOutStrip5.Visible = True
                MatrixOutStrip6.Visible = True
                MatrixOutStrip7.Visible = True
                MatrixOutStrip8.Visible = True
            Else

                MatrixStrip1.Visible = True
                MatrixStrip2.Visible = True
                MatrixStrip3.Visible = True
                MatrixStrip4.Visible = True
                MatrixStrip5.Visible = True
                MatrixStrip6.Visible = True
                MatrixStrip7.Visible = True
                MatrixStrip8.Visible = True
                MatrixOutStrip1.Visible = True
                MatrixOutStrip2.Visible = True
                MatrixOutStrip3.Visible = True
                MatrixOutStrip4.Visible = True
                MatrixOutStrip5.Visible = True
                MatrixOutStrip6.Visible = True
                MatrixOutStrip7.Visible = True
                MatrixOutStrip8.Visible = True
            End If
        End If
    End Sub

    Private Sub MatrixStrip1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MatrixStrip1.Load

    End Sub

    ''' <summary>
    ''' Only sets MixerView. From then on NewNavMatrixTimer returns at once, and Paint skips its
    ''' matrix work.
    ''' </summary>
    Private Sub MixerBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MixerBtn.Click, mixbtnimg.Click
        MixerView = True
    End Sub

    ''' <summary>
    ''' One refresh pass. It returns at once in mixer view and rebuilds the layout when
    ''' DeviceChanged is set. It then takes a snapshot of this device's UpdateScreen bits. For each
    ''' of the sixteen strips, each set bit reads its parameter with DatGet, pushes a label or value
    ''' to the strip and records the bit in iVal. At the end only those recorded bits are cleared,
    ''' so bits not handled here stay set.
    ''' </summary>
    Sub NewNavMatrixTimer()
        Dim x, nControl As Integer
        Dim iIndex As New ArrayList
        Dim iVal As Long, sstr As String
        Dim MeterVals(6) As Byte
        Dim i As Integer
        Dim ival1, ival2 As Integer
        Dim fval As Single
        Dim sval As String
        Dim Updateflags As Long
        Dim j, XX, YY As Integer
        Dim ChanInChanged As Boolean = False

        ' Any runtime error, including a call on Nothing from the strip lookups, jumps to the
        ' message box at the end, and the pass stops there.
        On Error GoTo ErrorHandler
        If MixerView = True Then Exit Sub
        If DeviceChanged Then
            DeviceChanged = False
            UpdateName()
            LoadChannels()
            Me.Refresh()

        End If

        StatLbl.Text = StatusStr

        If UpdateMatMtrs = True Then
            UpdateMatrixMeters()
            UpdateMatMtrs = False
        End If

        Updateflags = UpdateScreen(m_nDev)
        If UpsyncLoadedMatrix(m_nDev) = False Then
            ' -1 as a Long has every bit set, so the first tick after a load or rename refreshes
            ' every section once.
            Updateflags = &HFFFFFFFFFFFFFFFFL
            UpsyncLoadedMatrix(m_nDev) = True
        End If
        iVal = 0

        For i = 0 To 4
            iIndex.Add(-1)
        Next
        If LastLoad <> LastLoadlbl.Text Then
            LastLoadlbl.Text = LastLoad
        End If

        ' CheckMatrixUpdate has to know each bit this loop handles; a bit missing there never
        ' starts the loop by itself.
        If CheckMatrixUpdate(Updateflags) Then
            For x = 0 To 15
                iIndex(idxDEVICE) = m_nDev
                ' Strips 0-7 read card 0, channel x, and strips 8-15 read card 1, channel x-8: the
                ' same addressing the click handlers write to.
                If x < 8 Then
                    iIndex(idxCARD) = 0
                    iIndex(idxCHANNEL) = x
                Else
                    iIndex(idxCARD) = 1
                    iIndex(idxCHANNEL) = x - 8
                End If

                ' The inner loops below move the cluster index, so it is reset for each strip
                ' before the single-value reads.
                iIndex(idxCLUSTER) = 0

                If (Updateflags And &H2&) = &H2& Then
                    sstr = "Int_MUT0"
                    nControl = DatGet(sstr, iIndex)
                    GetStripHandle(x).setmute = nControl
                    iVal = iVal Or &H2&

                End If

                If (Updateflags And &H8&) = &H8& Then
                    sstr = "Int_LVL0"
                    nControl = DatGet(sstr, iIndex)
                    ' The stored level is in quarter steps offset by 40: 160 shows 0.00 dB and 0
                    ' shows -40.00 dB.
                    GetStripHandle(x).SetGain = (Format(nControl / 4 - 40, "0.00") + vbCrLf + "  dB")
                    iVal = iVal Or &H8&

                End If

                If (Updateflags And &H80000&) = &H80000 Then
                    ' name of the channel
                    sstr = "Int_CHN0"
                    nControl = DatGet(sstr, iIndex)
                    sval = ""
                    ' DatGetCount gives the number of stored characters. Each value plus one is a
                    ' 1-based position in the lookup string, and MeterVals only serves as a byte
                    ' buffer here.
                    For j = 0 To DatGetCount(sstr, iIndex) - 1
                        iIndex(idxCLUSTER) = j
                        MeterVals(j) = DatGet(sstr, iIndex) + 1
                        sval = sval & Mid$(" ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789abcdefghijklmnopqrstuvwxyz-<>?,./~!@#$%^&*()=+':", MeterVals(j), 1)
                    Next
                    iIndex(idxCLUSTER) = 0
                    ' A blank name falls back to In n or Out n, so strip x = 9 shows Out 2.
                    If Trim(sval) = "" Then
                        If x < 8 Then
                            sval = "In " & CStr(x + 1)
                        Else
                            sval = "Out " & CStr(x Mod 8 + 1)
                        End If
                    End If
                    GetStripHandle(x).SetChannelName = sval
                    iVal = iVal Or &H80000&

                End If


                If (Updateflags And &H40&) = &H40& Then
                    sstr = "Int_DLY3"
                    ' The stored delay is multiplied by 0.020833 to give ms, so 48 shows 1.000 ms.
                    ' For the two product names tested, the result is halved, so 48 shows 0.500
                    ' ms.
                    fval = DatGet(sstr, iIndex)
                    If m_strProductName(m_nDev) = "NAV4802" Or m_strProductName(m_nDev) = "NAV8802" Then
                        fval = 0.020833333333 * fval / 2
                    Else
                        fval = 0.020833333333 * fval
                    End If
                    sval = Format(fval, "0.000") + vbCrLf + "  mS"
                    GetStripHandle(x).SetDelay = sval
                    iVal = iVal Or &H40&
                End If

                If x < 8 Then

                    ' Mic trim and preamp state are read for the input strips only. Each is pushed
                    ' only when it differs from what the strip already holds.
                    If (Updateflags And &H8000000000&) = &H8000000000& Then
                        sstr = "Int_MIC0"
                        nControl = DatGet(sstr, iIndex)
                        If (GetStripHandle(x).GetTrimValue <> nControl) Then
                            GetStripHandle(x).SetTrimValue = nControl
                        End If

                        If Mid$(m_strProductName(m_nDev), 1, 7) = "NAV4802" Or Mid$(m_strProductName(m_nDev), 1, 7) = "NAV8802" Then
                            If GetStripHandle(x).getmicpreon <> MicPreVal(m_nDev, x) Then
                                GetStripHandle(x).setmicpreon = MicPreVal(m_nDev, x)
                            End If
                        End If

                        iVal = iVal Or &H8000000000&
                    End If

                End If
                ' if EQLABEL
                If (Updateflags And &H100&) = &H100& Then
                    sstr = "Int_EQL0"
                    ival1 = 0
                    For i = 0 To 7
                        iIndex(idxCLUSTER) = i
                        nControl = DatGet(sstr, iIndex)
                        ' Each of the eight bands whose stored value is not 120 adds one to the
                        ' count, giving labels such as 3 EQ.
                        If nControl <> 120 Then
                            ival1 = ival1 + 1
                        End If
                    Next
                    GetStripHandle(x).SetEQLabel = CStr(ival1) & " EQ"
                    iVal = iVal Or &H100&
                End If
                If (Updateflags And &H20&) = &H20& Then    ' polarity
                    sstr = "Int_POL0"
                    iIndex(idxCLUSTER) = 0
                    nControl = DatGet(sstr, iIndex)
                    GetStripHandle(x).setpolarity = nControl
                    iVal = iVal Or &H20&


                End If
                ' Either compressor bit rereads the label, and both are cleared together. If
                ' Int_CMX0 is above zero, Int_CMT0 is shown in half steps offset by 20: 40 shows
                ' 0.0 dB and 0 shows -20.0 dB. Otherwise the label reads OFF.
                If (Updateflags And &H8000&) = &H8000& Or (Updateflags And &H40000&) = &H40000& Then ' Comp
                    iIndex(idxCLUSTER) = 0
                    sstr = "Int_CMX0"
                    nControl = DatGet(sstr, iIndex)
                    ival1 = nControl
                    sstr = "Int_CMT0"
                    nControl = DatGet(sstr, iIndex)
                    If ival1 > 0 Then
                        GetStripHandle(x).SetCompLabel = Format(nControl / 2 - 20, "0.0") + vbCrLf + " dB"
                    Else
                        GetStripHandle(x).SetCompLabel = "OFF"
                    End If
                    iVal = iVal Or &H8000&
                    iVal = iVal Or &H40000&
                End If

                If x < 8 Then
                    If (Updateflags And &H1000000&) = &H1000000& Or (Updateflags And &H800000&) = &H800000& Then
                        sstr = "Int_FFRQ"
                        ival1 = 0
                        ' Counts how many of the eight Int_FFRQ slots hold a value above zero.
                        For i = 0 To 7
                            iIndex(idxCLUSTER) = i
                            nControl = DatGet(sstr, iIndex)
                            If nControl > 0 Then
                                ival1 = ival1 + 1
                            End If
                        Next
                        GetStripHandle(x).SetFBXLabel = CStr(ival1) & " FBX"
                        iVal = iVal Or &H1000000&
                        iVal = iVal Or &H800000&
                    End If
                End If

                If x > 7 Then
                    If (Updateflags And &H800&) = &H800& Then
                        sstr = "Int_MIX0"
                        sVal = ""
                        ' Lists the inputs routed to this output by reading its channel of the
                        ' routing table up to the cached input count. A line break follows the
                        ' fourth input whether or not it is routed, so inputs 1, 2 and 5 give 1 2,
                        ' a line break, then 5.
                        For i = 0 To m_nChInNum(m_nDev) - 1
                            iIndex(idxCLUSTER) = i
                            nControl = DatGet(sstr, iIndex)
                            If nControl > 0 Then
                                sVal = sVal & (i + 1) & " "
                            End If
                            If i = 3 Then
                                sVal = sVal & vbCrLf
                            End If
                        Next

                        ' Asks for one routing-button refresh after the loop, however many outputs
                        ' were relabelled.
                        ChanInChanged = True
                        If sVal = "" Then
                            sVal = "NONE"
                        End If

                        GetStripHandle(x).SetMixLabel = sVal

                        iVal = iVal Or &H800&
                    End If
                    If (Updateflags And &H2000&) = &H2000& Then
                        sstr = "Int_XRT0"
                        iIndex(idxCLUSTER) = 0
                        ival1 = DatGet(sstr, iIndex)
                        iIndex(idxCLUSTER) = 1
                        ival2 = DatGet(sstr, iIndex)
                        ' Clusters 0 and 1 of Int_XRT0 are read as two on/off values: both set
                        ' gives BP, only cluster 0 gives HP and only cluster 1 gives LP.
                        If ival1 > 0 And ival2 > 0 Then
                            sval = "BP"
                        ElseIf ival1 > 0 Then
                            sval = "HP"
                        ElseIf ival2 > 0 Then
                            sval = "LP"
                        Else
                            sval = "NONE"
                        End If
                        GetStripHandle(x).setXLabel = sval

                        iVal = iVal Or &H2000&
                    End If
                End If
            Next
            ' UpdateInputSource raises &H800 again, but it runs before the mask below, which
            ' clears &H800 with the other handled bits. So the relabelling does not repeat on
            ' every tick.
            If ChanInChanged = True Then
                UpdateInputSource()
            End If
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) And (Not iVal)
        End If

        Exit Sub
ErrorHandler:
        ' The pass ends here without clearing any flags, so the same bits are tried again on the
        ' next tick.
        MsgBox("Error in MatrixUpdate, " & Err.Description & "," & Err.Number)

    End Sub

    ''' <summary>
    ''' Same addressing as MuteClick. The value goes out with code 16, and bit 32 (&amp;H20) makes
    ''' the timer reread Int_POL0.
    ''' </summary>
    Private Sub MatrixStrip1_PolarityClick(ByVal Index As Integer, ByVal val As Integer) Handles MatrixStrip1.PolarityClick, MatrixStrip1.PolarityClick, MatrixStrip2.PolarityClick, MatrixStrip3.PolarityClick, MatrixStrip4.PolarityClick, MatrixStrip5.PolarityClick, MatrixStrip6.PolarityClick, MatrixStrip7.PolarityClick, MatrixStrip8.PolarityClick, MatrixOutStrip1.PolarityClick, MatrixOutStrip2.PolarityClick, MatrixOutStrip3.PolarityClick, MatrixOutStrip4.PolarityClick, MatrixOutStrip5.PolarityClick, MatrixOutStrip6.PolarityClick, MatrixOutStrip7.PolarityClick, MatrixOutStrip8.PolarityClick
        Dim iIndex As New ArrayList
        Dim i As Integer
        For i = 0 To 4
            iIndex.Add(-1)
        Next
        iIndex(idxDEVICE) = m_nDev

        If Index < 9 Then
            iIndex(idxCARD) = 0
            iIndex(idxCHANNEL) = Index - 1
        Else
            iIndex(idxCARD) = 1
            iIndex(idxCHANNEL) = Index - 9
        End If
        iIndex(idxCLUSTER) = 0
        DatSet(16, iIndex, val)

        UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 32&

    End Sub
    ''' <summary>
    ''' Reads Int_MTR0 for all sixteen strips and scales it to a meter step: subtract 22, divide by
    ''' 16, round, and clamp below zero to 0. Raw 70 gives 48/16 = 3. Raw 30 gives 0.5, which CInt
    ''' rounds to the even value 0.
    ''' </summary>
    Sub UpdateMatrixMeters()
        ' Static, so each strip's last shown step survives between calls and only changed steps
        ' are sent. It starts at zero, so a first reading of 0 is never sent.
        Static nMVals(16) As Integer
        Dim MeterVals(6) As Byte

        Dim iIndex As New ArrayList
        Dim sstr As String, i As Integer, int As Integer, x As Integer

        sstr = "Int_MTR0"

        Dim XX As Char
        For i = 0 To 4
            iIndex.Add(-1)
        Next

        For x = 0 To 15
            iIndex(idxDEVICE) = m_nDev
            If x < 8 Then
                iIndex(idxCARD) = 0
                iIndex(idxCHANNEL) = x
            Else
                iIndex(idxCARD) = 1
                iIndex(idxCHANNEL) = x - 8
            End If
            iIndex(idxCLUSTER) = 0

            int = DatGet(sstr, iIndex)
            int = int - 22

            int = CInt(int / 16)
            If int < 0 Then int = 0
            If nMVals(x) <> int Then

                GetStripHandle(x).SetMeter = int

                nMVals(x) = int
            End If
        Next


    End Sub

    ''' <summary>
    ''' Shows the pressed image while the button is held; MouseUp puts the normal image back.
    ''' </summary>
    Private Sub MixerBtn_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MixerBtn.MouseDown
        MixerBtn.Image = mixbtnimg.BackgroundImage
    End Sub
    ''' <summary>
    ''' True as soon as any bit that NewNavMatrixTimer handles is set. A new section added to the
    ''' timer needs its bit here too, or it only refreshes when some other bit happens to be set.
    ''' </summary>
    Function CheckMatrixUpdate(ByVal UpdateFlags As Long) As Boolean

        If (UpdateFlags And &H2&) = &H2& Then         ' Mute     
            Return True
        End If
        ' Level, read from Int_LVL0.
        If (UpdateFlags And &H8&) = &H8& Then
            Return True
        End If


        If (UpdateFlags And &H20&) = &H20& Then    ' polarity
            Return True
        End If
        If (UpdateFlags And &H800&) = &H800& Then
            Return True
        End If
        If (UpdateFlags And &H80000&) = &H80000& Then ' channel
            Return True
        End If
        If (UpdateFlags And &H40000&) = &H40000& Then
            Return True
        End If


        If (UpdateFlags And &H8000&) = &H8000& Then
            Return True
        End If
        If (UpdateFlags And &H2000&) = &H2000& Then ' Xovers
            Return True
        End If
        If (UpdateFlags And &H1000000&) = &H1000000& Then
            Return True
        End If
        If (UpdateFlags And &H100&) = &H100& Then ' Eqs On
            Return True
        End If
        If (UpdateFlags And &H40&) = &H40& Then
            Return True
        End If
        If (UpdateFlags And &H800000&) = &H800000& Then ' FBXLabel
            Return True
        End If
        If (UpdateFlags And &H8000000000&) = &H8000000000& Then ' MicPreAmp change
            Return True
        End If

        Return False
    End Function

    Private Sub MatrixOutStrip7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MatrixOutStrip7.Load

    End Sub

    ''' <summary>
    ''' Input strips open the gain window on Chan 0 whichever strip was clicked. Nothing happens if
    ''' it is already open.
    ''' </summary>
    Private Sub MatrixStrip1_MixClick(ByVal Index As Integer) Handles MatrixStrip1.MixClick, MatrixStrip2.MixClick, MatrixStrip3.MixClick, MatrixStrip4.MixClick, MatrixStrip5.MixClick, MatrixStrip6.MixClick, MatrixStrip7.MixClick, MatrixStrip8.MixClick

        If GainOpen = False Then
            GainOpen = True
            Chan = 0

            NewMDIChildGainfrm = New Gainfrm
            NewMDIChildGainfrm.Tag = m_nDev
            NewMDIChildGainfrm.Show()
        End If
    End Sub


    ''' <summary>
    ''' Toggles between routing lines and buttons. The choice is kept in RouteLines, which Load and
    ''' Paint read.
    ''' </summary>
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, Lines.Click, Buttons.Click
        If RouteLines = True Then
            RouteLines = False
            pnlLines.Visible = False
            RouteLines = False
            PictureBox2.Image = Buttons.Image
        Else
            RouteLines = True
            pnlLines.Visible = True
            RouteLines = True
            PictureBox2.Image = Lines.Image
        End If
        pnlLines.Refresh()
    End Sub

    Private Sub MixerBtn_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MixerBtn.MouseUp
        MixerBtn.Image = mixbtnimg.Image

    End Sub
    ''' <summary>
    ''' Sets strip visibility and views from the input count; the timer calls it when DeviceChanged
    ''' is set. 2 inputs show input strips 1-2 and output strips 1-4. 3 inputs show 1-3 and 1-6. 4
    ''' inputs show 1-4 and all eight outputs. Any other count shows all sixteen. MatrixStrip1,
    ''' MatrixStrip2 and MatrixOutStrip1-4 are never hidden here.
    ''' </summary>
    Sub LoadChannels()
        m_nChInNum(m_nDev) = InChCount(m_nDev)
        ' OutChCount is only cached here; it does not affect the layout in this method.
        m_nChOutNum(m_nDev) = OutChCount(m_nDev)

        If InChCount(m_nDev) <> 8 Then
            If InChCount(m_nDev) = 2 Then
                MatrixStrip3.Visible = False
                MatrixStrip4.Visible = False
                MatrixStrip5.Visible = False
                MatrixStrip6.Visible = False
                MatrixStrip7.Visible = False
                MatrixStrip8.Visible = False
                MatrixOutStrip1.SetInChanView(2) = 2
                MatrixOutStrip2.SetInChanView(2) = 2
                MatrixOutStrip3.SetInChanView(2) = 2
                MatrixOutStrip4.SetInChanView(2) = 2

                MatrixOutStrip5.Visible = False
                MatrixOutStrip6.Visible = False
                MatrixOutStrip7.Visible = False
                MatrixOutStrip8.Visible = False
                MatrixStrip1.SetOutChanView(4) = 4
                MatrixStrip2.SetOutChanView(4) = 4

            End If
            If InChCount(m_nDev) = 3 Then
                MatrixStrip3.Visible = True
                MatrixStrip4.Visible = False
                MatrixStrip5.Visible = False
                MatrixStrip6.Visible = False
                MatrixStrip7.Visible = False
                MatrixStrip8.Visible = False
                MatrixOutStrip1.SetInChanView(3) = 3
                MatrixOutStrip2.SetInChanView(3) = 3
                MatrixOutStrip3.SetInChanView(3) = 3
                MatrixOutStrip4.SetInChanView(3) = 3
                MatrixOutStrip5.SetInChanView(3) = 3
                MatrixOutStrip6.SetInChanView(3) = 3

                MatrixOutStrip5.Visible = True
                MatrixOutStrip6.Visible = True
                MatrixOutStrip7.Visible = False
                MatrixOutStrip8.Visible = False
                MatrixStrip1.SetOutChanView(6) = 6
                MatrixStrip2.SetOutChanView(6) = 6
                MatrixStrip3.SetOutChanView(6) = 6

            End If
            If InChCount(m_nDev) = 4 Then
                MatrixStrip3.Visible = True
                MatrixStrip4.Visible = True
                MatrixStrip5.Visible = False
                MatrixStrip6.Visible = False
                MatrixStrip7.Visible = False
                MatrixStrip8.Visible = False
                MatrixOutStrip1.SetInChanView(4) = 4
                MatrixOutStrip2.SetInChanView(4) = 4
                MatrixOutStrip3.SetInChanView(4) = 4
                MatrixOutStrip4.SetInChanView(4) = 4
                MatrixOutStrip5.SetInChanView(4) = 4
                MatrixOutStrip6.SetInChanView(4) = 4
                MatrixOutStrip7.SetInChanView(4) = 4
                MatrixOutStrip8.SetInChanView(4) = 4

                MatrixOutStrip5.Visible = True
                MatrixOutStrip6.Visible = True
                MatrixOutStrip7.Visible = True
                MatrixOutStrip8.Visible = True
                MatrixStrip1.SetOutChanView(8) = 8
                MatrixStrip2.SetOutChanView(8) = 8
                MatrixStrip3.SetOutChanView(8) = 8
                MatrixStrip4.SetOutChanView(8) = 8
                MatrixStrip5.SetOutChanView(8) = 8
                MatrixStrip6.SetOutChanView(8) = 8
                MatrixStrip7.SetOutChanView(8) = 8
                MatrixStrip8.SetOutChanView(8) = 8

            End If

        Else
            MatrixStrip3.Visible = True
            MatrixStrip4.Visible = True
            MatrixStrip5.Visible = True
            MatrixStrip6.Visible = True
            MatrixStrip7.Visible = True
            MatrixStrip8.Visible = True
            MatrixOutStrip1.SetInChanView(8) = 8
            MatrixOutStrip2.SetInChanView(8) = 8
            MatrixOutStrip3.SetInChanView(8) = 8
            MatrixOutStrip4.SetInChanView(8) = 8
            MatrixOutStrip5.SetInChanView(8) = 8
            MatrixOutStrip6.SetInChanView(8) = 8
            MatrixOutStrip7.SetInChanView(8) = 8
            MatrixOutStrip8.SetInChanView(8) = 8
            MatrixOutStrip5.Visible = True
            MatrixOutStrip6.Visible = True
            MatrixOutStrip7.Visible = True
            MatrixOutStrip8.Visible = True
            MatrixStrip1.SetOutChanView(8) = 8
            MatrixStrip2.SetOutChanView(8) = 8
            MatrixStrip3.SetOutChanView(8) = 8
            MatrixStrip4.SetOutChanView(8) = 8
            MatrixStrip5.SetOutChanView(8) = 8
            MatrixStrip6.SetOutChanView(8) = 8
            MatrixStrip7.SetOutChanView(8) = 8
            MatrixStrip8.SetOutChanView(8) = 8
        End If
    End Sub

    ''' <summary>
    ''' Writes a mic trim change for input strip index (1-8) with code &amp;H9D on card 0. It is
    ''' accepted when MicPreVal marks that input's preamp as 1, or when the product name is one of
    ''' the six listed. Otherwise the strip's mouse state is cleared and the user is told why.
    ''' </summary>
    Private Sub MatrixStrip1_TrimChanged(ByVal index As Integer, ByVal val As Integer) Handles MatrixStrip1.TrimChanged, MatrixStrip2.TrimChanged, MatrixStrip3.TrimChanged, MatrixStrip4.TrimChanged, MatrixStrip5.TrimChanged, MatrixStrip6.TrimChanged, MatrixStrip7.TrimChanged, MatrixStrip8.TrimChanged

        If MicPreVal(m_nDev, index - 1) = 1 Or (m_strProductName(m_nDev) = "NAV240" Or m_strProductName(m_nDev) = "NAV360" Or m_strProductName(m_nDev) = "NAV480" Or m_strProductName(m_nDev) = "NAV240S" Or m_strProductName(m_nDev) = "NAV360S" Or m_strProductName(m_nDev) = "NAV480S") Then
            Dim iIndex As New ArrayList
            Dim i As Integer
            For i = 0 To 4
                iIndex.Add(-1)
            Next
            iIndex(idxDEVICE) = m_nDev
            iIndex(idxCARD) = 0
            iIndex(idxCHANNEL) = index - 1
            iIndex(idxCLUSTER) = 0
            DatSet(&H9D, iIndex, val)
            If m_strProductName(m_nDev) = "NAV240" Or m_strProductName(m_nDev) = "NAV360" Or m_strProductName(m_nDev) = "NAV480" Or m_strProductName(m_nDev) = "NAV240S" Or m_strProductName(m_nDev) = "NAV360S" Or m_strProductName(m_nDev) = "NAV480S" Then
                ' For the listed names a warning starts blinking for six ticks of MicPreTimer.
                MicPreWarning.Visible = True
                MicPreTimeout = 6
                MicPreTimer.Enabled = True
            End If
        Else
            ' Resets the strip through ClearMouse before the modal message box opens.
            GetChanstripHandle(index).ClearMouse = 0
            MsgBox("MicTrim is only available when the mic preamps are enabled")
        End If

    End Sub

    ''' <summary>
    ''' Counts MicPreTimeout down, flipping the warning once per tick. Starting visible, the six
    ''' flips end visible, and the seventh tick hides it and stops the timer.
    ''' </summary>
    Private Sub MicPreTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MicPreTimer.Tick
        If MicPreTimeout > 0 Then
            If MicPreWarning.Visible = True Then
                MicPreWarning.Visible = False
            Else
                MicPreWarning.Visible = True
            End If
            MicPreTimeout -= 1
        Else
            MicPreTimer.Enabled = False
            MicPreWarning.Visible = False
        End If

    End Sub

End Class

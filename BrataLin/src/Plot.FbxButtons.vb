' Drives the EQ and FBX side of the Plot form: it lays the form out for output view, fills the
' eight EQ band cells from device data, and turns FBX button clicks and cell edits into device
' writes. Every device call addresses its target through a five-slot ArrayList pre-filled with -1,
' whose device, card, channel and cluster slots are then set; reads go through DatGet with a
' string key and writes through DatSet with a numeric code. Band controls are reached through
' shared Temp* fields, which GetEQHandles, GetFBXHandles or GetXHandles must fill before they are
' used. SetInputControlButton sets Chan and InputEQ state that LoadNewChan and the FBX handlers
' then read, and the Updating flag keeps change handlers quiet while cells are filled
' programmatically.
Partial Public Class Plot
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the form into output layout: released faceplates, centred swatches, a shorter form
    ''' without the FBX panel, band slots trimmed to the device's channel count, and crossover cells
    ''' shown in place of FBX cells and buttons.
    ''' </summary>
    Private Sub SetOutput()

        Me.BackgroundImage = outeq.Image ' This sets all the EQ Background
        ' Every view and name button starts in the released output look; SetInputControlButton
        ' later presses one of them.
        IV1.Image = OutUp.Image
        IV2.Image = OutUp.Image
        IV3.Image = OutUp.Image
        IV4.Image = OutUp.Image
        IV5.Image = OutUp.Image
        IV6.Image = OutUp.Image
        IV7.Image = OutUp.Image
        IV8.Image = OutUp.Image
        IC1.Image = OutUp.Image
        IC2.Image = OutUp.Image
        IC3.Image = OutUp.Image
        IC4.Image = OutUp.Image
        IC5.Image = OutUp.Image
        IC6.Image = OutUp.Image
        IC7.Image = OutUp.Image
        IC8.Image = OutUp.Image
        ' Centres each swatch over its IC button using IC1's and Swatch1's widths, e.g. IC3.Left
        ' 200, IC1.Width 60, Swatch1.Width 20 gives 200 + 30 - 10 = 220; the Double result of / is
        ' rounded when stored in Left.
        Swatch1.Left = IC1.Left + IC1.Width / 2 - Swatch1.Width / 2
        Swatch2.Left = IC2.Left + IC1.Width / 2 - Swatch1.Width / 2
        Swatch3.Left = IC3.Left + IC1.Width / 2 - Swatch1.Width / 2
        Swatch4.Left = IC4.Left + IC1.Width / 2 - Swatch1.Width / 2
        Swatch5.Left = IC5.Left + IC1.Width / 2 - Swatch1.Width / 2
        Swatch6.Left = IC6.Left + IC1.Width / 2 - Swatch1.Width / 2
        Swatch7.Left = IC7.Left + IC1.Width / 2 - Swatch1.Width / 2
        Swatch8.Left = IC8.Left + IC1.Width / 2 - Swatch1.Width / 2

        ' Panel2 takes over the hidden FBX panel's top so no gap is left where it was.
        Me.PanelFBX.Visible = False
        Me.Panel2.Top = Me.PanelFBX.Top

        Me.Height = 610
        Me.Label36.Visible = False

        ' A count of 2 hides slots 5 to 8 and a count of 3 hides slots 7 and 8; 8 or any other
        ' value leaves all eight slots visible.
        If m_nChInNum(m_nDev) <> 8 Then
            If m_nChInNum(m_nDev) = 2 Then
                IV5.Visible = False
                IV6.Visible = False
                IV7.Visible = False
                IV8.Visible = False
                IC5.Visible = False
                IC6.Visible = False
                IC7.Visible = False
                IC8.Visible = False
                Swatch5.Visible = False
                Swatch6.Visible = False
                Swatch7.Visible = False
                Swatch8.Visible = False
            End If
            If m_nChInNum(m_nDev) = 3 Then
                IV7.Visible = False
                IV8.Visible = False
                IC7.Visible = False
                IC8.Visible = False
                Swatch7.Visible = False
                Swatch8.Visible = False
            End If

        End If

        Dim i As Integer

        ' Each pass reloads the TempFBX* fields for band i, so the Visible changes below land on
        ' that band's own controls.
        For i = 0 To 7
            GetFBXHandles(i)
            TempFBXFCell.visible = False
            TempFBXDCell.visible = False
            TempFBXWCell.visible = False
            TempFBXTCell.visible = False
            TempFBXTCmb.visible = False
        Next i
        ' Only two crossover sets exist, so the loop stops at 1, matching the two cases
        ' GetXHandles handles.
        For i = 0 To 1 ' handle the crossovers
            GetXHandles(i)
            TempXTCell.Visible = True
            TempXSCell.Visible = True
            TempXFCell.Visible = True
            TempXBPCell.Visible = True
            TempXTCmb.visible = True
        Next i
        BPButton.Visible = False
        RstDynBtn.Visible = False
        SetupBtn.Visible = False
        ReadyBtn.Visible = False
        LockBtn.Visible = False
        GlobalBtn.Visible = False
        xmin.Visible = True
        xmax.Visible = True
        Hfader2.Visible = True
    End Sub


    ''' <summary>
    ''' Sends the filter type chosen in one of the eight FBX type cells to the device; the text is
    ''' read late-bound from sender.
    ''' </summary>
    Private Sub FBXt1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FBXt1.TextChanged, FBXt2.TextChanged, FBXt3.TextChanged, FBXt4.TextChanged, FBXt5.TextChanged, FBXt6.TextChanged, FBXt7.TextChanged, FBXt8.TextChanged
        Dim a As New ArrayList
        Dim cmds As String
        Dim nfbxnum As Integer
        Dim i As Integer
        ' Five slots pre-filled with -1, so any slot not set below is sent as -1.
        For i = 0 To 4
            a.Add(-1)
        Next i
        a.Item(idxDEVICE) = m_nDev
        a.Item(idxCARD) = 0
        a.Item(idxCHANNEL) = Chan

        Dim n As String = sender.text
        ' LoadNewChan and similar loaders raise Updating while filling cells, so programmatic text
        ' changes return here instead of being written back.
        If Updating = True Then Return
        ' FIXED maps to 0, DYN to 1, PARA to 2; any other text leaves nfbxnum at its default 0,
        ' the same as FIXED.
        If n = "FIXED" Then nfbxnum = 0
        If n = "DYN" Then nfbxnum = 1
        If n = "PARA" Then nfbxnum = 2

        cmds = "Int_FTYP"
        ' The cluster comes from ActiveCell, the last cell clicked, not from sender; a type cell
        ' whose TabIndex is 63 gives cluster 3.
        a.Item(idxCLUSTER) = ActiveCell - 60
        DatSet(150, a, nfbxnum)

    End Sub

    ''' <summary>
    ''' Marks the clicked cell as the active one: colours are reset first so only this cell ends up
    ''' highlighted, and ActiveCell and CellObj are stored before SetFader runs.
    ''' </summary>
    Private Sub FBXt1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FBXt1.Click, FBXt2.Click, FBXt3.Click, FBXt4.Click, FBXt5.Click, FBXt6.Click, FBXt7.Click, FBXt8.Click
        ResetCellColors()
        sender.backcolor = CellBackColorOn
        ActiveCell = sender.tabindex
        CellObj = sender
        SetFader()
    End Sub

    ''' <summary>
    ''' A System.Timers.Timer raises Elapsed on a thread pool thread unless its SynchronizingObject
    ''' is set.
    ''' </summary>
    Private Sub UpdateTimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles UpdateTimer.Elapsed
        NewPlotTimer()

    End Sub
    ''' <summary>
    ''' Reads the eight EQ bands of the selected channel from the device and writes each as display
    ''' text into that band's type, width, frequency, level and bypass cells.
    ''' </summary>
    Public Sub LoadNewChan()
        ForceUpdate(m_nDev)
        Dim i, k As Integer
        Dim cmds As String
        Dim cmddat As Integer
        Dim a As New ArrayList


        For i = 0 To 4
            a.Add(-1)
        Next i
        a.Item(idxDEVICE) = m_nDev

        ' Output channels are numbered 8 to 15 (see SetInputControlButton), so Chan - 8 gives the
        ' device's 0 to 7 output index, with a.Item(idxCARD) = 1 marking the output side.
        If InputEQ = True Then
            a.Item(idxCARD) = 0
            a.Item(idxCHANNEL) = Chan
        Else ' output 1 selected
            a.Item(idxCARD) = 1
            a.Item(idxCHANNEL) = Chan - 8
        End If
        ' Held True for the whole loop so that handlers testing Updating ignore the text set here.
        Updating = True
        For k = 0 To 7
            a.Item(idxCLUSTER) = k
            ' Must run before the Temp* cells are touched, or the values would land in the
            ' previous band's controls.
            GetEQHandles(k)
            cmds = "Int_EQT0"
            cmddat = DatGet(cmds, a)
            ' Type 0 is PARA, 1 is LOSHLF, and any other value falls through to HISHLF; the combo
            ' index is kept in step with the text.
            If cmddat = 0 Then
                TempTCell.text = "PARA" : TempTcmb.selectedindex = 0
            ElseIf cmddat = 1 Then
                TempTCell.text = "LOSHLF" : TempTcmb.selectedindex = 1
            Else
                TempTCell.text = "HISHLF" : TempTcmb.selectedindex = 2
            End If
            cmds = "Int_EQB0"
            cmddat = DatGet(cmds, a)

            ' Parametric bands show width in octaves, e.g. raw 98 gives (98 + 2) / 100 = "1.00
            ' Oct"; shelf bands show a slope instead, 12 dB/Oct for any raw value above 0,
            ' otherwise 6 dB/Oct.
            If TempTCell.text = "PARA" Then
                TempWCell.text = Format((cmddat + 2) / 100, "0.00") & " Oct"
            Else
                If cmddat > 0 Then
                    TempWCell.text = "12 dB/Oct"
                Else
                    TempWCell.text = "6 dB/Oct"
                End If
            End If
            cmds = "Int_EQF0"
            cmddat = DatGet(cmds, a)
            ' Addition binds tighter than &, so raw 980 gives 980 + 20 = 1000 and the text
            ' "1000Hz".
            TempFCell.text = cmddat + 20 & "Hz"
            cmds = "Int_EQL0"
            cmddat = DatGet(cmds, a)
            ' Level is raw / 4 - 30, e.g. raw 120 gives "0.00 dB" and raw 0 gives "-30.00 dB".
            TempDCell.text = Format(cmddat / 4 - 30, "0.00") & " dB"
            cmds = "Int_BPEQ"
            cmddat = DatGet(cmds, a)
            ' Only a raw 1 shows the bypass-on picture held in eqbpimg.BackgroundImage; every
            ' other value shows eqbpimg.Image.
            If cmddat = 1 Then
                TempBPCell.image = eqbpimg.BackgroundImage
            Else
                TempBPCell.image = eqbpimg.Image
            End If


        Next
        Updating = False
    End Sub


    ''' <summary>
    ''' Points the shared Temp* fields at the controls of EQ band nCh (0 to 7); any other value
    ''' leaves the fields on whatever band they last held.
    ''' </summary>
    Public Sub GetEQHandles(ByVal nCh As Integer)
        Select Case nCh
            Case 0
                TempFCell = f1
                TempDCell = d1
                TempWCell = w1
                TempTCell = t1
                TempTcmb = cmbType1
                TempBPCell = fbyp1
                TempNameButton = IC1
                TempViewButton = IV1
            Case 1
                TempFCell = f2
                TempDCell = d2
                TempWCell = w2
                TempTCell = t2
                TempTcmb = cmbType2
                TempBPCell = fbyp2
                TempNameButton = IC2
                TempViewButton = IV2
            Case 2
                TempFCell = f3
                TempDCell = d3
                TempWCell = w3
                TempTCell = t3
                TempTcmb = cmbType3
                TempBPCell = fbyp3
                TempNameButton = IC3
                TempViewButton = IV3

            Case 3
                TempFCell = f4
                TempDCell = d4
                TempWCell = w4
                TempTCell = t4
                TempTcmb = cmbType4
                TempBPCell = fbyp4
                TempNameButton = IC4
                TempViewButton = IV4

            Case 4
                TempFCell = f5
                TempDCell = d5
                TempWCell = w5
                TempTCell = t5
                TempTcmb = cmbType5
                TempBPCell = fbyp5
                TempNameButton = IC5
                TempViewButton = IV5

            Case 5
                TempFCell = f6
                TempDCell = d6
                TempWCell = w6
                TempTCell = t6
                TempTcmb = cmbType6
                TempBPCell = fbyp6
                TempNameButton = IC6
                TempViewButton = IV6

            Case 6
                TempFCell = f7
                TempDCell = d7
                TempWCell = w7
                TempTCell = t7
                TempTcmb = cmbType7
                TempBPCell = fbyp7
                TempNameButton = IC7
                TempViewButton = IV7

            Case 7
                TempFCell = f8
                TempDCell = d8
                TempWCell = w8
                TempTCell = t8
                TempTcmb = cmbType8
                TempBPCell = fbyp8
                TempNameButton = IC8
                TempViewButton = IV8

        End Select

    End Sub

    ''' <summary>
    ''' Points the TempFBX* fields at FBX band nCh (0 to 7); out-of-range values leave them
    ''' unchanged.
    ''' </summary>
    Public Sub GetFBXHandles(ByVal nCh As Integer)
        Select Case nCh
            Case 0
                TempFBXFCell = FBXF1
                TempFBXDCell = FBXD1
                TempFBXWCell = FBXW1
                TempFBXTCell = FBXt1
                TempFBXTCmb = cmbFT1
            Case 1
                TempFBXFCell = FBXF2
                TempFBXDCell = FBXD2
                TempFBXWCell = FBXW2
                TempFBXTCell = FBXt2
                TempFBXTCmb = cmbFT2
            Case 2
                TempFBXFCell = FBXF3
                TempFBXDCell = FBXD3
                TempFBXWCell = FBXW3
                TempFBXTCell = FBXt3
                TempFBXTCmb = cmbFT3
            Case 3
                TempFBXFCell = FBXF4
                TempFBXDCell = FBXD4
                TempFBXWCell = FBXW4
                TempFBXTCell = FBXt4
                TempFBXTCmb = cmbFT4
            Case 4
                TempFBXFCell = FBXF5
                TempFBXDCell = FBXD5
                TempFBXWCell = FBXW5
                TempFBXTCell = FBXt5
                TempFBXTCmb = cmbFT5

            Case 5
                TempFBXFCell = FBXF6
                TempFBXDCell = FBXD6
                TempFBXWCell = FBXW6
                TempFBXTCell = FBXt6
                TempFBXTCmb = cmbFT6

            Case 6
                TempFBXFCell = FBXF7
                TempFBXDCell = FBXD7
                TempFBXWCell = FBXW7
                TempFBXTCell = FBXt7
                TempFBXTCmb = cmbFT7

            Case 7
                TempFBXFCell = FBXF8
                TempFBXDCell = FBXD8
                TempFBXWCell = FBXW8
                TempFBXTCell = FBXt8
                TempFBXTCmb = cmbFT8

        End Select

    End Sub

    ''' <summary>
    ''' Index 0 selects the low crossover controls and 1 the high ones; any other index leaves the
    ''' TempX* fields unchanged.
    ''' </summary>
    Public Sub GetXHandles(ByVal nCh As Integer)
        Select Case nCh
            Case 0 'amp ch 1
                TempXTCell = CLT
                TempXSCell = CLS
                TempXFCell = CLF
                TempXBPCell = Xbp1
                TempXTCmb = cmbXTypeL
            Case 1 'amp ch 2
                TempXTCell = CHT
                TempXSCell = CHS
                TempXFCell = CHF
                TempXBPCell = Xbp2
                TempXTCmb = cmbXTypeH
        End Select

    End Sub

    ''' <summary>
    ''' Toggles FBX setup mode, using the button's current picture as the state.
    ''' </summary>
    Private Sub SetupBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetupBtn.Click

        Dim cmds As String
        Dim cmddat As Integer
        Dim nresult As Integer
        Dim i As Integer
        Dim a As New ArrayList

        For i = 0 To 4
            a.Add(-1)
        Next i
        a.Item(idxDEVICE) = m_nDev
        a.Item(idxCARD) = 0
        a.Item(idxCHANNEL) = Chan
        a.Item(idxCLUSTER) = 0
        ' Is compares image references, so the check holds only while the button carries the very
        ' object stored in setupimg.BackgroundImage.
        If SetupBtn.Image Is setupimg.BackgroundImage Then
            SetupBtn.Image = setupimg.Image
            DatSet(91, a, 0)
        Else
            ' OK returns 1; Cancel leaves the images and the device untouched.
            nresult = MsgBox("Clicking OK will start FBX Setup Mode", MsgBoxStyle.OkCancel, "Navigator")
            If nresult = 1 Then
                SetupBtn.Image = setupimg.BackgroundImage
                ReadyBtn.Image = readyimg.Image
                LockBtn.Image = lockimg.Image
                ' Code 90 is written before code 91 is set to 1, and the filters are cleared only
                ' when not in live mode.
                DatSet(90, a, 0)
                DatSet(91, a, 1)
                If m_bLiveMode = False Then ClearFBXFilters(m_nDev, Chan)
            End If
        End If
        ' Runs on every path, Cancel included, flagging the loaded plot data for this device as
        ' out of sync.
        UpsyncLoadedPlot(m_nDev) = False

    End Sub
    ''' <summary>
    ''' Writes fixed starting values to all eight FBX filters of one channel on card 0: 0 under code
    ''' 152, 84 under code 153 and 9 under code 154, one cluster at a time.
    ''' </summary>
    Public Sub ClearFBXFilters(ByVal dev As Integer, ByVal chn As Integer)
        Dim i, temp As Integer
        Dim c1 As String
        Dim a As New ArrayList

        For i = 0 To 4
            a.Add(-1)
        Next i
        a.Item(idxDEVICE) = dev
        a.Item(idxCARD) = 0
        a.Item(idxCHANNEL) = chn
        c1 = "Int_FFRQ"
        For i = 0 To 7
            a.Item(idxCLUSTER) = i
            temp = 0
            DatSet(152, a, temp)

        Next i
        c1 = "Int_FLVL"
        For i = 0 To 7
            a.Item(idxCLUSTER) = i
            temp = 84
            DatSet(153, a, temp)

        Next i
        c1 = "Int_FWID"
        For i = 0 To 7
            a.Item(idxCLUSTER) = i
            temp = 9
            DatSet(154, a, temp)

        Next i
    End Sub


    ''' <summary>
    ''' Switches to ready state only if the button is not already showing its ready picture, so
    ''' repeat clicks send nothing but still clear the sync flag.
    ''' </summary>
    Private Sub ReadyBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadyBtn.Click
        Dim cmds As String
        Dim cmddat As Integer
        Dim i As Integer
        Dim a As New ArrayList

        For i = 0 To 4
            a.Add(-1)
        Next i
        a.Item(idxDEVICE) = m_nDev
        a.Item(idxCARD) = 0
        a.Item(idxCHANNEL) = Chan
        a.Item(idxCLUSTER) = 0
        If Not ReadyBtn.Image Is readyimg.BackgroundImage Then
            ReadyBtn.Image = readyimg.BackgroundImage
            DatSet(91, a, 0)
            ' Outside live mode, setup is shown released and lock is shown engaged along with
            ' ready.
            If m_bLiveMode = False Then
                SetupBtn.Image = setupimg.Image
                LockBtn.Image = lockimg.BackgroundImage
            End If
        End If
        UpsyncLoadedPlot(m_nDev) = False

    End Sub

    ''' <summary>
    ''' Flips the FBX bypass: reads Int_FBYP and writes the opposite under code 90.
    ''' </summary>
    Private Sub BPButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BPButton.Click
        Dim cmds As String
        Dim cmddat As Integer
        Dim i As Integer
        Dim a As New ArrayList
        Dim temp As Integer

        For i = 0 To 4
            a.Add(-1)
        Next i
        a.Item(idxDEVICE) = m_nDev
        a.Item(idxCARD) = 0
        a.Item(idxCHANNEL) = Chan
        a.Item(idxCLUSTER) = 0
        cmds = "Int_FBYP"
        cmddat = DatGet(cmds, a)
        ' A read of 1 writes 0; 0 or any other value writes 1.
        If cmddat = 1 Then
            DatSet(90, a, 0)
        Else
            DatSet(90, a, 1)
        End If
        UpsyncLoadedPlot(m_nDev) = False

    End Sub

    ''' <summary>
    ''' Asks for confirmation, then sends 1 under code 92 for the current channel; Cancel returns
    ''' before the address list is even built.
    ''' </summary>
    Private Sub RstDynBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RstDynBtn.Click
        Dim cmds As String
        Dim cmddat As Integer
        Dim i As Integer
        Dim a As New ArrayList
        Dim res As Integer

        res = MsgBox("Clicking OK will reset all Dynamic FBX filters", MsgBoxStyle.OkCancel, "Navigator")
        If Not res = 1 Then
            Return
        End If

        For i = 0 To 4
            a.Add(-1)
        Next i
        a.Item(idxDEVICE) = m_nDev
        a.Item(idxCARD) = 0
        a.Item(idxCHANNEL) = Chan
        a.Item(idxCLUSTER) = 0
        cmds = "Int_FRST"
        cmddat = DatGet(cmds, a)
        DatSet(92, a, 1)
    End Sub

    ''' <summary>
    ''' Shows the pressed picture while the mouse is held; MouseUp restores resetimg.Image.
    ''' </summary>
    Private Sub RstDynBtn_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RstDynBtn.MouseDown
        RstDynBtn.Image = RstDynBtn.BackgroundImage
    End Sub

    Private Sub RstDynBtn_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RstDynBtn.MouseUp
        RstDynBtn.Image = resetimg.Image
    End Sub

    ''' <summary>
    ''' Flips the FBX lock: a read of 0 writes 1 under code 89, any other read writes 0.
    ''' </summary>
    Private Sub LockBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LockBtn.Click


        Dim cmds As String
        Dim cmddat As Integer
        Dim i As Integer
        Dim a As New ArrayList

        For i = 0 To 4
            a.Add(-1)
        Next i
        a.Item(idxDEVICE) = m_nDev
        a.Item(idxCARD) = 0
        a.Item(idxCHANNEL) = Chan
        a.Item(idxCLUSTER) = 0
        cmds = "Int_FLCK"
        cmddat = DatGet(cmds, a)
        If cmddat = 0 Then
            DatSet(89, a, 1)
        Else
            DatSet(89, a, 0)
        End If
        UpsyncLoadedPlot(m_nDev) = False

    End Sub

    ''' <summary>
    ''' GlobalOpen guards against opening a second FBXGlobal window; Show opens it modeless, so this
    ''' form stays usable.
    ''' </summary>
    Private Sub GlobalBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GlobalBtn.Click
        If GlobalOpen = True Then Return
        Dim x As New FBXGlobal
        x.Show()
        UpsyncLoadedGlobal(m_nDev) = False
    End Sub

    ''' <summary>
    ''' Pressed and released looks, the same way as RstDynBtn.
    ''' </summary>
    Private Sub GlobalBtn_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GlobalBtn.MouseDown
        GlobalBtn.Image = GlobalBtn.BackgroundImage
    End Sub

    Private Sub GlobalBtn_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GlobalBtn.MouseUp
        GlobalBtn.Image = globalimg.Image
    End Sub

    ''' <summary>
    ''' Presses the name and view buttons of slot index (0 to 7), selects that slot as Chan and
    ''' marks it for plotting; all eight name buttons are released first, view buttons of other
    ''' slots are left as they are.
    ''' </summary>
    Public Sub SetInputControlButton(ByVal index As Integer)

        ' This will set the input/output control faceplate with the EQ image
        If InputEQ = True Then
            IC1.Image = InputUp.Image
            IC2.Image = InputUp.Image
            IC3.Image = InputUp.Image
            IC4.Image = InputUp.Image
            IC5.Image = InputUp.Image
            IC6.Image = InputUp.Image
            IC7.Image = InputUp.Image
            IC8.Image = InputUp.Image
        Else
            IC1.Image = OutUp.Image
            IC2.Image = OutUp.Image
            IC3.Image = OutUp.Image
            IC4.Image = OutUp.Image
            IC5.Image = OutUp.Image
            IC6.Image = OutUp.Image
            IC7.Image = OutUp.Image
            IC8.Image = OutUp.Image
        End If
        ' Output slots are offset by 8, e.g. output index 2 gives Chan 10, which LoadNewChan turns
        ' back into channel 2 on card 1.
        Dim offset As Integer
        If InputEQ = True Then
            offset = 0
        Else
            offset = 8
        End If
        If InputEQ = True Then
            Select Case index
                Case 0
                    IC1.Image = InputDown.Image
                    Chan = index + offset
                    m_bPlotCh(0) = True
                    IV1.Image = InputDown.Image
                Case 1
                    IC2.Image = InputDown.Image
                    Chan = index + offset
                    m_bPlotCh(1) = True
                    IV2.Image = InputDown.Image
                Case 2
                    IC3.Image = InputDown.Image
                    Chan = index + offset
                    m_bPlotCh(2) = True

                    IV3.Image = InputDown.Image
                Case 3
                    IC4.Image = InputDown.Image
                    Chan = index + offset
                    m_bPlotCh(3) = True

                    IV4.Image = InputDown.Image
                Case 4
                    IC5.Image = InputDown.Image
                    Chan = index + offset
                    m_bPlotCh(4) = True

                    IV5.Image = InputDown.Image
                Case 5
                    IC6.Image = InputDown.Image
                    Chan = index + offset
                    m_bPlotCh(5) = True

                    IV6.Image = InputDown.Image
                Case 6
                    IC7.Image = InputDown.Image
                    Chan = index + offset
                    m_bPlotCh(6) = True

                    IV7.Image = InputDown.Image
                Case 7
                    IC8.Image = InputDown.Image
                    Chan = index + offset
                    m_bPlotCh(7) = True

                    IV8.Image = InputDown.Image
            End Select
        Else
            Select Case index
                Case 0
                    IC1.Image = OutDown.Image
                    Chan = index + offset
                    m_bPlotCh(0) = True

                    IV1.Image = OutDown.Image
                Case 1
                    IC2.Image = OutDown.Image
                    Chan = index + offset
                    m_bPlotCh(1) = True

                    IV2.Image = OutDown.Image
                Case 2
                    IC3.Image = OutDown.Image
                    Chan = index + offset
                    m_bPlotCh(2) = True

                    IV3.Image = OutDown.Image
                Case 3
                    IC4.Image = OutDown.Image
                    Chan = index + offset
                    m_bPlotCh(3) = True

                    IV4.Image = OutDown.Image
                Case 4
                    IC5.Image = OutDown.Image
                    Chan = index + offset
                    m_bPlotCh(4) = True

                    IV5.Image = OutDown.Image
                Case 5
                    IC6.Image = OutDown.Image
                    Chan = index + offset
                    m_bPlotCh(5) = True

                    IV6.Image = OutDown.Image
                Case 6
                    IC7.Image = OutDown.Image
                    Chan = index + offset
                    m_bPlotCh(6) = True

                    IV7.Image = OutDown.Image
                Case 7
                    IC8.Image = OutDown.Image
                    Chan = index + offset
                    m_bPlotCh(7) = True

                    IV8.Image = OutDown.Image
            End Select

        End If
        ' Copies the plot flag just set to True into bGraphPlotCh for the same slot; flags for
        ' other slots are not cleared here.
        bGraphPlotCh(index) = m_bPlotCh(index)
    End Sub

End Class

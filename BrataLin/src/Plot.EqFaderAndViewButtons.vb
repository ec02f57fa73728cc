' Handles the plot form's channel view toggles, crossover frequency entry boxes, parameter text
' formatting, FBX button images and the horizontal fader that edits EQ parameters. Edits build a
' five-slot address list (device, card, channel, cluster) and pass it to DatSet. The plot is then
' redrawn either directly through CallRefresh or later, by setting bit 4096 in UpdatePlot for the
' device. Chan counts the 8 input channels first, so output handlers subtract 8. ActiveCell and
' CellObj say which parameter cell the fader or arrow keys act on, and ControlDown and FirstClick
' carry keyboard and mouse state between handlers.
Imports System.Math

Partial Public Class Plot
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles whether channel index (0..7) is drawn on the plot and swaps its view button between
    ''' the down and up images. InputEQ chooses the input or output image pair.
    ''' </summary>
    Sub SetInputViewButtons(ByVal index As Integer)

        Dim obj As Object

        ' obj is late bound as Object, so the .image assignments below are resolved at run time
        ' against the chosen IV button.
        Select Case index
            Case 0
                obj = IV1
            Case 1
                obj = IV2
            Case 2
                obj = IV3
            Case 3
                obj = IV4
            Case 4
                obj = IV5
            Case 5
                obj = IV6
            Case 6
                obj = IV7
            Case 7
                obj = IV8
        End Select

        ' A shown channel is hidden only if it is not the current channel, so the channel being
        ' edited can never be switched off. For example, with InputEQ off and Chan = 11, output
        ' index 3 stays shown when clicked again, because Chan - 8 = 3.
        If InputEQ Then
            If index = 0 Then
                If m_bPlotCh(0) = False Then
                    obj.image = InputDown.Image
                    m_bPlotCh(0) = True
                Else
                    If Chan <> 0 Then
                        obj.image = InputUp.Image
                        m_bPlotCh(0) = False
                    End If
                End If
            End If
            If index = 1 Then
                If m_bPlotCh(1) = False Then
                    obj.image = InputDown.Image
                    m_bPlotCh(1) = True
                Else
                    If Chan <> 1 Then
                        obj.image = InputUp.Image
                        m_bPlotCh(1) = False
                    End If
                End If
            End If
            If index = 2 Then
                If m_bPlotCh(2) = False Then
                    obj.image = InputDown.Image
                    m_bPlotCh(2) = True
                Else
                    If Chan <> 2 Then
                        obj.image = InputUp.Image
                        m_bPlotCh(2) = False
                    End If
                End If
            End If
            If index = 3 Then
                If m_bPlotCh(3) = False Then
                    obj.image = InputDown.Image
                    m_bPlotCh(3) = True
                Else
                    If Chan <> 3 Then
                        obj.image = InputUp.Image
                        m_bPlotCh(3) = False
                    End If
                End If
            End If
            If index = 4 Then
                If m_bPlotCh(4) = False Then
                    obj.image = InputDown.Image
                    m_bPlotCh(4) = True
                Else
                    If Chan <> 4 Then
                        obj.image = InputUp.Image
                        m_bPlotCh(4) = False
                    End If
                End If
            End If
            If index = 5 Then
                If m_bPlotCh(5) = False Then
                    obj.image = InputDown.Image
                    m_bPlotCh(5) = True
                Else
                    If Chan <> 5 Then
                        obj.image = InputUp.Image
                        m_bPlotCh(5) = False
                    End If
                End If
            End If
            If index = 6 Then
                If m_bPlotCh(6) = False Then
                    obj.image = InputDown.Image
                    m_bPlotCh(6) = True
                Else
                    If Chan <> 6 Then
                        obj.image = InputUp.Image
                        m_bPlotCh(6) = False
                    End If
                End If
            End If
            If index = 7 Then
                If m_bPlotCh(7) = False Then
                    obj.image = InputDown.Image
                    m_bPlotCh(7) = True
                Else
                    If Chan <> 7 Then
                        obj.image = InputUp.Image
                        m_bPlotCh(7) = False
                    End If
                End If
            End If
        Else
            If index = 0 Then
                If m_bPlotCh(0) = False Then
                    obj.image = OutDown.Image
                    m_bPlotCh(0) = True
                Else
                    If (Chan - 8) <> 0 Then
                        obj.image = OutUp.Image
                        m_bPlotCh(0) = False
                    End If
                End If
            End If
            If index = 1 Then
                If m_bPlotCh(1) = False Then
                    obj.image = OutDown.Image
                    m_bPlotCh(1) = True
                Else
                    If (Chan - 8) <> 1 Then
                        obj.image = OutUp.Image
                        m_bPlotCh(1) = False
                    End If
                End If
            End If
            If index = 2 Then
                If m_bPlotCh(2) = False Then
                    obj.image = OutDown.Image
                    m_bPlotCh(2) = True
                Else
                    If (Chan - 8) <> 2 Then
                        obj.image = OutUp.Image
                        m_bPlotCh(2) = False
                    End If
                End If
            End If
            If index = 3 Then
                If m_bPlotCh(3) = False Then
                    obj.image = OutDown.Image
                    m_bPlotCh(3) = True
                Else
                    If (Chan - 8) <> 3 Then
                        obj.image = OutUp.Image
                        m_bPlotCh(3) = False
                    End If
                End If
            End If
            If index = 4 Then
                If m_bPlotCh(4) = False Then
                    obj.image = OutDown.Image
                    m_bPlotCh(4) = True
                Else
                    If (Chan - 8) <> 4 Then
                        obj.image = OutUp.Image
                        m_bPlotCh(4) = False
                    End If
                End If
            End If
            If index = 5 Then
                If m_bPlotCh(5) = False Then
                    obj.image = OutDown.Image
                    m_bPlotCh(5) = True
                Else
                    If (Chan - 8) <> 5 Then
                        obj.image = OutUp.Image
                        m_bPlotCh(5) = False
                    End If
                End If
            End If
            If index = 6 Then
                If m_bPlotCh(6) = False Then
                    obj.image = OutDown.Image
                    m_bPlotCh(6) = True
                Else
                    If (Chan - 8) <> 6 Then
                        obj.image = OutUp.Image
                        m_bPlotCh(6) = False
                    End If
                End If
            End If
            If index = 7 Then
                If m_bPlotCh(7) = False Then
                    obj.image = OutDown.Image
                    m_bPlotCh(7) = True
                Else
                    If (Chan - 8) <> 7 Then
                        obj.image = OutUp.Image
                        m_bPlotCh(7) = False
                    End If
                End If
            End If
        End If

        ' The toggled state is copied into bGraphPlotCh for drawing, and the repaint waits until
        ' Loaded so that toggles made during setup do not redraw a form that is not yet loaded.
        bGraphPlotCh(index) = m_bPlotCh(index)

        If Loaded Then
            CallRefresh()
        End If

    End Sub

    ''' <summary>
    ''' Shared by the CLF and CHF boxes. Enter writes the typed frequency, Up/Down nudges the stored
    ''' value, and Ctrl is tracked so that the nudge size can change.
    ''' </summary>
    Private Sub CLF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CLF.KeyDown, CHF.KeyDown
        If e.KeyCode = Keys.Enter Then
            Updating = False

            Dim temp, i As Integer
            Dim addr2 As New ArrayList
            For i = 0 To 4
                addr2.Add(-1)
            Next
            ' Card is fixed at 1 and the channel is Chan - 8, so these boxes only address output
            ' channels.
            addr2(idxDEVICE) = m_nDev
            addr2(idxCARD) = 1
            addr2(idxCHANNEL) = Chan - 8
            If Updating Then Exit Sub

            ' The cluster comes from the box's TabIndex minus 40, so a box with TabIndex 43 edits
            ' cluster 3. The tab order of these boxes must stay aligned with the clusters.
            GetXHandles(sender.tabindex - 40)

            addr2(idxCLUSTER) = sender.tabindex - 40
            ' Val reads only the leading number, so the text "1000Hz" gives 1000, which is stored
            ' as 980. Entries under 20 are stored as 0, and the stored value is capped at
            ' nDatFreqMax.
            temp = Val(sender.text) - 20
            If temp < 0 Then temp = 0
            If temp > nDatFreqMax Then temp = nDatFreqMax
            DatSet(127, addr2, temp)

            ' OR-ing in bit 4096 marks this device for a later redraw and keeps any other pending
            ' bits in UpdatePlot.
            UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or 4096
            Exit Sub
        End If
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            Dim temp, temp2, i As Integer
            Dim addr2 As New ArrayList
            For i = 0 To 4
                addr2.Add(-1)
            Next
            addr2(idxDEVICE) = m_nDev
            addr2(idxCARD) = 1
            addr2(idxCHANNEL) = Chan - 8
            ' Arrow keys act on the cluster from ActiveCell, not from the sender's TabIndex, so
            ' they change whichever cell was last made active.
            addr2(idxCLUSTER) = ActiveCell - 40
            temp = DatGet("Int_XRF0", addr2)
            ' The step is 10 while Ctrl is held, else 1. For example, a stored 980 becomes 990
            ' after Ctrl+Up, and Down from 0 stays at 0 because of the clamp.
            If ControlDown = False Then
                temp2 = 1
            Else
                temp2 = 10
            End If
            If e.KeyCode = Keys.Up Then temp = temp + temp2
            If e.KeyCode = Keys.Down Then temp = temp - temp2
            If temp < 0 Then temp = 0
            If temp > nDatFreqMax Then temp = nDatFreqMax
            DatSet(127, addr2, temp)
            UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or 4096
            Exit Sub
        End If
        If e.KeyCode = Keys.ControlKey Then
            ControlDown = True
            Exit Sub
        End If
        Updating = False
    End Sub

    ''' <summary>
    ''' Releasing Ctrl in either box restores the single-step arrow nudge.
    ''' </summary>
    Private Sub CHF_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CHF.KeyUp, CLF.KeyUp
        If e.KeyCode = Keys.ControlKey Then
            ControlDown = False
            Exit Sub
        End If
    End Sub

    Private Sub CLF_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CLF.KeyUp
    End Sub

    ''' <summary>
    ''' Leaving either box only requests a redraw through the pending bit. Nothing is written to
    ''' DatSet here.
    ''' </summary>
    Private Sub CHF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CHF.LostFocus
        UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or 4096
    End Sub
    Private Sub CLF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CLF.LostFocus
        UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or 4096
    End Sub

    ''' <summary>
    ''' Setting FirstClick makes both TextChanged handlers return immediately.
    ''' </summary>
    Private Sub CHF_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CHF.MouseClick
        FirstClick = 1
    End Sub
    Private Sub CLF_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CLF.MouseClick
        FirstClick = 1
    End Sub
    Private Sub CHF_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CHF.MouseDown
    End Sub

    Private Sub CLF_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CHF.TextChanged, CLF.TextChanged
        If FirstClick Then Exit Sub
        If loaded = 0 Then Exit Sub
        Dim index As Integer
        index = sender.tabindex - 28
        If Updating = True Then Exit Sub

    End Sub

    Private Sub CLS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CHS.TextChanged, CLS.TextChanged
        If FirstClick Then Exit Sub
        If loaded = 0 Then Exit Sub
        Dim index As Integer
        index = sender.tabindex - 30

        Dim val1 As Integer
        val1 = Val(sender.text)
        val1 = val1 / 6
        val1 = val1 - 1

        If Updating = True Then Exit Sub
    End Sub
    ''' <summary>
    ''' Keeps the form's top edge from moving above MDITop.
    ''' </summary>
    Private Sub Plot_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Move
        If Me.Top < MDITop Then Me.Top = MDITop
    End Sub

    Private Sub Plot_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown

    End Sub
    Private Sub Plot_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove

    End Sub
    Private Sub Plot_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
    End Sub


    ''' <summary>
    ''' Reads one raw stored parameter for band nNum and writes it to the matching text cell in
    ''' display units. nType 0, 1, 2, 9 and 10 are handled, and any other value changes nothing. The
    ''' handle lookup for nNum runs before each write to a Temp cell.
    ''' </summary>
    Sub UpdateTextBoxes(ByVal nType As Integer, ByVal nNum As Integer)

        Dim temp As String
        If nType = 0 Then
            GetEQHandles(nNum)
            ' The frequency is stored minus 20, so raw 0 shows as 20Hz. temp is a String, so the
            ' sum is converted to text.
            temp = DatRd(7, m_nDev, m_nPlotCh, nNum) + 20
            TempFCell.text = temp & "Hz"
        End If
        If nType = 2 Then
            GetEQHandles(nNum)
            temp = DatRd(6, m_nDev, m_nPlotCh, nNum)
            ' Gain is stored in quarter-dB steps from -30 dB. Raw 120 shows as 0.00 dB and raw 0
            ' as -30.00 dB.
            TempDCell.text = Format(temp / 4 - 30, "0.00") & " dB"
        End If
        If nType = 1 Then
            GetEQHandles(nNum)
            temp = DatRd(8, m_nDev, m_nPlotCh, nNum)
            ' Width is stored in hundredths of an octave minus 2, so raw 98 shows as 1.00 Oct.
            TempWCell.text = Format((temp + 2) / 100, "0.00") & " Oct"
        End If
        If nType = 9 Then
            GetXHandles(nNum)
            temp = DatRd(13, m_nDev, m_nPlotCh, nNum)
            ' Slope is stored in 6 dB steps starting at zero, so raw 3 shows as 24.
            TempXSCell.text = (temp + 1) * 6
        End If
        If nType = 10 Then
            GetXHandles(nNum)
            temp = DatRd(12, m_nDev, m_nPlotCh, nNum)
            ' A raw crossover frequency of zero means the crossover is off. Otherwise 20 is added
            ' back, so raw 80 shows as 100Hz.
            If temp > 0 Then
                TempXFCell.text = temp + 20 & "Hz"
            Else
                TempXFCell.text = "OFF"
            End If
        End If

    End Sub

    Private Sub d1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d1.Click, d2.Click, d3.Click, d4.Click, d5.Click, d6.Click, d7.Click, d8.Click
    End Sub

    Private Sub w1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles w1.Click, w2.Click, w3.Click, w4.Click, w5.Click, w6.Click, w7.Click, w8.Click

    End Sub

    ''' <summary>
    ''' Each button takes its holder control's BackgroundImage as the active look and its Image as
    ''' the inactive look. Setup and Ready always show opposite states. Chan is used here without
    ''' subtracting 8.
    ''' </summary>
    Private Sub LoadFBXButtons()
        If DatRd(27, m_nDev, Chan, 0) = 1 Then
            BPButton.Image = fbxbpimg.BackgroundImage
        Else
            BPButton.Image = fbxbpimg.Image
        End If
        If DatRd(31, m_nDev, Chan, 0) = 1 Then
            LockBtn.Image = lockimg.BackgroundImage
        Else
            LockBtn.Image = lockimg.Image
        End If
        If m_bFBXSetup(m_nDev, Chan) Then
            SetupBtn.Image = setupimg.BackgroundImage
            ReadyBtn.Image = readyimg.Image
        Else
            SetupBtn.Image = setupimg.Image
            ReadyBtn.Image = readyimg.BackgroundImage
        End If
    End Sub

    Private Sub HFader1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HFader1.MouseDown
    End Sub

    ''' <summary>
    ''' Converts the fader value for the active cell into display text and a stored raw value.
    ''' UpdateP records whether the plot must be repainted at the end.
    ''' </summary>
    Private Sub Hfader1_valuechange(ByVal index As Integer, ByVal Value As Integer) Handles HFader1.valuechange
        Dim Addr As Integer
        Dim UpdateP As Boolean
        UpdateP = False
        ' Returns before any address is built or any value is written when no cell is selected.
        If ActiveCell = 0 Then Exit Sub

        Dim addr2 As New ArrayList
        For Addr = 0 To 4
            addr2.Add(-1)
        Next
        addr2(idxDEVICE) = m_nDev
        ' Output channels follow the 8 input channels in Chan, so subtracting 8 gives the output
        ' index. addr2(idxCARD) selects input (0) or output (1). Slot 0 stays -1.
        If InputEQ Then
            addr2(idxCARD) = 0
            addr2(idxCHANNEL) = Chan
        Else
            addr2(idxCARD) = 1
            addr2(idxCHANNEL) = Chan - 8
        End If

        ' ActiveCell picks the parameter group. 1..8 is band frequency, 9..16 is width or slope,
        ' 17..24 is gain, 25..32 is filter type and 60..67 is crossover type. Zero means no cell
        ' is selected.
        If ActiveCell < 9 Then
            Dim temp As Integer
            ' Log10(1000) is 3, so temp = 20 * e^(3 * (Value - 1) / 100). Value 1 gives 20 Hz, and
            ' Value 101 gives about 401.7, which becomes 402 on conversion to Integer. The result
            ' is clamped to 20..20000 and stored minus 20.
            temp = 20 * Exp((Value - 1) * Log10(1000) / 100)
            If temp < 20 Then temp = 20
            If temp > 20000 Then temp = 20000
            CellObj.text = temp
            CellObj.refresh()
            addr2(idxCLUSTER) = ActiveCell - 1
            DatSet(67, addr2, temp - 20)
            UpdateP = True
        ElseIf ActiveCell < 17 Then
            GetEQHandles(ActiveCell - 9)
            ' The band's type cell decides the units. Under PARA, Value 98 shows as 1 Oct. For
            ' other types, Value 3 shows as 24 dB/Oct. The same raw Value is stored either way.
            If TempTCell.text = "PARA" Then
                CellObj.text = (Value + 2) / 100 & " Oct"
            Else
                CellObj.text = (Value + 1) * 6 & " dB/Oct"
            End If
            CellObj.refresh()
            addr2(idxCLUSTER) = ActiveCell - 9
            DatSet(49, addr2, Value)
            UpdateP = True
        ElseIf ActiveCell < 25 Then
            ' Value 140 shows as "+5.00 dB". Values at or below nDatEQLevelNull get no plus sign,
            ' and negative results already carry their minus sign.
            If Value > nDatEQLevelNull Then
                CellObj.text = "+" & Format(Value / 4 - 30, "0.00") & " dB"
            Else : CellObj.text = Format(Value / 4 - 30, "0.00") & " dB"
            End If
            CellObj.refresh()
            addr2(idxCLUSTER) = ActiveCell - 17
            DatSet(58, addr2, Value)
            UpdateP = True
        ElseIf ActiveCell < 33 Then
            If Value = 0 Then
                CellObj.text = "PARA"
                ' 25 is used here as an offset, so ActiveCell 25..32 maps to bands 0..7.
                addr2(idxCLUSTER) = ActiveCell - 25
                ' Each recognised type first resets the band's parameter 49 to 1 before the type
                ' itself is stored. A Value outside 0..2 skips the label and the reset but is
                ' still written as the type.
                DatSet(49, addr2, 1)
            ElseIf Value = 1 Then
                CellObj.text = "LOSHLF"
                addr2(idxCLUSTER) = ActiveCell - 25
                DatSet(49, addr2, 1)
            ElseIf Value = 2 Then
                CellObj.text = "HISHLF"
                addr2(idxCLUSTER) = ActiveCell - 25
                DatSet(49, addr2, 1)
            End If
            CellObj.refresh()
            addr2(idxCLUSTER) = ActiveCell - 25
            DatSet(FTYPid, addr2, Value)
            UpdateP = True
            ' The channel is reloaded after a type change so that the other cells reflect the new
            ' type.
            LoadNewChan()

        ElseIf ActiveCell > 59 And ActiveCell < 68 Then
            If Value = 0 Then
                CellObj.text = "FIXED"
            ElseIf Value = 1 Then
                CellObj.text = "DYN"
            ElseIf Value = 2 Then
                CellObj.text = "PARA"
            End If
            CellObj.refresh()
            addr2(idxCLUSTER) = ActiveCell - 60
            DatSet(150, addr2, Value)
        End If
        ' The fader is repainted on every change, including changes that leave the plot alone.
        HFader1.refresh()

        If UpdateP = True Then
            CallRefresh()
        End If
    End Sub

    ''' <summary>
    ''' Control.Refresh invalidates PlotBox and repaints it at once, unlike the deferred UpdatePlot
    ''' bit.
    ''' </summary>
    Sub CallRefresh()
        PlotBox.Refresh()
    End Sub
End Class

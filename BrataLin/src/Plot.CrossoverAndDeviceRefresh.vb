' Keeps the crossover and EQ/FBX controls of the plot form in step with the stored device
' parameters. Event handlers build a five-slot address list (device, card, channel, cluster),
' write new values with DatSet, and then either set bits in UpdatePlot(m_nDev) or clear
' UpsyncLoadedPlot(m_nDev) to mark what needs redrawing. NewPlotTimer later reads those bits,
' re-reads each marked parameter with DatGet, rewrites the matching cells, and clears only the
' bits it handled. setXfader and Hfader2_valuechange share ActiveCell and CellObj. setXfader sets
' the fader's range and position from the cell text, and the fader handler turns positions back
' into stored values.
Partial Public Class Plot
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves both bypass buttons, and the cluster comes from the sender's Tag. A
    ''' stored state of 1 is switched off without a prompt. Any other value asks for confirmation
    ''' and writes 1 only on Yes.
    ''' </summary>
    Private Sub Xbp1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Xbp1.Click, Xbp2.Click
        ' Put crossover in Bp or not
        Dim nSel As Integer
        Dim i As Integer
        Dim temp As New ArrayList
        Dim OrigBpState As Integer
        Dim strTemp As String

        ' Every address slot starts at -1, so slots that are not set below stay -1. The idx
        ' constants must fall within 0 to 4.
        For i = 0 To 4
            temp.Add(-1)
        Next
        temp(idxDEVICE) = m_nDev
        temp(idxCARD) = 1
        ' Crossover channels sit on card 1, and plot channels 8 to 15 map to 0 to 7. For example,
        ' m_nPlotCh 10 becomes channel 2.
        temp(idxCHANNEL) = m_nPlotCh - 8
        ' Tag is read late-bound and must convert to an Integer, or CInt throws.
        temp(idxCLUSTER) = CInt(sender.tag)
        strTemp = "Int_BPXR"

        OrigBpState = DatGet(strTemp, temp)
        If OrigBpState = 1 Then
            DatSet(88, temp, 0)
        Else
            nSel = MsgBox("Bypassing the crossover may be dangerous. Are you " & _
                   "sure you want to bypass the crossover?", MsgBoxStyle.YesNo)
            If (nSel = MsgBoxResult.Yes) Then
                DatSet(88, temp, 1)
            End If
        End If
        ' This is cleared even when the user answers No. The next NewPlotTimer then uses an update
        ' word of -1 and refreshes every displayed parameter.
        UpsyncLoadedPlot(m_nDev) = False
    End Sub
    Private Sub cmbXTypeL_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbXTypeL.SelectedIndexChanged
        ' Put crossover type in Low
        If Not Loaded Then Exit Sub

        Dim i As Integer
        Dim temp As New ArrayList
        Dim failed As Boolean = False
        Dim nTemp As Integer
        For i = 0 To 4
            temp.Add(-1)
        Next
        temp(idxDEVICE) = m_nDev
        temp(idxCARD) = 1
        temp(idxCHANNEL) = nCh
        temp(idxCLUSTER) = 0
        ' The combo index is stored directly as the type code. setXfader then re-ranges the fader,
        ' which only matters while a slope cell (50 or 51) is active.
        DatSet(131, temp, cmbXTypeL.SelectedIndex)
        setXfader()
        ' L-R allows only odd slope codes. Even codes 0, 2, 4 and 6 move up to 1, 3, 5 and 7, and
        ' odd codes stay as they are. Since the slope cell shows (code+1)*6, L-R ends up at 12,
        ' 24, 36 or 48 dB/Oct.
        If cmbXTypeL.SelectedIndex = XTYPE.XTYPE_LR Then
            'This is a Link Riley filter which is not available... Set itback to LR8
            nTemp = DatGet("Int_XRS0", temp)
            If nTemp = 0 Then
                nTemp = 1
            End If
            If nTemp = 2 Then 'LR8
                nTemp = 3
            End If
            If nTemp = 4 Then 'LRl6
                nTemp = 5
            End If
            If nTemp = 6 Then 'LRL24
                nTemp = 7
            End If
            DatSet(129, temp, nTemp)
            ' Bit &H4000 makes NewPlotTimer redraw the slope cells after the forced change.
            UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or &H4000
        End If
        ' Bit &H2000 makes NewPlotTimer redraw the type cell and combo for both crossover
        ' clusters.
        UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or &H2000
    End Sub
    Private Sub cmbXTypeH_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbXTypeH.SelectedIndexChanged
        ' Put crossover type in High
        Dim i As Integer
        Dim temp As New ArrayList
        Dim failed As Boolean = False
        Dim nTemp As Integer
        For i = 0 To 4
            temp.Add(-1)
        Next i

        temp(idxDEVICE) = m_nDev
        temp(idxCARD) = 1
        temp(idxCHANNEL) = nCh
        ' Cluster 1 is the high side, so the type, the slope read and the slope write below all
        ' address cluster 1.
        temp(idxCLUSTER) = 1
        DatSet(132, temp, cmbXTypeH.SelectedIndex)
        setXfader()
        If cmbXTypeH.SelectedIndex = XTYPE.XTYPE_LR Then
            'This is a Link Riley filter which is not available... Set itback to LR8
            nTemp = DatGet("Int_XRS0", temp)
            If nTemp = 0 Then
                nTemp = 1
            End If
            If nTemp = 2 Then 'LR8
                nTemp = 3
            End If
            If nTemp = 4 Then 'LRl6
                nTemp = 5
            End If
            If nTemp = 6 Then 'LRL24
                nTemp = 7
            End If
            DatSet(129, temp, nTemp)
            UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or &H4000
        End If
        UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or &H2000
    End Sub
    Private Sub Hfader2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Hfader2.MouseDown
    End Sub
    ''' <summary>
    ''' The meaning of the fader value depends on ActiveCell. Cells 40 to 41 are crossover
    ''' frequencies and 50 to 51 are slopes. Cells 42 to 49 only repaint the fader, and cells below
    ''' 40 do nothing.
    ''' </summary>
    Private Sub Hfader2_valuechange(ByVal index As Integer, ByVal Value As Integer) Handles Hfader2.valuechange
        Dim Val, Freq, k As Integer
        Dim failed As Boolean = False
        Dim RefreshNeeded As Boolean = False
        Dim strTemp As String
        Dim temp As New ArrayList
        Dim Refr As Boolean = False
        Dim tempText As String
        For k = 0 To 4
            temp.Add(-1)
        Next
        temp(idxDEVICE) = m_nDev
        temp(idxCARD) = 1
        temp(idxCHANNEL) = nCh
        ' Fader has changed put new value in Freq
        If ActiveCell >= 40 Then
            If ActiveCell < 42 Then
                ' F Fader
                Freq = System.Math.Exp(((Value - 1) * System.Math.Log10(1000)) / 100) * 20
                If Freq < 20 Then
                    Freq = 20
                End If
                If Freq > 20000 Then
                    Freq = 20000
                End If
                CellObj.text = Freq
                CellObj.refresh()
                ' Cells 40 and 41 address clusters 0 and 1.
                temp(idxCLUSTER) = ActiveCell - 40
                ' The frequency is stored as an offset from 20 Hz, so 402 Hz is written as 382.
                ' NewPlotTimer adds the 20 back for display.
                DatSet(127, temp, (Freq - 20))
                Refr = True
            ElseIf ActiveCell < 52 Then
                ' X RATIO shelving
                strTemp = "Int_XRT0"
                temp(idxCLUSTER) = ActiveCell - 50
                Val = DatGet(strTemp, temp)
                ' For L-R the fader runs 0 to 3 (set in setXfader), and positions 0 to 3 map to
                ' odd codes 1, 3, 5 and 7. Values outside 0 to 3 pass through unchanged.
                If Val = XTYPE.XTYPE_LR Then
                    ' discrete order
                    If Value = 0 Then
                        Value = 1
                    ElseIf Value = 1 Then
                        Value = 3
                    ElseIf Value = 2 Then
                        Value = 5
                    ElseIf Value = 3 Then
                        Value = 7
                    End If
                End If
                ' The cell shows the slope in dB/Oct: code 3 becomes (3+1)*6 = 24.
                CellObj.text = (Value + 1) * 6
                CellObj.refresh()
                temp(idxCLUSTER) = ActiveCell - 50
                DatSet(129, temp, Value)
                Refr = True
            End If
            Hfader2.Refresh()
        End If
        ' CallRefresh runs only when a frequency or slope was actually written.
        If Refr Then CallRefresh()
    End Sub
    ''' <summary>
    ''' Sets Hfader2's range, the min/max labels and the knob position for the active cell, working
    ''' back from the text that cell currently shows. The cell text must already be current.
    ''' </summary>
    Private Sub setXfader()
        ' Fader has changed put new value in Freq
        Dim k As Integer
        Dim strTemp, tempText As String
        Dim myval As Integer
        Dim temp As New ArrayList
        Dim Refr As Boolean = False
        For k = 0 To 4
            temp.Add(-1)
        Next
        temp(idxDEVICE) = m_nDev
        temp(idxCARD) = 1
        temp(idxCHANNEL) = nCh
        If ActiveCell >= 40 Then
            If ActiveCell < 42 Then
                Hfader2.SetMin(0) = 0
                Hfader2.SetMax(232) = 232
                xmax.Text = 20000
                xmin.Text = 20
                tempText = CellObj.text
                If tempText <> "OFF" Then
                    ' Val parses the leading number, so "2000Hz" reads as 2000. Then
                    ' log10(2000/20) = 2, and 2*232/3+1 = 155.67, which rounds to 156.
                    myval = (System.Math.Log10(Val(tempText) / 20)) * 232 / System.Math.Log10(1000) + 1
                    Hfader2.SetValue(myval) = myval
                Else
                    'Shelving is off... Put fader to Zero
                    Hfader2.SetValue(0) = 0
                End If
            ElseIf ActiveCell < 52 Then
                ' X RATIO shelving
                strTemp = "Int_XRT0"
                temp(idxCLUSTER) = ActiveCell - 50
                myval = DatGet(strTemp, temp)
                ' The slope range depends on the stored crossover type. L-R uses four steps of 12
                ' dB (12 to 48), and other types use nDatXSlopeMax steps of 6 dB starting at 6.
                If myval = XTYPE.XTYPE_LR Then
                    Hfader2.SetMin(0) = 0
                    Hfader2.SetMax(3) = 3
                    xmax.Text = 48
                    xmin.Text = 12
                    tempText = CellObj.text
                    ' The slope cell must hold a number, or CDbl throws. For example, "24" gives
                    ' 24/12-1 = 1, the L-R fader position for code 3.
                    tempText = CDbl(tempText) / 12 - 1

                Else
                    Hfader2.SetMin(0) = 0
                    Hfader2.SetMax(nDatXSlopeMax) = nDatXSlopeMax
                    xmax.Text = 48
                    xmin.Text = 6
                    tempText = CellObj.text
                    ' For non-L-R types, "24" gives 24/6-1 = 3, which is the stored code itself.
                    tempText = CDbl(tempText) / 6 - 1
                End If
                ' The numeric string is converted implicitly to the fader's value type.
                Hfader2.SetValue(tempText) = tempText
            End If
        End If
    End Sub
    Public Sub NewPlotTimer()
        ' Any runtime error jumps to the exit, which skips the bit clearing at the end. The
        ' pending bits therefore stay set and are tried again on a later call.
        On Error GoTo EndOfSub
        ' PlotBox_Paint event handles most of the traces, this catches other parameters
        Dim i, p, Val As Integer
        Dim failed As Boolean = False
        Dim RefreshNeeded As Boolean = False
        Dim strTemp As String
        Dim temp As New ArrayList
        Dim handledBits As Int64
        Dim Updated As Boolean
        Dim UpdateWord As Long
        Dim k As Integer
        Dim datatemp() As Byte = New Byte(6) {}
        Dim newString As String
        If Not EQopen Then Exit Sub
        ' Waits for PlotTimer's first tick after Load; bTimeOut is PlotBox_MouseMove's own throttle.
        If Not m_bTimeOut Then Exit Sub
        ' handledBits collects only the bits actually processed, so update flags that nothing here
        ' handles survive the clearing at the end.
        handledBits = 0
        Updated = False
        UpdateWord = UpdatePlot(m_nDev)
        If Not UpsyncLoadedPlot(m_nDev) Then
            ' -1 has every bit set, so every branch below runs once after a handler has cleared
            ' the sync flag.
            UpdateWord = -1 'force a full update.
            UpsyncLoadedPlot(m_nDev) = True
        End If
        ' See if any parameters are pending an update
        If CheckPlotUpdate(UpdateWord) Then
            For i = 0 To 4
                temp.Add(-1)
            Next
            'This has been changed for optimization. Wee just step through the cells, and don't go aroung 'a looking.
            For p = 0 To 15
                If Chan = p Then
                    Updating = True
                    temp(idxDEVICE) = m_nDev
                    If p < 8 Then 'FBX
                        temp(idxCARD) = 0
                        temp(idxCHANNEL) = p
                    Else 'Xover
                        temp(idxCARD) = 1
                        temp(idxCHANNEL) = p - 8
                    End If
                    For i = 0 To 7
                        ' GetEQHandles must run before the Temp cell writes, because it points the
                        ' Temp variables at cluster i's controls.
                        GetEQHandles(i)
                        temp(idxCLUSTER) = i
                        If ((UpdateWord And &H400&) <> 0) Then
                            newString = EQStr("F")
                            Val = DatGet(newString, temp)
                            ' The stored value is an offset from 20 Hz, so 0 displays as "20Hz".
                            TempFCell.text = CStr(Val + 20) & "Hz"
                            handledBits = handledBits Or (UpdateWord And &H400&)
                            Updated = True
                        End If
                        If ((UpdateWord And &H800000000&) <> 0) Then
                            newString = "Int_BPEQ"
                            Val = DatGet(newString, temp)
                            If Val = 1 Then 'Bypassed.... Dim it.
                                TempBPCell.image = eqbpimg.BackgroundImage
                            Else
                                TempBPCell.image = eqbpimg.Image
                            End If
                            handledBits = handledBits Or (UpdateWord And &H800000000&)
                            Updated = True
                        End If
                        If ((UpdateWord And &H100&) <> 0) Then
                            newString = EQStr("L")
                            Val = DatGet(newString, temp)
                            ' Level is in quarter-dB steps with -30 dB at zero. For example, 120
                            ' displays as "0.00 dB".
                            TempDCell.text = Format(Val / 4 - 30, "0.00") & " dB"
                            handledBits = handledBits Or (UpdateWord And &H100&)
                            Updated = True
                        End If
                        If ((UpdateWord And &H80&) <> 0) Then
                            newString = EQStr("T")
                            Val = DatGet(newString, temp)
                            If Val = 0 Then
                                TempTCell.text = "PARA"
                                TempTcmb.selectedindex = 0
                            ElseIf Val = 1 Then
                                TempTCell.text = "LOSHLF"
                                TempTcmb.selectedindex = 1
                            Else
                                TempTCell.text = "HISHLF"
                                TempTcmb.selectedindex = 2
                            End If
                            handledBits = handledBits Or (UpdateWord And &H80&)
                            Updated = True
                        End If
                        If ((UpdateWord And &H200&) <> 0) Then
                            newString = EQStr("B")
                            Val = DatGet(newString, temp)
                            ' This depends on TempTcmb, which the type branch above has just
                            ' updated when bit &H80 is also set in this pass. Parametric 98 shows
                            ' "1.00 Oct". Shelving shows 6 dB/Oct when the value is below 1 and 12
                            ' dB/Oct otherwise.
                            If TempTcmb.selectedindex = 0 Then 'Para
                                TempWCell.text = Format((Val + 2) / 100, "0.00") & " Oct"
                            ElseIf Val < 1 Then ' Shelving and 2 3dB/Oct
                                TempWCell.text = "6 dB/Oct"
                            Else
                                TempWCell.text = "12 dB/Oct"
                            End If
                            handledBits = handledBits Or (UpdateWord And &H200&)
                            Updated = True
                        End If
                    Next
                    ' FBX
                    If p < 8 Then
                        For i = 0 To 7
                            temp(idxCARD) = 0
                            temp(idxCLUSTER) = i ' point to correct CH
                            ' Points the TempFBX variables at cluster i's controls before they are
                            ' written.
                            GetFBXHandles(i)
                            If ((UpdateWord And &H400000&) <> 0) Then
                                newString = "Int_FTYP"
                                Val = DatGet(newString, temp)
                                TempFBXTCmb.selectedindex = Val
                                handledBits = handledBits Or (UpdateWord And &H400000&)
                            End If
                            If ((UpdateWord And &H2000000&) <> 0) Then
                                newString = "Int_FBNW"
                                Val = DatGet(newString, temp)
                                ' 99 displays as "1.00 Oct".
                                TempFBXWCell.text = Format((Val + 1) / 100, "0.00") & " Oct"
                                handledBits = handledBits Or (UpdateWord And &H2000000&)
                                Updated = True
                            End If
                            If ((UpdateWord And &H1000000&) <> 0) Then
                                newString = "Int_FFRQ"
                                Val = DatGet(newString, temp)
                                ' A frequency of 0 or below means the filter is off.
                                If Val > 0 Then
                                    TempFBXFCell.text = CStr(Val) & "Hz"
                                Else
                                    TempFBXFCell.text = "OFF"
                                End If
                                handledBits = handledBits Or (UpdateWord And &H1000000&)
                                Updated = True
                            End If
                            If ((UpdateWord And &H800000&) <> 0) Then
                                newString = "Int_FLVL"
                                Val = DatGet(newString, temp)
                                ' 84 displays as "0 dB", and each step is 1 dB.
                                TempFBXDCell.text = CStr(Val - (50 + 34)) & " dB" '+34 holds for a full-scale of 0dBu
                                handledBits = handledBits Or (UpdateWord And &H800000&)
                                Updated = True
                            End If
                        Next
                        If ((UpdateWord And &H40000000&) <> 0) Then
                            ' After the cluster loop the address is left at cluster 7. The bypass
                            ' is read at cluster 0 instead.
                            temp(idxCLUSTER) = 0 ' point to correct CH
                            newString = "Int_FBYP"
                            Val = DatGet(newString, temp)
                            If Val = 1 Then 'Bypassed.... Dim it.
                                BPButton.Image = fbxbpimg.BackgroundImage
                            Else
                                BPButton.Image = fbxbpimg.Image
                            End If
                            handledBits = handledBits Or (UpdateWord And &H40000000&)
                            Updated = True
                        End If
                        ' The setup, ready and lock buttons do not set Updated, so these changes
                        ' alone do not trigger a PlotBox refresh.
                        If ((UpdateWord And &H80000000&) <> 0) Then
                            newString = "Int_FSET"
                            Val = DatGet(newString, temp)
                            If Val = 0 Then
                                SetupBtn.Image = setupimg.Image
                                ReadyBtn.Image = readyimg.BackgroundImage
                            Else
                                SetupBtn.Image = setupimg.BackgroundImage
                                ReadyBtn.Image = readyimg.Image
                                LockBtn.Image = lockimg.Image
                            End If
                            handledBits = handledBits Or &H80000000&
                        End If
                        If ((UpdateWord And &H20000000&) <> 0) Then
                            newString = "Int_FLCK"
                            Val = DatGet(newString, temp)
                            If Val = 1 Then
                                ' The lock image depends on the setup image, so the Int_FSET
                                ' branch above has to run first in the same pass.
                                If SetupBtn.Image Is setupimg.BackgroundImage Then
                                    LockBtn.Image = lockimg.Image
                                Else
                                    LockBtn.Image = lockimg.BackgroundImage
                                End If
                            Else
                                LockBtn.Image = lockimg.Image
                            End If
                            handledBits = handledBits Or (UpdateWord And &H20000000&)
                        End If

                    End If

                    ' Crossover parameters
                    If p > 7 Then
                        ' Crossover channels have two clusters, 0 and 1.
                        For i = 0 To 1
                            temp(idxCLUSTER) = i ' point to correct CH
                            GetXHandles(i)
                            If ((UpdateWord And &H1000&) <> 0) Then
                                newString = "Int_XRF0"
                                Val = DatGet(newString, temp)
                                TempXFCell.text = CStr(Val + 20) & "Hz"
                                handledBits = handledBits Or &H1000&
                                Updated = True
                            End If
                            If ((UpdateWord And &H4000&) <> 0) Then
                                newString = "Int_XRS0"
                                Val = DatGet(newString, temp)
                                ' Code 3 displays as 24.
                                TempXSCell.text = CStr((Val + 1) * 6)
                                handledBits = handledBits Or &H4000&
                                Updated = True
                            End If
                            If ((UpdateWord And &H2000&) <> 0) Then
                                newString = "Int_XRT0"
                                Val = DatGet(newString, temp)
                                ' Type codes 0 to 3 get text labels. Any other code leaves the old
                                ' text in place, but it still sets the combo index.
                                If Val = 0 Then
                                    TempXTCell.text = "OFF"
                                ElseIf Val = 1 Then
                                    TempXTCell.text = "Butt"
                                ElseIf Val = 3 Then
                                    TempXTCell.text = "Bessel"
                                ElseIf Val = 2 Then
                                    TempXTCell.text = "L-R"
                                End If
                                TempXTCmb.selectedindex = Val
                                handledBits = handledBits Or &H2000&
                                Updated = True
                            End If
                            If ((UpdateWord And &H4000000000&) <> 0) Then
                                newString = "Int_BPXR"
                                Val = DatGet(newString, temp)
                                Updating = True
                                If Val = 1 Then 'Bypassed.... Dim it.
                                    TempXBPCell.image = eqbpimg.BackgroundImage
                                Else
                                    TempXBPCell.image = eqbpimg.Image
                                End If
                                Updated = True
                                handledBits = handledBits Or &H4000000000&
                            End If
                        Next i

                    End If
                End If
            Next p
            ' Clears only the handled bits, so flags set meanwhile or not handled here stay
            ' pending.
            UpdatePlot(m_nDev) = UpdatePlot(m_nDev) And Not (handledBits)
        End If
        Updating = False
        If Updated Then
            ' Pending messages are processed before PlotBox is repainted, so its Paint handler
            ' redraws the traces with the new values.
            Application.DoEvents()
            PlotBox.Refresh()
        End If

EndOfSub:
        Exit Sub
    End Sub
    ''' <summary>
    ''' Maps an EQ field letter (T, F, L or B) to its parameter key. Keys ending in 1 are used when
    ''' bGraphicEQ is set, and keys ending in 0 otherwise.
    ''' </summary>
    Public Function EQStr(ByVal strID As String) As String
        If bGraphicEQ Then
            If (strID = "T") Then
                Return ("Int_EQT1")
            ElseIf (strID = "F") Then
                Return "Int_EQF1"
            ElseIf (strID = "L") Then
                Return "Int_EQL1"
            ElseIf (strID = "B") Then
                Return "Int_EQB1"

            End If
        Else
            If (strID = "T") Then
                Return ("Int_EQT0")
            ElseIf (strID = "F") Then
                Return "Int_EQF0"
            ElseIf (strID = "L") Then
                Return "Int_EQL0"
            ElseIf (strID = "B") Then
                Return "Int_EQB0"

            End If
        End If
        ' Any other letter returns an empty key.
        Return ("")
    End Function
End Class

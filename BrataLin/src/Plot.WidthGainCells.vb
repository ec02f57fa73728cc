' Handles the editing cells of an EQ and crossover plot window (a shared fader, per-band width and
' level text boxes, and crossover cells) and turns each edit into a device parameter write. A
' click on a cell records it as ActiveCell and CellObj. The fader handler then uses ActiveCell's
' range to pick the parameter, format the cell text and write the value with a zero-based index.
' The width and level boxes build a device/card/channel/cluster address list and commit through
' DatSet on Enter, on Up/Down stepping or on text change, with Updating and FirstClick suppressing
' text-change writes while the user types. Channel buttons choose the plotted channel, with output
' channels offset by 8, and SetInput hides controls the device's input count leaves unused.
Partial Public Class Plot
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the shared fader's value to whichever cell is selected; ActiveCell's range chooses
    ''' the parameter, the text shown in CellObj and the zero-based band index passed to DatWr5, so
    ''' ActiveCell 9 writes index 2 of the second group.
    ''' </summary>
    Private Sub Fader1_valuechange(ByVal index As Integer, ByVal Value As Integer)

        Dim update As Boolean = False

        ' ActiveCell 0 means no cell has been selected, so nothing is shown or written.
        If ActiveCell = 0 Then Exit Sub

        If ActiveCell < 7 Then
            ' Cells 1 to 6 show the raw value offset by 20, so a fader value of 80 reads 100.
            CellObj.text = Value + 20
            DatWr5(7, Value, m_nDev, m_nPlotCh, ActiveCell - 1)
            update = True
        ElseIf ActiveCell < 13 Then
            ' Cells 7 to 12 show octaves: 48 becomes (48 + 2) / 100 = 0.5 Oct, the inverse of the
            ' width box's Val(text) * 100 - 2.
            CellObj.text = ((Value + 2) / 100) & " Oct"
            DatWr5(8, Value, m_nDev, m_nPlotCh, ActiveCell - 7)
            update = True
        ElseIf ActiveCell < 19 Then

            ' Cells 13 to 18 use 0.25 dB per step with 0 dB at 120: 96 shows -6.00 dB and 132
            ' shows +3.00 dB; the plus sign is added only above nDatEQLevelNull because Format
            ' already supplies the minus sign.
            If Value > nDatEQLevelNull Then
                CellObj.text = "+" & Format(Value / 4 - 30, "0.00") & " dB"
            Else
                CellObj.text = Format(Value / 4 - 30, "0.00") & " dB"
            End If

            DatWr5(6, Value, m_nDev, m_nPlotCh, ActiveCell - 13)
            update = True
        ElseIf ActiveCell < 25 Then

            ' Cells 19 to 24 name the band type; a value other than 0, 1 or 2 leaves the old text
            ' in place but is still written.
            If Value = 0 Then
                CellObj.text = "PARA"
            ElseIf Value = 1 Then
                CellObj.text = "LOSHLF"
            ElseIf Value = 2 Then
                CellObj.text = "HISHLF"
            End If

            DatWr5(5, Value, m_nDev, m_nPlotCh, ActiveCell - 19)
            update = True
        ElseIf ActiveCell < 28 Then

            ' Cells 25 to 27 name the crossover filter type; the numbering is not in display
            ' order, as 2 is L-R and 3 is Bessel, matching the reverse mapping in CLT_TextChanged.
            If Value = 0 Then
                CellObj.text = "OFF"
            ElseIf Value = 1 Then
                CellObj.text = "Butt"
            ElseIf Value = 3 Then
                CellObj.text = "Bessel"
            ElseIf Value = 2 Then
                CellObj.text = "L-R"
            End If

            DatWr5(11, Value, m_nDev, m_nPlotCh, ActiveCell - 25)
            update = True
        ElseIf ActiveCell < 30 Then
            ' Cells 28 and 29 show the raw value.
            CellObj.text = Value

            DatWr5(12, Value, m_nDev, m_nPlotCh, ActiveCell - 28)
            update = True
        ElseIf ActiveCell < 32 Then
            ' Cells 30 and 31 show (Value + 1) * 6, so 0 reads 6 and 3 reads 24.
            CellObj.text = (Value + 1) * 6

            DatWr5(13, Value, m_nDev, m_nPlotCh, ActiveCell - 30)
            update = True
        ElseIf ActiveCell > 59 And ActiveCell < 68 Then
            If Value = 0 Then
                CellObj.text = "FIXED"
            ElseIf Value = 1 Then
                CellObj.text = "DYN"
            End If

            DatWr5(23, Value, m_nDev, m_nPlotCh, ActiveCell - 60)
        End If

        If update Then CallRefresh()

    End Sub

    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown, t2.KeyDown, t3.KeyDown, t4.KeyDown, t5.KeyDown, t6.KeyDown, t7.KeyDown, t8.KeyDown

    End Sub

    Private Sub t1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.TextChanged, t2.TextChanged, t3.TextChanged, t4.TextChanged, t5.TextChanged, t6.TextChanged, t7.TextChanged, t8.TextChanged

    End Sub

    Private Sub t1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.Click, t2.Click, t3.Click, t4.Click, t5.Click, t6.Click, t7.Click, t8.Click

    End Sub

    ''' <summary>
    ''' Commits a band width on Enter and steps it with Up/Down; the Ctrl key sets ControlDown, and
    ''' any other key sets Updating so w1_TextChanged skips writes while the user types.
    ''' </summary>
    Private Sub w1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles w1.KeyDown, w2.KeyDown, w3.KeyDown, w4.KeyDown, w5.KeyDown, w6.KeyDown, w7.KeyDown, w8.KeyDown
        Dim TempArray As ArrayList
        Dim temp As Integer
        Dim r As Integer
        Dim DatName As String

        If e.KeyCode = Keys.Enter Then
            ' FirstClick and Updating are cleared here, so the commit below runs and later text
            ' changes are written again.
            FirstClick = False

            Updating = False

            ' The address list starts as five -1 entries; the idx constants then fill device,
            ' card, channel and cluster, and any slot not assigned stays -1.
            TempArray = New ArrayList
            For temp = 0 To 4
                TempArray.Add(-1)
            Next

            TempArray(idxDEVICE) = m_nDev

            ' Input EQ uses card 0 with Chan as is; output EQ uses card 1 and subtracts 8, so
            ' output channel 10 is addressed as channel 2 of that card.
            If InputEQ Then
                TempArray(idxCARD) = 0
                TempArray(idxCHANNEL) = Chan
            Else
                TempArray(idxCARD) = 1
                TempArray(idxCHANNEL) = Chan - 8
            End If

            If Not Updating Then
                ' The band is the control's Tag minus 9; GetEQHandles is called with it before
                ' TempTCell's text is read to decide the mode.
                GetEQHandles(sender.tag - 9)

                ' A parametric band takes octaves from the text, so "0.5" gives 48, clamped to
                ' 0..nDatEQBWMax; a shelf band takes 0 for a 6 dB slope text and 1 for anything
                ' else.
                If TempTCell.text = "PARA" Then
                    DatName = "Int_EQB0"
                    TempArray(idxCLUSTER) = ActiveCell - 9
                    r = Val(sender.text) * 100 - 2
                    If r < 0 Then r = 0
                    If r > nDatEQBWMax Then r = nDatEQBWMax
                    DatSet(49, TempArray, r)
                Else
                    If sender.text = "6 dB/Oct" Or sender.text = "6" Then
                        r = 0
                    Else
                        r = 1
                    End If

                    DatName = "Int_EQB0"
                    TempArray(idxCLUSTER) = ActiveCell - 9
                    DatSet(49, TempArray, r)
                End If

                ' Bit 512 of UpdatePlot(m_nDev) is ORed in, leaving any other pending bits set.
                UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or 512
            End If
        ElseIf e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then

            Dim k As Integer
            Dim s As Integer

            TempArray = New ArrayList
            For temp = 0 To 4
                TempArray.Add(-1)
            Next

            TempArray(idxDEVICE) = m_nDev

            If InputEQ Then
                TempArray(idxCARD) = 0
                TempArray(idxCHANNEL) = Chan
            Else
                TempArray(idxCARD) = 1
                TempArray(idxCHANNEL) = Chan - 8
            End If

            ' The band type is read first: for type 0 the stored width moves by 1, or by 10 while
            ' Ctrl is held, so 5 with Ctrl and Up becomes 15, clamped to 0..nDatEQBWMax; for any
            ' other type the value toggles between 0 and 1.
            DatName = "Int_EQT0"
            TempArray(idxCLUSTER) = ActiveCell - 9
            k = DatGet(DatName, TempArray)
            DatName = "Int_EQB0"
            s = DatGet(DatName, TempArray)

            If k = 0 Then
                If Not ControlDown Then
                    r = 1
                Else
                    r = 10
                End If

                If e.KeyCode = Keys.Up Then s = s + r
                If e.KeyCode = Keys.Down Then s = s - r
                If s < 0 Then s = 0
                If s > nDatEQBWMax Then s = nDatEQBWMax
            Else
                If s = 0 Then
                    s = 1
                Else
                    s = 0
                End If
            End If

            DatSet(49, TempArray, s)
            UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or 512
        ElseIf e.KeyCode = Keys.ControlKey Then
            ControlDown = True
        Else
            Updating = True
        End If

    End Sub

    ''' <summary>
    ''' Writes the width on each text change once the form is Loaded and FirstClick is cleared,
    ''' unless typing in w1_KeyDown has set Updating; here only "6 dB/Oct" selects 0 for a shelf
    ''' band.
    ''' </summary>
    Private Sub w1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles w1.TextChanged, w2.TextChanged, w3.TextChanged, w4.TextChanged, w5.TextChanged, w6.TextChanged, w7.TextChanged
        Dim TempArray As ArrayList
        Dim temp As Integer
        Dim r As Integer
        Dim DatName As String

        If FirstClick Then Exit Sub
        If Not Loaded Then Exit Sub

        TempArray = New ArrayList
        For temp = 0 To 4
            TempArray.Add(-1)
        Next

        TempArray(idxDEVICE) = m_nDev

        If InputEQ Then
            TempArray(idxCARD) = 0
            TempArray(idxCHANNEL) = Chan
        Else
            TempArray(idxCARD) = 1
            TempArray(idxCHANNEL) = Chan - 8
        End If

        If Not Updating Then
            GetEQHandles(sender.tag - 9)

            If TempTCell.text = "PARA" Then
                DatName = "Int_EQL0"
                TempArray(idxCLUSTER) = ActiveCell - 9
                r = Val(sender.text) * 100 - 2
                DatSet(49, TempArray, r)
            Else
                If sender.text = "6 dB/Oct" Then
                    r = 0
                Else
                    r = 1
                End If

                DatName = "Int_EQL0"
                TempArray(idxCLUSTER) = ActiveCell - 9
                DatSet(49, TempArray, r)
            End If

            UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or 512
        End If
    End Sub
    ''' <summary>
    ''' Level boxes follow the width boxes' pattern: Enter converts the dB text back to a stored
    ''' level, Up/Down steps it, Ctrl sets ControlDown and other keys set Updating.
    ''' </summary>
    Private Sub d1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles d1.KeyDown, d2.KeyDown, d3.KeyDown, d4.KeyDown, d5.KeyDown, d6.KeyDown, d7.KeyDown, d8.KeyDown
        Dim TempArray As ArrayList
        Dim temp As Integer
        Dim r As Integer
        Dim DatName As String

        If e.KeyCode = Keys.Enter Then
            FirstClick = False

            Updating = False

            TempArray = New ArrayList
            For temp = 0 To 4
                TempArray.Add(-1)
            Next

            TempArray(idxDEVICE) = m_nDev

            If InputEQ Then
                TempArray(idxCARD) = 0
                TempArray(idxCHANNEL) = Chan
            Else
                TempArray(idxCARD) = 1
                TempArray(idxCHANNEL) = Chan - 8
            End If

            r = sender.tabindex - 17
            If Not Updating Then
                DatName = "Int_EQL0"
                ' The cluster is ActiveCell minus 17, so it follows the last selected cell rather
                ' than the box that received the key; ActiveCell 17 addresses cluster 0.
                TempArray(idxCLUSTER) = ActiveCell - 17

                ' This inverts the fader's Value / 4 - 30 dB, so "-6" becomes 96 and "0" becomes
                ' 120. The result is clamped to 0..nDatEQLevelMax.
                temp = (Val(sender.text) + 30) * 4
                If temp > nDatEQLevelMax Then temp = nDatEQLevelMax
                If temp < 0 Then temp = 0
                DatSet(58, TempArray, temp)

                ' Level edits set bit 256 of UpdatePlot, where width edits set 512.
                UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or 256
            End If
        ElseIf e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            Dim j As Integer
            Dim k As Integer

            TempArray = New ArrayList
            For temp = 0 To 4
                TempArray.Add(-1)
            Next

            TempArray(idxDEVICE) = m_nDev

            If InputEQ Then
                TempArray(idxCARD) = 0
                TempArray(idxCHANNEL) = Chan
            Else
                TempArray(idxCARD) = 1
                TempArray(idxCHANNEL) = Chan - 8
            End If

            DatName = "Int_EQL0"
            TempArray(idxCLUSTER) = ActiveCell - 17
            j = DatGet(DatName, TempArray)

            ' A step is one unit of 0.25 dB, or three units (0.75 dB) while Ctrl is held, then
            ' clamped to 0..nDatEQLevelMax, so 119 stepped Up with Ctrl gives 122.
            If Not ControlDown Then
                k = 1
            Else
                k = 3
            End If

            If e.KeyCode = Keys.Up Then j = j + k
            If e.KeyCode = Keys.Down Then j = j - k
            If j > nDatEQLevelMax Then j = nDatEQLevelMax
            If j < 0 Then j = 0

            DatSet(58, TempArray, j)

            UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or 256
        ElseIf e.KeyCode = Keys.ControlKey Then
            ControlDown = True
        Else
            Updating = True
        End If

    End Sub

    ''' <summary>
    ''' Writes the level on each text change under the same FirstClick, Loaded and Updating guards
    ''' as w1_TextChanged, and also sets bit 256 of UpdateScreen(m_nDev).
    ''' </summary>
    Private Sub d1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles d1.TextChanged, d2.TextChanged, d3.TextChanged, d4.TextChanged, d5.TextChanged, d6.TextChanged, d7.TextChanged
        Dim TempArray As ArrayList
        Dim temp As Integer
        Dim r As Integer
        Dim DatName As String

        If FirstClick Then Exit Sub
        If Not Loaded Then Exit Sub
        TempArray = New ArrayList
        For temp = 0 To 4
            TempArray.Add(-1)
        Next

        TempArray(idxDEVICE) = m_nDev

        If InputEQ Then
            TempArray(idxCARD) = 0
            TempArray(idxCHANNEL) = Chan
        Else
            TempArray(idxCARD) = 1
            TempArray(idxCHANNEL) = Chan - 8
        End If

        r = sender.tabindex - 17

        If Not Updating Then
            DatName = "Int_EQL0"
            TempArray(idxCLUSTER) = ActiveCell - 17

            temp = (Val(sender.text) + 30) * 4
            DatSet(58, TempArray, temp)

            UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or 256
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 256
        End If
    End Sub

    ''' <summary>
    ''' Maps a crossover type name back to the number the fader writes for cells 25 to 27; text
    ''' matching no name leaves r at 0, which the fader displays as OFF.
    ''' </summary>
    Private Sub CLT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim r As Integer
        Dim temp As Integer

        If sender.text = "OFF" Then
            r = 0
        ElseIf sender.text = "Butt" Then
            r = 1
        ElseIf sender.text = "Bessel" Then
            r = 3
        ElseIf sender.text = "L-R" Then
            r = 2
        End If

        temp = sender.tabindex - 26

        ' The write uses Chan rather than m_nPlotCh and the control's TabIndex minus 26 as index,
        ' and it clears UpsyncLoadedPlot(m_nDev) instead of setting an UpdatePlot bit.
        If Not Updating Then
            DatWr5(11, r, m_nDev, Chan, temp)
            UpsyncLoadedPlot(m_nDev) = False
        End If
    End Sub

    ''' <summary>
    ''' Returns every editable cell to its unselected colour; type cells and FBX type cells use
    ''' TypeBackColorOff, all others CellBackColorOff.
    ''' </summary>
    Private Sub ResetCellColors()

        t1.BackColor = TypeBackColorOff
        t2.BackColor = TypeBackColorOff
        t3.BackColor = TypeBackColorOff
        t4.BackColor = TypeBackColorOff
        t5.BackColor = TypeBackColorOff
        t6.BackColor = TypeBackColorOff
        t7.BackColor = TypeBackColorOff
        t8.BackColor = TypeBackColorOff

        f1.BackColor = CellBackColorOff
        f2.BackColor = CellBackColorOff
        f3.BackColor = CellBackColorOff
        f4.BackColor = CellBackColorOff
        f5.BackColor = CellBackColorOff
        f6.BackColor = CellBackColorOff
        f7.BackColor = CellBackColorOff
        f8.BackColor = CellBackColorOff

        d1.BackColor = CellBackColorOff
        d2.BackColor = CellBackColorOff
        d3.BackColor = CellBackColorOff
        d4.BackColor = CellBackColorOff
        d5.BackColor = CellBackColorOff
        d6.BackColor = CellBackColorOff
        d7.BackColor = CellBackColorOff
        d8.BackColor = CellBackColorOff

        w1.BackColor = CellBackColorOff
        w2.BackColor = CellBackColorOff
        w3.BackColor = CellBackColorOff
        w4.BackColor = CellBackColorOff
        w5.BackColor = CellBackColorOff
        w6.BackColor = CellBackColorOff
        w7.BackColor = CellBackColorOff
        w8.BackColor = CellBackColorOff

        CHT.BackColor = CellBackColorOff
        CHF.BackColor = CellBackColorOff
        CHS.BackColor = CellBackColorOff
        CLT.BackColor = CellBackColorOff
        CLF.BackColor = CellBackColorOff
        CLS.BackColor = CellBackColorOff

        FBXt1.BackColor = TypeBackColorOff
        FBXt2.BackColor = TypeBackColorOff
        FBXt3.BackColor = TypeBackColorOff
        FBXt4.BackColor = TypeBackColorOff
        FBXt5.BackColor = TypeBackColorOff
        FBXt6.BackColor = TypeBackColorOff
        FBXt7.BackColor = TypeBackColorOff
        FBXt8.BackColor = TypeBackColorOff

    End Sub

    Private Sub CLT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CLT.Click, CLS.Click, CLF.Click, CHT.Click, CHS.Click, CHF.Click
        ' Colours are reset before the sender is highlighted so the new highlight survives;
        ' ActiveCell and CellObj are then set so the fader handler knows which parameter and label
        ' to update, and setXfader runs only after both are in place.
        Call ResetCellColors()
        sender.backcolor = CellBackColorOn
        ActiveCell = sender.tabindex
        CellObj = sender
        setXfader()

    End Sub

    Private Sub IC1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IC1.Click, IC2.Click, IC3.Click, IC4.Click, IC5.Click, IC6.Click, IC7.Click, IC8.Click

        ' Channel buttons carry Tags starting at 181, so subtracting 181 gives channel 0 to 7.
        SetInputControlButton(sender.tag - 181)

        nPlotMagViewCalc(sender.tag - 181) = False

        m_nPlotCh = sender.tag - 181

        ' In output mode the channel moves up by 8 and is copied to Chan, while input mode leaves
        ' Chan unchanged; nCh keeps the 0 to 7 position, so 11 Mod 8 gives 3.
        If Not InputEQ Then
            m_nPlotCh = m_nPlotCh + 8
            Chan = m_nPlotCh
        End If

        bGraphPlotCh(sender.tag - 181) = True
        nCh = m_nPlotCh Mod 8

        UpsyncLoadedPlot(m_nDev) = False

        Text = m_strDevName(m_nDev)

        ' An empty device name falls back to the form's Tag plus one, so Tag 0 gives "Device 1";
        ' output titles subtract 7, so Chan 8 is shown as Channel 1.
        If Text = "" Then Text = "Device " & Me.Tag + 1

        If InputEQ = True Then
            Text = Text & " Input EQ and FBX Control for Channel " & Chan + 1
        Else
            Text = Text & " Output EQ and Crossover Control for Channel " & Chan - 7
        End If

    End Sub

    Private Sub IV1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IV1.Click, IV2.Click, IV3.Click, IV4.Click, IV5.Click, IV6.Click, IV7.Click, IV8.Click

        ' View buttons carry Tags starting at 190, giving view index 0 to 7.
        SetInputViewButtons(sender.tag - 190)

    End Sub

    ''' <summary>
    ''' Marks the first view as shown and loads the eight button colours into ColorArray slots 0 to
    ''' 7.
    ''' </summary>
    Public Sub InitPlot()

        View(0) = True
        ColorArray(0) = ButtonColorOn1
        ColorArray(1) = ButtonColorOn2
        ColorArray(2) = ButtonColorOn3
        ColorArray(3) = ButtonColorOn4
        ColorArray(4) = ButtonColorOn5
        ColorArray(5) = ButtonColorOn6
        ColorArray(6) = ButtonColorOn7
        ColorArray(7) = ButtonColorOn8

    End Sub

    ''' <summary>
    ''' Prepares the window for input EQ by hiding the crossover panel and cells, and hides the view
    ''' buttons, channel buttons and swatches beyond the device's input count.
    ''' </summary>
    Private Sub SetInput()

        PanelXover.Visible = False

        ' A count of 2, 3 or 4 hides the controls from the next number up to 8, while 8 or any
        ' other count hides none; only Visible = False is set, so nothing hidden earlier is shown
        ' again here.
        Select Case m_nChInNum(m_nDev)

            Case 8

            Case 2
                IV3.Visible = False
                IV4.Visible = False
                IV5.Visible = False
                IV6.Visible = False
                IV7.Visible = False
                IV8.Visible = False

                IC3.Visible = False
                IC4.Visible = False
                IC5.Visible = False
                IC6.Visible = False
                IC7.Visible = False
                IC8.Visible = False

                Swatch3.Visible = False
                Swatch4.Visible = False
                Swatch5.Visible = False
                Swatch6.Visible = False
                Swatch7.Visible = False
                Swatch8.Visible = False

            Case 3
                IV4.Visible = False
                IV5.Visible = False
                IV6.Visible = False
                IV7.Visible = False
                IV8.Visible = False

                IC4.Visible = False
                IC5.Visible = False
                IC6.Visible = False
                IC7.Visible = False
                IC8.Visible = False

                Swatch4.Visible = False
                Swatch5.Visible = False
                Swatch6.Visible = False
                Swatch7.Visible = False
                Swatch8.Visible = False
            Case 4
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
        End Select

        CLT.Visible = False
        CHT.Visible = False
        CLS.Visible = False
        CHS.Visible = False
        CLF.Visible = False
        CHF.Visible = False

        Xbp1.Visible = False
        Xbp2.Visible = False


    End Sub

End Class

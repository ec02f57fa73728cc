Partial Public Class Plot
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets bits 256 and 8192 in this device's UpdateScreen word. OR keeps any other bits that are
    ''' already pending.
    ''' </summary>
    Private Sub Plot_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 256
        UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 8192
    End Sub

    Private Sub Plot_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim n As Integer, m As Integer

        ' While this is True, f1_TextChanged returns at once, so filling the cells during load
        ' sends nothing to the device.
        FirstClick = True
        ' needed to detect first time buttons are clicked = don't go to synch procedure in controls

        ' init global variables for grapher
        For n = 0 To nGraphChMax
            For m = 0 To 999
                ViewPlot(n, m) = 0
            Next m
            nPlotMagViewCalc(n) = False
        Next n

        ' init object variables
        Me.Text = m_strDevName(m_nDev) ' lable title
        If Me.Text = "" Then
            ' Tag is zero-based, so Tag 0 gives the title "Device 1".
            Me.Text = "Device " & Me.Tag + 1
        End If
        If InputEQ Then
            Me.Text = Me.Text & " Input EQ and FBX Control for Channel " & Chan + 1
        Else
            ' Output channels are Chan 8 to 15, so Chan 8 is shown as Channel 1.
            Me.Text = Me.Text & " Output EQ and Crossover Control for Channel " & Chan - 7
        End If

        Me.Top = MDITop ' sizes to screen
        Me.Width = 909
        Me.Height = 635

        OutShrink = 0 ' shifts everything up to allow expansion of the graph when changing from input to output for squashing expanded input window

        Dim MaxSize As New System.Drawing.Rectangle ' stop window sizing
        MaxSize.Width = 909
        MaxSize.Height = 635
        Me.MaximumSize = MaxSize.Size

        bpALL.Image = BPallimg.Image ' Init bypass buttons
        bpALL.Visible = True
        fbyp1.Visible = True

        Dim scrn As System.Drawing.Rectangle = System.Windows.Forms.Screen.PrimaryScreen.Bounds ' center form on screen
        ' This replaces the MDITop placement made above. On a 1920 pixel wide screen, Left = 960 -
        ' 454.5, rounded when assigned.
        Me.Left = (scrn.Width / 2) - (Me.Width / 2)
        Me.Top = (scrn.Height / 2) - (Me.Height / 2)

        Hfader2.Top = 561
        xmin.Top = 561
        xmax.Top = 561

        Dim ChShift As Integer = 0

        ' colors
        ButtonColorOn1 = ChanColor(0)
        ButtonColorOn2 = ChanColor(1)
        ButtonColorOn3 = ChanColor(2)
        ButtonColorOn4 = ChanColor(3)
        ButtonColorOn5 = ChanColor(4)
        ButtonColorOn6 = ChanColor(5)
        ButtonColorOn7 = ChanColor(6)
        ButtonColorOn8 = ChanColor(7)

        Swatch1.BackColor = ChanColor(0)
        Swatch2.BackColor = ChanColor(1)
        Swatch3.BackColor = ChanColor(2)
        Swatch4.BackColor = ChanColor(3)
        Swatch5.BackColor = ChanColor(4)
        Swatch6.BackColor = ChanColor(5)
        Swatch7.BackColor = ChanColor(6)
        Swatch8.BackColor = ChanColor(7)

        ' sets active plot variables
        InitPlot()

        ' init input output split
        nIO = 0
        If InputEQ = False Then ' hide input trim and polarity controls if output plot
            nIO = 1
            OutShrink = PanelFBX.Height ' compresses input controls
            SetOutput()
            ChShift = 8 ' sets bottom chhannel names for outputs
            Me.Height = 630
            MaxSize.Width = 909
            MaxSize.Height = 635
            Me.MaximumSize = MaxSize.Size

        Else
            SetInput()

        End If

        ' set table headers with user channel names
        IV1.Text = GetChannelName(0 + ChShift)
        IC1.Text = GetChannelName(0 + ChShift)
        IV2.Text = GetChannelName(1 + ChShift)
        IC2.Text = GetChannelName(1 + ChShift)
        IV3.Text = GetChannelName(2 + ChShift)
        IC3.Text = GetChannelName(2 + ChShift)
        IV4.Text = GetChannelName(3 + ChShift)
        IC4.Text = GetChannelName(3 + ChShift)
        IV5.Text = GetChannelName(4 + ChShift)
        IC5.Text = GetChannelName(4 + ChShift)
        IV6.Text = GetChannelName(5 + ChShift)
        IC6.Text = GetChannelName(5 + ChShift)
        IV7.Text = GetChannelName(6 + ChShift)
        IC7.Text = GetChannelName(6 + ChShift)
        IV8.Text = GetChannelName(7 + ChShift)
        IC8.Text = GetChannelName(7 + ChShift)

        ' init data fields and plot flages
        For n = 0 To nGraphChMax
            m_bPlotCh(n) = False
            bGraphPlotCh(n) = False
        Next n

        ' init filter types
        For n = 0 To 7
            GetEQHandles(n)
            TempTcmb.Items.Remove(0)
            TempTcmb.Items.Add("PARA")
            TempTcmb.Items.Add("LSHLF")
            TempTcmb.Items.Add("HSHLF")
            If InputEQ Then
                GetFBXHandles(n)
                TempFBXTCmb.Items.Remove(0)
                TempFBXTCmb.Items.Add("FIXED")
                TempFBXTCmb.Items.Add("DYN")
            End If
        Next n

        ' Subtracting ChShift maps either bank to button index 0..7. For example, output Chan 10
        ' gives 2.
        m_bPlotCh(Chan - ChShift) = True ' use channel buttons to select individual controls

        ' sets plot channel var
        m_nPlotCh = Chan

        ' setup control variables
        nCh = m_nPlotCh Mod 8

        SetInputViewButtons(Chan - ChShift) ' Toggle graph view checkbox
        SetInputControlButton(Chan - ChShift) ' Toggle EQ activity button
        If InputEQ Then
            LoadFBXButtons()
        End If

        ' set button highlights
        LoadNewChan() 'load parameters for first selected channel

        ' Load EQ parameters with received parameters
        UpdateNames() ' update F labels

        ResetCellColors()

        ' set first cell to "on" color
        f1.BackColor = CellBackColorOn

        ActiveCell = 1 'set initial active cell
        CellObj = f1

        SetFader() ' setup fader for initial cell

        Loaded = True

        ' A 1 ms interval makes the first draw run as soon as the message loop is free after Load.
        PlotTimer.Interval = 1 ' initialize timer for initial graph draw due to delay in receiving buffer on frequent activity
        PlotTimer.Enabled = True

        ' This is cleared last, so cell edits reach the device only after every cell has been
        ' filled.
        FirstClick = False

    End Sub

    Private Sub Plot_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        m_cSizeGraph.Width = 850
        m_cSizeGraph.Height = 225

        rectPlot.X = 40
        rectPlot.Y = nGraphY
        ' X cancels out, so the width is always 850.
        rectPlot.Width = 40 + m_cSizeGraph.Width - rectPlot.X
        ' nGraphY cancels out, so the height is always 225 + 13 = 238.
        rectPlot.Height = nGraphY + m_cSizeGraph.Height + 13 - rectPlot.Y

        ControlPanel.Top = m_cSizeGraph.Height + 50

    End Sub

    Private Sub GetFreqdb(ByVal Freq As Short, ByVal Filter As Short)


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click


    End Sub

    Private Sub Plot_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' The timer is stopped first so no further tick runs for this closing form, and a tick
        ' already queued finds m_bTimeOut cleared. The open flags are cleared after it.
        UpdateTimer.Enabled = False
        m_bTimeOut = False
        EQopen = False
        UpsyncLoadedPlot(m_nDev) = False
    End Sub

    Private Sub Timer1_Elapsed(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs)


    End Sub

    Private Sub Graph_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub Plot_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Exit Sub
        MsgBox("Error in Plot Paint, " & Err.Description & "," & Err.Number)
    End Sub


    ''' <summary>
    ''' Shared by the eight bypass buttons. Each button's Tag selects the filter number.
    ''' </summary>
    Private Sub fbyp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fbyp1.Click, fbyp2.Click, fbyp3.Click, fbyp4.Click, fbyp5.Click, fbyp6.Click, fbyp7.Click, fbyp8.Click

        ' send bypass information to dogbox

        Dim m_lParameters As New ArrayList
        Dim m_nByp As Integer

        ' Five slots. Slot 0 stays -1, 1 is the device, 2 is the bank (0 input, 1 output), 3 is
        ' the channel within the bank (0..7) and 4 is the filter.
        For n As Integer = 0 To 4
            m_lParameters.Add(-1)
        Next

        m_lParameters(idxDEVICE) = m_nDev

        If Chan < 8 Then
            m_lParameters(idxCARD) = 0
            m_lParameters(idxCHANNEL) = Chan
        Else
            m_lParameters(idxCARD) = 1
            m_lParameters(idxCHANNEL) = Chan - 8
        End If

        m_lParameters(idxCLUSTER) = CInt(sender.tag)

        ' Toggles from the buffered state: 1 becomes 0, and any other value becomes 1.
        m_nByp = DatGet("Int_BPEQ", m_lParameters) ' gets updated value from buffer

        If m_nByp = 1 Then
            DatSet(85, m_lParameters, 0) ' turn off
        Else
            DatSet(85, m_lParameters, 1) ' turn on
        End If

        ' 34359738368 is 2^35, so this flag only fits in a 64-bit word.
        UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or 34359738368L

    End Sub

    ''' <summary>
    ''' Builds, per filter, the squared magnitude response at 201 log-spaced points.
    ''' It multiplies the filters into Filter_H and converts the total to dB in Total_GH. Filters
    ''' whose frequency is 0 are skipped.
    ''' </summary>
    Public Sub Cal_FBX_SFR(ByVal chan As Integer)
        ' input : filter data
        '  output: frequency response in Filter_H() array
        '   calculates by filter number, in order to display curve for each individual filter in addition to total response
        ' check for error in case of bad data files on other devices


        On Error GoTo errorhandler

        ' clear filter plot array
        Dim fsap(6) As Single
        Dim w, DelW, G1Num, G2Num, G1Denom, G2Denom, DF As Single
        Dim FilterIndex As Integer

        ' init total response array
        For n As Integer = 0 To 200
            ' 1 is the neutral start value for the product built below.
            FBX_H(chan, n) = 1
            Filter_H(chan, n) = 1
        Next

        ' Main loop: FBX coefficient calculations

        For FilterIndex = 0 To 9
            ' uses single fbx filter and all parameter eq filters

            If Filt_Freq(chan, FilterIndex) <> 0 Then
                Dim Filter_Freq As Single
                Dim Filter_Width As Single
                Dim Filter_Det As Single

                Filter_Freq = Filt_Freq(chan, FilterIndex)
                Filter_Width = Filt_Width(chan, FilterIndex)
                If Filter_Width < 4 And Filter_Freq < 30 Then
                    ' fix lower q for low freq notch filters
                    Filter_Width = 4
                End If
                ' code to bypass all filters and the curve if state is fbyp
                If Curve_Bypass_FBX(chan) = 1 And Filt_Type(chan, FilterIndex) <> "P" Then
                    ' all bypass
                    Filter_Det = 0
                Else
                    ' in scaling, flat response is center value, and it reflects off the center line
                    Filter_Det = Math.Abs(Filt_Depth(chan, FilterIndex) - 84)
                End If
                ' fbyp only bypasses individual parameter eq filters, handled elsewhere

                Dim Type1 As Integer
                ' Depth 84 is flat. Depth 72 gives Det 12 and Type1 -1 (the first coefficient
                ' set). Depth 96 gives Det 12 and Type1 +1. Depth 84 gives Type1 0, which takes
                ' the Else set.
                Type1 = Math.Sign(Filt_Depth(chan, FilterIndex) - 84)


                Dim A, Alpha, Beta As Single

                ' code imported from general allpass and allpass bario filter algorithm

                w = 6.2828 * Filter_Freq / 50000
                ' Linear gain for Det dB: Det 6 gives about 0.501, and Det 0 gives 1.
                A = 10 ^ (-0.05 * Filter_Det)

                ' Each 200 of width halves Alpha relative to w. Width 0 leaves Alpha equal to w.
                Alpha = Math.Pow(2, (-Filter_Width / 200)) * w
                Beta = 2 * (Math.Cos(Alpha) - Math.Cos(w)) / (Math.Sin(Alpha) + Math.Cos(Alpha) - Math.Cos(w))

                If Type1 = -1 Then
                    ' bell, low shelf
                    fsap(0) = Beta - 1
                    fsap(1) = 1 - 1 / 2 * Beta * (A + 1)
                    fsap(2) = (2 - Beta) * Math.Cos(w)
                    fsap(3) = (Beta - 2) * Math.Cos(w)
                    fsap(4) = 1 + 1 / 2 * Beta * (A - 1)

                Else
                    ' high shelf/ notch
                    fsap(0) = (1 / 2 * Beta * (A + 1) - 1) / (1 + 1 / 2 * Beta * (A - 1))
                    fsap(1) = (1 - Beta) / (1 + 1 / 2 * Beta * (A - 1))
                    fsap(2) = (2 - Beta) * Math.Cos(w) / (1 + 1 / 2 * Beta * (A - 1))
                    fsap(3) = (Beta - 2) * Math.Cos(w) / (1 + 1 / 2 * Beta * (A - 1))
                    fsap(4) = 1 / (1 + 1 / 2 * Beta * (A - 1))

                End If

                For n As Short = 0 To 200

                    ' 1.0352649... is 2^(1/20), so there are 20 points per octave starting at 20
                    ' Hz. n=20 gives 40 Hz, and n=200 gives 20480 Hz.
                    DF = 20 * 1.0352649238413776 ^ n

                    ' Same scaling as w, so plot points and filter centres are in the same units.
                    ' 1000 Hz gives about 0.1257.
                    DelW = 6.2828 * DF / 50000

                    ' this code is modified from the general allpass filter, to second order

                    'numerator of G(ej(W)): fsap(z)
                    G1Num = (fsap(4) * Math.Cos(2 * DelW) + fsap(3) * Math.Cos(DelW) + fsap(1)) ^ 2
                    ' Real and imaginary parts are squared, so Filter_G holds power, not
                    ' amplitude.
                    G2Num = (fsap(4) * Math.Sin(2 * DelW) + fsap(3) * Math.Sin(DelW)) ^ 2

                    'denominator of G(ej(W)): fsap(p)
                    G1Denom = (Math.Cos(2 * DelW) - fsap(2) * Math.Cos(DelW) - fsap(0)) ^ 2
                    G2Denom = (Math.Sin(2 * DelW) - fsap(2) * Math.Sin(DelW)) ^ 2

                    'final multiplication for true value, given all perfect coefficients G(ej(W)): ADac(0)
                    Filter_G(chan, FilterIndex, n) = (G1Num + G2Num) / (G1Denom + G2Denom)

                    'accumulate this value into the global total frequency response
                    Filter_H(chan, n) *= Filter_G(chan, FilterIndex, n)
                Next
            End If

        Next

        ' convert to db

        For n As Short = 0 To 200
            FBX_H(chan, n) = Filter_H(chan, n)
            ' A zero product is stored as 1 here.
            If FBX_H(chan, n) = 0 Then FBX_H(chan, n) = 1
        Next

        For n As Short = 0 To 200
            If Filter_H(chan, n) <> 0 Then
                ' 10·log10 because the values are squared magnitude. Power 4, which is amplitude
                ' 2, gives 6.02 dB.
                Total_GH(chan, n) = 10 * Math.Log(Filter_H(chan, n)) / Math.Log(10)
            Else
                ' A zero product gives 1 instead of taking the log of zero.
                Total_GH(chan, n) = 1
            End If
        Next


        Exit Sub
' Any runtime error in the calculation lands here. The arrays keep whatever partial values were
' already written.
errorhandler:
        MsgBox("Error calculating frequency response: " & Err.Description)

    End Sub

    ''' <summary>
    ''' Shared by the frequency, depth and width cells. Each cell's Tag is its ActiveCell number,
    ''' and SetFader picks its range from that.
    ''' </summary>
    Private Sub f1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles f1.GotFocus, f2.GotFocus, f3.GotFocus, f4.GotFocus, f5.GotFocus, f6.GotFocus, f7.GotFocus, f8.GotFocus, d1.GotFocus, d2.GotFocus, d3.GotFocus, d4.GotFocus, d5.GotFocus, d6.GotFocus, d7.GotFocus, d8.GotFocus, w1.GotFocus, w2.GotFocus, w3.GotFocus, w4.GotFocus, w5.GotFocus, w6.GotFocus, w7.GotFocus, w8.GotFocus

        ResetCellColors()
        sender.backcolor = CellBackColorOn

        ActiveCell = CInt(sender.tag)
        CellObj = sender
        sender.selectall() ' highlight all text
        SetFader() 'setup value scale for fader control

    End Sub

    Private Sub f1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles f8.KeyDown, f7.KeyDown, f6.KeyDown, f5.KeyDown, f4.KeyDown, f3.KeyDown, f2.KeyDown, f1.KeyDown

        ' filters first enter press on all grid control text boxes from other events using updating variable

        ' this code can update the host with least amount of flicker relative to dragging the mouse up and down on a fader which has less discrete values

        Dim m_lParameters As New ArrayList

        If e.KeyCode = Keys.Enter Then
            FirstClick = False ' triggers second click
            keydown = False
            ' Cleared before the test below, so Enter always sends the typed value.
            Updating = False

            For n As Integer = 0 To 4
                m_lParameters.Add(-1)
            Next
            m_lParameters(idxDEVICE) = m_nDev

            If InputEQ Then
                m_lParameters(idxCARD) = 0
                m_lParameters(idxCHANNEL) = Chan
            Else
                m_lParameters(idxCARD) = 1
                m_lParameters(idxCHANNEL) = Chan - 8
            End If

            If Updating = False Then

                m_lParameters(idxCLUSTER) = ActiveCell - 1
                ' The device value is Hz minus 20, clamped to 0..19980, so text from 20 to 20000
                ' stays in range. "1000" sends 980, and "5" sends 0.
                Dim nVal As Integer = Val(sender.text) - 20
                If nVal < 0 Then
                    nVal = 0
                End If
                If nVal > nDatFreqMax Then
                    nVal = nDatFreqMax
                End If

                DatSet(67, m_lParameters, nVal) ' Frequency
                UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or 1024

            End If

        ElseIf e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then

            For n As Integer = 0 To 4
                m_lParameters.Add(-1)
            Next
            m_lParameters(idxDEVICE) = m_nDev

            If InputEQ Then
                m_lParameters(idxCARD) = 0
                m_lParameters(idxCHANNEL) = Chan
            Else
                m_lParameters(idxCARD) = 1
                m_lParameters(idxCHANNEL) = Chan - 8
            End If


            m_lParameters(idxCLUSTER) = ActiveCell - 1
            ' Steps from the buffered value, not from the cell text, so unsent typing is ignored.
            Dim nVal As Integer = DatGet("Int_EQF0", m_lParameters)

            Dim tAmount As Integer
            ' increment based on tren minimum and control key
            If ControlDown = False Then
                ' Holding Ctrl steps by 10 instead of 1.
                tAmount = 1
            Else
                tAmount = 10
            End If

            If e.KeyCode = Keys.Up Then
                nVal = nVal + tAmount
            End If
            If e.KeyCode = Keys.Down Then
                nVal = nVal - tAmount
            End If

            If nVal < 0 Then
                nVal = 0
            End If
            If nVal > nDatFreqMax Then
                nVal = nDatFreqMax
            End If
            DatSet(67, m_lParameters, nVal)
            UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or 1024


        ElseIf e.KeyCode = Keys.ControlKey Then
            ControlDown = True
        Else
            ' Any other key marks typing in progress, so TextChanged sends nothing until Enter.
            keydown = True
            Updating = True
        End If


    End Sub

    Private Sub f1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles f1.TextChanged, f2.TextChanged, f3.TextChanged, f4.TextChanged, f5.TextChanged, f6.TextChanged, f7.TextChanged, f8.TextChanged

        ' Skips the events raised while load fills the cells.
        If FirstClick Then Exit Sub
        If Loaded = False Then Exit Sub

        Dim m_lParameters As New ArrayList

        For n As Integer = 0 To 4
            m_lParameters.Add(-1)
        Next
        m_lParameters(idxDEVICE) = m_nDev

        If InputEQ Then
            m_lParameters(idxCARD) = 0
            m_lParameters(idxCHANNEL) = Chan
        Else
            m_lParameters(idxCARD) = 1
            m_lParameters(idxCHANNEL) = Chan - 8
        End If

        ' Sends only when no typing is pending: for text set by code, or after Enter.
        If Updating = False Then

            m_lParameters(idxCLUSTER) = ActiveCell - 1
            ' value of control as sent in bpc
            DatSet(67, m_lParameters, CInt(Val(sender.text) - 20)) ' Frequency
            UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or 1024

        End If



    End Sub


    ''' <summary>
    ''' Sets the range, end labels and position of HFader1 for ActiveCell. Cells 1 to 8 are
    ''' frequency, and cells 9 to 16 are width or slope.
    ''' </summary>
    Private Sub SetFader()

        ' sets scale of Fader form from 0 to 232 units

        If ActiveCell < 9 Then

            ' BPC will take care of translation of integer to db
            ' translation: Print =  (Log[bpcinput/20] / Log[1000]) *232)+1
            HFader1.SetMin(0) = 0
            HFader1.SetMax(232) = 232
            max.Text() = 20000
            min.Text() = 20
            Dim m_lParameters As New ArrayList

            For n As Integer = 0 To 4
                m_lParameters.Add(-1)
            Next
            m_lParameters(idxDEVICE) = m_nDev

            If InputEQ Then
                m_lParameters(idxCARD) = 0
                m_lParameters(idxCHANNEL) = Chan
            Else
                m_lParameters(idxCARD) = 1
                m_lParameters(idxCHANNEL) = Chan - 8
            End If

            m_lParameters(idxCLUSTER) = ActiveCell - 1
            Dim nFreq As Integer = DatGet("Int_EQF0", m_lParameters)
            Dim Fadval As Integer
            If nFreq > 0 Then
                ' Three decades above 20 are spread over 232 steps. nFreq 2000 gives 2*232/3 + 1 =
                ' 155.7, which is stored as 156.
                Fadval = Math.Log10(nFreq / 20) * 232 / Math.Log10(1000) + 1
            Else
                ' Zero or a negative value puts the fader at the bottom without taking the log of
                ' zero.
                Fadval = 0
            End If
            HFader1.SetValue(Fadval) = Fadval

        ElseIf ActiveCell < 17 Then

            ' get relevent control handle and read text in case text menu activity
            GetEQHandles(ActiveCell - 9)

            ' PARA cells show width in octaves and place the fader at text*100 - 2, so "1.00"
            ' gives 98. Other types show slope: 0 for "6 dB/Oct" and 1 otherwise.
            If TempTCell.text = "PARA" Then
                ' method is, translates 0 to 248 to el value using labview code
                HFader1.SetMin(0) = 0
                HFader1.SetMax(nDatEQBWMax) = nDatEQBWMax
                max.Text() = "2.5 Oct"
                min.Text() = "0.02 Oct"

                ' returns to positon on scale
                HFader1.setvalue(Val(CellObj.text()) * 100 - 2) = Val(CellObj.text()) * 100 - 2
            Else

                ' test for htse setting and set to 1 or 0
                HFader1.SetMin(0) = 0
                HFader1.SetMax(1) = 1
                max.text() = "12 dB/Oct"
                min.text() = "6 dB/Oct"
                If CellObj.text() = "6 dB/Oct" Then
                    HFader1.setvalue(0) = 0
                Else
                    HFader1.setvalue(1) = 1
                End If
            End If

        ElseIf ActiveCell < 25 Then
            HFader1.setmin(0) = 0
            HFader1.SetMax(nDatEQLevelMax) = nDatEQLevelMax
            max.text() = "+15 dB"
            min.text() = "-30 dB"

            ' Four steps per dB from -30: -30 dB gives 0, and +15 dB gives 180.
            HFader1.setvalue((Val(CellObj.text()) + 30) * 4) = (Val(CellObj.text()) + 30) * 4


        ElseIf ActiveCell < 33 Then ' F buttons

            HFader1.SetMax(nDatEQTypeMax) = nDatEQTypeMax
            HFader1.SetMin(0) = 0
            min.Text() = "PARA"
            max.Text() = "HISHLF"
            Dim gcellobj As String
            gcellobj = CellObj.text()

            If gcellobj = "PARA" Then
                HFader1.SetValue(0) = 0
            ElseIf gcellobj = "LOSHLF" Then
                HFader1.SetValue(1) = 1
            ElseIf gcellobj = "HISHLF" Then
                HFader1.SetValue(2) = 2
            End If

        ElseIf ActiveCell < 28 Then ' FBX order

            HFader1.SetMin(0) = 0
            HFader1.SetMax(3) = 3
            max.Text() = "Bessel"
            min.Text() = "OFF"
            Dim gcellobj As String
            gcellobj = CellObj.text()

            If gcellobj = "L-R" Then
                HFader1.SetValue(2) = 2
            ElseIf gcellobj = "Bessel" Then
                HFader1.SetValue(3) = 3
            ElseIf gcellobj = "Butt" Then
                HFader1.SetValue(1) = 1
            Else
                HFader1.SetValue(0) = 0
            End If

        ElseIf ActiveCell < 30 Then ' FBX FC

            HFader1.SetMin(0) = 0
            HFader1.SetMax(nDatFreqMax) = nDatFreqMax
            max.Text() = 20000
            min.Text() = 20
            Dim gcellobj As String
            gcellobj = CellObj.text()

            If gcellobj <> "OFF" Then
                ' Uses the same 20 Hz offset as the EQ frequency. "OFF" gives 0.
                HFader1.SetValue((Val(gcellobj) - 20)) = (Val(gcellobj) - 20)
            Else
                HFader1.SetValue(0) = 0
            End If
            ' FBX GAIN

        ElseIf ActiveCell < 32 Then

            HFader1.SetMin(0) = 0
            HFader1.SetMax(7) = 7
            max.Text() = 48
            min.Text() = 6
            Dim gText As String = CellObj.text()
            ' Gain text is in 6 dB steps: 6 gives 0, and 48 gives 7.
            gText = gText / 6 - 1
            HFader1.SetValue(gText) = gText

        ElseIf ActiveCell > 59 And ActiveCell < 68 Then

            ' FBX SENS

            HFader1.SetMin(0) = 0
            HFader1.SetMax(1) = 2
            max.Text() = "PARA"
            min.Text() = "FIXED"
            Dim gcellobj As String
            gcellobj = CellObj.text()
            If gcellobj = "FIXED" Then
                HFader1.SetValue(0) = 0
            ElseIf gcellobj = "DYN" Then
                HFader1.SetValue(1) = 1
            Else
                ' param and invalid values to param
                HFader1.SetValue(2) = 2
            End If

        End If


    End Sub

    Private Sub Fader1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

End Class

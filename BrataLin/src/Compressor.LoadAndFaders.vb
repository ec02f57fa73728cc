' Edits one channel's compressor on one device through four faders (threshold, attack, release,
' ratio) and two rows of channel buttons, with channels 0-7 treated as inputs and 8-15 as outputs.
' Load titles the window, sets fader ranges, fills this channel's row of IO_Graph via CalcComp,
' styles and hides buttons to fit the device, then pulls stored values with LoadNewChan. Each
' fader handler builds a five-slot address list (device, card, channel, cluster) and writes
' through DatSet; most handlers also OR a bit into UpdateComp and UpdateScreen for the device, and
' every handler calls SaveRevert. GetButtonObj and GetViewButtonObj return their control through
' the shared TempButton field, so each call must be used before the next one.
Partial Public Class Compressor
    Inherits System.Windows.Forms.Form

    Private Sub Compressor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub Compressor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim t As Integer

        ' The title is the device name, or "Device n" from the 1-based Tag when the name is empty,
        ' then MyName, then the side and number; for example an empty name, Tag 0 and Chan 9 give
        ' "Device 1" & MyName & " Output 2".
        Me.Text = m_strDevName(m_nDev)
        If Me.Text = "" Then Me.Text = "Device " & Me.Tag + 1
        Me.Text = Me.Text & MyName
        ' Chan 0-7 is an input and 8-15 an output; InComp keeps the side for the hiding and row
        ' moves further down.
        If Chan < 8 Then
            Me.Text = Me.Text & " Input " & Chan + 1
            InComp = True
        Else
            Me.Text = Me.Text & " Output " & Chan - 7
            InComp = False
        End If
        ' Starts the window at MDITop, the same floor that Compressor_Move keeps.
        Top = MDITop
        cRectGraph = CompPlot.ClientRectangle
        cRectPlot = New Rectangle(33, 8, 311, 216)

        ' Each fader gets its range from 0 to its nDat...Max constant before LoadNewChan calls
        ' SetValue, so stored values are set inside that range.
        ThreshFad(nDatThreshMax) = nDatThreshMax
        ThreshFad.SetMin(0) = 0

        AttackFad(nDatAttackMax) = nDatAttackMax
        AttackFad.SetMin(0) = 0

        RelFad(nDatReleaseMax) = nDatReleaseMax
        RelFad.SetMin(0) = 0

        RatioFad(nDatRatioMax) = nDatRatioMax   ' int value
        RatioFad.SetMin(0) = 0

        ' CalcComp reads Comp_Thresh(Chan) and Comp_Ratio(Chan) and writes IO_Graph row Chan, so
        ' those arrays must already hold this channel's values.
        CalcComp()

        ColorArray(0) = ButtonColorOn1
        ColorArray(1) = ButtonColorOn2
        ColorArray(2) = ButtonColorOn3
        ColorArray(3) = ButtonColorOn4
        ColorArray(4) = ButtonColorOn5
        ColorArray(5) = ButtonColorOn6
        ColorArray(6) = ButtonColorOn7
        ColorArray(7) = ButtonColorOn8

        Swatch1.BackColor = ChanColor(0)
        Swatch2.BackColor = ChanColor(1)
        Swatch3.BackColor = ChanColor(2)
        Swatch4.BackColor = ChanColor(3)
        Swatch5.BackColor = ChanColor(4)
        Swatch6.BackColor = ChanColor(5)
        Swatch7.BackColor = ChanColor(6)
        Swatch8.BackColor = ChanColor(7)

        ' Numbers 1-8 are the input buttons and 9-16 the output buttons; both rows start released
        ' before the current channel is pressed.
        For t = 1 To 8
            GetButtonObj(t)
            TempButton.image = InputUp.Image
            GetViewButtonObj(t)
            TempButton.image = InputUp.Image
        Next t
        For t = 9 To 16
            GetButtonObj(t)
            TempButton.image = OutUp.Image
            GetViewButtonObj(t)
            TempButton.image = OutUp.Image
        Next t

        ' Button numbers are 1-based, so channel Chan is number Chan + 1.
        GetButtonObj(Chan + 1)
        If Chan < 8 Then
            TempButton.image = InputDown.Image
        Else
            TempButton.image = OutDown.Image
        End If

        ' GetChannelName takes the 0-based channel, hence t - 1.
        For t = 1 To 16
            GetViewButtonObj(t)
            TempButton.text = GetChannelName(t - 1)
            GetButtonObj(t)
            TempButton.text = GetChannelName(t - 1)
        Next t

        GetViewButtonObj(Chan + 1)
        If Chan < 8 Then
            TempButton.image = InputDown.Image
        Else
            TempButton.image = OutDown.Image
        End If
        ' View is indexed by the 0-based channel.
        View(Chan) = True

        ' A channel count of 8 leaves every button visible. The shown outputs are twice the
        ' inputs: 2 keeps inputs 1-2 and outputs 1-4, 3 keeps inputs 1-3 and outputs 1-6, and 4
        ' keeps inputs 1-4 with all eight outputs. Any count other than 2, 3, 4 or 8 hides nothing
        ' here.
        If m_nChInNum(m_nDev) <> 8 Then
            If m_nChInNum(m_nDev) = 2 Then
                IV3.Visible = False
                IV4.Visible = False
                IV5.Visible = False
                IV6.Visible = False
                IV7.Visible = False
                IV8.Visible = False
                OV5.Visible = False
                OV6.Visible = False
                OV7.Visible = False
                OV8.Visible = False
                Button13.Visible = False
                Button12.Visible = False
                Button11.Visible = False
                Button10.Visible = False
                Button4.Visible = False
                Button5.Visible = False
                Button6.Visible = False
                Button7.Visible = False
                Button8.Visible = False
                Button9.Visible = False
                Swatch5.Visible = False
                Swatch6.Visible = False
                Swatch7.Visible = False
                Swatch8.Visible = False
                If InComp Then
                    Swatch3.Visible = False
                    Swatch4.Visible = False
                    Swatch5.Visible = False
                    Swatch6.Visible = False
                End If
            ElseIf m_nChInNum(m_nDev) = 3 Then
                Button11.Visible = False
                Button10.Visible = False
                Button5.Visible = False
                Button6.Visible = False
                Button7.Visible = False
                Button8.Visible = False
                Button9.Visible = False
                IV4.Visible = False
                IV5.Visible = False
                IV6.Visible = False
                IV7.Visible = False
                IV8.Visible = False
                OV7.Visible = False
                OV8.Visible = False
                Swatch7.Visible = False
                Swatch8.Visible = False
                If InComp Then
                    Swatch4.Visible = False
                    Swatch5.Visible = False
                    Swatch6.Visible = False
                End If
            ElseIf m_nChInNum(m_nDev) = 4 Then
                Button6.Visible = False
                Button7.Visible = False
                Button8.Visible = False
                Button9.Visible = False
                IV5.Visible = False
                IV6.Visible = False
                IV7.Visible = False
                IV8.Visible = False
                If InComp Then
                    Swatch5.Visible = False
                    Swatch6.Visible = False
                    Swatch7.Visible = False
                    Swatch8.Visible = False
                End If
            End If
        End If

        ' Only the rows for this compressor's side stay visible: input buttons for an input
        ' channel, output buttons otherwise.
        If InComp Then
            Button17.Visible = False
            Button16.Visible = False
            Button15.Visible = False
            Button14.Visible = False
            Button13.Visible = False
            Button12.Visible = False
            Button11.Visible = False
            Button10.Visible = False
            OV1.Visible = False
            OV2.Visible = False
            OV3.Visible = False
            OV4.Visible = False
            OV5.Visible = False
            OV6.Visible = False
            OV7.Visible = False
            OV8.Visible = False
        Else
            Button2.Visible = False
            Button3.Visible = False
            Button4.Visible = False
            Button5.Visible = False
            Button6.Visible = False
            Button7.Visible = False
            Button8.Visible = False
            Button9.Visible = False
            IV1.Visible = False
            IV2.Visible = False
            IV3.Visible = False
            IV4.Visible = False
            IV5.Visible = False
            IV6.Visible = False
            IV7.Visible = False
            IV8.Visible = False
        End If

        ' The remaining row moves half a button height, down for inputs and up for outputs, and
        ' then the other seven buttons line up with the first. Top is Integer, so a height of 23
        ' gives an 11.5 move that is rounded to 12.
        If InComp Then
            IV1.Top = IV1.Top + (IV1.Height / 2)
            IV2.Top = IV1.Top
            IV3.Top = IV1.Top
            IV4.Top = IV1.Top
            IV5.Top = IV1.Top
            IV6.Top = IV1.Top
            IV7.Top = IV1.Top
            IV8.Top = IV1.Top
            Button2.Top = Button2.Top + (Button2.Height / 2)
            Button3.Top = Button2.Top
            Button4.Top = Button2.Top
            Button5.Top = Button2.Top
            Button6.Top = Button2.Top
            Button7.Top = Button2.Top
            Button8.Top = Button2.Top
            Button9.Top = Button2.Top
        Else
            OV1.Top = OV1.Top - (OV1.Height / 2)
            OV2.Top = OV1.Top
            OV3.Top = OV1.Top
            OV4.Top = OV1.Top
            OV5.Top = OV1.Top
            OV6.Top = OV1.Top
            OV7.Top = OV1.Top
            OV8.Top = OV1.Top

            Button17.Top = Button17.Top - (Button17.Height / 2)
            Button16.Top = Button17.Top
            Button15.Top = Button17.Top
            Button14.Top = Button17.Top
            Button13.Top = Button17.Top
            Button12.Top = Button17.Top
            Button11.Top = Button17.Top
            Button10.Top = Button17.Top
        End If

        ' SaveRevert runs last, so the revert snapshot holds the values that LoadNewChan just
        ' loaded.
        LoadPresets()
        LoadNewChan()
        SaveRevert()


    End Sub

    Private Sub GetFreqdb(ByVal Freq As Int16, ByVal Filter As Int16)
        Dim yy As Int16
        Dim z As Double

        If yy = 0 Then
            z = 1
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub

    Private Sub Button1_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub

    ''' <summary>
    ''' Stops the timer and clears both open flags for this device when the window closes.
    ''' </summary>
    Private Sub Comp_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        UpdateTimer.Enabled = False
        CompOpen = False
        UpsyncLoadedCompressor(m_nDev) = False
    End Sub

    Private Sub ThreshFad_valuechange(ByVal index As Integer, ByVal Value As Integer) Handles ThreshFad.valuechange
        Dim s As New ArrayList

        Threshlbl.Focus()
        ' For example, Value 61 shows "10.5", and Comp_Thresh becomes 40 - 30.5 = 9.5. VB's /
        ' divides in floating point, so odd values keep the half.
        Threshlbl.Text = Format(Value / 2 - 20, "0.0")
        Comp_Thresh(Chan) = 40 - Value / 2
        ' The list has five slots that start at -1; only the device, card, channel and cluster
        ' slots are filled. Inputs use card 0 with channel Chan, and outputs use card 1 with
        ' channel Chan - 8, so Chan 10 becomes card 1, channel 2.
        For i As Integer = 0 To 4
            s.Add(-1)
        Next
        s(idxDEVICE) = m_nDev
        If Chan < 8 Then
            s(idxCARD) = 0
            s(idxCHANNEL) = Chan
        Else
            s(idxCARD) = 1
            s(idxCHANNEL) = Chan - 8
        End If
        s(idxCLUSTER) = 0
        DatSet(THRid, s, Value)
        ' The bit is ORed in, so flags already set for this device stay set.
        UpdateComp(m_nDev) = UpdateComp(m_nDev) Or &H8000L
        UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or &H8000L
        SaveRevert()
        ThreshFad.Refresh()
    End Sub

    ''' <summary>
    ''' The release fader raises its update bit only on mouse release, while the attack fader raises
    ''' the same bit on every value change.
    ''' </summary>
    Private Sub RelFad_MouseUpp() Handles RelFad.MouseUpp
        UpdateComp(m_nDev) = UpdateComp(m_nDev) Or &H10000
    End Sub
    Private Sub relFad_valuechange(ByVal index As Integer, ByVal Value As Integer) Handles RelFad.valuechange
        Dim s As New ArrayList
        Dim t As Integer
        Dim attackMs As Single
        Dim vv As Single


        Rellbl.Focus()
        For i As Integer = 0 To 4
            s.Add(-1)
        Next
        s(idxDEVICE) = m_nDev
        If Chan < 8 Then
            s(idxCARD) = 0
            s(idxCHANNEL) = Chan
        Else
            s(idxCARD) = 1
            s(idxCHANNEL) = Chan - 8
        End If
        s(idxCLUSTER) = 0
        ' The release time in ms depends on the stored attack index, so that index is read back
        ' here.
        vv = DatGet("Int_CMA0", s)

        ' Attack indexes 0-6 map to 0.3-0.9 ms in 0.1 steps, and index 7 and above map to index -
        ' 6 whole ms, so 7 gives 1 and 10 gives 4.
        If vv < 7 Then
            Select Case vv
                Case 0
                    attackMs = 0.3
                Case 1
                    attackMs = 0.4
                Case 2
                    attackMs = 0.5
                Case 3
                    attackMs = 0.6
                Case 4
                    attackMs = 0.7
                Case 5
                    attackMs = 0.8
                Case 6
                    attackMs = 0.9
            End Select
        Else
            attackMs = vv - 6
        End If

        ' The release is 2^(Value+1) times the attack time; for example Value 3 with attack index
        ' 2 gives 16 × 0.5 = 8.0 mS. vv is Single, so the fraction shows here.
        vv = (2 ^ (Value + 1)) * attackMs
        RelX.Text = Format(vv, "0.0") & " mS"
        ' Rellbl shows only the multiplier, for example 16 for Value 3.
        Rellbl.Text = 2 ^ (Value + 1)
        For i As Integer = 0 To 4
            s.Add(-1)
        Next
        s(idxDEVICE) = m_nDev
        If Chan < 8 Then
            s(idxCARD) = 0
            s(idxCHANNEL) = Chan
        Else
            s(idxCARD) = 1
            s(idxCHANNEL) = Chan - 8
        End If
        s(idxCLUSTER) = 0
        DatSet(42, s, Value)
        SaveRevert()
        RelFad.Refresh()
    End Sub

    Private Sub attackFad_valuechange(ByVal index As Integer, ByVal Value As Integer) Handles AttackFad.valuechange
        Dim s As New ArrayList
        Dim t As Integer

        Attacklbl.Focus()
        For i As Integer = 0 To 4
            s.Add(-1)
        Next
        s(idxDEVICE) = m_nDev
        If Chan < 8 Then
            s(idxCARD) = 0
            s(idxCHANNEL) = Chan
        Else
            s(idxCARD) = 1
            s(idxCHANNEL) = Chan - 8
        End If
        s(idxCLUSTER) = 0
        DatSet(41, s, Value)
        SaveRevert()
        ' This bit is also the one that RelFad_MouseUpp sets.
        UpdateComp(m_nDev) = UpdateComp(m_nDev) Or &H10000
        AttackFad.Refresh()

    End Sub

    Private Sub ratioFad_valuechange(ByVal index As Integer, ByVal Value As Integer) Handles RatioFad.valuechange
        Dim s As New ArrayList
        Dim t As Integer

        Ratiolbl.Focus()
        ' The label is 1-based, so Value 0 shows 1.
        Ratiolbl.Text = Value + 1
        For i As Integer = 0 To 4
            s.Add(-1)
        Next
        s(idxDEVICE) = m_nDev
        If Chan < 8 Then
            s(idxCARD) = 0
            s(idxCHANNEL) = Chan
        Else
            s(idxCARD) = 1
            s(idxCHANNEL) = Chan - 8
        End If
        s(idxCLUSTER) = 0
        DatSet(43, s, Value)
        ' This uses a different bit from the threshold and attack handlers and is ORed into both
        ' the compressor and screen flags.
        UpdateComp(m_nDev) = UpdateComp(m_nDev) Or &H40000
        UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or &H40000
        SaveRevert()
        RatioFad.Refresh()
    End Sub

    ''' <summary>
    ''' One handler serves all 16 channel buttons; each button's Tag is its 1-based number, so Chan
    ''' = Tag - 1.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click, Button12.Click, Button13.Click, Button14.Click, Button15.Click, Button16.Click, Button17.Click
        Dim myPen As New Pen(Color.White, 1)
        Dim myFont As New Font("Arial", 10)
        Dim myBrush As New SolidBrush(Color.Aquamarine)
        Dim t As Integer

        Chan = sender.tag - 1
        ' Only the channel row is reset here. View buttons keep their images and View entries stay
        ' True, so each channel visited stays marked.
        For t = 1 To 8
            GetButtonObj(t)
            TempButton.image = InputUp.Image
        Next t
        For t = 9 To 16
            GetButtonObj(t)
            TempButton.image = OutUp.Image
        Next t

        If Chan < 8 Then
            GetViewButtonObj(Chan + 1)
            TempButton.image = InputDown.Image
        Else
            GetViewButtonObj(Chan + 1)
            TempButton.image = OutDown.Image
        End If

        If sender.tag < 9 Then
            sender.image = InputDown.Image
            View(sender.tag - 1) = True
        Else
            sender.image = OutDown.Image
            View(sender.tag - 1) = True
        End If

        ' Loads the new channel's stored values into the faders and labels, then clears the preset
        ' selection and rebuilds the title with the same rules as Load.
        LoadNewChan()
        cmbPreset.SelectedIndex = -1
        Me.Text = m_strDevName(m_nDev)
        If Me.Text = "" Then Me.Text = "Device " & Me.Tag + 1
        Me.Text = Me.Text & MyName
        If Chan < 8 Then
            Me.Text = Me.Text & " Input " & Chan + 1
        Else
            Me.Text = Me.Text & " Output " & Chan - 7
        End If
        myPen.Dispose()
        myFont.Dispose()
        myBrush.Dispose()

    End Sub


    ''' <summary>
    ''' Builds the output level for each input level -100..99 dB (lvl - 100) and stores it in
    ''' IO_Graph(Chan, lvl). Four curves are computed per level and the lowest one wins; the result
    ''' is floored at -100, has SA (0) added and is capped at 90. Any runtime error jumps to L0 and
    ''' shows a message box.
    ''' </summary>
    Private Sub CalcComp()
        Dim tempdouble2, tempdouble, StepUpDB, NextdB, Ratio As Single
        Dim GRThresh As Int16
        Dim MapComp() As Int16
        ReDim MapComp(15)
        Dim divide As Int32 = 100
        On Error GoTo L0
        Dim SlopeLo, slope2, SlopeHi, DivLo, Div2, DivHi As Int32

        Dim thresh, ratio0, softlo, softlo2, softhi, softhi2, slopelo0, slopehi0, slopehi3, sloper2 As Single
        Dim tinc, lofinal, hifinal, ainput As Single

        Dim attack, releas, prelim1, prelim2, model3, model4 As Single
        Dim HiCutoff, attack1, attack2, cent, hicl As Single
        Dim rel1, rel2 As Single
        Dim rlast, attacky, rll, aa, rr, alast, rup, genret, hicl2 As Single
        Dim z, lvl, ngr As Integer
        Dim SA As Single = 0      ' Total Adder needed
        Dim LevelCh As Int32
        Dim Knee2, KneeM, maxDB As Single
        Dim attackfinal, releasefinal, holdfinal, hardknee As Single


        Knee2 = -90
        KneeM = -90
        ' The three steps below reduce to thresh = 380 - 6 × Comp_Thresh; for example Comp_Thresh
        ' 60 gives 20.
        thresh = (0 - Comp_Thresh(Chan) * 2) + 160
        thresh = thresh * 2
        maxDB = 90
        thresh = (thresh * 1.5) - 100
        tinc = 1
        hicl = 20
        ratio0 = 1.1
        ' Comp_Ratio 4 gives Ratio 0.25, the slope above the threshold.
        Ratio = 1 / Comp_Ratio(Chan)

        ' rlast is the input level at which a Ratio slope from thresh would reach maxDB; for
        ' thresh 20 and Ratio 0.25 that is 20 + 70 × 4 = 300.
        rlast = thresh + ((maxDB - thresh) / Ratio)
        ' Knee2 equals KneeM, so rr, softlo and softlo2 are all -90, and the middle attack branch
        ' below never applies.
        rr = KneeM + ((Knee2 - KneeM) / ratio0)
        softlo = rr    ' soft knee low point
        softlo2 = rr
        softhi = KneeM - (tinc / 2)
        softhi2 = KneeM + (tinc / 2)
        lofinal = thresh - (hicl / 2)
        hifinal = thresh + (hicl / 2)
        slopelo0 = rlast
        slopehi0 = rlast
        MapComp(LevelCh) = 0

        'Calculation of Compression
        LevelCh = Chan

        For lvl = 0 To 199
            If lvl > 130 Then LevelCh = Chan

            ainput = lvl - divide
            ' Below -90 dB this curve falls steeply; for input -95 it gives -95 - 99 × 5 = -590,
            ' which the floor later turns into -100. Above -90 it passes the input through.
            If ainput <= softlo Then
                attackfinal = ainput - (99 * (rr - ainput))
            ElseIf ainput > softlo And ainput <= softlo2 Then
                attackfinal = ainput - (99 * (rr - ainput + (tinc / 2)) * (rr - ainput + (tinc / 2)) / (2 * tinc))
            Else
                attackfinal = ainput
            End If

            ' This gentle curve has slope 1.1 below -90.5 dB, a 1 dB quadratic knee up to -89.5,
            ' and unity above it.
            If ainput < softhi Then
                releasefinal = ainput - ((ratio0 - 1) * (KneeM - ainput))
            ElseIf ainput > softhi And ainput <= softhi2 Then
                releasefinal = ainput - ((ratio0 - 1) * (KneeM - ainput + (tinc / 2)) * (KneeM - ainput + (tinc / 2)) / (2 * tinc))
            Else
                releasefinal = ainput
            End If

            ' This is the main compressor: unity below thresh - 10, a quadratic knee 20 dB wide
            ' centred on thresh, then slope Ratio. For thresh 20, Ratio 0.25 and input 60, the
            ' output is 60 - 0.75 × 40 = 30.
            If ainput < lofinal Then
                holdfinal = ainput
            ElseIf ainput >= lofinal And ainput < hifinal Then
                'subtract y = x^2/2W
                holdfinal = ainput - ((1 - Ratio) * (ainput - thresh + (hicl / 2)) * (ainput - thresh + (hicl / 2)) / (2 * hicl))
            Else
                'subtract y = (x-d)(1-1/ratio)
                If MapComp(LevelCh) = 0 Then MapComp(LevelCh) = lvl
                holdfinal = ainput - (1 - Ratio) * (ainput - thresh)
            End If

            ' slopelo0 and slopehi0 are both rlast, so this curve is the input below rlast and
            ' maxDB at or above it; its middle branch never applies.
            If ainput < slopelo0 Then
                hardknee = ainput
            ElseIf ainput >= slopelo0 And ainput < slopehi0 Then
                hardknee = ainput - ((ainput - rlast + (hicl / 2)) * (ainput - rlast + (hicl / 2)) / (2 * hicl))
            Else
                hardknee = maxDB
            End If

            ' Taking the lowest of the four curves lets each one limit only its own region.
            If attackfinal > releasefinal Then attackfinal = releasefinal
            If attackfinal > holdfinal Then attackfinal = holdfinal
            If attackfinal > hardknee Then attackfinal = hardknee

            ' Because the value is already floored at -100 before CInt, the check below catches
            ' exactly -100 and leaves it unchanged.
            If attackfinal < -divide Then attackfinal = -divide
            IO_Graph(LevelCh, lvl) = CInt(attackfinal)
            If IO_Graph(LevelCh, lvl) <= -divide Then
                IO_Graph(LevelCh, lvl) = -divide
            Else
                IO_Graph(LevelCh, lvl) = CInt((IO_Graph(LevelCh, lvl) + SA))
            End If
            ' No point on the graph goes above 90.
            If IO_Graph(LevelCh, lvl) > 90 Then IO_Graph(LevelCh, lvl) = 90
        Next lvl           ' FOR LOOP

        Exit Sub
L0:
        MsgBox("Error calculating Compressor " + Err.Description)

    End Sub
    ''' <summary>
    ''' Each tick goes to NewCompressorTimer; Comp_Closed turns the timer off.
    ''' </summary>
    Private Sub UpdateTimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles UpdateTimer.Elapsed
        NewCompressorTimer()
    End Sub
    Sub LoadNewChan()
        Dim b() As Byte = New Byte(6) {}

        Dim s As New ArrayList
        Dim t As Integer
        Dim nChIn As String
        Dim attackMs As Single
        Dim vv, raw, threshold, releaseIndex, attackIndex, ratioIndex As Integer
        ' GRChannel follows the channel being shown.
        GRChannel = Chan
        For i As Integer = 0 To 4
            s.Add(-1)
        Next
        s(idxDEVICE) = m_nDev
        If Chan < 8 Then
            s(idxCARD) = 0
            s(idxCHANNEL) = Chan
        Else
            s(idxCARD) = 1
            s(idxCHANNEL) = Chan - 8
        End If
        s(idxCLUSTER) = 0
        ' Each key is read into its fader: CMX into ratio, CMT into threshold, CMA into attack and
        ' CMR into release. The raw values are kept for the labels below.
        nChIn = "Int_CMX0"
        raw = DatGet(nChIn, s)
        RatioFad.SetValue(raw) = raw
        ratioIndex = raw
        nChIn = "Int_CMT0"
        raw = DatGet(nChIn, s)
        ThreshFad.SetValue(raw) = raw
        threshold = raw
        nChIn = "Int_CMA0"
        raw = DatGet(nChIn, s)
        AttackFad.SetValue(raw) = raw
        attackIndex = raw

        nChIn = "Int_CMR0"
        raw = DatGet(nChIn, s)
        RelFad.SetValue(raw) = (raw)
        releaseIndex = raw

        nChIn = "Int_BPCP"
        raw = DatGet(nChIn, s)
        ' Only a stored 1 shows the bypass-on image; any other value shows off.
        If raw = 1 Then
            BypassBtn.Image = fbypon.Image
        Else
            BypassBtn.Image = fbypoff.Image
        End If

        ' This is the same attack mapping as in the release handler, and the label gets the same
        ' number as text.
        If attackIndex < 7 Then
            Select Case attackIndex
                Case 0
                    Attacklbl.Text = "0.3"
                    attackMs = 0.3
                Case 1
                    Attacklbl.Text = "0.4"
                    attackMs = 0.4
                Case 2
                    Attacklbl.Text = "0.5"
                    attackMs = 0.5
                Case 3
                    Attacklbl.Text = "0.6"
                    attackMs = 0.6
                Case 4
                    Attacklbl.Text = "0.7"
                    attackMs = 0.7
                Case 5
                    Attacklbl.Text = "0.8"
                    attackMs = 0.8
                Case 6
                    Attacklbl.Text = "0.9"
                    attackMs = 0.9
            End Select
        Else
            Attacklbl.Text = attackIndex - 6
            attackMs = attackIndex - 6
        End If

        ' raw is Integer, so the release time is rounded to whole ms before formatting. For
        ' example, 2 * 0.3 shows 1.0 mS here.
        raw = (2 ^ (releaseIndex + 1)) * attackMs
        RelX.Text = Format(raw, "0.0") & " mS"
        ' These labels use the same formulas as the fader handlers: multiplier 2^(index+1), ratio
        ' index + 1, and threshold value / 2 - 20.
        Rellbl.Text = 2 ^ (releaseIndex + 1)
        Ratiolbl.Text = ratioIndex + 1
        Threshlbl.Text = Format(threshold / 2 - 20, "0.0")
        ' Repaints the graph for the newly loaded channel.
        CompPlot.Refresh()
    End Sub
    ''' <summary>
    ''' Input numbers 1-8 map to Button2-Button9, and output numbers 9-16 map in reverse from
    ''' Button17 down to Button10. Any other number leaves TempButton as it was.
    ''' </summary>
    Sub GetButtonObj(ByVal bNum As Int32)
        Select Case bNum
            Case 1 : TempButton = Button2
            Case 2 : TempButton = Button3
            Case 3 : TempButton = Button4
            Case 4 : TempButton = Button5
            Case 5 : TempButton = Button6
            Case 6 : TempButton = Button7
            Case 7 : TempButton = Button8
            Case 8 : TempButton = Button9
            Case 9 : TempButton = Button17
            Case 10 : TempButton = Button16
            Case 11 : TempButton = Button15
            Case 12 : TempButton = Button14
            Case 13 : TempButton = Button13
            Case 14 : TempButton = Button12
            Case 15 : TempButton = Button11
            Case 16 : TempButton = Button10
        End Select
    End Sub
    ''' <summary>
    ''' Numbers 1-8 map to IV1-IV8 and 9-16 to OV1-OV8; any other number leaves TempButton
    ''' unchanged.
    ''' </summary>
    Sub GetViewButtonObj(ByVal bNum As Int32)
        Select Case bNum
            Case 1 : TempButton = IV1
            Case 2 : TempButton = IV2
            Case 3 : TempButton = IV3
            Case 4 : TempButton = IV4
            Case 5 : TempButton = IV5
            Case 6 : TempButton = IV6
            Case 7 : TempButton = IV7
            Case 8 : TempButton = IV8
            Case 9 : TempButton = OV1
            Case 10 : TempButton = OV2
            Case 11 : TempButton = OV3
            Case 12 : TempButton = OV4
            Case 13 : TempButton = OV5
            Case 14 : TempButton = OV6
            Case 15 : TempButton = OV7
            Case 16 : TempButton = OV8
        End Select
    End Sub

    ''' <summary>
    ''' Stops the window from being dragged above MDITop.
    ''' </summary>
    Private Sub Compressor_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Move
        If Me.Top < MDITop Then Me.Top = MDITop
    End Sub
End Class

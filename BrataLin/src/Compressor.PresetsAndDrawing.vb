' Drives the compressor window for one device and channel. Preset choices and the revert button
' push ratio, threshold, attack and release through DatWr5, and a timer routine polls the
' UpdateComp bit mask and pulls changed values back with DatGet to refresh the faders, labels,
' bypass image and transfer plot. Several methods build the same five-entry ArrayList address,
' mapping channels 0–7 to card 0 and 8–15 to card 1. SaveRevert must store the four values before
' btnRevert can restore them. The paint handlers draw the fader scales and one threshold curve per
' viewed channel.
Partial Public Class Compressor
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Draws two nested outlines: an inner one inset by one pixel, then an outer one on the
    ''' rectangle's left and top edges.
    ''' </summary>
    Public Sub DrawFrame(ByVal DC As Graphics, ByVal CRect As Rectangle, ByVal bPop As Boolean)
        Dim UpperLeftPen As Pen
        Dim BottomRightPen As Pen
        Dim InvertLeftPen As Pen
        Dim UpperLeft As Color
        Dim BottomRight As Color
        ' bPop chooses only the colour of the inner outline: white for a raised look, dark gray
        ' for a sunken one.
        If bPop Then
            UpperLeft = Color.White
            BottomRight = Color.DarkGray
        Else
            UpperLeft = Color.DarkGray
            BottomRight = Color.White
        End If
        InvertLeftPen = New Pen(Color.Blue, 1)
        BottomRightPen = New Pen(BottomRight, 1)
        UpperLeftPen = New Pen(Color.Blue, 1)

        DC.DrawLine(BottomRightPen, CRect.Left + 1, CRect.Top + 1, CRect.Right - 1, CRect.Top + 1)
        DC.DrawLine(BottomRightPen, CRect.Right - 1, CRect.Top + 1, CRect.Right - 1, CRect.Bottom - 1)
        DC.DrawLine(BottomRightPen, CRect.Right - 1, CRect.Bottom - 1, CRect.Left + 1, CRect.Bottom - 1)
        DC.DrawLine(BottomRightPen, CRect.Left + 1, CRect.Bottom - 1, CRect.Left + 1, CRect.Bottom - 1)
        DC.DrawLine(BottomRightPen, CRect.Left + 1, CRect.Bottom - 1, CRect.Left + 1, CRect.Top + 1)

        ' The outer outline is drawn second, so where the two outlines cross, its colour covers
        ' the inner one.
        DC.DrawLine(UpperLeftPen, CRect.Left, CRect.Top, CRect.Right - 2, CRect.Top)
        DC.DrawLine(UpperLeftPen, CRect.Right - 2, CRect.Top, CRect.Right - 2, CRect.Bottom - 2)
        DC.DrawLine(UpperLeftPen, CRect.Right - 2, CRect.Bottom - 2, CRect.Left, CRect.Bottom - 2)
        DC.DrawLine(UpperLeftPen, CRect.Left, CRect.Bottom - 2, CRect.Left, CRect.Top)
        'Free. objects.
        UpperLeftPen.Dispose()
        BottomRightPen.Dispose()
        InvertLeftPen.Dispose()
    End Sub


    ''' <summary>
    ''' The order of these items must match the Select Case indices in
    ''' cmbPreset_SelectedIndexChanged, because the presets are chosen by position and not by text.
    ''' </summary>
    Private Sub LoadPresets()
        cmbPreset.Items.Add("Default")
        cmbPreset.Items.Add("Speech")
        cmbPreset.Items.Add("Bass Guitar")
        cmbPreset.Items.Add("Electric Guitar")
        cmbPreset.Items.Add("Music")
        cmbPreset.Items.Add("Drums")
    End Sub


    ''' <summary>
    ''' Maps the combo position to LoadPreset arguments in the order ratio, threshold, attack,
    ''' release. SelectedIndex -1, which btnRevert sets, matches no case, so clearing the combo
    ''' writes nothing.
    ''' </summary>
    Private Sub cmbPreset_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPreset.SelectedIndexChanged
        Select Case cmbPreset.SelectedIndex
            Case 0
                LoadPreset(0, 40, 16, 2)
            Case 1
                ' Speech, traced: ratio 2 shows 3:1, threshold 30 shows -5.0dB, attack index 10
                ' shows 4mS, and release 6 gives a 128x multiplier.
                LoadPreset(2, 30, 10, 6)
            Case 2
                LoadPreset(3, 32, 12, 3)
            Case 3
                LoadPreset(2, 45, 8, 4)
            Case 4
                LoadPreset(4, 20, 8, 6)
            Case 5
                LoadPreset(3, 20, 6, 1)
        End Select
    End Sub

    ''' <summary>
    ''' Writes each parameter with DatWr5 (14 threshold, 15 attack, 16 release, 17 ratio), updates
    ''' its label, then moves the four faders to the values held in the m_nDatComp arrays and
    ''' repaints the form.
    ''' </summary>
    Public Sub LoadPreset(ByVal Ratio As Integer, ByVal Thresh As Integer, ByVal Attack As Integer, ByVal Release As Integer)

        Dim AttackX As Single
        ' Each threshold step is half a dB with -20 dB at zero: 40 gives 40/2-20 = 0.0dB, and 16
        ' gives -12.0dB.
        Threshlbl.Text = Format((Thresh / 2) - 20, "0.0") & "dB"
        DatWr5(14, Thresh, m_nDev, Chan, 0)

        ' Attack indices 0–6 stand for 0.3 to 0.9 ms in 0.1 ms steps. From 7 upward each step is a
        ' whole millisecond.
        If Attack < 7 Then
            Select Case Attack
                Case 0
                    Attacklbl.Text = "0.3mS"
                    AttackX = 0.3
                Case 1
                    Attacklbl.Text = "0.4mS"
                    AttackX = 0.4
                Case 2
                    Attacklbl.Text = "0.5mS"
                    AttackX = 0.5
                Case 3
                    Attacklbl.Text = "0.6mS"
                    AttackX = 0.6
                Case 4
                    Attacklbl.Text = "0.7mS"
                    AttackX = 0.7
                Case 5
                    Attacklbl.Text = "0.8mS"
                    AttackX = 0.8

                Case 6
                    Attacklbl.Text = "0.9mS"
                    AttackX = 0.9
            End Select
        Else
            ' The label uses the Attack argument (index 9 shows 3mS), but AttackX is taken from
            ' the attack already stored in m_nDatCompAttack.
            Attacklbl.Text = Attack - 6 & "mS"
            AttackX = m_nDatCompAttack(m_nDev, Chan) - 6
        End If

        Dim RelX As Single

        ' The release time is the attack time multiplied by 2^(release index + 1). For example,
        ' release 2 with a 0.5 ms attack gives 8 × 0.5 = 4.0 mS. The text set here is replaced
        ' below, after the attack is written.
        RelX = (2 ^ (m_nDatCompRelease(m_nDev, Chan) + 1)) * AttackX

        Me.RelX.Text = Format(RelX, "0.0") & " mS"

        ' After the attack is written, AttackX is read again from m_nDatCompAttack, so the final
        ' release time uses whatever that array holds at this point.
        DatWr5(15, Attack, m_nDev, Chan, 0)
        If m_nDatCompAttack(m_nDev, Chan) < 7 Then
            Select Case m_nDatCompAttack(m_nDev, Chan)
                Case 0
                    AttackX = 0.3
                Case 1
                    AttackX = 0.4
                Case 2
                    AttackX = 0.5
                Case 3
                    AttackX = 0.6
                Case 4
                    AttackX = 0.7
                Case 5
                    AttackX = 0.8
                Case 6
                    AttackX = 0.9
            End Select
        Else
            AttackX = m_nDatCompAttack(m_nDev, Chan) - 6
        End If

        ' This time the multiplier comes from the Release argument rather than the stored value.
        RelX = (2 ^ (Release + 1)) * AttackX
        Me.RelX.Text = Format(RelX, "0.0") & " mS"

        DatWr5(16, Release, m_nDev, Chan, 0)
        ' Rellbl shows only the multiplier, 2^(stored release + 1). Index 3 shows 16, for example.
        Rellbl.Text = 2 ^ (m_nDatCompRelease(m_nDev, Chan) + 1)
        ' Comp_Release keeps the requested release index per channel, independent of the device
        ' arrays.
        Comp_Release(Chan) = Release


        ' The ratio index is shown as index+1 to 1, so 0 reads 1:1 and 3 reads 4:1.
        Ratiolbl.Text = Ratio + 1 & ":1"
        DatWr5(17, Ratio, m_nDev, Chan, 0)

        ' The faders take their positions from the stored arrays, not from the arguments just
        ' written.
        ThreshFad.SetValue(m_nDatCompThresh(m_nDev, Chan)) = m_nDatCompThresh(m_nDev, Chan)

        RatioFad.SetValue(m_nDatCompRatio(m_nDev, Chan)) = m_nDatCompRatio(m_nDev, Chan)
        AttackFad.SetValue(m_nDatCompAttack(m_nDev, Chan)) = m_nDatCompAttack(m_nDev, Chan)
        RelFad.SetValue(m_nDatCompRelease(m_nDev, Chan)) = m_nDatCompRelease(m_nDev, Chan)

        Me.Refresh()
    End Sub


    ''' <summary>
    ''' Writes back, under the same parameter numbers LoadPreset uses, the four values SaveRevert
    ''' last stored for this device and channel: slot 0 ratio, 1 threshold, 2 attack, 3 release.
    ''' </summary>
    Private Sub btnRevert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRevert.Click

        DatWr5(17, CompPresetRevert(m_nDev, Chan, 0), m_nDev, Chan, 0)

        DatWr5(14, CompPresetRevert(m_nDev, Chan, 1), m_nDev, Chan, 0)

        DatWr5(15, CompPresetRevert(m_nDev, Chan, 2), m_nDev, Chan, 0)

        DatWr5(16, CompPresetRevert(m_nDev, Chan, 3), m_nDev, Chan, 0)

        ' Deselects the preset so the combo no longer shows a preset the values have left.
        ' LoadNewChan then reloads the channel's display.
        cmbPreset.SelectedIndex = -1
        LoadNewChan()
    End Sub


    ''' <summary>
    ''' Takes a snapshot of the current ratio, threshold, attack and release into the revert table.
    ''' Whatever was saved before for this device and channel is overwritten.
    ''' </summary>
    Public Sub SaveRevert()

        CompPresetRevert(m_nDev, Chan, 0) = m_nDatCompRatio(m_nDev, Chan)

        CompPresetRevert(m_nDev, Chan, 1) = m_nDatCompThresh(m_nDev, Chan)

        CompPresetRevert(m_nDev, Chan, 2) = m_nDatCompAttack(m_nDev, Chan)

        CompPresetRevert(m_nDev, Chan, 3) = m_nDatCompRelease(m_nDev, Chan)

    End Sub

    ''' <summary>
    ''' Reads parameter 20 and writes the opposite state: 0 when the read is true, 1 otherwise.
    ''' </summary>
    Private Sub BypassBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If DatRd(20, m_nDev, Chan, 0) Then
            DatWr5(20, 0, m_nDev, Chan, 0)
        Else
            DatWr5(20, 1, m_nDev, Chan, 0)
        End If

    End Sub

    Private Sub ThreshFad_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles ThreshFad.Load

    End Sub

    ''' <summary>
    ''' Runs on each poll. It reads the pending-change mask for the device, fetches only the flagged
    ''' values with DatGet, refreshes their controls, and finally clears the handled bits in
    ''' UpdateComp.
    ''' </summary>
    Private Sub NewCompressorTimer()
        ' Any runtime error jumps to Bye and skips the bit clearing at the end, so the flagged
        ' values stay pending and are fetched again on the next call.
        On Error GoTo Bye

        ' Nothing is polled while the compressor window is not marked open.
        If Not CompOpen Then Exit Sub
        Dim Temp As Integer
        ' Kept from the last attack read, for a tick that brings only the release.
        Static attackMs As Single
        Dim tempR As Integer
        Dim tempT As Integer
        Dim UpdatedFlags As Int64
        Dim IntParamsX As String
        Dim pendingFlags As Int64
        Dim data As ArrayList
        data = New ArrayList


        ' pendingFlags is a local copy. Bits that other code sets in UpdateComp after this read
        ' stay in place until a later call.
        pendingFlags = UpdateComp(m_nDev)
        ' The first call after a device is loaded sets every bit, so all five blocks run once and
        ' the display matches the device.
        If UpsyncLoadedCompressor(m_nDev) = False Then
            pendingFlags = &HFFFFFFFFFFFFFFFFL
            UpsyncLoadedCompressor(m_nDev) = True
        End If

        ' UpdateCompMeter is a one-shot request: the meter is redrawn once and the flag is reset.
        If UpdateCompMeter Then
            UpdateGRMeter()
            UpdateCompMeter = False
        End If

        ' Builds the address list only when at least one of the five handled bits is set.
        If CheckCompUpdate(pendingFlags) Then
            For i As Integer = 0 To 4
                data.Add(-1)
            Next
            data(idxDEVICE) = m_nDev
            ' Channels above 7 go to the second card with a local channel number. For example,
            ' Chan 11 becomes card 1, channel 3.
            If Chan < 8 Then
                data(idxCARD) = 0
                data(idxCHANNEL) = Chan
            Else
                data(idxCARD) = 1
                data(idxCHANNEL) = Chan - 8
            End If
            data(idxCLUSTER) = 0

            ' Ratio bit. The fader and label are updated and the plot is repainted because the
            ' curve slope depends on the ratio.
            If CBool(pendingFlags And &H40000) Then

                IntParamsX = "Int_CMX0"
                Temp = DatGet(IntParamsX, data)
                RatioFad.SetValue(Temp) = Temp
                tempR = Temp
                Ratiolbl.Text = tempR + 1
                UpdatedFlags = UpdatedFlags Or &H40000
                CompPlot.Refresh()
                Ratiolbl.Refresh()
            End If

            'return thresh
            If CBool(pendingFlags And &H8000) Then

                IntParamsX = "Int_CMT0"
                Temp = DatGet(IntParamsX, data)
                ThreshFad.SetValue(Temp) = Temp
                tempT = Temp
                Threshlbl.Text = Format((tempT / 2) - 20, "0.0")
                UpdatedFlags = UpdatedFlags Or &H8000
                CompPlot.Refresh()
                Threshlbl.Refresh()

            End If

            'return attack value
            If CBool(pendingFlags And &H10000) Then

                IntParamsX = "Int_CMA0"
                Temp = DatGet(IntParamsX, data)
                AttackFad.SetValue(Temp) = Temp
                tempR = Temp
                If tempR < 7 Then
                    'lut storing attack values
                    '"0.3","0.4","0.5","0.6","0.7","0.8","0.9","1","2","3","4","5","6","7,"8","9"
                    Select Case tempR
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
                    Attacklbl.Text = tempR - 6
                    attackMs = tempR - 6
                End If
                UpdatedFlags = UpdatedFlags Or &H10000
                ' Forces the release block below to run on this same tick, so the release time is
                ' recomputed with the new attack. This works only because the attack block comes
                ' first.
                pendingFlags = pendingFlags Or &H20000
                Attacklbl.Refresh()
            End If

            'return release and re-draw release marker
            If CBool(pendingFlags And &H20000) Then
                '"2","4","8","16","32","64","128","256","512","1024","2048","4096"
                IntParamsX = "Int_CMR0"
                Temp = DatGet(IntParamsX, data)
                RelFad.SetValue(Temp) = Temp
                RelFad.Refresh()
                tempR = Temp
                ' Temp is an Integer, so the product is rounded before formatting. A 0.5 ms attack
                ' with release 3 gives 16 × 0.5 = 8, shown as 8.0 mS.
                Temp = (2 ^ (tempR + 1)) * attackMs
                RelX.Text = Format(Temp, "0.0") & " mS"
                Rellbl.Text = 2 ^ (tempR + 1)
                UpdatedFlags = UpdatedFlags Or &H20000
                Rellbl.Refresh()
            End If

            'update bypass
            If CBool(pendingFlags And &H2000000000L) Then

                IntParamsX = "Int_BPCP"
                Temp = DatGet(IntParamsX, data)

                ' A value of 1 means bypassed and shows the fbypon image. Any other value shows
                ' fbypoff.
                If Temp = 1 Then
                    BypassBtn.Image = fbypon.Image
                    BypassBtn.Invalidate()
                Else
                    BypassBtn.Image = fbypoff.Image
                    BypassBtn.Invalidate()
                End If
                BypassBtn.Refresh()
                Me.Refresh()
                UpdatedFlags = UpdatedFlags Or &H2000000000L

            End If
            ' Clears only the bits this call handled, leaving any other pending bits for later.
            UpdateComp(m_nDev) = UpdateComp(m_nDev) And (Not UpdatedFlags)
        End If

        Exit Sub

' Error exit. The method ends with no clean-up.
Bye:
    End Sub

    Private Sub AttackFad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AttackFad.Load

    End Sub

    ''' <summary>
    ''' Reads the current bypass state from the device, writes the opposite through DatSet item 87,
    ''' and swaps the button image at once.
    ''' </summary>
    Private Sub BypassBtn_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BypassBtn.Click

        Dim data As ArrayList
        data = New ArrayList
        For i As Integer = 0 To 4
            data.Add(-1)
        Next
        data(idxDEVICE) = m_nDev
        If Chan < 8 Then
            data(idxCARD) = 0
            data(idxCHANNEL) = Chan
        Else
            data(idxCARD) = 1
            data(idxCHANNEL) = Chan - 8
        End If
        data(idxCLUSTER) = 0
        Dim IntParamsX As String
        Dim bypassed As Integer

        IntParamsX = "Int_BPCP"

        bypassed = DatGet(IntParamsX, data)

        If bypassed = 1 Then
            DatSet(87, data, 0)
            BypassBtn.Image = fbypoff.Image
        Else
            DatSet(87, data, 1)
            BypassBtn.Image = fbypon.Image
        End If

        ' Setting the bypass bit makes the next timer tick re-read the bypass and redraw the
        ' button from what the device reports.
        UpdateComp(m_nDev) = UpdateComp(m_nDev) Or &H2000000000L

    End Sub

    ''' <summary>
    ''' True when any of the five compressor bits (attack, bypass, ratio, release, threshold) is
    ''' set. Any other bits alone give False. The order of the checks does not change the result.
    ''' </summary>
    Public Function CheckCompUpdate(ByVal UpdateFlags As Int64) As Boolean

        If CBool(UpdateFlags And &H10000) Then
            Return True 'Return Attack
        End If

        If CBool(UpdateFlags And &H2000000000L) Then
            Return True 'Return Bypass
        End If

        If CBool(UpdateFlags And &H40000) Then
            Return True 'Return Ratio
        End If

        If CBool(UpdateFlags And &H20000) Then
            Return True 'Return Release
        End If

        If CBool(UpdateFlags And &H8000) Then
            Return True 'Return Threshold
        End If

        Return False
    End Function

    ''' <summary>
    ''' Draws the dB scale and grid, then for each viewed channel a transfer line built from that
    ''' channel's threshold, ratio and bypass fetched with DatGet. The selected channel also gets a
    ''' horizontal threshold marker.
    ''' </summary>
    Private Sub CompPlot_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles CompPlot.Paint
        Dim DotFont As Font = New Font("Arial", 8)
        Dim DotPen As Pen = New Pen(Color.Gray, 1)
        Dim YellowDotPen As Pen = New Pen(Color.Yellow, 1)
        Dim BlackFadPen As Pen = New Pen(Color.Black, 1)
        Dim channelPen As Pen = New Pen(Color.Red, 1)
        Dim GoldenRodlinePen As Pen = New Pen(Color.Goldenrod)
        Dim GraphRectangle As Rectangle = New Rectangle(0, 0, 200, 200)
        Dim FaderRect As Rectangle
        Dim BkGndBrush As SolidBrush = New SolidBrush(Color.Black)
        Dim TextBrush As SolidBrush = New SolidBrush(Color.White)
        Dim data As ArrayList
        data = New ArrayList
        For idx As Integer = 0 To 4
            data.Add(-1)
        Next
        'print the threshold lines on the compression graph for all the channels
        DrawFrame(e.Graphics, FaderRect, False)
        e.Graphics.FillRectangle(BkGndBrush, cRectGraph)
        Dim i As Integer
        ' Seven labels in 10 dB steps: i=0 gives +20, i=2 gives 0dB, and i=6 gives -40. The plus
        ' sign is added only for the first two.
        For i = 0 To 6
            Dim temp As String
            If i < 2 Then
                temp = "+" & (20 - (i * 10))
            ElseIf i = 2 Then
                temp = "0dB"
            Else
                temp = 20 - (i * 10)
            End If
            e.Graphics.DrawString(temp, DotFont, TextBrush, cRectGraph.Left + 4, cRectGraph.Top + 2 + (i * nPlotIntervalY))
            ' The same labels run down the left edge and from right to left along the bottom, so
            ' both axes are labelled in the same dB steps.
            e.Graphics.DrawString(temp, DotFont, TextBrush, cRectGraph.Right - 22 - (i * nPlotIntervalX), cRectGraph.Bottom - 18)
        Next i
        e.Graphics.DrawString("Input", DotFont, TextBrush, cRectGraph.Left + cRectGraph.Width - 35, cRectGraph.Top + cRectGraph.Height - nPlotIntervalY)
        e.Graphics.DrawString("Output", DotFont, TextBrush, cRectGraph.Left + 28, cRectGraph.Top + 10)

        'create the box around the plot
        e.Graphics.DrawLine(DotPen, cRectPlot.Left, cRectPlot.Top, cRectPlot.Left + 288, cRectPlot.Top)
        e.Graphics.DrawLine(DotPen, cRectPlot.Left + 288, cRectPlot.Top, cRectPlot.Left + 288, cRectPlot.Bottom)
        e.Graphics.DrawLine(DotPen, cRectPlot.Left + 288, cRectPlot.Bottom, cRectPlot.Left, cRectPlot.Bottom)
        e.Graphics.DrawLine(DotPen, cRectPlot.Left, cRectPlot.Bottom, cRectPlot.Left, cRectPlot.Top)

        'draw the dotted grid lines
        For i = 0 To 4
            ' Five inner grid lines in each direction, one interval apart, starting one interval
            ' in from the top and left edges.
            e.Graphics.DrawLine(DotPen, cRectPlot.Left, cRectPlot.Top + (i + 1) * nPlotIntervalY, cRectPlot.Width + 10, cRectPlot.Top + (i + 1) * nPlotIntervalY)
            e.Graphics.DrawLine(DotPen, cRectPlot.Left + ((i + 1) * nPlotIntervalX), cRectPlot.Top, cRectPlot.Left + ((i + 1) * nPlotIntervalX), cRectPlot.Bottom)
        Next i

        ' Only channels flagged in View are plotted. The address list is reused, with card,
        ' channel, device and cluster overwritten for each channel.
        For ViewChan As Integer = 0 To 15
            If View(ViewChan) Then
                Dim nChan As Integer = ViewChan
                ' Colours repeat every eight channels, so channels 3 and 11 share a colour.
                channelPen.Color = ChanColor(ViewChan Mod 8)
                If nChan < 8 Then
                    data(idxCARD) = 0
                    data(idxCHANNEL) = nChan
                Else
                    data(idxCARD) = 1
                    data(idxCHANNEL) = nChan - 8
                End If
                data(idxDEVICE) = m_nDev
                data(idxCLUSTER) = 0

                Dim IntParamsX As String
                Dim Ratio As Integer
                Dim Thresh As Integer
                Dim Bypass As Integer

                IntParamsX = "Int_CMT0"
                Thresh = DatGet(IntParamsX, data)

                IntParamsX = "Int_CMX0"
                Ratio = DatGet(IntParamsX, data)

                IntParamsX = "Int_BPCP"
                Bypass = DatGet(IntParamsX, data)


                FaderRect.X = 3
                FaderRect.Y = 4
                FaderRect.Width = cRectGraph.Right + 2 + FaderRect.X - 4
                FaderRect.Height = nChY + FaderRect.Y

                'Draws the Threshold for each channel on the graph.
                Dim x As Integer
                Dim yEnd As Integer
                Dim y As Integer
                ' A bypassed channel, or ratio index 0 (1:1), is drawn as one straight diagonal
                ' with no knee.
                If (Bypass = 1 Or Ratio = 0) Then
                    e.Graphics.DrawLine(channelPen, cRectPlot.Left, cRectPlot.Bottom, cRectPlot.Right - 23, cRectPlot.Top)
                Else
                    ' The knee sits (Thresh+40)/20 grid intervals in from the left and up from the
                    ' bottom. For example, Thresh 40 places it four intervals along each axis.
                    x = CInt(cRectPlot.Left + ((Thresh + 40) * nPlotIntervalX / 20))
                    y = CInt(cRectPlot.Bottom - ((Thresh + 40) * nPlotIntervalY / 20))
                    e.Graphics.DrawLine(channelPen, cRectPlot.Left, cRectPlot.Bottom, x, y)
                    ' Above the knee the line rises by the remaining threshold range,
                    ' nDatThreshMax − Thresh, divided by ratio+1. With ratio index 3 it climbs a
                    ' quarter as steeply as the diagonal.
                    yEnd = CInt((cRectPlot.Bottom - (Thresh + 40) * nPlotIntervalY / 20) - (nDatThreshMax - Thresh) * nPlotIntervalY / 20 / (Ratio + 1))
                    e.Graphics.DrawLine(channelPen, x, y, cRectPlot.Right - 23, yEnd)
                End If

                ' The goldenrod line marks the threshold level of the channel currently being
                ' edited across the whole plot.
                If Chan = ViewChan Then
                    x = CInt(cRectPlot.Left + ((Thresh + 40) * nPlotIntervalX / 20))
                    y = CInt(cRectPlot.Bottom - ((Thresh + 40) * nPlotIntervalY / 20))
                    e.Graphics.DrawLine(GoldenRodlinePen, cRectPlot.Left, y, cRectPlot.Right - 23, y)
                End If

            End If
        Next ViewChan
        'Free. objects.
        DotPen.Dispose()
        BlackFadPen.Dispose()
        YellowDotPen.Dispose()
        channelPen.Dispose()
        TextBrush.Dispose()
        BkGndBrush.Dispose()

    End Sub


    ''' <summary>
    ''' Draws a scale beside each of the four faders: nine long ticks 19 pixels apart from y 55 to
    ''' 207, eight short ticks 10 pixels below each of the first eight, and labels 20 pixels to the
    ''' left.
    ''' </summary>
    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        Dim BlackFadPen As Pen = New Pen(Color.Black, 1)
        Dim lines As Integer = 6
        Dim small As Integer = 2
        Dim x As Integer = ThreshFad.Left + 20
        Dim i As Integer

        For i = 0 To 8
            e.Graphics.DrawLine(BlackFadPen, x, 55 + (i * 19), x + lines, 55 + (i * 19))
        Next i
        For i = 0 To 7
            e.Graphics.DrawLine(BlackFadPen, x, 65 + (i * 19), x + small, 65 + (i * 19))
        Next i

        x = ThreshFad.Left - 20
        Dim FmtFont As Font = New Font("Arial", 8)
        Dim FmtBrush As SolidBrush = New SolidBrush(Color.Black)
        ' Threshold labels at the top, middle and bottom of the scale: +20 down to -20.
        e.Graphics.DrawString("+20", FmtFont, FmtBrush, x, 48)
        e.Graphics.DrawString("+10", FmtFont, FmtBrush, x, 87)
        e.Graphics.DrawString("0", FmtFont, FmtBrush, x + 6, 124)
        e.Graphics.DrawString("-10", FmtFont, FmtBrush, x, 162)
        e.Graphics.DrawString("-20", FmtFont, FmtBrush, x, 200)

        x = AttackFad.Left + 20
        For i = 0 To 8
            e.Graphics.DrawLine(BlackFadPen, x, 55 + (i * 19), x + lines, 55 + (i * 19))
        Next i
        For i = 0 To 7
            e.Graphics.DrawLine(BlackFadPen, x, 65 + (i * 19), x + small, 65 + (i * 19))
        Next i

        x = AttackFad.Left - 20
        e.Graphics.DrawString("100", FmtFont, FmtBrush, x, 48)
        e.Graphics.DrawString("75", FmtFont, FmtBrush, x + 3, 85)
        e.Graphics.DrawString("50", FmtFont, FmtBrush, x + 3, 120)
        e.Graphics.DrawString("20", FmtFont, FmtBrush, x + 3, 162)
        e.Graphics.DrawString("0.3", FmtFont, FmtBrush, x, 200)

        x = RelFad.Left + 20
        For i = 0 To 8
            e.Graphics.DrawLine(BlackFadPen, x, 55 + (i * 19), x + lines, 55 + (i * 19))
        Next i
        For i = 0 To 7
            e.Graphics.DrawLine(BlackFadPen, x, 65 + (i * 19), x + small, 65 + (i * 19))
        Next i

        x = RelFad.Left - 20
        e.Graphics.DrawString("32x", FmtFont, FmtBrush, x, 48)
        e.Graphics.DrawString("16x", FmtFont, FmtBrush, x, 86)
        e.Graphics.DrawString("8x", FmtFont, FmtBrush, x + 3, 123)
        e.Graphics.DrawString("4x", FmtFont, FmtBrush, x + 3, 162)
        e.Graphics.DrawString("2x", FmtFont, FmtBrush, x + 3, 200)

        x = RatioFad.Left + 20


        For i = 0 To 8
            e.Graphics.DrawLine(BlackFadPen, x, 55 + (i * 19), x + lines, 55 + (i * 19))
        Next i
        For i = 0 To 7
            e.Graphics.DrawLine(BlackFadPen, x, 65 + (i * 19), x + small, 65 + (i * 19))
        Next i

        x = RatioFad.Left - 20
        e.Graphics.DrawString("40:1", FmtFont, FmtBrush, x - 3, 48)
        e.Graphics.DrawString("30:1", FmtFont, FmtBrush, x - 3, 86)
        e.Graphics.DrawString("20:1", FmtFont, FmtBrush, x - 3, 123)
        e.Graphics.DrawString("10:1", FmtFont, FmtBrush, x - 3, 162)
        e.Graphics.DrawString("1:1", FmtFont, FmtBrush, x, 200)

        BlackFadPen.Dispose()
    End Sub

    ''' <summary>
    ''' Reads the gain-reduction value for the current channel and converts it to one of the meter's
    ''' segment levels.
    ''' </summary>
    Public Sub UpdateGRMeter()
        ' Holds the last raw value seen for each channel between calls, so the meter is only reset
        ' when the reading changes.
        Static GRmtr(16) As Integer

        Dim data As ArrayList
        data = New ArrayList()

        Dim IntParamsX As String = "Int_CME0"

        Dim GRx As Integer
        For i As Integer = 0 To 4
            data.Add(-1)
        Next
        data(idxDEVICE) = m_nDev
        If Chan < 8 Then
            data(idxCARD) = 0
            data(idxCHANNEL) = Chan
        Else
            data(idxCARD) = 1
            data(idxCHANNEL) = Chan - 8
        End If
        data(idxCLUSTER) = 0
        GRx = DatGet(IntParamsX, data)

        ' Negative readings are treated as zero.
        If GRx < 0 Then
            GRx = 0
        End If


        RawGR.Text = GRx  ' Value before formatting in DB

        ' Only a changed value updates the cache, the inverted text and the meter. RawGR shows
        ' every reading.
        If GRmtr(Chan) <> GRx Then
            GRmtr(Chan) = GRx
            ' The reading is inverted against 255. For example, a raw 250 becomes 5 and falls in
            ' the ≤6 band, which gives meter level 3.
            GRx = 255 - GRx
            GRbox.Text = GRx  'Formatted Value for Meter Graphic
            ' The bands are uneven, from 0 up to level 15 at 100. An inverted value above 100
            ' matches no band and leaves the meter as it was.
            If GRx = 0 Then
                Meter1.SetMeter = 0

            ElseIf GRx <= 2 Then
                Meter1.SetMeter = 1
            ElseIf GRx <= 4 Then
                Meter1.SetMeter = 2
            ElseIf GRx <= 6 Then
                Meter1.SetMeter = 3
            ElseIf GRx <= 8 Then
                Meter1.SetMeter = 4
            ElseIf GRx <= 14 Then
                Meter1.SetMeter = 5
            ElseIf GRx <= 18 Then
                Meter1.SetMeter = 6
            ElseIf GRx <= 24 Then
                Meter1.SetMeter = 7
            ElseIf GRx <= 28 Then
                Meter1.SetMeter = 8
            ElseIf GRx <= 40 Then
                Meter1.SetMeter = 9
            ElseIf GRx <= 44 Then
                Meter1.SetMeter = 10
            ElseIf GRx <= 54 Then
                Meter1.SetMeter = 11
            ElseIf GRx <= 62 Then
                Meter1.SetMeter = 12
            ElseIf GRx <= 68 Then
                Meter1.SetMeter = 13
            ElseIf GRx <= 94 Then
                Meter1.SetMeter = 14
            ElseIf GRx <= 100 Then
                Meter1.SetMeter = 15
            End If

            MtrVal.Text = GRx  'Current Value for Meter Graphic

            ' Lets pending window messages run so the new meter level shows before the caller
            ' continues.
            Application.DoEvents()
        End If
    End Sub
End Class

' Draws and edits an equalizer response on PlotBox. GetEQPlot turns each band's stored type,
' frequency, level and width into normalised biquad coefficients. It sums their dB magnitude and
' phase at log-spaced pixel frequencies, adds the crossover roll-offs, and leaves the results in
' nPlotMag and nPlotPhase. PlotBox_Paint sets nWidthOct, dScale and nNullY, draws the grid, caches
' each viewed channel's curve in ViewPlot and places the handle rectangles that the mouse handlers
' hit-test. PlotBox_MouseDown picks a handle and a mode, PlotBox_MouseMove turns the pointer back
' into parameter values once per PlotTimer tick and writes and sends them, and PlotBox_MouseUp
' ends the drag and repaints. Edits from these handlers and from the combo, cell and button
' controls OR bits into UpdatePlot(m_nDev), which CheckPlotUpdate tests to decide on a redraw.
Imports System.Math

Partial Public Class Plot
   Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region "Private Variables"
   ' --- Timeout
#End Region

#Region "Public Variables"
#End Region


#Region "plot eq"
   ''' <summary>
   ''' Fills nPlotMag (dB per pixel) and nPlotPhase for channel _nCh of the current nIO. It divides
   ''' by nWidthOct, which PlotBox_Paint sets, so a paint must have run first. The bands are
   ''' cascaded, so their dB magnitudes and phases add.
   ''' </summary>
   Private Sub GetEQPlot(ByVal _nCh As Integer)
       Dim nMaxEQBand As Integer, i As Integer, j As Integer
       Dim Aa0() As Double, Bt As Double
       Dim Ar As Double
       Dim Bi As Double
       Dim Aa1() As Double, Aa2() As Double
       Dim Ba0() As Double, Ba1() As Double, Ba2() As Double
       Dim Aw As Double
       Dim Cos_w0, Sin_w0 As Double

       Dim nEQType() As Integer, nEQFreq() As Double, nEQLevel() As Double, nEQBand() As Integer
       Dim nFBYP As Boolean
       Dim nBPEQ() As Integer
       Dim nMaxStep As Integer
       Dim Freq As Double, EQIdx As ArrayList
       Dim cos2w0, sin2w0, w0, w0Squared As Double
       Dim aAt, aBt, aCt, aDt As Double
       Dim samplingRateSetting As Integer
       Dim magnitudeDb, phase As Double

       ' The band count comes from the count of the type parameter. An input (nIO 0) gets eight
       ' more slots for the feedback filters, read below as bands 8 and up. The arrays are
       ' redimensioned and zeroed on each call, so a band whose type or frequency is not read
       ' stays at type 0 and frequency 0.
       nMaxEQBand = DatGetCount(EQStr("T"), SetTarget(-1, m_nDev, nIO, _nCh, nAux))
       If nIO = 0 Then
           nMaxEQBand += 8
       End If
       ReDim nEQType(nMaxEQBand)
       ReDim nEQFreq(nMaxEQBand)
       ReDim nEQLevel(nMaxEQBand)
       ReDim nEQBand(nMaxEQBand)
       ReDim nBPEQ(nMaxEQBand)
       ReDim Aa0(nMaxEQBand)
       ReDim Aa1(nMaxEQBand)
       ReDim Aa2(nMaxEQBand)
       ReDim Ba0(nMaxEQBand)
       ReDim Ba1(nMaxEQBand)
       ReDim Ba2(nMaxEQBand)
       nPlotMag.Clear()
       nPlotPhase.Clear()

       ' Int_FBYP is read once per call from cluster 0; when it is 1, every feedback band gets
       ' level 0.
       If nIO = 0 Then
           EQIdx = SetTarget(-1, m_nDev, 0, _nCh, 0)
           If DatGet("Int_FBYP", EQIdx) = 1 Then
               nFBYP = True
           Else
               nFBYP = False
           End If
       End If

       ' --- Loop through each EQ band
       For i = 0 To nMaxEQBand - 1
           ' Bands 0-7 are the ordinary EQ. A bypassed band (Int_BPEQ not 0) keeps type 0 and gets
           ' level 0, which makes its peaking numerator equal its denominator, so it adds 0 dB.
           If i < 8 Then
               EQIdx = SetTarget(-1, m_nDev, nIO, _nCh, i)
               nBPEQ(i) = DatGet("Int_BPEQ", EQIdx)
               If nBPEQ(i) = 0 Then
                   nEQType(i) = DatGet(EQStr("T"), EQIdx)
                   nEQFreq(i) = DatGetUsr(EQStr("F"), EQIdx)
                   nEQLevel(i) = DatGetUsr(EQStr("L"), EQIdx)
                   nEQBand(i) = DatGet(EQStr("B"), EQIdx)
               Else
                   nEQLevel(i) = 0
               End If
           Else
               ' Feedback band i reads cluster i - 8 and is always computed as a peaking filter; a
               ' stored frequency of 20 forces its level to 0.
               If nFBYP = False Then
                   EQIdx = SetTarget(-1, m_nDev, nIO, _nCh, i - 8)
                   nBPEQ(i) = DatGet("Int_BPEQ", EQIdx)
                   nEQType(i) = 0
                   nEQFreq(i) = DatGetUsr("Int_FFRQ", EQIdx)
                   nEQLevel(i) = DatGetUsr("Int_FLVL", EQIdx)
                   If nEQFreq(i) = 20 Then nEQLevel(i) = 0
                   nEQBand(i) = DatGet("Int_FBNW", EQIdx)
               Else
                   nEQLevel(i) = 0
               End If
           End If

           ' Aw is the square root of the linear gain: +6 dB gives 10^(6/40) ≈ 1.41, and Aw² ≈
           ' 2.0.
           Aw = Pow(10, nEQLevel(i) / 40)
           ' w0 is the band's angular frequency per sample. The sample rate is 48000 × (setting +
           ' 1), so setting 0 gives 48 kHz and setting 1 gives 96 kHz.
           w0 = 6.2832 * nEQFreq(i) / (Config.GetParamInt("Int_SamplingRate") * 48000 + 48000)
           Cos_w0 = Cos(w0)
           Sin_w0 = Sin(w0)

           ' Peaking band: Bi comes from the stored width, so nEQBand 99 gives 2^0.5 / (2^1 - 1) ≈
           ' 1.41, and a larger value gives a smaller Bi and a broader bell. The boost scales the
           ' numerator's damping by Aw and the denominator's by 1/Aw.
           If nEQType(i) = 0 Then
               Bi = 2 ^ ((nEQBand(i) + 1) / 200)
               Bi = Bi / (2 ^ ((nEQBand(i) + 1) / 100) - 1)
               Bt = Sin_w0 / 2 / Bi
               Ar = Sqrt(Aw) / Bi

               Ba0(i) = 1 + Bt * Aw
               Ba1(i) = -2 * Cos_w0
               Ba2(i) = 1 - Bt * Aw

               Aa0(i) = 1 + Bt / Aw
               Aa1(i) = -2 * Cos_w0
               Aa2(i) = 1 - Bt / Aw
           End If

           ' Type 1 shelf: its gain at 0 Hz is Aw², the full stored level, and it returns to unity
           ' at half the sample rate. nEQBand only picks Bi, 0.8 when positive and 0.55 otherwise,
           ' and PlotBox_MouseMove stores it as 1 or 0 for shelves.
           If nEQType(i) = 1 Then
               If nEQBand(i) > 0 Then
                   Bi = 0.8
               Else
                   Bi = 0.55
               End If
               Bt = Sin_w0 / 2 / Bi
               Ar = Sqrt(Aw) / Bi
               aAt = Aw + 1
               aBt = Aw - 1

               Ba0(i) = Aw * (aAt - aBt * Cos_w0 + Ar * Sin_w0)
               Ba1(i) = 2 * Aw * (aBt - aAt * Cos_w0)
               Ba2(i) = Aw * (aAt - aBt * Cos_w0 - Ar * Sin_w0)

               Aa0(i) = aAt + aBt * Cos_w0 + Ar * Sin_w0
               Aa1(i) = -2 * (aBt + aAt * Cos_w0)
               Aa2(i) = aAt + aBt * Cos_w0 - Ar * Sin_w0
           End If

           ' Type 2 mirrors type 1 with the cosine terms' signs swapped, so it is unity at 0 Hz
           ' and reaches Aw² at half the sample rate.
           If nEQType(i) = 2 Then
               If nEQBand(i) > 0 Then
                   Bi = 0.8
               Else
                   Bi = 0.55
               End If
               Bt = Sin_w0 / 2 / Bi
               Ar = Sqrt(Aw) / Bi

               aAt = Aw + 1
               aBt = Aw - 1

               Ba0(i) = Aw * (aAt + aBt * Cos_w0 + Ar * Sin_w0)
               Ba1(i) = -2 * Aw * (aBt + aAt * Cos_w0)
               Ba2(i) = Aw * (aAt + aBt * Cos_w0 - Ar * Sin_w0)

               Aa0(i) = aAt - aBt * Cos_w0 + Ar * Sin_w0
               Aa1(i) = 2 * (aBt - aAt * Cos_w0)
               Aa2(i) = aAt - aBt * Cos_w0 - Ar * Sin_w0
           End If

           ' Dividing by Aa0 makes the denominator's leading coefficient 1; the response loop
           ' below relies on that and never reads Aa0.
           Ba0(i) /= Aa0(i)
           Ba1(i) /= Aa0(i)
           Ba2(i) /= Aa0(i)
           Aa1(i) /= Aa0(i)
           Aa2(i) /= Aa0(i)
       Next

       ' While any handle or fader is held, only every third pixel is computed. Each magnitude is
       ' added three times, so nPlotMag keeps about one value per pixel, while nPlotPhase gets one
       ' value per computed pixel.
       If _
           bEQCtlBand = False And _
           bEQCtlFreq = False And _
           bXCtlFreq = False And _
           bXCtlSlope = False And _
           FaderMouseDown = False Then
           nMaxStep = 1
       Else
           nMaxStep = 3
       End If
       ' --- Loop through each pixel
       For i = 0 To rectPlot.Width - 1 Step nMaxStep
           ' Pixel i maps to 20 × 10^(i / nWidthOct) Hz; with a 900-pixel plot nWidthOct is 300,
           ' so pixel 300 is 200 Hz and pixel 450 is about 632 Hz.
           Freq = 20 * Pow(10, i / nWidthOct)
           magnitudeDb = 0
           phase = 0
           samplingRateSetting = Config.GetParamInt("Int_SamplingRate")

           ' --- Loop through each EQ
           For j = 0 To nMaxEQBand - 1
               w0 = 6.2832 * Freq / (samplingRateSetting * 48000 + 48000)
               Cos_w0 = Cos(w0)
               cos2w0 = Cos_w0 * Cos_w0
               Sin_w0 = Sin(w0)
               sin2w0 = Sin_w0 * Sin_w0
               w0Squared = w0 * w0
               ' With a0 = 1, aCt and -aBt are the real and imaginary parts of b0·e^(2jw) +
               ' b1·e^(jw) + b2, and aDt and -aAt are the same for the denominator. The ratio of
               ' their lengths is the band's gain at Freq, and the Atan2 term is an angle built
               ' from the same four parts.
               aCt = Ba0(j) * (cos2w0 - sin2w0) + Ba1(j) * Cos_w0 + Ba2(j)
               aBt = -(2 * Ba0(j) * Cos_w0 * Sin_w0 + Ba1(j) * Sin_w0)
               aDt = cos2w0 - sin2w0 + Aa1(j) * Cos_w0 + Aa2(j)
               aAt = -(2 * Cos_w0 * Sin_w0 + Aa1(j) * Sin_w0)
               ' Summing in dB multiplies the cascaded band gains; each sum is computed only for
               ' the views that are switched on.
               If bGraphPlotMag Then magnitudeDb += 20 * Math.Log10(Sqrt((aCt * aCt + aBt * aBt) / (aDt * aDt + aAt * aAt)))
               If bGraphPlotPhase Then phase += Atan2(-aCt * aAt + aBt * aDt, aCt * aDt + aBt * aAt)
           Next

           ' Crossover clusters 0 and 1 add Butterworth-shaped roll-offs when their Int_XRT0 is
           ' not 0: cluster 0 cuts below its corner and cluster 1 cuts above it. The corner is
           ' Int_XRF0 + 20 Hz and the order is Int_XRS0 + 1, and at the corner the loss is
           ' 10·log10(2) ≈ 3.01 dB. Example: a 100 Hz corner of order 2 at 50 Hz gives
           ' 10·log10(1/(1 + 2^4)) ≈ -12.3 dB.
           If IsDatExist("Int_XRT0", m_nDev, nIO, _nCh) Then
               EQIdx = SetTarget(-1, m_nDev, nIO, _nCh, 0)
               If DatGet("Int_XRT0", EQIdx) <> 0 Then
                   magnitudeDb += 10 * Math.Log10(1 / (1 + (((DatGet("Int_XRF0", EQIdx) + 20) / Freq) ^ (2 * (DatGet("Int_XRS0", EQIdx) + 1)))))
               End If
               EQIdx = SetTarget(-1, m_nDev, nIO, _nCh, 1)
               If DatGet("Int_XRT0", EQIdx) <> 0 Then
                   magnitudeDb += 10 * Math.Log10(1 / (1 + ((Freq / (DatGet("Int_XRF0", EQIdx) + 20)) ^ (2 * (DatGet("Int_XRS0", EQIdx) + 1)))))
               End If
           End If

           If bGraphPlotMag = True Then
               For j = 0 To nMaxStep - 1
                   nPlotMag.Add(magnitudeDb)
               Next
           End If
           ' The phase is pulled back inside ±3.1416 by repeated steps of 3.1416.
           If bGraphPlotPhase = True Then
               Do While phase > 3.1416
                   phase -= 3.1416
               Loop
               Do While phase < -3.1416
                   phase += 3.1416
               Loop
               nPlotPhase.Add(phase)
           End If
       Next
   End Sub

#End Region ' plot

   ''' <summary>
   ''' Besides drawing, this sets nWidthOct, nNullY, m_cPtEQCtl, rectEQCtl and rectXCtl, which
   ''' GetEQPlot and the mouse handlers read, so they see the layout of the last paint.
   ''' </summary>
   Private Sub PlotBox_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PlotBox.Paint
       Dim g As Graphics = e.Graphics
       Dim EQIdx As ArrayList
       Dim i, n, dB, nStep As Integer
       Dim dScale, y As Double
       Dim pts() As PointF

       ' rectPlot (Plot_Resize) spans 20 Hz to 20 kHz, three decades of nWidthOct pixels, and
       ' EQPlotMax down to EQPlotMin; nNullY is the 0 dB row. PlotBox_MouseMove inverts these.
       nWidthOct = rectPlot.Width / 3
       dScale = rectPlot.Height / (EQPlotMax - EQPlotMin)
       nNullY = rectPlot.Top + EQPlotMax * dScale

       ' Gridlines are one sixth of the range apart, truncated. For example, EQPlotMax 15 and
       ' EQPlotMin -30 give nStep 7. Because \ truncates toward zero, -30 \ 7 is -4, so the lines
       ' run from -28 up to 14 dB.
       nStep = (EQPlotMax - EQPlotMin) \ 6
       For dB = (EQPlotMin \ nStep) * nStep To EQPlotMax Step nStep
           y = nNullY - dB * dScale
           g.DrawLine(Pens.DimGray, rectPlot.Left, CSng(y), rectPlot.Right, CSng(y))
           g.DrawString(dB & " dB", Font, Brushes.White, 0, CSng(y - 6))
       Next
       ' Each line sits nWidthOct × log10(f/20) right of the left edge; frequencies from 1000 Hz
       ' up are labelled in kHz, so 2000 becomes "2k".
       For Each n In New Integer() {20, 50, 100, 200, 500, 1000, 2000, 5000, 10000, 20000}
           i = rectPlot.Left + nWidthOct * Log10(n / 20)
           g.DrawLine(Pens.DimGray, i, rectPlot.Top, i, rectPlot.Bottom)
           g.DrawString(IIf(n < 1000, n, n / 1000 & "k"), Font, Brushes.White, i - 8, rectPlot.Bottom)
       Next

       ' Each viewed channel in its colour. Only the edited channel is recalculated every time,
       ' the others once into ViewPlot.
       For n = 0 To nGraphChMax
           If bGraphPlotCh(n) Then
               ' GetEQPlot(n) overwrites the shared nPlotMag, so its values are copied into the
               ' channel's ViewPlot row straight away; at most 1001 values are copied.
               If n = nCh Or nPlotMagViewCalc(n) = False Then
                   GetEQPlot(n)
                   For i = 0 To Math.Min(nPlotMag.Count, 1001) - 1
                       ViewPlot(n, i) = nPlotMag(i)
                   Next
                   nPlotMagViewCalc(n) = True
               End If
               ReDim pts(rectPlot.Width - 1)
               For i = 0 To rectPlot.Width - 1
                   ' y is clamped to rectPlot, so gains off the scale are drawn along its top or
                   ' bottom edge.
                   pts(i) = New PointF(rectPlot.Left + i, Math.Max(rectPlot.Top, Math.Min(rectPlot.Bottom, nNullY - ViewPlot(n, i) * dScale)))
               Next
               g.DrawLines(New Pen(ColorArray(n)), pts)
           End If
       Next

       ' The feedback filters of an input alone, dashed: Cal_FBX_SFR reads them from Filt_*.
       If nIO = 0 Then
           ' The Filt_* entries for nCh are refilled from the feedback parameters, with type 2
           ' marked "P", before Cal_FBX_SFR runs; Total_GH(nCh, 0..200) is read after the call.
           Curve_Bypass_FBX(nCh) = DatGet("Int_FBYP", SetTarget(-1, m_nDev, 0, nCh, 0))
           For i = 0 To 7
               EQIdx = SetTarget(-1, m_nDev, 0, nCh, i)
               Filt_Freq(nCh, i) = DatGet("Int_FFRQ", EQIdx)
               Filt_Width(nCh, i) = DatGet("Int_FBNW", EQIdx)
               Filt_Depth(nCh, i) = DatGet("Int_FLVL", EQIdx)
               Filt_Type(nCh, i) = IIf(DatGet("Int_FTYP", EQIdx) = 2, "P", "")
           Next
           Cal_FBX_SFR(nCh)
           ReDim pts(200)
           For i = 0 To 200
               ' Point i is 20 * 2^(i/20) Hz.
               pts(i) = New PointF(rectPlot.Left + nWidthOct * i * Log10(2) / 20, Math.Max(rectPlot.Top, Math.Min(rectPlot.Bottom, nNullY - Total_GH(nCh, i) * dScale)))
           Next
           g.DrawLines(New Pen(ColorArray(nCh)) With {.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash}, pts)
       End If

       ' Handles of the edited channel: a band at its frequency and level, a crossover at its
       ' frequency and -3 dB, where GetEQPlot's curve passes.
       For i = 0 To 7
           EQIdx = SetTarget(-1, m_nDev, nIO, nCh, i)
           ' x uses the same log mapping as the grid, and y is the level times dScale above
           ' nNullY; rectEQCtl holds an 8 by 8 box centred there for hit-testing in
           ' PlotBox_MouseDown.
           m_cPtEQCtl(i) = New Point(rectPlot.Left + nWidthOct * Log10(DatGetUsr(EQStr("F"), EQIdx) / 20), nNullY - DatGetUsr(EQStr("L"), EQIdx) * dScale)
           rectEQCtl(i) = New Rectangle(m_cPtEQCtl(i).X - 4, m_cPtEQCtl(i).Y - 4, 8, 8)
           g.DrawRectangle(Pens.White, rectEQCtl(i))
           g.DrawString(i + 1, Font, Brushes.White, rectEQCtl(i).Right, rectEQCtl(i).Top - 12)
       Next
       If IsDatExist("Int_XRT0", m_nDev, nIO, nCh) Then
           For i = 0 To 1
               ' The stored crossover value plus 20 is the corner frequency GetEQPlot uses; filled
               ' boxes set these handles apart from the outlined band handles.
               m_cPtXOverCtl(i) = New Point(rectPlot.Left + nWidthOct * Log10((DatGet("Int_XRF0", SetTarget(-1, m_nDev, nIO, nCh, i)) + 20) / 20), nNullY + 3 * dScale)
               rectXCtl(i) = New Rectangle(m_cPtXOverCtl(i).X - 4, m_cPtXOverCtl(i).Y - 4, 8, 8)
               g.FillRectangle(Brushes.White, rectXCtl(i))
           Next
       End If
   End Sub

   ''' <summary>
   ''' The left button on a handle drags its frequency (and a band's level), the right button its
   ''' width or slope; PlotBox_MouseMove does the work and PlotBox_MouseUp ends it.
   ''' </summary>
   Private Sub PlotBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PlotBox.MouseDown
       Dim i As Integer

       For i = 0 To 7
           ' EQ handles are tested before crossovers, and the first hit wins. ptMouseDiff keeps
           ' the offset of the press inside the handle, so dragging does not jump the handle onto
           ' the pointer. bEQShelf records whether the band's type is non-zero, which changes how
           ' a width drag is stored.
           If rectEQCtl(i).Contains(e.Location) Then
               nEQCtlNum = i
               ptMouseDiff = New Point(e.X - m_cPtEQCtl(i).X, e.Y - m_cPtEQCtl(i).Y)
               bEQShelf = DatGet(EQStr("T"), SetTarget(-1, m_nDev, nIO, nCh, i)) <> 0
               bEQCtlFreq = e.Button = MouseButtons.Left
               bEQCtlBand = Not bEQCtlFreq
               Exit Sub
           End If
       Next
       For i = 0 To 1
           If rectXCtl(i).Contains(e.Location) Then
               nXCtlNum = i
               ptMouseDiff = New Point(e.X - m_cPtXOverCtl(i).X, e.Y - m_cPtXOverCtl(i).Y)
               bXCtlFreq = e.Button = MouseButtons.Left
               bXCtlSlope = Not bXCtlFreq
               Exit Sub
           End If
       Next
   End Sub

   ''' <summary>
   ''' Acts only when PlotTimer_Tick has set bTimeOut since the last move, so writes and sends
   ''' happen at most once per tick. A move with no drag mode set still uses up the tick.
   ''' </summary>
   Private Sub PlotBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PlotBox.MouseMove
       Dim hEQBand As ArrayList
       Dim freq As Integer, Level As Double
       Dim MaxBand As Integer, Type As Integer, XoverFreq As Integer, XoverSlope As Integer
       Dim hXCtl As ArrayList
       Dim nMaxLevel, nMinLevel As Integer

       hEQBand = SetTarget(-1, m_nDev, nIO, nCh, nEQCtlNum)
       hXCtl = SetTarget(-1, m_nDev, nIO, nCh, nXCtlNum)
       nMaxLevel = EQPlotMax
       nMinLevel = EQPlotMin

       If bTimeOut = False Then Exit Sub
       bTimeOut = False

       If bEQCtlFreq = True Then
           freq = 0
           If bGraphicEQ = False Then
               ' Inverse of the pixel mapping, minus 20: a pointer 300 px right of the plot edge
               ' with nWidthOct 300 gives 200 - 20 = 180. In graphic-EQ mode the frequency is left
               ' alone and only the level moves.
               freq = Pow(10, (e.X - ptMouseDiff.X - rectPlot.Left) / nWidthOct) * 20 - 20
               DatSet(EQStr("F"), hEQBand, freq)
           End If

           ' Pixels above nNullY divided by the height, times the dB range, is dB, since dScale is
           ' height / range. The level is clamped to -30…15 dB and stored as Level × 4 + 120, so
           ' -30 becomes 0, 0 dB becomes 120 and 15 becomes 180.
           Level = (nNullY - e.Y + ptMouseDiff.Y) / rectPlot.Height * (nMaxLevel - nMinLevel)
           If Level < -30 Then Level = -30
           If Level > 15 Then Level = 15
           DatSet(EQStr("L"), hEQBand, CInt(Level * 4 + 120))

           If bGraphicEQ = False Then
               ' These are the same bits that d1_LostFocus (&H100) and f1_LostFocus (&H400) raise,
               ' and CheckPlotUpdate treats either one as a redraw.
               UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or &H100&
               UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or &H400&
           End If
           ' GetLinks is skipped while LinkChecking is set. The level is always queued for
           ' sending, but the frequency is queued only outside graphic-EQ mode.
           If LinkChecking = False Then
               GetLinks(58, hEQBand, Level * 4 + 120)
               GetLinks(67, hEQBand, freq)
           End If
           SendClear()
           SendAdd(DatInfo.GetModFromTitle(EQStr("L")), m_nDev, nIO, nCh, nEQCtlNum, 0, -1)
           If bGraphicEQ = False Then
               SendAdd(DatInfo.GetModFromTitle(EQStr("F")), -1, -1, -1, -1, -1, -1)
           End If
           Send(True)
       End If

       If bEQCtlBand = True Then
           ' The width is the horizontal distance from the handle's centre (Left + 4), taken as
           ' absolute, so one nWidthOct of drag gives 199. A shelf stores only 1 (beyond 10) or 0,
           ' which picks Bi 0.8 or 0.55 in GetEQPlot.
           MaxBand = (e.X - rectEQCtl(nEQCtlNum).Left - 4) * 199 / nWidthOct
           If MaxBand < 0 Then MaxBand = MaxBand * -1
           Type = DatMax(EQStr("B"))
           If bEQShelf = True Then
               If MaxBand > 10 Then
                   DatSet(EQStr("B"), hEQBand, 1)
               Else
                   DatSet(EQStr("B"), hEQBand, 0)
               End If
           Else
               DatSet(EQStr("B"), hEQBand, MaxBand)
           End If
           If bGraphicEQ = False Then
               UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or &H200&
           End If
           If LinkChecking = False Then GetLinks(49, hEQBand, MaxBand)
           Send(True, DatInfo.GetModFromTitle("Int_EQB0"), m_nDev, nIO, nCh, nEQCtlNum, 0, -1)
       End If

       If bXCtlFreq = True Then
           ' Same pixel-to-frequency inverse as the band drag; the stored value is 20 below the
           ' corner GetEQPlot uses.
           XoverFreq = Pow(10, (e.X - ptMouseDiff.X - rectPlot.Left) / nWidthOct) * 20 - 20
           DatSet("Int_XRF0", hXCtl, XoverFreq)
           UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or &H1000&
           SendClear()
           SendAdd(DatInfo.GetModFromTitle("Int_XRF0"), m_nDev, nIO, nCh, nXCtlNum, 0, -1)
           Send(True)
       End If

       If bXCtlSlope = True Then
           ' The slope is the absolute offset from the handle's left edge in tens of pixels,
           ' capped at DatMax, and stored inverted. A 30-pixel drag with a maximum of 7 stores 4,
           ' so pulling farther lowers Int_XRS0 and gives a gentler roll-off.
           XoverSlope = (e.X - rectXCtl(nXCtlNum).Left) / 10
           If XoverSlope < 0 Then XoverSlope = XoverSlope * -1
           MaxBand = DatMax("Int_XRS0")
           If XoverSlope > MaxBand Then XoverSlope = MaxBand
           DatSet("Int_XRS0", hXCtl, DatMax("Int_XRS0") - XoverSlope)
           UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or &H4000&
           SendClear()
           SendAdd(DatInfo.GetModFromTitle("Int_XRS0"), m_nDev, nIO, nCh, nXCtlNum, 0, -1)
           Send(True)
       End If
   End Sub

   ''' <summary>
   ''' Clearing the drag flags returns GetEQPlot to full resolution, and Refresh repaints with it.
   ''' </summary>
   Private Sub PlotBox_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PlotBox.MouseUp
       m_bEQCtlFreq = False
       m_bEQCtlBW = False
       m_bXOverCtlFreq = False
       m_bXOverCtlSlope = False
       bEQCtlFreq = False
       bEQCtlBand = False
       bXCtlFreq = False
       bXCtlSlope = False
       PlotBox.Refresh()
   End Sub

   Private Sub PlotBox_PaddingChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PlotBox.PaddingChanged

   End Sub

   ''' <summary>
   ''' Returns True when any bit that affects the plot is set. &amp;H200, &amp;H800000000,
   ''' &amp;H400, &amp;H100 and &amp;H80 count for every EQ; the rest count only for input or only
   ''' for output EQ, as InputEQ selects. The &amp; suffix keeps &amp;H80000000 a positive Long;
   ''' without it the literal is a negative Integer, which widens to a mask with all high bits set.
   ''' </summary>
   Function CheckPlotUpdate(ByVal UpdateFlags As Long) As Boolean
       ' --- Update the Equalizer Plot IF necessary
       If (UpdateFlags And &H200) <> 0 Then Return True
       If (UpdateFlags And &H800000000&) <> 0 Then Return True
       If (UpdateFlags And &H400&) <> 0 Then Return True
       If (UpdateFlags And &H100&) <> 0 Then Return True
       If (UpdateFlags And &H80&) <> 0 Then Return True
       If InputEQ = True Then
           If (UpdateFlags And &H2000000) <> 0 Then Return True
           If (UpdateFlags And &H40000000) <> 0 Then Return True
           If (UpdateFlags And &H800000) <> 0 Then Return True
           If (UpdateFlags And &H1000000) <> 0 Then Return True
           If (UpdateFlags And &H20000000) <> 0 Then Return True
           If (UpdateFlags And &H80000000&) <> 0 Then Return True
           If (UpdateFlags And &H400000) <> 0 Then Return True
           If (UpdateFlags And &H100000000) <> 0 Then Return True
       Else
           If (UpdateFlags And &H1000&) <> 0 Then Return True
           If (UpdateFlags And &H4000000000) <> 0 Then Return True
           If (UpdateFlags And &H4000&) <> 0 Then Return True
           If (UpdateFlags And &H2000&) <> 0 Then Return True
       End If
       Return False
   End Function

   ''' <summary>
   ''' Ignored until Loaded. Card 0 addresses the input EQ by Chan, and card 1 the output EQ by Chan
   ''' - 8. The write is skipped while Updating is set, but bits &amp;H80 and &amp;H200 are raised
   ''' either way.
   ''' </summary>
   Private Sub cmbType1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbType1.SelectedIndexChanged, cmbType2.SelectedIndexChanged, cmbType3.SelectedIndexChanged, cmbType4.SelectedIndexChanged, cmbType5.SelectedIndexChanged, cmbType6.SelectedIndexChanged, cmbType7.SelectedIndexChanged, cmbType8.SelectedIndexChanged
       Dim i As Integer
       Dim EQIdx As ArrayList
       Dim Val As Integer
       Dim Validator As String
       If Loaded = False Then Exit Sub

       ' EQIdx is a five-slot address; every slot is -1 until device, card, channel and cluster
       ' are filled through the idx constants.
       EQIdx = New ArrayList
       For i = 0 To 4
           EQIdx.Add(-1)
       Next i
       EQIdx(idxDEVICE) = m_nDev
       If InputEQ = True Then
           EQIdx(idxCARD) = 0
           EQIdx(idxCHANNEL) = Chan
       Else
           EQIdx(idxCARD) = 1
           EQIdx(idxCHANNEL) = Chan - 8
       End If

       ' sender is late-bound, so SelectedIndex and TabIndex are resolved at run time.
       Val = sender.selectedindex
       If Updating = False Then
           ' Band index is TabIndex - 25, so these combos must keep consecutive TabIndex
           ' values starting at 25.
           EQIdx(idxCLUSTER) = sender.tabindex - 25
           Validator = "Int_EQT0"
           DatSet(FTYPid, EQIdx, Val)
       End If
       UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or &H80&
       UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or &H200&
       Exit Sub
     
   End Sub
   Private Sub cmbType2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbType2.SelectedIndexChanged
   End Sub
   ''' <summary>
   ''' Writes the chosen feedback filter type but raises no UpdatePlot bit.
   ''' </summary>
   Private Sub cmbFT1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFT1.SelectedIndexChanged, cmbFT2.SelectedIndexChanged, cmbFT3.SelectedIndexChanged, cmbFT4.SelectedIndexChanged, cmbFT5.SelectedIndexChanged, cmbFT6.SelectedIndexChanged, cmbFT7.SelectedIndexChanged, cmbFT8.SelectedIndexChanged
       Dim i As Integer
       Dim EQIdx As ArrayList
       Dim Val As Integer
       Dim Validator As String
       EQIdx = New ArrayList
       For i = 0 To 4
           EQIdx.Add(-1)
       Next i
       EQIdx(idxDEVICE) = m_nDev
       EQIdx(idxCARD) = 0
       EQIdx(idxCHANNEL) = Chan
       Val = sender.selectedindex
       If Updating = False Then
           Validator = "Int_FTYP"
           ' Band index is TabIndex - 60. This handler always targets io 0 and has no
           ' Loaded check.
           EQIdx(idxCLUSTER) = sender.tabindex - 60
           DatSet(150, EQIdx, Val)
       End If
   End Sub
 
   Public Sub UpdateNames()
   End Sub
   Private Sub setupimg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles setupimg.Click
       Exit Sub
   End Sub
   ''' <summary>
   ''' Resets the other cells' colours, highlights this one, remembers it in ActiveCell and CellObj,
   ''' selects its text and calls SetFader; d1_MouseDown and w1_MouseDown do the same.
   ''' </summary>
   Private Sub f1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles f1.MouseDown, f2.MouseDown, f3.MouseDown, f4.MouseDown, f5.MouseDown, f6.MouseDown, f7.MouseDown, f8.MouseDown
       ResetCellColors()
       sender.backcolor = CellBackColorOn
       ' ActiveCell comes from the Tag, and CLS_KeyDown offsets it by 50 to find
       ' the band.
       ActiveCell = sender.tag
       CellObj = sender
       sender.selectall()
       SetFader()

   End Sub
   Private Sub d1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles d1.MouseDown, d2.MouseDown, d3.MouseDown, d4.MouseDown, d5.MouseDown, d6.MouseDown, d7.MouseDown, d8.MouseDown
       ResetCellColors()
       sender.backcolor = CellBackColorOn
       ActiveCell = sender.tag
       CellObj = sender
       sender.selectall()
       SetFader()

   End Sub
   Private Sub w1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles w1.MouseDown, w2.MouseDown, w3.MouseDown, w4.MouseDown, w5.MouseDown, w6.MouseDown, w7.MouseDown, w8.MouseDown
       ResetCellColors()
       sender.backcolor = CellBackColorOn
       ActiveCell = sender.tag
       CellObj = sender
       sender.selectall()
       SetFader()

   End Sub

   ''' <summary>
   ''' Enter writes a slope from the typed text, and Up or Down steps the stored slope. Both address
   ''' card 1, channel Chan - 8, and raise &amp;H4000. The Ctrl key sets ControlDown, which doubles
   ''' the Up/Down step.
   ''' </summary>
   Private Sub CLS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CLS.KeyDown, CHS.KeyDown
       Dim isLinkwitzRiley As Boolean
       Dim i As Integer
       Dim EQIdx As ArrayList
       Dim Type, Setting As Integer
       Dim Validator As String

       If e.KeyCode = Keys.Enter Then
           Updating = False
           isLinkwitzRiley = False
           EQIdx = New ArrayList
           For i = 0 To 4
               EQIdx.Add(-1)
           Next i
           EQIdx(idxDEVICE) = m_nDev
           EQIdx(idxCARD) = 1
           EQIdx(idxCHANNEL) = Chan - 8
           Validator = "Int_XRT0"
           EQIdx(idxCLUSTER) = ActiveCell - 50
           Type = DatGet(Validator, EQIdx)
           ' When the crossover type is XTYPE_LR, only settings 1, 3, 5 and 7 are produced below.
           If Type = XTYPE.XTYPE_LR Then
               isLinkwitzRiley = True
           End If

           ' Update params
           If Updating = False Then
               GetXHandles(sender.tabindex - 50)
               Validator = "Int_XRS0"
               EQIdx(idxCLUSTER) = sender.tabindex - 50
               ' Val reads the leading number, which is rounded up to a multiple of 6 and stored
               ' as multiple / 6 - 1: 6 gives 0, 20 gives 3 and 48 gives 7. With XTYPE_LR it
               ' rounds up to a multiple of 12, so 20 also gives 3.
               If isLinkwitzRiley = False Then
                   If Val(sender.text) <= 6 Then
                       Type = 0
                   ElseIf Val(sender.text) <= 12 Then
                       Type = 1
                   ElseIf Val(sender.text) <= 18 Then
                       Type = 2
                   ElseIf Val(sender.text) <= 24 Then
                       Type = 3
                   ElseIf Val(sender.text) <= 30 Then
                       Type = 4
                   ElseIf Val(sender.text) <= 36 Then
                       Type = 5
                   ElseIf Val(sender.text) <= 42 Then
                       Type = 6
                   ElseIf Val(sender.text) <= 48 Then
                       Type = 7
                   End If
               Else
                   If Val(sender.text) <= 12 Then
                       Type = 1
                   ElseIf Val(sender.text) <= 24 Then
                       Type = 3
                   ElseIf Val(sender.text) <= 36 Then
                       Type = 5
                   ElseIf Val(sender.text) <= 48 Then
                       Type = 7
                   End If
               End If
               DatSet(129, EQIdx, Type)
               UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or &H4000&
           End If

           ' --- Should be up or down arrow key pressed
       ElseIf e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then

           EQIdx = New ArrayList

           ' Get current data
           isLinkwitzRiley = False
           For i = 0 To 4
               EQIdx.Add(-1)
           Next i
           EQIdx(idxDEVICE) = m_nDev
           EQIdx(idxCARD) = 1
           EQIdx(idxCHANNEL) = Chan - 8
           Validator = "Int_XRT0"
           EQIdx(idxCLUSTER) = ActiveCell - 50
           Setting = DatGet(Validator, EQIdx)
           If Setting = XTYPE.XTYPE_LR Then isLinkwitzRiley = True

           Validator = "Int_XRS0"
           EQIdx(idxCLUSTER) = ActiveCell - 50
           Setting = DatGet(Validator, EQIdx)
           Dim iStep As Integer
           ' Without LR the step is 1, or 2 while ControlDown is set, and the result is not
           ' clamped here. With LR, Up moves to the next of 3, 5, 7 and Down to the previous of 5,
           ' 3, 1, so 4 goes to 5 or 3, and 0 becomes 1.
           If isLinkwitzRiley = False Then
               If ControlDown = False Then
                   iStep = 1
               Else
                   iStep = 2
               End If
               If e.KeyCode = Keys.Up Then Setting += iStep
               If e.KeyCode = Keys.Down Then Setting -= iStep
           Else
               If e.KeyCode = Keys.Up Then
                   If Setting < 3 Then
                       Setting = 3
                   ElseIf Setting < 5 Then
                       Setting = 5
                   ElseIf Setting < 7 Then
                       Setting = 7
                   End If
               ElseIf e.KeyCode = Keys.Down Then
                   If Setting > 5 Then
                       Setting = 5
                   ElseIf Setting > 3 Then
                       Setting = 3
                   ElseIf Setting > 1 Then
                       Setting = 1
                   End If
               End If
               If Setting = 0 Then Setting = 1
           End If
           DatSet(129, EQIdx, Setting)
           UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or &H4000&
       ElseIf e.KeyCode = Keys.ControlKey Then
           ControlDown = True
       Else
           Updating = False

       End If

   End Sub

   ''' <summary>
   ''' Toggles bypass for all eight bands of the channel. The direction follows which Image
   ''' reference the button shows: it is Setting 1 when that is BPallimg.Image, and the button then
   ''' swaps to the other picture.
   ''' </summary>
   Private Sub bpALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bpALL.Click
       Dim i As Integer
       Dim EQIdx As ArrayList
       Dim Setting As Integer

       EQIdx = New ArrayList
       For i = 0 To 4
           EQIdx.Add(-1)
       Next i
       EQIdx(idxDEVICE) = m_nDev
       If Chan < 8 Then
           EQIdx(idxCARD) = 0
           EQIdx(idxCHANNEL) = Chan
       Else
           EQIdx(idxCARD) = 1
           EQIdx(idxCHANNEL) = Chan - 8
       End If

       If bpALL.Image Is BPallimg.Image Then
           Setting = 1
           bpALL.Image = BPallimg.BackgroundImage
       Else
           Setting = 0
           bpALL.Image = BPallimg.Image
       End If

       For i = 0 To 7
           EQIdx(idxCLUSTER) = i
           DatSet(85, EQIdx, Setting)
       Next

       UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or &H800000000
   End Sub

#Region "Private Variables"
#End Region

#Region "modifed"

   ''' <summary>
   ''' FaderMouseDown makes GetEQPlot compute every third pixel while a fader is held; the MouseUpp
   ''' handlers clear it and repaint at full resolution.
   ''' </summary>
   Private Sub Hfader2_MouseDownn() Handles Hfader2.MouseDownn
       FaderMouseDown = True

   End Sub

   Private Sub HFader1_MouseDownn() Handles HFader1.MouseDownn
       FaderMouseDown = True

   End Sub

   Private Sub HFader1_MouseUpp() Handles HFader1.MouseUpp
       FaderMouseDown = False
       PlotBox.Refresh()
   End Sub
   Private Sub Hfader2_MouseUpp() Handles Hfader2.MouseUpp
       FaderMouseDown = False
       PlotBox.Refresh()
   End Sub
#End Region

   ''' <summary>
   ''' Re-arms PlotBox_MouseMove, which clears bTimeOut each time it handles a move.
   ''' </summary>
   Private Sub PlotTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PlotTimer.Tick
       m_bTimeOut = True
       bTimeOut = True
   End Sub


   Private Sub f1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles f1.MouseClick, f2.MouseClick, f3.MouseClick, f4.MouseClick, f5.MouseClick, f6.MouseClick, f7.MouseClick, f8.MouseClick
       FirstClick = True
   End Sub
   Private Sub w1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles w1.MouseClick, w2.MouseClick, w3.MouseClick, w4.MouseClick, w5.MouseClick, w6.MouseClick, w7.MouseClick, w8.MouseClick
       FirstClick = True
   End Sub
   Private Sub d1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles d1.MouseClick, d2.MouseClick, d3.MouseClick, d4.MouseClick, d5.MouseClick, d6.MouseClick, d7.MouseClick, d8.MouseClick
       FirstClick = True
   End Sub
   ''' <summary>
   ''' Leaving a cell raises the same bit as the matching drag in PlotBox_MouseMove: w cells raise
   ''' &amp;H200 like the width drag, and d and f cells raise &amp;H100 and &amp;H400 like the level
   ''' and frequency drag.
   ''' </summary>
   Private Sub w1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles w1.LostFocus, w2.LostFocus, w3.LostFocus, w4.LostFocus, w5.LostFocus, w6.LostFocus, w7.LostFocus, w8.LostFocus
       UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or &H200
   End Sub
   Private Sub d1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles d1.LostFocus, d2.LostFocus, d3.LostFocus, d4.LostFocus, d5.LostFocus, d6.LostFocus, d7.LostFocus, d8.LostFocus
       UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or &H100
   End Sub
   Private Sub f1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles f1.LostFocus, f2.LostFocus, f3.LostFocus, f4.LostFocus, f5.LostFocus, f6.LostFocus, f7.LostFocus, f8.LostFocus
       UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or &H400
   End Sub

   Private Sub f1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles f1.MouseDoubleClick

   End Sub
   Private Sub CHS_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CHS.MouseClick
       FirstClick = True
   End Sub
End Class

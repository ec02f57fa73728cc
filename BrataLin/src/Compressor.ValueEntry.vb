' Handles the Compressor form's meter scale drawing, the choice of which channels show in the
' plot, and typed or arrow-key entry of threshold, attack, release and ratio. Each KeyDown handler
' builds a five-slot locator from m_nDev and the selected channel Chan. It writes one stored
' integer with DatSet, ORs one bit into UpdateScreen(m_nDev), repaints its own fader and sets
' UpsyncLoadedCompressor(m_nDev) to False. Arrow keys read the current value with DatGet and step
' it, while Enter converts the typed text to the stored scale without reading it first.
' ControlDown is shared by all four text boxes: a Ctrl KeyDown in any of them sets it, and a Ctrl
' KeyUp in any of them clears it, which enlarges arrow steps in the meantime.
Partial Public Class Compressor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws 15 tick marks 13 pixels apart beside Meter1, with one label per tick, using
    ''' Meter1.Left and Meter1.Top in Panel4's drawing coordinates. Ticks start 6 pixels below
    ''' Meter1.Top and labels start at Meter1.Top, so each label's top sits 6 pixels above its tick
    ''' and the 8-point text lines up roughly on it.
    ''' </summary>
    Private Sub Panel4_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel4.Paint
        Dim gre As New Pen(Color.Black, 1.0F)
        Dim n As Integer
        Dim xx As Integer
        Dim fw As Integer
        Dim ih As Integer
        fw = 3
        ih = 2
        xx = Meter1.Left + 20
        ' n = 0 to 14 gives 15 ticks. The last one is at Meter1.Top + 6 + 14 * 13 = Top + 188,
        ' which pairs with the fifteenth label at Top + 182.
        For n = 0 To 14
            e.Graphics.DrawLine(gre, xx, Meter1.Top + 6 + (n * 13), xx + fw, Meter1.Top + 6 + (n * 13))
        Next
        xx = Meter1.Left + 30
        Dim f As New Font("Arial", 8.0F)
        Dim myBrush As New SolidBrush(Color.Black)
        ' The label values are unevenly spaced (0.5 steps, then 1, then 2, ending at 23+), but
        ' they sit evenly 13 pixels apart on screen, one per tick. Adding or removing a label also
        ' means changing the tick loop count above.
        e.Graphics.DrawString("0.5", f, myBrush, xx, Meter1.Top + 0)
        e.Graphics.DrawString("1.0", f, myBrush, xx, Meter1.Top + 13)
        e.Graphics.DrawString("1.5", f, myBrush, xx, Meter1.Top + 26)
        e.Graphics.DrawString("2.0", f, myBrush, xx, Meter1.Top + 39)
        e.Graphics.DrawString("3.0", f, myBrush, xx, Meter1.Top + 52)
        e.Graphics.DrawString("4.0", f, myBrush, xx, Meter1.Top + 65)
        e.Graphics.DrawString("5.0", f, myBrush, xx, Meter1.Top + 78)
        e.Graphics.DrawString("6.0", f, myBrush, xx, Meter1.Top + 91)
        e.Graphics.DrawString("8.0", f, myBrush, xx, Meter1.Top + 104)
        e.Graphics.DrawString("10", f, myBrush, xx, Meter1.Top + 117)
        e.Graphics.DrawString("12", f, myBrush, xx, Meter1.Top + 130)
        e.Graphics.DrawString("14", f, myBrush, xx, Meter1.Top + 143)
        e.Graphics.DrawString("16", f, myBrush, xx, Meter1.Top + 156)
        e.Graphics.DrawString("20", f, myBrush, xx, Meter1.Top + 169)
        e.Graphics.DrawString("23+", f, myBrush, xx, Meter1.Top + 182)
        ' The pen, brush and font are created on every paint, so they are disposed here to release
        ' their drawing handles each time.
        myBrush.Dispose()
        f.Dispose()
        gre.Dispose()

    End Sub

    ''' <summary>
    ''' Shared by sixteen channel buttons plus Button17; each control's Tag is its 1-based channel
    ''' number, and View(Tag - 1) records whether that channel is shown. Tags below 9 use the input
    ''' images and the rest use the output images; for example, Tag 10 toggles View(9) with the
    ''' OutDown/OutUp images. sender is late-bound, so every listed control must expose Tag, Image
    ''' and BackColor at run time.
    ''' </summary>
    Private Sub IV1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IV1.Click, IV2.Click, IV3.Click, IV4.Click, IV5.Click, IV6.Click, IV7.Click, IV8.Click, OV1.Click, OV2.Click, OV3.Click, OV4.Click, OV5.Click, OV6.Click, OV7.Click, OV8.Click, Button17.Click
        If Not View(sender.tag - 1) Then
            View(sender.tag - 1) = True
            If sender.tag < 9 Then
                sender.image = InputDown.Image
            Else
                sender.image = OutDown.Image
            End If

        Else
            ' A shown channel is hidden only when it is not the selected channel Chan, so clicking
            ' the selected channel's button leaves it shown and unchanged.
            If Chan <> sender.tag - 1 Then
                View(sender.tag - 1) = False
                sender.backcolor = ButtonColorOff
                If sender.tag < 9 Then
                    sender.image = InputUp.Image
                Else
                    sender.image = OutUp.Image
                End If
            End If
        End If
        ' Repainting in both branches makes the plot reflect the updated View flags.
        CompPlot.Refresh()
    End Sub

    Private Sub Threshlbl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Threshlbl.Click
        ' Selecting all text on click lets a typed entry replace the old value before Enter is
        ' pressed.
        sender.selectall()
    End Sub

    Private Sub Threshlbl_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Threshlbl.GotFocus

    End Sub

    ''' <summary>
    ''' Threshold entry. Arrows step the stored value by 1, or by 4 with Ctrl held, which is 0.5 or
    ''' 2 on the slider scale because storage is in half steps. Worked example for Enter: typing -10
    ''' stores (-10 + 20) * 2 = 20 and typing 0 stores 40. CInt rounds halves to even, so -9.75
    ''' gives 20.5, which is stored as 20.
    ''' </summary>
    Private Sub Threshlbl_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Threshlbl.KeyDown
        Dim dataindex As New ArrayList
        Dim i As Integer
        Dim incr As Integer
        Dim d1 As Integer
        Dim datcode As String
        Dim newvalue As Integer
        ' determine data base index

        i = sender.TAG - 20 ' fader # from tag

        If e.KeyValue = Keys.Up Or e.KeyValue = Keys.Down Then
            ' All five locator slots start at -1, and any slot not assigned below keeps -1. The
            ' locator is rebuilt from the current Chan on every key press, so a channel change
            ' needs no other state here.
            For d1 = 0 To 4  ' initialize data locator for compressor stuff
                dataindex.Add(-1)
            Next d1
            dataindex(idxDEVICE) = m_nDev
            ' Channels 0-7 map to card 0 with the same channel number. Channels 8 and up map to
            ' card 1, renumbered from 0; for example, Chan 10 gives card 1, channel 2.
            If Chan < 8 Then
                dataindex(idxCARD) = 0
                dataindex(idxCHANNEL) = Chan
            Else
                dataindex(idxCARD) = 1 ' RATE
                dataindex(idxCHANNEL) = Chan - 8
            End If
            dataindex(idxCLUSTER) = 0 ' COMPRESS STUFF IS AT ZERO
            datcode = "Int_CMT0"
            ' DatGet reads by the text code, while DatSet below writes by the numeric code 40. The
            ' two must name the same item for the step to apply to the value just read.
            newvalue = DatGet(datcode, dataindex)
            If ControlDown Then
                incr = 4
            Else
                incr = 1
            End If
            ' The stored value changes by incr as computed; this handler applies no bounds to it.
            If e.KeyValue = Keys.Up Then newvalue += incr Else If e.KeyValue = Keys.Down Then newvalue -= incr
            DatSet(40, dataindex, newvalue)
            ' ORs in bit 15 (32768) of this device's UpdateScreen flags. Attack, release and ratio
            ' use bits 16, 17 and 18, so each handler adds only its own bit and leaves the others
            ' set.
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 32768L
            ThreshFad.Refresh()
            ' Both the arrow and the Enter branch set this flag to False for m_nDev after writing.
            UpsyncLoadedCompressor(m_nDev) = False
        ElseIf e.KeyValue = Keys.Enter Then
            ' sliders start at -20 but are stored in a 0-based integer database, in half steps
            newvalue = CInt((Val(sender.text) + 20) * 2)
            For d1 = 0 To 4  ' initialize data locator for compressor stuff
                dataindex.Add(-1)
            Next d1
            dataindex(idxDEVICE) = m_nDev
            If Chan < 8 Then
                dataindex(idxCARD) = 0
                dataindex(idxCHANNEL) = Chan
            Else
                dataindex(idxCARD) = 1 ' RATE
                dataindex(idxCHANNEL) = Chan - 8
            End If
            dataindex(idxCLUSTER) = 0 ' COMPRESS STUFF IS AT ZERO
            datcode = "Int_CMT0"
            DatSet(40, dataindex, newvalue)
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 32768L
            ThreshFad.Refresh()
            UpsyncLoadedCompressor(m_nDev) = False
        ElseIf e.KeyValue = Keys.ControlKey Then
            ' Pressing Ctrl on its own only sets ControlDown. Any of the four boxes' KeyUp clears
            ' it, since the flag is shared.
            ControlDown = True
        End If
    End Sub

    Private Sub Attacklbl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Attacklbl.Click
        sender.selectall()
    End Sub

    ''' <summary>
    ''' Attack entry; arrows step by 1, or by 4 with Ctrl. On Enter, typed values below 1.0 fall
    ''' into seven tenth-wide bins stored as 0-6. Values of 1.0 or more are rounded and offset by 6,
    ''' so stored indexes continue from 7 upward.
    ''' </summary>
    Private Sub Attacklbl_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Attacklbl.KeyDown
        Dim dataindex As New ArrayList
        Dim i As Integer
        Dim d1 As Integer
        Dim incr As Integer
        Dim datcode As String
        Dim newvalue As Integer
        ' determine data base index

        i = sender.tag - 20 ' fader # from tag

        If e.KeyValue = Keys.Up Or e.KeyValue = Keys.Down Then
            For d1 = 0 To 4  ' initialize data locator for compressor stuff
                dataindex.Add(-1)
            Next d1
            dataindex(idxDEVICE) = m_nDev
            If Chan < 8 Then
                dataindex(idxCARD) = 0
                dataindex(idxCHANNEL) = Chan
            Else
                dataindex(idxCARD) = 1 ' RATE
                dataindex(idxCHANNEL) = Chan - 8
            End If
            dataindex(idxCLUSTER) = 0 ' COMPRESS STUFF IS AT ZERO
            datcode = "Int_CMA0"
            newvalue = DatGet(datcode, dataindex)
            If ControlDown Then
                incr = 4
            Else
                incr = 1
            End If
            If e.KeyValue = Keys.Up Then newvalue += incr Else If e.KeyValue = Keys.Down Then newvalue -= incr
            DatSet(41, dataindex, newvalue)
            ' Sets bit 16 (65536) of the device's UpdateScreen flags for attack.
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 65536L
            AttackFad.Refresh()
            UpsyncLoadedCompressor(m_nDev) = False
        ElseIf e.KeyValue = Keys.Enter Then
            ' Examples: 0.35 gives 0, 0.45 gives 1 and 0.95 gives 6. Negative or non-numeric text,
            ' for which Val returns 0, lands in the first bin and stores 0.
            If Val(sender.text) < 1.0 Then
                Select Case Val(sender.text)
                    Case Is < 0.4
                        newvalue = 0
                    Case Is < 0.5
                        newvalue = 1
                    Case Is < 0.6
                        newvalue = 2
                    Case Is < 0.7
                        newvalue = 3
                    Case Is < 0.8
                        newvalue = 4
                    Case Is < 0.9
                        newvalue = 5
                    Case Is < 1.0
                        newvalue = 6
                End Select
            Else
                ' Assigning the Double to an Integer rounds halves to even, so 2.5 becomes 2 and
                ' 3.5 becomes 4 before the offset; for example, typing 3 stores 3 + 6 = 9.
                newvalue = Val(sender.text)
                newvalue += 6 ' add offset
            End If
            For d1 = 0 To 4  ' initialize data locator for compressor stuff
                dataindex.Add(-1)
            Next d1
            dataindex(idxDEVICE) = m_nDev
            If Chan < 8 Then
                dataindex(idxCARD) = 0
                dataindex(idxCHANNEL) = Chan
            Else
                dataindex(idxCARD) = 1 ' RATE
                dataindex(idxCHANNEL) = Chan - 8
            End If
            dataindex(idxCLUSTER) = 0 ' COMPRESS STUFF IS AT ZERO
            datcode = "Int_CMA0"

            DatSet(41, dataindex, newvalue)
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 65536L
            AttackFad.Refresh()
            UpsyncLoadedCompressor(m_nDev) = False
        ElseIf e.KeyValue = Keys.ControlKey Then
            ControlDown = True
        End If
    End Sub

    Private Sub Rellbl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rellbl.Click
        sender.selectall()
    End Sub

    ''' <summary>
    ''' Release entry; arrows step the stored value by 1, or by 2 with Ctrl, before any conversion
    ''' back to the displayed scale.
    ''' </summary>
    Private Sub Rellbl_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Rellbl.KeyDown
        Dim dataindex As New ArrayList
        Dim i As Integer
        Dim d1 As Integer
        Dim incr As Integer
        Dim datcode As String
        Dim newvalue As Integer
        ' determine data base index

        i = sender.tag - 20 ' fader # from tag

        If e.KeyValue = Keys.Up Or e.KeyValue = Keys.Down Then
            For d1 = 0 To 4  ' initialize data locator for compressor stuff
                dataindex.Add(-1)
            Next d1
            dataindex(idxDEVICE) = m_nDev
            If Chan < 8 Then
                dataindex(idxCARD) = 0
                dataindex(idxCHANNEL) = Chan
            Else
                dataindex(idxCARD) = 1 ' RATE
                dataindex(idxCHANNEL) = Chan - 8
            End If
            dataindex(idxCLUSTER) = 0 ' COMPRESS STUFF IS AT ZERO
            datcode = "Int_CMR0"
            newvalue = DatGet(datcode, dataindex)
            If ControlDown Then
                incr = 2
            Else
                incr = 1
            End If
            If e.KeyValue = Keys.Up Then newvalue += incr Else If e.KeyValue = Keys.Down Then newvalue -= incr
            DatSet(42, dataindex, newvalue)
            ' Sets bit 17 (131072) of the device's UpdateScreen flags for release.
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 131072L
            RelFad.Refresh()
            UpsyncLoadedCompressor(m_nDev) = False
        ElseIf e.KeyValue = Keys.Enter Then
            ' Release is stored on a square-root scale: an entry v becomes sqrt(v + 1) - 1,
            ' rounded, so 99 gives 9, 24 gives 4 and 0 gives 0. An entry below -1 is taken
            ' as -1.
            newvalue = CInt(Math.Sqrt(Math.Max(Val(sender.text) + 1.0, 0.0)) - 1.0)
            For d1 = 0 To 4  ' initialize data locator for compressor stuff
                dataindex.Add(-1)
            Next d1
            dataindex(idxDEVICE) = m_nDev
            If Chan < 8 Then
                dataindex(idxCARD) = 0
                dataindex(idxCHANNEL) = Chan
            Else
                dataindex(idxCARD) = 1 ' RATE
                dataindex(idxCHANNEL) = Chan - 8
            End If
            dataindex(idxCLUSTER) = 0 ' COMPRESS STUFF IS AT ZERO
            datcode = "Int_CMR0"

            DatSet(42, dataindex, newvalue)
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 131072L
            RelFad.Refresh()
            UpsyncLoadedCompressor(m_nDev) = False
        ElseIf e.KeyValue = Keys.ControlKey Then
            ControlDown = True
        End If
    End Sub

    ''' <summary>
    ''' Clears the shared ControlDown when Ctrl is released while the release box has focus.
    ''' </summary>
    Private Sub Rellbl_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Rellbl.KeyUp
        If e.KeyValue = Keys.ControlKey Then
            ControlDown = False
        End If
    End Sub

    Private Sub Rellbl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rellbl.TextChanged

    End Sub

    Private Sub Ratiolbl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ratiolbl.Click
        sender.selectall()
    End Sub

    ''' <summary>
    ''' Ratio entry; arrows step by 1, or by 2 with Ctrl. Enter stores the typed ratio minus one, so
    ''' 4 stores 3 and 1 stores 0. CInt rounds halves to even, so 3.5 gives 2.5, which is stored as
    ''' 2.
    ''' </summary>
    Private Sub Ratiolbl_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Ratiolbl.KeyDown
        Dim dataindex As New ArrayList
        Dim i As Integer
        Dim d1 As Integer
        Dim incr As Integer
        Dim datcode As String
        Dim newvalue As Integer
        ' determine data base index

        i = sender.tag - 20 ' fader # from tag

        If e.KeyValue = Keys.Up Or e.KeyValue = Keys.Down Then
            For d1 = 0 To 4  ' initialize data locator for compressor stuff
                dataindex.Add(-1)
            Next d1
            dataindex(idxDEVICE) = m_nDev
            If Chan < 8 Then
                dataindex(idxCARD) = 0
                dataindex(idxCHANNEL) = Chan
            Else
                dataindex(idxCARD) = 1 ' RATE
                dataindex(idxCHANNEL) = Chan - 8
            End If
            dataindex(idxCLUSTER) = 0 ' COMPRESS STUFF IS AT ZERO
            datcode = "Int_CMX0"
            newvalue = DatGet(datcode, dataindex)
            If ControlDown Then
                incr = 2
            Else
                incr = 1
            End If
            If e.KeyValue = Keys.Up Then newvalue += incr Else If e.KeyValue = Keys.Down Then newvalue -= incr
            DatSet(43, dataindex, newvalue)
            ' Sets bit 18 (262144) of the device's UpdateScreen flags for ratio.
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 262144L
            RatioFad.Refresh()
            UpsyncLoadedCompressor(m_nDev) = False
        ElseIf e.KeyValue = Keys.Enter Then
            ' Val reads leading numeric text only, so "4:1" gives 4 and stores 3; empty text gives
            ' 0 and stores -1.
            newvalue = CInt(Val(sender.text) - 1.0)
            For d1 = 0 To 4  ' initialize data locator for compressor stuff
                dataindex.Add(-1)
            Next d1
            dataindex(idxDEVICE) = m_nDev
            If Chan < 8 Then
                dataindex(idxCARD) = 0
                dataindex(idxCHANNEL) = Chan
            Else
                dataindex(idxCARD) = 1 ' RATE
                dataindex(idxCHANNEL) = Chan - 8
            End If
            dataindex(idxCLUSTER) = 0 ' COMPRESS STUFF IS AT ZERO
            datcode = "Int_CMX0"

            DatSet(43, dataindex, newvalue)
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 262144L
            RatioFad.Refresh()
            UpsyncLoadedCompressor(m_nDev) = False
        ElseIf e.KeyValue = Keys.ControlKey Then
            ControlDown = True
        End If
    End Sub

    ''' <summary>
    ''' Clears the shared ControlDown when Ctrl is released in the threshold box, so later arrow
    ''' presses in any box go back to single steps.
    ''' </summary>
    Private Sub Threshlbl_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Threshlbl.KeyUp
        If e.KeyValue = Keys.ControlKey Then
            ControlDown = False
        End If

    End Sub

    ''' <summary>
    ''' Clears ControlDown when Ctrl is released in the ratio box, the same as the other boxes do.
    ''' </summary>
    Private Sub Ratiolbl_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Ratiolbl.KeyUp
        If e.KeyValue = Keys.ControlKey Then
            ControlDown = False
        End If

    End Sub

    ''' <summary>
    ''' Clears ControlDown when Ctrl is released in the attack box, which ends its larger step of 4.
    ''' </summary>
    Private Sub Attacklbl_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Attacklbl.KeyUp
        If e.KeyValue = Keys.ControlKey Then
            ControlDown = False
        End If

    End Sub

    Private Sub Threshlbl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Threshlbl.TextChanged

    End Sub

    Private Sub RelFad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RelFad.Load

    End Sub

    Private Sub RatioFad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RatioFad.Load

    End Sub

End Class

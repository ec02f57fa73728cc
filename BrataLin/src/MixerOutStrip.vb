''' <summary>
''' Draws one output mixer strip by hand from bitmap resources: five function buttons, an
''' output-select grid, a fifteen-segment level meter, a gain knob in a tray, mute and polarity
''' toggles, a channel number and a renameable name, plus the cmb1 group list and GainVal gain box.
''' Load fills the bitmaps and layout arrays, so drawing before it would find them Nothing. Mouse
''' and key handlers change private state, redraw only the touched region through CreateGraphics,
''' and raise events carrying ChanIndex. The owner pushes state back through the Set properties,
''' which redraw without raising events except the group setters, whose cmb1 index change raises
''' GroupChanged. Paint redraws everything from the same fields.
''' </summary>
Public Class MixerOutStrip

    ''' <summary>
    ''' Values run 0 to 4 in drawing order from the top, matching the indexes of ButtonLabel,
    ''' ButtonText and ButtonDown as Load fills them (0 EQ, 1 XOVR, 2 DLY, 3 COMP, 4 MIX).
    ''' </summary>
    Public Enum ButtonTextI
        EQ
        Xover
        DLY
        Comp
        Mix
    End Enum
    ''' <summary>
    ''' Value is the 0..220 slider value, shown as Value/4 - 40 with two decimals. It is sent both
    ''' while dragging the knob and from the GainVal keys, and the key path does not hold it to that
    ''' span.
    ''' </summary>
    Public Event valuechange(ByVal Index As Integer, ByVal Value As Integer)
    ''' <summary>
    ''' These click events are raised from the button band in MouseClick, each carrying ChanIndex so
    ''' the owner knows which strip was hit.
    ''' </summary>
    Public Event MixClick(ByVal Index As Integer)
    Public Event DelayClick(ByVal Index As Integer)
    Public Event EQClick(ByVal Index As Integer)
    Public Event CompClick(ByVal Index As Integer)
    Public Event FBXClick(ByVal Index As Integer)
    Public Event NameChanged(ByVal Index As Integer, ByVal Value As String)
    ''' <summary>
    ''' ChanNum is the 0-based output slot (0..7, so output 1 is 0) and State is the value OutState
    ''' holds after the toggle.
    ''' </summary>
    Public Event ChanSelChanged(ByVal Index As Integer, ByVal ChanNum As Integer, ByVal State As Boolean)
    ''' <summary>
    ''' val is Muted after the toggle, so 1 for a newly muted strip and 0 for unmuted.
    ''' </summary>
    Public Event MuteClick(ByVal Index As Integer, ByVal val As Integer)
    Public Event PolarityClick(ByVal Index As Integer, ByVal val As Integer)
    ''' <summary>
    ''' val is cmb1.SelectedIndex, which is -1 with nothing selected; after ClearGroups, index 0 is
    ''' the NONE entry.
    ''' </summary>
    Public Event GroupChanged(ByVal Index As Integer, ByVal val As Integer)
    Public Event ExitingGain(ByVal index As Integer)

    Dim Erased As Boolean
    Dim EnteringValue As Boolean = False
    Dim TempValue As Single
    Dim TempValueString As String
    ''' <summary>
    ''' The per-button arrays have seven slots, but Paint and RefreshButtons draw only indexes 0..4.
    ''' ButtonLabel holds the caption and ButtonText the small value line under it.
    ''' </summary>
    Private ButtonText(6) As String
    Private ButtonLocationY(6) As Integer
    Private ButtonLabel(6) As String
    ''' <summary>
    ''' Only COMP has a nonzero offset after Load, which shifts its caption 5 px left.
    ''' </summary>
    Private ButtonLabelOffset(6) As Integer
    Private ButtonDown(6) As Boolean
    ''' <summary>
    ''' Buttons are 48x36 at X 6 with a 2 px gap. Load reads ButtonTop once to place the first
    ''' button, and Paint then overwrites it with each button's Y, leaving the last one's.
    ''' </summary>
    Private ButtonWidth As Integer = 48
    Private ButtonHeight As Integer = 36
    Private ButtonTop As Integer = 4
    Private ButtonLeft As Integer = 6
    Private ButtonSpace As Integer = 2
    Private LabelSize As Integer = 10
    Private ValueSize As Integer = 7
    Private LabelColor As Color = Color.Silver
    Private ValueColor As Color = Color.WhiteSmoke
    Private BTextY(6) As Integer
    Private BTextX As Integer = 10

    ''' <summary>
    ''' OutText is the padded gain text that RefreshKnob copies into GainVal. It starts as "0.00"
    ''' and changes only through a knob drag or SetValue.
    ''' </summary>
    Dim OutText As String = "0.00"
    Dim OutTextX As Integer = 4
    Dim OutTextY As Integer = 306
    Dim OutTextH As Integer = 18
    Dim OutTextW As Integer = 54
    Dim OutTextOffsetX As Integer = 4
    Dim OutTextOffsetY As Integer = 2
    ''' <summary>
    ''' Tray rectangle spans X 17..59 and Y 329..507. Paint clears it and draws the tray, and
    ''' RefreshKnob repaints it to erase the old knob.
    ''' </summary>
    Dim TrayX As Integer = 17
    Dim TrayY As Integer = 329
    Dim TrayW As Integer = 42
    Dim TrayH As Integer = 178
    Dim ControlDown As Boolean
    Private ButtonImage, ButtonDownImage, MuteImage, MuteDown, PolPlus, PolMinus As Bitmap
    ''' <summary>
    ''' Meter1 to Meter15 are the fifteen segment images from bottom to top; the top two use the
    ''' yellow and red images, and MeterOff is the unlit segment.
    ''' </summary>
    Private Meter1, Meter2, Meter3, Meter4, Meter5, Meter6, Meter7, Meter8 As Bitmap
    Private Meter9, Meter10, Meter11, Meter12, Meter13, Meter14, Meter15, MeterOff As Bitmap
    Private Tray, GreyBG As Bitmap
    ''' <summary>
    ''' Meter segments are 8x8 at X 5. The bottom segment is at Y 478 and each next one is
    ''' MeterSpace (9) px higher.
    ''' </summary>
    Private MeterX As Integer = 5
    Private MeterH As Integer = 8
    Private MeterW As Integer = 8
    ''' <summary>
    ''' After Load, MeterY(i) = 478 - 9*i, so MeterY(14) = 352 is the top segment. MeterY(15) = 343
    ''' is computed but no segment is drawn there.
    ''' </summary>
    Private MeterY(15) As Integer
    Private MeterStartY As Integer = 478
    Private MeterSpace As Integer = 9
    ''' <summary>
    ''' MeterVal is the count of lit segments for Paint: 0 leaves all dark, and any value outside
    ''' 0..14 lights all fifteen (see the chain in Paint).
    ''' </summary>
    Private MeterVal As Integer = 0
    Private Chan1On, Chan2On, Chan3On, Chan4On, Chan5On, Chan6On, Chan7On, Chan8On As Bitmap
    Private Chan1Off, Chan2Off, Chan3Off, Chan4Off, Chan5Off, Chan6Off, Chan7Off, Chan8Off As Bitmap
    Private Knob As Bitmap
    ''' <summary>
    ''' Output buttons form a 2x4 grid of 23x21 cells. The left column at X 6 holds outputs 1, 3, 5,
    ''' 7 and the right at X 31 holds 2, 4, 6, 8, with rows at Y 218, 241, 263 and 284.
    ''' </summary>
    Private Chan1X As Integer = 6
    Private Chan1Y As Integer = 218
    Private Chan2X As Integer = 31
    Private Chan2Y As Integer = 218
    Private Chan3X As Integer = 6
    Private Chan3Y As Integer = 241
    Private Chan4X As Integer = 31
    Private Chan4Y As Integer = 241
    Private Chan5X As Integer = 6
    Private Chan5Y As Integer = 263
    Private Chan6X As Integer = 31
    Private Chan6Y As Integer = 263
    Private Chan7X As Integer = 6
    Private Chan7Y As Integer = 284
    Private Chan8X As Integer = 31
    Private Chan8Y As Integer = 284
    Private ChanH As Integer = 21
    Private ChanW As Integer = 23

    ''' <summary>
    ''' KnobTop is the knob's centre Y, not its top: Paint and RefreshKnob draw the knob from
    ''' KnobTop - KnobHeight/2. The starting value 348 is changed by a drag or SetValue.
    ''' </summary>
    Private KnobTop As Integer = 348
    Private KnobLeft As Integer = 35
    Private KnobWidth As Integer = 19
    Private KnobHeight As Integer = 41
    Private KnobMouse As Boolean = False
    ''' <summary>
    ''' MouseMove keeps the knob's top edge at or below 332 and tests its bottom edge against 472
    ''' plus the knob bitmap height.
    ''' </summary>
    Private KnobMax As Integer = 332
    Private KnobMin As Integer = 472
    ''' <summary>
    ''' Mute (right) and polarity (left) toggles are 23x21 cells side by side at Y 508, hit-tested
    ''' with the same rectangles they are drawn in.
    ''' </summary>
    Private MuteX As Integer = 33
    Private MuteY As Integer = 508
    Private MuteW As Integer = 23
    Private MuteH As Integer = 21
    Private PolX As Integer = 5
    Private PolY As Integer = 508
    Private PolW As Integer = 23
    Private PolH As Integer = 21
    ''' <summary>
    ''' The channel number is drawn at (20,192). The name box at (4,530), 53x20, is both filled
    ''' black for the name and hit-tested for renaming.
    ''' </summary>
    Private ChanNumX As Integer = 20
    Private ChanNumY As Integer = 192
    Private ChanNameX As Integer = 4
    Private ChanNameY As Integer = 530
    Private ChanNameW As Integer = 53
    Private ChanNameH As Integer = 20
    ''' <summary>
    ''' ChanView is how many output buttons get drawn. Outputs 1 and 2 are always drawn and output n
    ''' (n &gt; 2) only when ChanView &gt; n - 1, so the default 8 shows all eight.
    ''' </summary>
    Private ChanView As Integer = 8
    Private mouse1 As Boolean
    Private startingX As Integer
    Private startingY As Integer
    ''' <summary>
    ''' OldY is the reference Y for the next drag delta. ChannelNumber is the number shown on the
    ''' strip, set only through SetCnum, and its parity picks the tray image.
    ''' </summary>
    Private OldY, ChannelNumber As Integer
    ''' <summary>
    ''' The slider value spans minimum..maximum (0..220). MouseMove recomputes range and SetValue
    ''' divides by it, so the two mappings share this span.
    ''' </summary>
    Private maximum As Long = 220
    Private minimum As Long = 0
    Private range As Long = 220
    ''' <summary>
    ''' OutState(0..7) holds the on/off state of outputs 1..8. Slot 8 exists but is never drawn or
    ''' hit-tested.
    ''' </summary>
    Private OutState(8) As Boolean
    ''' <summary>
    ''' Clicks keep Muted and Polarity at 0 or 1, but SetMute and SetPolarity store any integer;
    ''' drawing shows the pressed or negative image for anything nonzero.
    ''' </summary>
    Private Muted As Integer
    Private ChannelName As String
    Private InChan As Boolean
    Private SliderValue As Integer
    ''' <summary>
    ''' ChanIndex is what every event reports to the owner, set through Index; it is kept apart from
    ''' the displayed ChannelNumber.
    ''' </summary>
    Private ChanIndex As Integer
    Private Polarity As Integer
    Private Button As Integer
    ''' <summary>
    ''' Runs once when the control loads: it fetches every bitmap and computes the button and meter
    ''' positions. Drawing code depends on these, so nothing should paint before it.
    ''' </summary>
    Private Sub MixerStrip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        ButtonImage = My.Resources.Images.Out_Mix_Button_Down
        ButtonDownImage = My.Resources.Images.Out_Mix_Button_Up
        MuteImage = My.Resources.Images.INPUT___mute___off
        MuteDown = My.Resources.Images.INPUT___mute___on
        PolPlus = My.Resources.Images.output_pol_plus
        PolMinus = My.Resources.Images.output_pol_neg2
        Meter1 = My.Resources.Images.green_01
        Meter2 = My.Resources.Images.green_02
        Meter3 = My.Resources.Images.green_03
        Meter4 = My.Resources.Images.green_04
        Meter5 = My.Resources.Images.green_05
        Meter6 = My.Resources.Images.green_06
        Meter7 = My.Resources.Images.green_07
        Meter8 = My.Resources.Images.green_08
        Meter9 = My.Resources.Images.green_09
        Meter10 = My.Resources.Images.green_10
        Meter11 = My.Resources.Images.green_11
        Meter12 = My.Resources.Images.green_12
        Meter13 = My.Resources.Images.green_13
        Meter14 = My.Resources.Images.yellow
        Meter15 = My.Resources.Images.red
        MeterOff = My.Resources.Images.MeterOff

        Chan1On = My.Resources.Images.OUTPUT___1___on
        Chan2On = My.Resources.Images.OUTPUT___2___on
        Chan3On = My.Resources.Images.OUTPUT___3___on
        Chan4On = My.Resources.Images.OUTPUT___4___on
        Chan5On = My.Resources.Images.OUTPUT___5___on
        Chan6On = My.Resources.Images.OUTPUT___6___on
        Chan7On = My.Resources.Images.OUTPUT___7___on
        Chan8On = My.Resources.Images.OUTPUT___8___on

        Chan1Off = My.Resources.Images.OUTPUT___1___off
        Chan2Off = My.Resources.Images.OUTPUT___2___off
        Chan3Off = My.Resources.Images.OUTPUT___3___off
        Chan4Off = My.Resources.Images.OUTPUT___4___off
        Chan5Off = My.Resources.Images.OUTPUT___5___off
        Chan6Off = My.Resources.Images.OUTPUT___6___off
        Chan7Off = My.Resources.Images.OUTPUT___7___off
        Chan8Off = My.Resources.Images.OUTPUT___8___off

        GreyBG = My.Resources.Images.mixstrip_out_new_light
        Knob = My.Resources.Images.sliderknob
        Tray = My.Resources.Images.traynewdark2
        ' Each button sits ButtonHeight + 2 = 38 px below the previous one: 4, 42, 80, 118, 156,
        ' so the five-button band ends at 156 + 36 = 192. Slot 5 gets 194 but holds no button.
        ButtonLocationY(0) = ButtonTop
        ButtonLocationY(1) = ButtonLocationY(0) + 2 + ButtonHeight
        ButtonLocationY(2) = ButtonLocationY(1) + 2 + ButtonHeight
        ButtonLocationY(3) = ButtonLocationY(2) + 2 + ButtonHeight
        ButtonLocationY(4) = ButtonLocationY(3) + 2 + ButtonHeight
        ButtonLocationY(5) = ButtonLocationY(4) + 2 + ButtonHeight
        For i = 0 To 5
            ButtonDown(i) = False
            ButtonText(i) = "0.00"
            BTextY(i) = ButtonLocationY(i) + 10
        Next
        Muted = 0
        ' MIX is left with no value line; the other four start at "0.00" until their Set property
        ' changes them.
        ButtonText(4) = ""
        ButtonLabel(0) = "  EQ"
        ButtonLabel(2) = " DLY"
        ButtonLabel(3) = " COMP"
        ButtonLabel(4) = " MIX"
        ButtonLabel(1) = "XOVR"
        ButtonLabelOffset(0) = 0
        ButtonLabelOffset(2) = 0
        ButtonLabelOffset(3) = -5
        ButtonLabelOffset(4) = 0
        ButtonLabelOffset(1) = 0
        ' Meter positions are built upward from the bottom segment, each MeterSpace above the
        ' last.
        MeterY(0) = MeterStartY
        For i = 1 To 15
            MeterY(i) = MeterY(i - 1) - MeterSpace
        Next i

    End Sub
    ''' <summary>
    ''' The assigned string is ignored. Setting it clears EnteringValue and forces a synchronous
    ''' repaint through Refresh.
    ''' </summary>
    Public WriteOnly Property EnterValueOff() As String
        Set(ByVal value As String)
            EnteringValue = False
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Left clicks are routed by region in a fixed order: name box, button band, mute, polarity,
    ''' then the output grid. A click that matches none of them only moves focus.
    ''' </summary>
    Private Sub MixerStrip_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        Dim ChannelName2 As String
        Dim g As Graphics
        ' Every click, even outside any region, moves focus to GainVal and clears its selection,
        ' so later Up, Down, Enter and Ctrl keys reach the GainVal handlers.
        GainVal.Focus()
        GainVal.DeselectAll()
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If e.X > ChanNameX And e.X < (ChanNameX + ChanNameW) And e.Y > ChanNameY And e.Y < ChanNameY + ChanNameH Then
                ' Asks again until the reply has at most six characters. An empty reply also
                ' passes the check and becomes the name.
                Do
                    ChannelName2 = InputBox("Enter New Name for Channel " & ChannelNumber, "Channel Name", ChannelName)
                    If Len(ChannelName2) <= 6 Then Exit Do
                    MsgBox("Channel name is limited to 6 characters!")
                Loop
                ChannelName = ChannelName2
                ' Only the name box is cleared and redrawn at once, clipped so the black fill does
                ' not spill onto the strip.
                g = CreateGraphics()
                g.Clip = New Region(New Rectangle(ChanNameX, ChanNameY, ChanNameW, ChanNameH))
                g.Clear(Color.Black)
                DrawText(g, ChannelName, 10, Color.White, ChanNameX, ChanNameY)
                g.Dispose()
                ' NameChanged comes only from this user edit; SetChannelName updates the name
                ' without raising it.
                RaiseEvent NameChanged(ChanIndex, ChannelName)

            ElseIf e.Y > ButtonLocationY(0) And e.Y < (ButtonLocationY(4) + ButtonHeight) Then
                If e.Y < ButtonLocationY(1) Then
                    RaiseEvent EQClick(ChanIndex)
                ElseIf e.Y < ButtonLocationY(2) Then
                    RaiseEvent EQClick(ChanIndex)
                ElseIf e.Y < ButtonLocationY(3) Then
                    RaiseEvent DelayClick(ChanIndex)
                ElseIf e.Y < ButtonLocationY(4) Then
                    RaiseEvent CompClick(ChanIndex)
                Else
                    RaiseEvent MixClick(ChanIndex)
                End If
            ElseIf e.X > MuteX And e.X < MuteX + MuteW And e.Y > MuteY And e.Y < MuteY + MuteH Then
                ' Toggles between 0 and 1; a value of 3 set through SetMute becomes (1 + 3) Mod 2
                ' = 0. The event goes out before the redraw.
                Muted = (1 + Muted) Mod 2
                RaiseEvent MuteClick(ChanIndex, Muted)
                RefreshMute()
            ElseIf e.X > PolX And e.X < PolX + PolW And e.Y > PolY And e.Y < PolY + PolH Then
                ' Same 0/1 toggle as mute, followed by an event and an immediate redraw of the
                ' polarity cell.
                Polarity = (1 + Polarity) Mod 2
                RaiseEvent PolarityClick(ChanIndex, Polarity)
                RefreshPolarity()
            ElseIf e.X > Chan1X And e.X < Chan2X + ChanW And e.Y > Chan1Y And e.Y < Chan8Y + ChanH Then
                If e.X < Chan2X Then
                    If e.Y < Chan4Y Then
                        If OutState(0) Then
                            OutState(0) = False
                            RaiseEvent ChanSelChanged(ChanIndex, 0, False)
                        Else
                            OutState(0) = True
                            RaiseEvent ChanSelChanged(ChanIndex, 0, True)
                        End If
                    ElseIf e.Y < Chan6Y Then
                        If OutState(2) Then
                            OutState(2) = False
                            RaiseEvent ChanSelChanged(ChanIndex, 2, False)
                        Else
                            OutState(2) = True
                            RaiseEvent ChanSelChanged(ChanIndex, 2, True)
                        End If

                    ElseIf e.Y < Chan8Y Then
                        If OutState(4) Then
                            OutState(4) = False
                            RaiseEvent ChanSelChanged(ChanIndex, 4, False)
                        Else
                            OutState(4) = True
                            RaiseEvent ChanSelChanged(ChanIndex, 4, True)
                        End If
                    Else
                        If OutState(6) Then
                            OutState(6) = False
                            RaiseEvent ChanSelChanged(ChanIndex, 6, False)
                        Else
                            OutState(6) = True
                            RaiseEvent ChanSelChanged(ChanIndex, 6, True)
                        End If
                    End If
                Else
                    If e.Y < Chan4Y Then
                        If OutState(1) Then
                            OutState(1) = False
                            RaiseEvent ChanSelChanged(ChanIndex, 1, False)
                        Else
                            OutState(1) = True
                            RaiseEvent ChanSelChanged(ChanIndex, 1, True)
                        End If
                    ElseIf e.Y < Chan6Y Then
                        If OutState(3) Then
                            OutState(3) = False
                            RaiseEvent ChanSelChanged(ChanIndex, 3, False)
                        Else
                            OutState(3) = True
                            RaiseEvent ChanSelChanged(ChanIndex, 3, True)
                        End If

                    ElseIf e.Y < Chan8Y Then
                        If OutState(5) Then
                            OutState(5) = False
                            RaiseEvent ChanSelChanged(ChanIndex, 5, False)
                        Else
                            OutState(5) = True
                            RaiseEvent ChanSelChanged(ChanIndex, 5, True)
                        End If
                    Else
                        If OutState(7) Then
                            OutState(7) = False
                            RaiseEvent ChanSelChanged(ChanIndex, 7, False)
                        Else
                            OutState(7) = True
                            RaiseEvent ChanSelChanged(ChanIndex, 7, True)
                        End If
                    End If

                End If

                ' All output cells are redrawn after any toggle, not only the one that changed.
                RefreshChanButtons()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles the press visuals and the knob grab. MouseClick, which raises the button events,
    ''' arrives after MouseUp has already redrawn the buttons as released.
    ''' </summary>
    Private Sub MixerStrip_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If e.Y > ButtonLocationY(0) And e.Y < (ButtonLocationY(4) + ButtonHeight) Then
                If e.Y < ButtonLocationY(1) Then
                    ButtonDown(0) = True
                ElseIf e.Y < ButtonLocationY(2) Then
                    ButtonDown(1) = True
                ElseIf e.Y < ButtonLocationY(3) Then
                    ButtonDown(2) = True
                ElseIf e.Y < ButtonLocationY(4) Then
                    ButtonDown(3) = True
                Else
                    ButtonDown(4) = True
                End If
                RefreshButtons()
            ElseIf e.Y > KnobTop - KnobHeight And e.Y < KnobTop + KnobHeight And e.X > KnobLeft And e.X < KnobLeft + KnobWidth Then
                OldY = e.Y
                KnobMouse = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves the knob only while a grab from MouseDown is active, then turns its position into a
    ''' slider value, raises valuechange and redraws the tray and GainVal.
    ''' </summary>
    Private Sub MixerStrip_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If KnobMouse Then
            Dim TempValString As String
            Dim TempKnobTop As Integer
            ' The new centre is the old one moved by the pointer's travel since OldY.
            TempKnobTop = KnobTop + (e.Y - OldY)
            ' Top clamp: 332 + 20.5 = 352.5, and assigning it to an Integer rounds half to even,
            ' giving 352. That matches the 352 used in the value mapping below.
            If TempKnobTop - (KnobHeight / 2) < KnobMax Then TempKnobTop = KnobMax + KnobHeight / 2
            ' The bottom clamp depends on the knob bitmap's height, so the lowest centre is 472 +
            ' Knob.Height/2.
            If TempKnobTop + (KnobHeight / 2) > KnobMin + Knob.Height Then
                TempKnobTop = KnobMin + Knob.Height / 2
            End If
            range = maximum - minimum
            KnobTop = TempKnobTop
            ' Maps centre Y to a value and then flips it so higher means more gain. For 352 the
            ' fraction is 0, giving 220; for 488 it is 1, giving 0; for 420 it is 0.5, giving 110.
            ' The Double result is rounded into the Integer.
            SliderValue = (((KnobTop - 352) / 136) * range) + minimum
            SliderValue = maximum - SliderValue
            ' Raised on every move while grabbed, even when the rounded value did not change.
            RaiseEvent valuechange(ChanIndex, SliderValue)
            ' Value 110 shows as -12.50, 220 as 15.00 and 0 as -40.00. Shorter strings are
            ' left-padded to six characters: "0.00" becomes "  0.00" and "15.00" becomes " 15.00",
            ' while "-12.50" stays as is.
            TempValString = Format((SliderValue / 4) - 40, "0.00")
            If Len(TempValString) = 4 Then
                TempValString = "  " & TempValString
            ElseIf Len(TempValString) = 5 Then
                TempValString = " " & TempValString
            End If
            OutText = TempValString
            ' OldY takes the new knob centre rather than the pointer's Y, so the next delta is
            ' measured from the knob centre.
            OldY = KnobTop
            RefreshKnob()
        End If
    End Sub
    ''' <summary>
    ''' Inverse of the drag mapping: 110 puts the centre at -((110-220)/220)*136 + 352 = 420, 0
    ''' gives 488 and 220 gives 352. Nothing is clamped and no valuechange is raised. Equal values
    ''' return early without a redraw.
    ''' </summary>
    Public WriteOnly Property SetValue()
        Set(ByVal value)
            Dim TempValString As String
            If SliderValue <> value Then
                KnobTop = -(((value - maximum) / range) * 136) + (352)
                SliderValue = value
                TempValString = Format((value / 4) - 40, "0.00")
                If Len(TempValString) = 4 Then
                    TempValString = "  " & TempValString
                ElseIf Len(TempValString) = 5 Then
                    TempValString = " " & TempValString
                End If
                OutText = TempValString
                RefreshKnob()
            End If

        End Set
    End Property
    ''' <summary>
    ''' Returns the last value from a drag or SetValue; the GainVal key paths do not change it.
    ''' </summary>
    Public ReadOnly Property GetSliderValue() As Integer
        Get
            Return SliderValue
        End Get
    End Property
    ''' <summary>
    ''' Releases all six button flags, ends any knob drag and redraws the buttons, even when none
    ''' was pressed.
    ''' </summary>
    Private Sub MixerStrip_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        Dim i As Integer
        For i = 0 To 5
            ButtonDown(i) = False
        Next
        KnobMouse = False
        RefreshButtons()
    End Sub

    ''' <summary>
    ''' Full repaint in a fixed order: buttons, mute, polarity, number, meter, output grid, then the
    ''' tray and knob, then the name. The last two set e.Graphics.Clip, so they must stay at the end
    ''' or later drawing would be clipped to the name box.
    ''' </summary>
    Private Sub MixerStrip_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim mypen As New Pen(Color.Red, 2)
        Dim t As New SizeF(43, 64)
        Dim i As Integer
        Dim r As Rectangle
        Dim ChannelNumberStr As String
        For i = 0 To 4
            r = New Rectangle(ButtonLeft, ButtonTop, ButtonWidth, ButtonHeight)
            ' Each button's Y is read into ButtonTop before drawing, which is what leaves
            ' ButtonTop at the last button's Y.
            ButtonTop = ButtonLocationY(i)
            If ButtonDown(i) = False Then
                e.Graphics.DrawImage(ButtonImage, ButtonLeft, ButtonTop, ButtonWidth, ButtonHeight)
            Else
                e.Graphics.DrawImage(ButtonDownImage, ButtonLeft, ButtonTop, ButtonWidth, ButtonHeight)
            End If
            DrawText(e.Graphics, ButtonLabel(i), LabelSize, LabelColor, BTextX + ButtonLabelOffset(i), BTextY(i) - 7)
            DrawText(e.Graphics, ButtonText(i), ValueSize, ValueColor, BTextX, BTextY(i) + 10)
        Next
        r = New Rectangle(MuteX, MuteY, MuteW, MuteH)
        If Muted = 0 Then
            e.Graphics.DrawImage(MuteImage, r)
        Else
            e.Graphics.DrawImage(MuteDown, r)
        End If

        r = New Rectangle(PolX, PolY, PolW, PolH)
        If Polarity = 0 Then
            e.Graphics.DrawImage(PolPlus, r)
        Else
            e.Graphics.DrawImage(PolMinus, r)
        End If
        ' The Integer is converted implicitly to its decimal text.
        ChannelNumberStr = ChannelNumber
        DrawText(e.Graphics, ChannelNumberStr, 12, Color.White, ChanNumX, ChanNumY)
        ' Grey backdrop X 3..14, Y 350..488, behind all fifteen segment positions.
        r = New Rectangle(MeterX - 2, MeterY(14) - 2, MeterW + 3, MeterH * 17 + 2)
        e.Graphics.FillRectangle(Brushes.Gray, r)
        r = New Rectangle(MeterX, MeterStartY, MeterW, MeterH)
        ' For MeterVal n in 1..14 the chain draws segments 1..n and falls through to the loop. For
        ' example, 3 draws Meter1..Meter3 at Y 478, 469, 460, and the loop darkens slots 3..14.
        ' Any value outside 0..14 passes every test, lights all fifteen and jumps past the loop.
        If MeterVal <> 0 Then
            e.Graphics.DrawImage(Meter1, r)
            If MeterVal <> 1 Then
                r.Y = MeterY(1)
                e.Graphics.DrawImage(Meter2, r)
                If MeterVal <> 2 Then
                    r.Y = MeterY(2)
                    e.Graphics.DrawImage(Meter3, r)
                    If MeterVal <> 3 Then
                        r.Y = MeterY(3)
                        e.Graphics.DrawImage(Meter4, r)
                        If MeterVal <> 4 Then
                            r.Y = MeterY(4)
                            e.Graphics.DrawImage(Meter5, r)
                            If MeterVal <> 5 Then
                                r.Y = MeterY(5)
                                e.Graphics.DrawImage(Meter6, r)
                                If MeterVal <> 6 Then
                                    r.Y = MeterY(6)
                                    e.Graphics.DrawImage(Meter7, r)
                                    If MeterVal <> 7 Then
                                        r.Y = MeterY(7)
                                        e.Graphics.DrawImage(Meter8, r)
                                        If MeterVal <> 8 Then
                                            r.Y = MeterY(8)
                                            e.Graphics.DrawImage(Meter9, r)
                                            If MeterVal <> 9 Then
                                                r.Y = MeterY(9)
                                                e.Graphics.DrawImage(Meter10, r)
                                                If MeterVal <> 10 Then
                                                    r.Y = MeterY(10)
                                                    e.Graphics.DrawImage(Meter11, r)
                                                    If MeterVal <> 11 Then
                                                        r.Y = MeterY(11)
                                                        e.Graphics.DrawImage(Meter12, r)
                                                        If MeterVal <> 12 Then
                                                            r.Y = MeterY(12)
                                                            e.Graphics.DrawImage(Meter13, r)
                                                            If MeterVal <> 13 Then
                                                                r.Y = MeterY(13)
                                                                e.Graphics.DrawImage(Meter14, r)
                                                                If MeterVal <> 14 Then
                                                                    r.Y = MeterY(14)
                                                                    e.Graphics.DrawImage(Meter15, r)
                                                                    GoTo Done
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' When MeterVal is 0 the chain is skipped and this loop darkens all fifteen positions.
        For i = MeterVal To 14
            r.Y = MeterY(i)
            e.Graphics.DrawImage(MeterOff, r)
        Next
Done:
        r = New Rectangle(Chan1X, Chan1Y, ChanW, ChanH)
        If OutState(0) Then
            e.Graphics.DrawImage(Chan1On, r)
        Else
            e.Graphics.DrawImage(Chan1Off, r)
        End If
        r = New Rectangle(Chan2X, Chan2Y, ChanW, ChanH)
        If OutState(1) Then
            e.Graphics.DrawImage(Chan2On, r)
        Else
            e.Graphics.DrawImage(Chan2Off, r)
        End If
        ' Outputs 3 to 8 appear only while ChanView exceeds their 0-based slot, matching
        ' RefreshChanButtons.
        If ChanView > 2 Then
            r = New Rectangle(Chan3X, Chan3Y, ChanW, ChanH)
            If OutState(2) Then
                e.Graphics.DrawImage(Chan3On, r)
            Else
                e.Graphics.DrawImage(Chan3Off, r)
            End If
        End If
        If ChanView > 3 Then
            r = New Rectangle(Chan4X, Chan4Y, ChanW, ChanH)
            If OutState(3) Then
                e.Graphics.DrawImage(Chan4On, r)
            Else
                e.Graphics.DrawImage(Chan4Off, r)
            End If
        End If
        If ChanView > 4 Then
            r = New Rectangle(Chan5X, Chan5Y, ChanW, ChanH)
            If OutState(4) Then
                e.Graphics.DrawImage(Chan5On, r)
            Else
                e.Graphics.DrawImage(Chan5Off, r)
            End If
        End If
        If ChanView > 5 Then
            r = New Rectangle(Chan6X, Chan6Y, ChanW, ChanH)
            If OutState(5) Then
                e.Graphics.DrawImage(Chan6On, r)
            Else
                e.Graphics.DrawImage(Chan6Off, r)
            End If
        End If
        If ChanView > 6 Then
            r = New Rectangle(Chan7X, Chan7Y, ChanW, ChanH)
            If OutState(6) Then
                e.Graphics.DrawImage(Chan7On, r)
            Else
                e.Graphics.DrawImage(Chan7Off, r)
            End If
        End If
        If ChanView > 7 Then
            r = New Rectangle(Chan8X, Chan8Y, ChanW, ChanH)
            If OutState(7) Then
                e.Graphics.DrawImage(Chan8On, r)
            Else
                e.Graphics.DrawImage(Chan8Off, r)
            End If
        End If

        ' Limits drawing to the tray, fills it beige and lays the tray image on top. The clip is
        ' still active when the knob is drawn, so the knob cannot spill outside the tray.
        e.Graphics.Clip = New Region(New Rectangle(TrayX, TrayY, TrayW, TrayH))
        e.Graphics.Clear(Color.Beige)
        r = New Rectangle(TrayX, TrayY, TrayW, TrayH)
        e.Graphics.DrawImage(Tray, r)

        r = New Rectangle(KnobLeft, KnobTop - KnobHeight / 2, KnobWidth, KnobHeight)
        e.Graphics.DrawImage(Knob, r)
        ' Replacing the clip with the name box keeps the black fill to that box only.
        e.Graphics.Clip = New Region(New Rectangle(ChanNameX, ChanNameY, ChanNameW, ChanNameH))
        e.Graphics.Clear(Color.Black)
        ChannelNumberStr = ChannelName
        DrawText(e.Graphics, ChannelNumberStr, 10, Color.White, ChanNameX, ChanNameY)
        mypen.Dispose()
    End Sub

    ''' <summary>
    ''' Redraws the five buttons straight to the screen without waiting for Paint. It uses the same
    ''' drawing as Paint's loop but reads each Y from ButtonLocationY, leaving ButtonTop alone.
    ''' </summary>
    Public Sub RefreshButtons()
        Dim i As Integer
        Dim r As Rectangle
        Dim g As Graphics
        Dim t As New SizeF(43, 64)
        g = CreateGraphics()
        For i = 0 To 4
            r = New Rectangle(ButtonLeft, ButtonTop, ButtonWidth, ButtonHeight)
            Dim TempY As Integer = ButtonLocationY(i)
            If ButtonDown(i) = False Then
                g.DrawImage(ButtonImage, ButtonLeft, TempY, ButtonWidth, ButtonHeight)
            Else
                g.DrawImage(ButtonDownImage, ButtonLeft, TempY, ButtonWidth, ButtonHeight)
            End If
            DrawText(g, ButtonLabel(i), LabelSize, LabelColor, BTextX + ButtonLabelOffset(i), BTextY(i) - 7)
            DrawText(g, ButtonText(i), ValueSize, ValueColor, BTextX, BTextY(i) + 10)
        Next
        g.Dispose()
    End Sub
    ''' <summary>
    ''' A new bold Arial font of the given point size and a brush are made per call and disposed on
    ''' exit, so callers hold nothing.
    ''' </summary>
    Private Sub DrawText(ByVal g As Graphics, ByVal s As String, ByVal size As Integer, ByVal c As Color, ByVal x As Single, ByVal y As Single)
        Using f As New Font("Arial", size, FontStyle.Bold), b As New SolidBrush(c)
            g.DrawString(s, f, b, x, y)
        End Using
    End Sub
    ''' <summary>
    ''' Draws the mute cell at once, showing the pressed image for any nonzero Muted.
    ''' </summary>
    Sub RefreshMute()
        Dim g As Graphics
        g = CreateGraphics()
        Dim r As Rectangle
        r = New Rectangle(MuteX, MuteY, MuteW, MuteH)
        If Muted = 0 Then
            g.DrawImage(MuteImage, r)
        Else
            g.DrawImage(MuteDown, r)
        End If
        g.Dispose()
    End Sub
    ''' <summary>
    ''' Draws the polarity cell at once, showing the negative image for any nonzero Polarity.
    ''' </summary>
    Sub RefreshPolarity()
        Dim g As Graphics
        g = CreateGraphics()
        Dim r As Rectangle
        r = New Rectangle(PolX, PolY, PolW, PolH)
        If Polarity = 0 Then
            g.DrawImage(PolPlus, r)
        Else
            g.DrawImage(PolMinus, r)
        End If
        g.Dispose()
    End Sub
    ''' <summary>
    ''' Replaces the name and repaints only the name box. There is no six-character limit here and
    ''' no NameChanged event.
    ''' </summary>
    Public WriteOnly Property SetChannelName() As String
        Set(ByVal value As String)
            Dim g As Graphics
            ChannelName = value
            g = CreateGraphics()
            g.Clip = New Region(New Rectangle(ChanNameX, ChanNameY, ChanNameW, ChanNameH))
            g.Clear(Color.Black)
            DrawText(g, ChannelName, 10, Color.White, ChanNameX, ChanNameY)
            g.Dispose()
        End Set
    End Property
    ''' <summary>
    ''' Stores the count for later Paint calls, then redraws the meter at once with the same chain
    ''' as Paint. The Get has no body, so reading it returns 0.
    ''' </summary>
    Public Property SetMeter() As Integer
        Set(ByVal value As Integer)
            MeterVal = value
            Dim g As Graphics
            Dim i As Integer
            Dim InverseVal As Integer
            g = CreateGraphics()
            InverseVal = 15 - value
            Dim r As Rectangle
            ' The grey backdrop is refilled first so segments lit by the previous value are
            ' covered before the new ones are drawn.
            r = New Rectangle(MeterX - 2, MeterY(14) - 2, MeterW + 3, MeterH * 17 + 2)
            g.FillRectangle(Brushes.Gray, r)

            r = New Rectangle(MeterX, MeterStartY, MeterW, MeterH)

            If value <> 0 Then
                g.DrawImage(Meter1, r)
                If value <> 1 Then
                    r.Y = MeterY(1)
                    g.DrawImage(Meter2, r)
                    If value <> 2 Then
                        r.Y = MeterY(2)
                        g.DrawImage(Meter3, r)
                        If value <> 3 Then
                            r.Y = MeterY(3)
                            g.DrawImage(Meter4, r)
                            If value <> 4 Then
                                r.Y = MeterY(4)
                                g.DrawImage(Meter5, r)
                                If value <> 5 Then
                                    r.Y = MeterY(5)
                                    g.DrawImage(Meter6, r)
                                    If value <> 6 Then
                                        r.Y = MeterY(6)
                                        g.DrawImage(Meter7, r)
                                        If value <> 7 Then
                                            r.Y = MeterY(7)
                                            g.DrawImage(Meter8, r)
                                            If value <> 8 Then
                                                r.Y = MeterY(8)
                                                g.DrawImage(Meter9, r)
                                                If value <> 9 Then
                                                    r.Y = MeterY(9)
                                                    g.DrawImage(Meter10, r)
                                                    If value <> 10 Then
                                                        r.Y = MeterY(10)
                                                        g.DrawImage(Meter11, r)
                                                        If value <> 11 Then
                                                            r.Y = MeterY(11)
                                                            g.DrawImage(Meter12, r)
                                                            If value <> 12 Then
                                                                r.Y = MeterY(12)
                                                                g.DrawImage(Meter13, r)
                                                                If value <> 13 Then
                                                                    r.Y = MeterY(13)
                                                                    g.DrawImage(Meter14, r)
                                                                    If value <> 14 Then
                                                                        r.Y = MeterY(14)
                                                                        g.DrawImage(Meter15, r)
                                                                        GoTo Done
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' Darkens the positions above the lit ones; a value of 0 darkens all fifteen.
            For i = value To 14
                r.Y = MeterY(i)
                g.DrawImage(MeterOff, r)
            Next
Done:
            g.Dispose()
        End Set
        Get

        End Get
    End Property
    ''' <summary>
    ''' Default indexed property: Val is the 0-based output slot and State the new state, while the
    ''' assigned value is ignored. For example, strip(2, True) = 0 turns output 3 on. It redraws
    ''' only on a real change and raises no event. Val outside 0..8 throws IndexOutOfRangeException.
    ''' </summary>
    Default Public Property SetChanSel(ByVal Val As Integer, ByVal State As Boolean)
        Set(ByVal value)
            If OutState(Val) <> State Then
                OutState(Val) = State
                RefreshChanButtons()
            End If
        End Set
        Get

        End Get
    End Property
    ''' <summary>
    ''' Repaints the output grid at once from OutState, drawing outputs 3 to 8 only as ChanView
    ''' allows.
    ''' </summary>
    Sub RefreshChanButtons()
        Dim g As Graphics
        g = CreateGraphics()
        Dim r As Rectangle
        r = New Rectangle(Chan1X, Chan1Y, ChanW, ChanH)
        If OutState(0) Then
            g.DrawImage(Chan1On, r)
        Else
            g.DrawImage(Chan1Off, r)
        End If
        r = New Rectangle(Chan2X, Chan2Y, ChanW, ChanH)
        If OutState(1) Then
            g.DrawImage(Chan2On, r)
        Else
            g.DrawImage(Chan2Off, r)
        End If
        If ChanView > 2 Then
            r = New Rectangle(Chan3X, Chan3Y, ChanW, ChanH)
            If OutState(2) Then
                g.DrawImage(Chan3On, r)
            Else
                g.DrawImage(Chan3Off, r)
            End If
        End If
        If ChanView > 3 Then
            r = New Rectangle(Chan4X, Chan4Y, ChanW, ChanH)
            If OutState(3) Then
                g.DrawImage(Chan4On, r)
            Else
                g.DrawImage(Chan4Off, r)
            End If
        End If
        If ChanView > 4 Then
            r = New Rectangle(Chan5X, Chan5Y, ChanW, ChanH)
            If OutState(4) Then
                g.DrawImage(Chan5On, r)
            Else
                g.DrawImage(Chan5Off, r)
            End If
        End If
        If ChanView > 5 Then
            r = New Rectangle(Chan6X, Chan6Y, ChanW, ChanH)
            If OutState(5) Then
                g.DrawImage(Chan6On, r)
            Else
                g.DrawImage(Chan6Off, r)
            End If
        End If
        If ChanView > 6 Then
            r = New Rectangle(Chan7X, Chan7Y, ChanW, ChanH)
            If OutState(6) Then
                g.DrawImage(Chan7On, r)
            Else
                g.DrawImage(Chan7Off, r)
            End If
        End If
        If ChanView > 7 Then
            r = New Rectangle(Chan8X, Chan8Y, ChanW, ChanH)
            If OutState(7) Then
                g.DrawImage(Chan8On, r)
            Else
                g.DrawImage(Chan8Off, r)
            End If
        End If
        g.Dispose()
    End Sub
    ''' <summary>
    ''' Returns Muted as last set by a click or SetMute.
    ''' </summary>
    Public ReadOnly Property GetMuteValue() As Integer
        Get
            Return Muted
        End Get
    End Property
    ''' <summary>
    ''' Stores the state and redraws the cell without raising MuteClick.
    ''' </summary>
    Public WriteOnly Property SetMute() As Integer
        Set(ByVal value As Integer)
            Muted = value
            RefreshMute()
        End Set
    End Property
    Public ReadOnly Property GetPolarity() As Integer
        Get
            Return Polarity
        End Get
    End Property
    ''' <summary>
    ''' Stores the state and redraws the cell without raising PolarityClick.
    ''' </summary>
    Public WriteOnly Property SetPolarity() As Integer
        Set(ByVal value As Integer)
            Polarity = value
            RefreshPolarity()
        End Set
    End Property
    Public ReadOnly Property GetChannelName() As String
        Get
            Return ChannelName
        End Get
    End Property
    ''' <summary>
    ''' Sets the value line under button 0 (EQ) and redraws all buttons, but only when the text
    ''' differs.
    ''' </summary>
    Public WriteOnly Property SetEQLabel() As String
        Set(ByVal value As String)
            If ButtonText(0) <> value Then
                ButtonText(0) = value
                RefreshButtons()
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same pattern for button 1 (XOVR).
    ''' </summary>
    Public WriteOnly Property SetXLabel() As String
        Set(ByVal value As String)
            If ButtonText(1) <> value Then
                ButtonText(1) = value
                RefreshButtons()
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same pattern for button 3 (COMP).
    ''' </summary>
    Public WriteOnly Property SetCompLabel() As String
        Set(ByVal value As String)
            If ButtonText(3) <> value Then
                ButtonText(3) = value
                RefreshButtons()
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same pattern for button 2 (DLY).
    ''' </summary>
    Public WriteOnly Property SetDelay() As String
        Set(ByVal value As String)
            If ButtonText(2) <> value Then
                ButtonText(2) = value
                RefreshButtons()
            End If
        End Set
    End Property
    Sub RefreshText(ByVal I As Integer)
        RefreshButtons()
    End Sub
    ''' <summary>
    ''' The argument, not the assigned value, becomes the visible output count. Nothing is redrawn
    ''' here, so the change shows at the next Paint or RefreshChanButtons.
    ''' </summary>
    Public WriteOnly Property SetOutChanView(ByVal val As Integer)
        Set(ByVal Value)
            ChanView = val
        End Set
    End Property
    ''' <summary>
    ''' The argument, not the assigned value, becomes ChanIndex.
    ''' </summary>
    Public Property Index(ByVal Val As Integer)
        Get
            ' Returns ChanIndex whatever argument is passed.
            Return ChanIndex
        End Get
        Set(ByVal Value)
            ChanIndex = Val
        End Set
    End Property
    ''' <summary>
    ''' Values of 0 or below are ignored. The number is drawn over whatever is already there without
    ''' clearing the spot. An even number sets the grey background and the light tray; an odd one
    ''' sets the dark tray and leaves the background as it was. The tray change shows at the next
    ''' RefreshKnob or Paint.
    ''' </summary>
    Public Property SetCnum()
        Set(ByVal value)
            If value > 0 Then
                Dim s, Path As String
                Dim g As Graphics
                Path = "d:\sabinenav\test\"
                g = CreateGraphics()
                ChannelNumber = value
                s = ChannelNumber
                DrawText(g, s, 12, Color.White, ChanNumX, ChanNumY)
                g.Dispose()

                If (value Mod 2) = 0 Then
                    Me.BackgroundImage = GreyBG

                    Tray = My.Resources.Images.tray_light_full
                Else
                    Tray = My.Resources.Images.traynewdark2

                End If
            End If
        End Set
        Get

        End Get
    End Property
    ''' <summary>
    ''' The tray is drawn first to paint over the previous knob, then the knob at KnobTop, then
    ''' GainVal gets OutText. Both branches of the parity test use the same rectangle.
    ''' </summary>
    Sub RefreshKnob()
        Dim g As Graphics
        g = CreateGraphics()
        Dim r As Rectangle
        If ChannelNumber Mod 2 = 0 Then
            r = New Rectangle(TrayX, TrayY, TrayW, TrayH)
        Else
            r = New Rectangle(TrayX, TrayY, TrayW, TrayH)
        End If
        g.DrawImage(Tray, r)
        r = New Rectangle(KnobLeft, KnobTop - KnobHeight / 2, KnobWidth, KnobHeight)
        g.DrawImage(Knob, r)
        g.Dispose()
        GainVal.Text = OutText

    End Sub
    ''' <summary>
    ''' This also fires when SetGroup or ClearGroups changes the index from code, not only for user
    ''' picks.
    ''' </summary>
    Private Sub cmb1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb1.SelectedIndexChanged
        RaiseEvent GroupChanged(ChanIndex, cmb1.SelectedIndex)


    End Sub
    ''' <summary>
    ''' The argument is appended to cmb1 and the assigned value is ignored.
    ''' </summary>
    Public Property AddGroup(ByVal Item As String)
        Set(ByVal Value)
            cmb1.Items.Add(Item)

        End Set
        Get

        End Get
    End Property
    ''' <summary>
    ''' The argument becomes the selected index. An index outside the list throws
    ''' ArgumentOutOfRangeException, and a changed index raises GroupChanged.
    ''' </summary>
    Public Property SetGroup(ByVal Item As Integer)
        Set(ByVal Value)
            cmb1.SelectedIndex = Item
        End Set
        Get

        End Get
    End Property
    ''' <summary>
    ''' Removes the first item once per original entry, which empties the list, then leaves NONE as
    ''' the only item at index 0 and selects it.
    ''' </summary>
    Public Property ClearGroups()
        Set(ByVal value)
            Dim I, s As Integer
            s = cmb1.Items.Count
            For I = 0 To s - 1
                cmb1.Items.RemoveAt(0)
            Next
            cmb1.Items.Add("NONE")
            cmb1.SelectedIndex = 0

        End Set
        Get

        End Get
    End Property
    ''' <summary>
    ''' Reading it gives cmb1's current index, -1 when nothing is selected; the setter does nothing.
    ''' </summary>
    Public Property GetGroup() As Integer
        Set(ByVal value As Integer)

        End Set
        Get
            Return cmb1.SelectedIndex
        End Get
    End Property
    ''' <summary>
    ''' Selecting all lets a typed number replace the shown gain at once.
    ''' </summary>
    Private Sub GainVal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GainVal.Click
        GainVal.SelectAll()

    End Sub

    ''' <summary>
    ''' Up (38) and Down (40) step the gain from the box's current text, Enter (13) sends the typed
    ''' gain, and Ctrl (17) sets ControlDown for a larger step. Each path raises valuechange but
    ''' changes neither SliderValue, the knob nor the text here.
    ''' </summary>
    Private Sub GainVal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GainVal.KeyDown
        Dim ValIncrease As Single
        Dim CurrentValue As Single
        Dim NewValue As Single
        ' Up or Down changes the gain by 0.25 dB, or 3 dB with Ctrl held, and converts it to a
        ' slider value. For example, " -12.50" with Up gives -12.25, so (27.75)*4 = 111. With
        ' Ctrl, one press changes the value by 12.
        If e.KeyValue = 38 Or e.KeyValue = 40 Then

            If Not ControlDown Then
                ValIncrease = 0.25
            Else
                ValIncrease = 3
            End If
            ' Val reads only the leading number and gives 0 when there is none, so Up on such text
            ' sends (0.25 + 40) * 4 = 161.
            CurrentValue = Val(sender.text)
            If e.KeyValue = 38 Then
                CurrentValue += ValIncrease
            ElseIf e.KeyValue = 40 Then
                CurrentValue -= ValIncrease
            End If
            NewValue = (CurrentValue + 40) * 4
            RaiseEvent valuechange(ChanIndex, NewValue)
        ElseIf e.KeyValue = 13 Then
            Dim NewValue2 As Single
            ' Text with no number sends nothing and shows the gain again.
            If Not StartsWithNumber(sender.text) Then GainVal.Text = OutText : Exit Sub
            ' Typed dB becomes a slider value: "-6" gives (34)*4 = 136, and "20" gives 240, which
            ' is not limited to 220 here.
            NewValue2 = (Val(sender.text) + 40) * 4
            RaiseEvent valuechange(ChanIndex, NewValue2)
        ElseIf e.KeyValue = 17 Then
            ControlDown = True

        End If
    End Sub

    ''' <summary>
    ''' Releasing Ctrl while GainVal has focus returns Up and Down to the 0.25 dB step.
    ''' </summary>
    Private Sub GainVal_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GainVal.KeyUp
        If e.KeyValue = 17 Then
            ControlDown = False
        End If
    End Sub

    Private Sub GainVal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GainVal.TextChanged

    End Sub
End Class

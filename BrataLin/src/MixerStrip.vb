''' <summary>
''' A custom WinForms mixer channel strip that draws everything on its own surface: four processing
''' buttons, a mic-trim knob, eight output-select buttons, a level meter, polarity and mute buttons,
''' a name box and a vertical gain fader. It also draws the gain readout in the GainVal text box.
''' Mouse handlers hit-test fixed pixel rectangles, update private state and raise events carrying
''' ChanIndex. The host pushes values back through the Set… properties, which store the value and
''' redraw only the affected area through CreateGraphics. The Paint handler redraws the whole strip
''' from the same fields. Load must run before any painting or hit-testing, because it loads the
''' bitmaps and computes the button and meter coordinates.
''' </summary>
Public Class MixerStrip
    Public Enum ButtonCode
        NAME
        MUTE
        POL
        FBX
        EQ
        COMP
        DLY
        FADER
    End Enum
    ''' <summary>
    ''' Indexes ButtonText and ButtonLabel as EQ=0, FBX=1, DLY=2, Comp=3. This is the same
    ''' top-to-bottom order that MouseClick and MouseDown use to pick a button from the Y
    ''' coordinate.
    ''' </summary>
    Public Enum ButtonTextI
        EQ
        FBX
        DLY
        Comp

    End Enum

    Dim Erased As Boolean
    Dim ButtonPressed As Integer
    Dim EnteringValue As Boolean = False
    Dim TempValue As Single
    Dim TempValueString As String
    ''' <summary>
    ''' Each array declared with (6) has seven slots. Load fills ButtonText 0 to 5 with "0.00", but
    ''' only slots 0 to 3 are hit-tested or drawn.
    ''' </summary>
    Dim ButtonText(6) As String
    Dim ButtonLabel(6) As String
    Dim ButtonLocationY(6) As Integer
    Dim ButtonDown(6) As Boolean
    Dim ButtonLabelOffset(6) As Integer
    Dim ButtonWidth As Integer = 48
    Dim ButtonHeight As Integer = 36
    Dim ButtonTop As Integer = 4
    Dim ButtonLeft As Integer = 6
    Dim ButtonSpace As Integer = 2
    Dim BTextY(6) As Integer
    Dim LabelSize As Integer = 10
    Dim ValueSize As Integer = 7
    Dim LabelColor As Color = Color.Silver
    Dim ValueColor As Color = Color.WhiteSmoke
    Dim BTextX As Integer = 10
    ''' <summary>
    ''' Gain readout copied into GainVal by Paint and RefreshKnob. The knob handlers pad it to six
    ''' characters, so "0.00" shows as "  0.00" and "15.00" as " 15.00".
    ''' </summary>
    Dim OutText As String = "0.00"
    Dim OutTextX As Integer = 4
    Dim OutTextY As Integer = 306
    Dim OutTextH As Integer = 18
    Dim OutTextW As Integer = 54
    Dim OutTextOffsetX As Integer = 4
    Dim OutTextOffsetY As Integer = 2
    Dim TrayX As Integer = 17
    Dim TrayY As Integer = 330
    Dim TrayW As Integer = 42
    Dim TrayH As Integer = 178
    Dim ControlDown As Boolean

    Dim ButtonImage As Bitmap
    Dim ButtonDownImage As Bitmap

    Dim MuteImage As Bitmap
    Dim MuteDown As Bitmap
    Dim PolPlus As Bitmap
    Dim PolMinus As Bitmap

    Dim Meter1 As Bitmap
    Dim Meter2 As Bitmap
    Dim Meter3 As Bitmap
    Dim Meter4 As Bitmap
    Dim Meter5 As Bitmap
    Dim Meter6 As Bitmap
    Dim Meter7 As Bitmap
    Dim Meter8 As Bitmap
    Dim Meter9 As Bitmap
    Dim Meter10 As Bitmap
    Dim Meter11 As Bitmap
    Dim Meter12 As Bitmap
    Dim Meter13 As Bitmap
    Dim Meter14 As Bitmap
    Dim Meter15 As Bitmap
    Dim MeterOff As Bitmap
    Dim Tray As Bitmap
    Dim GreyBG As Bitmap
    Dim TrimKnob As Bitmap



    Dim MeterX As Integer = 5
    Dim MeterH = 8
    Dim MeterW = 8
    ''' <summary>
    ''' Sixteen meter segment Y positions filled by Load, stepping up 9 pixels from 478:
    ''' MeterY(0)=478, MeterY(14)=352. Only indexes 0 to 14 are drawn.
    ''' </summary>
    Dim MeterY(15) As Integer
    Dim MeterStartY As Integer = 478
    Dim MeterSpace As Integer = 9
    Dim MeterVal As Integer = 0

    Dim Chan1On As Bitmap
    Dim Chan2On As Bitmap
    Dim Chan3On As Bitmap
    Dim Chan4On As Bitmap
    Dim Chan5On As Bitmap
    Dim Chan6On As Bitmap
    Dim Chan7On As Bitmap
    Dim Chan8On As Bitmap
    Dim Chan1Off As Bitmap
    Dim Chan2Off As Bitmap
    Dim Chan3Off As Bitmap
    Dim Chan4Off As Bitmap
    Dim Chan5Off As Bitmap
    Dim Chan6Off As Bitmap
    Dim Chan7Off As Bitmap
    Dim Chan8Off As Bitmap
    Dim Knob As Bitmap


    ''' <summary>
    ''' The output buttons form two columns (X 6 and 31) and four rows (Y 218, 241, 263, 284).
    ''' Left-column buttons are the even OutState indexes and right-column buttons are the odd ones.
    ''' </summary>
    Dim Chan1X As Integer = 6
    Dim Chan1Y As Integer = 218
    Dim Chan2X As Integer = 31
    Dim Chan2Y As Integer = 218
    Dim Chan3X As Integer = 6
    Dim Chan3Y As Integer = 241
    Dim Chan4X As Integer = 31
    Dim Chan4Y As Integer = 241
    Dim Chan5X As Integer = 6
    Dim Chan5Y As Integer = 263
    Dim Chan6X As Integer = 31
    Dim Chan6Y As Integer = 263
    Dim Chan7X As Integer = 6
    Dim Chan7Y As Integer = 284
    Dim Chan8X As Integer = 31
    Dim Chan8Y As Integer = 284
    Dim ChanH As Integer = 21
    Dim ChanW As Integer = 23

    ''' <summary>
    ''' KnobTop is the fader knob's centre Y, not its top edge. Drawing and hit-testing both use
    ''' KnobTop ± KnobHeight/2, and the value maps linearly from 352 (maximum) to 488 (minimum).
    ''' </summary>
    Dim KnobTop As Integer = 348
    Dim KnobLeft As Integer = 35
    Dim KnobWidth As Integer = 19 'used for mouse movements
    Dim KnobHeight As Integer = 41
    Dim KnobMouse As Boolean = False
    Dim TrimMouse As Boolean = False
    ''' <summary>
    ''' Trim position from 0 to 120, shown as (value - 60) / 4 dB, so 0 is -15.00 dB, 60 is 0.00 dB
    ''' and 120 is +15.00 dB.
    ''' </summary>
    Dim TrimMouseValue As Integer = 0
    Dim TrimMouseStart As Integer
    ''' <summary>
    ''' Limits for the knob's top edge: KnobMax is the smaller Y, at the top of the tray, and
    ''' KnobMin is the bottom. MouseMove adds half a knob height or half the knob image height to
    ''' these limits when it clamps.
    ''' </summary>
    Dim KnobMax As Integer = 332
    Dim KnobMin As Integer = 472

    Dim MuteX As Integer = 33
    Dim MuteY As Integer = 508
    Dim MuteW As Integer = 23
    Dim MuteH As Integer = 21
    Dim PolX As Integer = 5
    Dim PolY As Integer = 508
    Dim PolW As Integer = 23
    Dim PolH As Integer = 21

    Dim ChanNumX As Integer = 20
    Dim ChanNumY As Integer = 192
    Dim ChanNameX As Integer = 4
    Dim ChanNameY As Integer = 530
    Dim ChanNameW As Integer = 53
    Dim ChanNameH As Integer = 20

    ''' <summary>
    ''' Output buttons beyond this count are not drawn by Paint or RefreshChanButtons, but
    ''' MouseClick still hit-tests all eight positions.
    ''' </summary>
    Dim ChanView As Integer = 8 ' number of outputs shown

    Dim TrimX As Integer = 18
    Dim TrimY As Integer = 3
    Dim TrimW As Integer = 25
    Dim TrimH As Integer = 25
    Dim KnobTickW As Integer = 2
    ''' <summary>
    ''' The Value in valuechange is in quarter-dB steps offset by 40 dB, so 0 means -40 dB, 160
    ''' means 0 dB and 220 means +15 dB.
    ''' </summary>
    Public Event valuechange(ByVal Index As Integer, ByVal Value As Integer)
    Public Event MixClick(ByVal Index As Integer)
    Public Event DelayClick(ByVal Index As Integer)
    Public Event EQClick(ByVal Index As Integer)
    Public Event CompClick(ByVal Index As Integer)
    Public Event FBXClick(ByVal Index As Integer)
    Public Event NameChanged(ByVal Index As Integer, ByVal Value As String)
    Public Event ChanSelChanged(ByVal Index As Integer, ByVal ChanNum As Integer, ByVal State As Boolean)
    Public Event MuteClick(ByVal Index As Integer, ByVal val As Integer)
    Public Event PolarityClick(ByVal Index As Integer, ByVal val As Integer)
    Public Event GroupChanged(ByVal Index As Integer, ByVal val As Integer)
    Public Event ExitingGain(ByVal index As Integer)
    Public Event TrimChanged(ByVal index As Integer, ByVal val As Integer)

    Dim Button As Integer

    Dim mouse1 As Boolean
    Dim startingX As Integer
    Dim startingY As Integer
    Dim OldY As Integer
    Dim ChannelNumber As Integer
    ''' <summary>
    ''' Fader value range used by both MouseMove and SetValue. The 220 units are spread over 136
    ''' pixels of knob travel.
    ''' </summary>
    Dim maximum As Long = 220
    Dim minimum As Long = 0
    Dim range As Long = 220

    ''' <summary>
    ''' Output-select state with nine slots. Indexes 0 to 7 match the eight drawn buttons.
    ''' </summary>
    Dim OutState(8) As Boolean

    ''' <summary>
    ''' Zero draws the mute-off image and any other value draws mute-on. Clicking toggles it with
    ''' Mod 2.
    ''' </summary>
    Dim Muted As Integer
    Dim ChannelName As String = Nothing


    Dim InChan As Boolean
    Dim SliderValue As Integer
    Dim ChanIndex As Integer
    Dim Polarity As Integer
    Dim MicPreOn As Integer

    ''' <summary>
    ''' Loads every bitmap and derives the layout arrays. Paint and the Refresh… routines read these
    ''' fields, so they depend on this running first.
    ''' </summary>
    Private Sub MixerStrip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ButtonImage = My.Resources.Images.In_Mix_Button_Down
        ButtonDownImage = My.Resources.Images.In_Mix_Button_Up

        MuteImage = My.Resources.Images.INPUT___mute___off
        MuteDown = My.Resources.Images.INPUT___mute___on
        PolPlus = My.Resources.Images.INPUT_pol_plus
        PolMinus = My.Resources.Images.INPUT_pol_neg2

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

        Chan1On = My.Resources.Images.INPUT___1___on
        Chan2On = My.Resources.Images.INPUT___2___on
        Chan3On = My.Resources.Images.INPUT___3___on
        Chan4On = My.Resources.Images.INPUT___4___on
        Chan5On = My.Resources.Images.INPUT___5___on
        Chan6On = My.Resources.Images.INPUT___6___on
        Chan7On = My.Resources.Images.INPUT___7___on
        Chan8On = My.Resources.Images.INPUT___8___on
        Chan1Off = My.Resources.Images.INPUT___1___off
        Chan2Off = My.Resources.Images.INPUT___2___off
        Chan3Off = My.Resources.Images.INPUT___3___off
        Chan4Off = My.Resources.Images.INPUT___4___off
        Chan5Off = My.Resources.Images.INPUT___5___off
        Chan6Off = My.Resources.Images.INPUT___6___off
        Chan7Off = My.Resources.Images.INPUT___7___off
        Chan8Off = My.Resources.Images.INPUT___8___off
        GreyBG = My.Resources.Images.mixstrip_new_light
        Knob = My.Resources.Images.sliderknob
        Tray = My.Resources.Images.traynewdark2
        TrimKnob = trimknoboff.Image
        ' Buttons start 35 pixels below ButtonTop (4) and are 38 pixels apart, which is a height
        ' of 36 plus a gap of 2. That gives Y values 39, 77, 115, 153, 191 and 229. The first four
        ' are the EQ, FBX, DLY and COMP buttons.
        ButtonLocationY(0) = ButtonTop + 35
        ButtonLocationY(1) = ButtonLocationY(0) + 2 + ButtonHeight
        ButtonLocationY(2) = ButtonLocationY(1) + 2 + ButtonHeight
        ButtonLocationY(3) = ButtonLocationY(2) + 2 + ButtonHeight
        ButtonLocationY(4) = ButtonLocationY(3) + 2 + ButtonHeight
        ButtonLocationY(5) = ButtonLocationY(4) + 2 + ButtonHeight
        ' BTextY is 10 pixels below each button's top. Paint draws the label 7 above that and the
        ' value text 10 below it.
        For I As Integer = 0 To 5
            ButtonDown(I) = False
            ButtonText(I) = "0.00"
            BTextY(I) = ButtonLocationY(I) + 10
        Next
        Muted = 0
        ' The leading spaces centre the shorter labels by eye. COMP, the widest label, is moved 2
        ' pixels left through its offset.
        ButtonLabel(2) = " DLY"
        ButtonLabel(0) = "  EQ"
        ButtonLabel(1) = " FBX"
        ButtonLabel(3) = "COMP"
        ButtonLabelOffset(2) = 0
        ButtonLabelOffset(0) = 0
        ButtonLabelOffset(1) = 0
        ButtonLabelOffset(3) = -2


        ' Each segment sits 9 pixels above the previous one with an 8-pixel height, so segments
        ' are separated by a 1-pixel gap.
        MeterY(0) = MeterStartY
        For i As Integer = 1 To 15
            MeterY(i) = MeterY(i - 1) - MeterSpace
        Next
    End Sub


    ''' <summary>
    ''' Lets the host leave gain entry when the strip loses focus, but only while EnteringValue is
    ''' True. EnterValueOff clears the flag.
    ''' </summary>
    Private Sub MixerStrip_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
        If EnteringValue = True Then
            RaiseEvent ExitingGain(ChanIndex)
        End If
    End Sub
    ''' <summary>
    ''' Hit-tests the left-click position against each control region in turn, and only the first
    ''' matching region acts. Mute, polarity and output buttons toggle local state, raise their
    ''' event and redraw themselves. The EQ, FBX, DLY and COMP buttons only raise events.
    ''' </summary>
    Private Sub MixerStrip_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        Dim g As Graphics

        ' In WinForms, MouseClick runs before MouseUp clears these flags. A press that started a
        ' fader or trim drag is therefore not also treated as a click on whatever lies under the
        ' pointer.
        If KnobMouse Or TrimMouse Then Exit Sub
        ' Moves keyboard focus into the gain text box without selecting its text, so arrow keys
        ' and Enter reach GainVal_KeyDown after any click on the strip.
        GainVal.Focus()
        GainVal.DeselectAll()

        If e.Button = Windows.Forms.MouseButtons.Left Then 'click on left
            ' The name box spans X 4 to 57 and Y 530 to 550. Borders are excluded because every
            ' test uses strict comparisons.
            If (e.X > ChanNameX And e.X < ChanNameX + ChanNameW And e.Y > ChanNameY And e.Y < ChanNameY + ChanNameH) Then 'name button
                Dim inputstring As String
                ' Re-prompts until the text is six characters or fewer. Cancelling InputBox
                ' returns an empty string, which passes the check and clears the name.
                Do
                    inputstring = InputBox("Enter New Name for Channel " & ChannelNumber, "Channel Name", ChannelName)

                    If Len(inputstring) <= 6 Then
                        Exit Do
                    Else
                        MsgBox("Channel name is limited to 6 characters!")
                    End If
                Loop
                ChannelName = inputstring
                g = Me.CreateGraphics
                g.Clip = New Region(New Rectangle(ChanNameX, ChanNameY, ChanNameW, ChanNameH))
                g.Clear(Color.Black)
                g.DrawString(ChannelName, New Font("Arial", 10, FontStyle.Bold), New SolidBrush(Color.White), ChanNameX, ChanNameY)

                RaiseEvent NameChanged(ChanIndex, ChannelName)
            ElseIf e.Y > ButtonLocationY(0) And e.Y < ButtonLocationY(3) + ButtonHeight Then ' mix buttons
                If e.Y < ButtonLocationY(1) Then
                    RaiseEvent EQClick(ChanIndex)

                ElseIf e.Y < ButtonLocationY(2) Then
                    RaiseEvent FBXClick(ChanIndex)


                ElseIf e.Y < ButtonLocationY(3) Then
                    RaiseEvent DelayClick(ChanIndex)


                Else
                    RaiseEvent CompClick(ChanIndex)

                End If

            ElseIf (e.X > MuteX And e.X < MuteX + MuteW And e.Y > MuteY And e.Y < MuteY + MuteH) Then 'mute
                ' Alternates 0 and 1. The event carries the new state, then only the mute button
                ' is redrawn.
                Muted = (Muted + 1) Mod 2
                RaiseEvent MuteClick(ChanIndex, Muted)
                RefreshMute()
            ElseIf (e.X > PolX And e.X < PolX + PolW And e.Y > PolY And e.Y < PolY + PolH) Then 'polarity
                Polarity = (Polarity + 1) Mod 2
                RaiseEvent PolarityClick(ChanIndex, Polarity)
                RefreshPolarity()
            ElseIf (e.X > Chan1X And e.X < Chan2X + ChanW And e.Y > Chan1Y And e.Y < Chan8Y + ChanH) Then 'control out buttons
                If e.X < Chan2X Then 'left column
                    If e.Y < Chan4Y Then
                        If OutState(0) = True Then
                            OutState(0) = False
                            RaiseEvent ChanSelChanged(ChanIndex, 0, False)
                        Else
                            OutState(0) = True
                            RaiseEvent ChanSelChanged(ChanIndex, 0, True)
                        End If
                    ElseIf e.Y < Chan6Y Then
                        If OutState(2) = True Then
                            OutState(2) = False
                            RaiseEvent ChanSelChanged(ChanIndex, 2, False)
                        Else
                            OutState(2) = True
                            RaiseEvent ChanSelChanged(ChanIndex, 2, True)
                        End If
                    ElseIf e.Y < Chan8Y Then
                        If OutState(4) = True Then
                            OutState(4) = False
                            RaiseEvent ChanSelChanged(ChanIndex, 4, False)
                        Else
                            OutState(4) = True
                            RaiseEvent ChanSelChanged(ChanIndex, 4, True)
                        End If
                    Else
                        If OutState(6) = True Then
                            OutState(6) = False
                            RaiseEvent ChanSelChanged(ChanIndex, 6, False)
                        Else
                            OutState(6) = True
                            RaiseEvent ChanSelChanged(ChanIndex, 6, True)
                        End If
                    End If
                Else 'right column
                    If e.Y < Chan4Y Then
                        If OutState(1) = True Then
                            OutState(1) = False
                            RaiseEvent ChanSelChanged(ChanIndex, 1, False)
                        Else
                            OutState(1) = True
                            RaiseEvent ChanSelChanged(ChanIndex, 1, True)
                        End If
                    ElseIf e.Y < Chan6Y Then
                        If OutState(3) = True Then
                            OutState(3) = False
                            RaiseEvent ChanSelChanged(ChanIndex, 3, False)
                        Else
                            OutState(3) = True
                            RaiseEvent ChanSelChanged(ChanIndex, 3, True)
                        End If
                    ElseIf e.Y < Chan8Y Then
                        If OutState(5) = True Then
                            OutState(5) = False
                            RaiseEvent ChanSelChanged(ChanIndex, 5, False)
                        Else
                            OutState(5) = True
                            RaiseEvent ChanSelChanged(ChanIndex, 5, True)
                        End If
                    Else
                        If OutState(7) = True Then
                            OutState(7) = False
                            RaiseEvent ChanSelChanged(ChanIndex, 7, False)
                        Else
                            OutState(7) = True
                            RaiseEvent ChanSelChanged(ChanIndex, 7, True)
                        End If
                    End If

                End If

                ' All visible output buttons are redrawn, not just the toggled one.
                RefreshChanButtons()
            End If
        End If


    End Sub 'click on left button

    ''' <summary>
    ''' Starts a gesture on left press. A press in the button column shows that button pressed until
    ''' MouseUp. A press on the knob starts a fader drag. A press in the trim area, above the first
    ''' button, starts a trim drag and shows the trim readout.
    ''' </summary>
    Private Sub MixerStrip_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If e.Y > ButtonLocationY(0) And e.Y < ButtonLocationY(3) + ButtonHeight Then
                If e.Y < ButtonLocationY(1) Then
                    ButtonDown(0) = True
                ElseIf e.Y < ButtonLocationY(2) Then
                    ButtonDown(1) = True
                ElseIf e.Y < ButtonLocationY(3) Then
                    ButtonDown(2) = True
                Else
                    ButtonDown(3) = True
                End If
                RefreshButtons()
            ElseIf e.Y > KnobTop - KnobHeight / 2 And e.Y < KnobTop + KnobHeight / 2 And e.X > KnobLeft And e.X < KnobLeft + KnobWidth Then
                OldY = e.Y
                KnobMouse = True
            ElseIf e.Y > TrimY And e.Y < ButtonLocationY(0) And e.X > TrimX And e.X < TrimX + TrimW Then
                TrimMouseStart = e.Y
                TrimMouse = True
                TrimValueText.Visible = True
            End If
        End If

    End Sub

    Private Sub MixerStrip_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave

    End Sub
    ''' <summary>
    ''' Handles both drags. The fader part turns the knob position into SliderValue, raises
    ''' valuechange, and then updates the readout and redraws the tray and knob. The trim part adds
    ''' upward motion to TrimMouseValue, clamps it, raises TrimChanged and redraws the trim knob.
    ''' </summary>
    Private Sub MixerStrip_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        Dim OutTextValue As String
        Dim MyNewValue As Integer
        If KnobMouse Then 'update value based on new mouse position
            ' On the first move after MouseDown, OldY is the press point, so the knob shifts by
            ' the drag distance. After that, OldY equals KnobTop, so the knob centre simply
            ' follows the pointer's Y within the clamps.
            MyNewValue = KnobTop + (e.Y - OldY)
            ' Dragging above the tray gives 332 + 20.5 = 352.5, which Integer assignment rounds to
            ' 352, the position for the maximum value. The lower clamp depends on the knob
            ' bitmap's height.
            If MyNewValue - KnobHeight / 2 < KnobMax Then MyNewValue = KnobMax + KnobHeight / 2
            If MyNewValue + KnobHeight / 2 > KnobMin + Knob.Height Then MyNewValue = KnobMin + Knob.Height / 2

            range = maximum - minimum

            KnobTop = MyNewValue
            ' Maps 136 pixels onto 220 units, inverted so that up means louder. KnobTop 352 gives
            ' 220, 488 gives 0, and 420 gives 220 - 110 = 110.
            SliderValue = ((KnobTop - 352) / 136) * range + minimum
            SliderValue = maximum - SliderValue

            RaiseEvent valuechange(ChanIndex, SliderValue)

            ' Converts units to dB as value/4 - 40. For example, 110 becomes "-12.50" and 220
            ' becomes "15.00", padded to " 15.00".
            OutTextValue = Format(((((SliderValue) / 4)) - (40)), "0.00")
            If Len(OutTextValue) = 4 Then OutTextValue = "  " & OutTextValue
            If Len(OutTextValue) = 5 Then OutTextValue = " " & OutTextValue
            OutText = OutTextValue
            OldY = KnobTop
            RefreshKnob()
        End If
        If TrimMouse Then
            ' Each pixel of upward movement adds 1. Resetting TrimMouseStart makes every event add
            ' only the new movement since the last one.
            TrimMouseValue = TrimMouseValue + (TrimMouseStart - e.Y)
            TrimMouseStart = e.Y
            If TrimMouseValue > 120 Then TrimMouseValue = 120
            If TrimMouseValue < 0 Then TrimMouseValue = 0
            ' For example, a value of 80 shows "5.00 dB". TrimChanged carries the raw 0 to 120
            ' value, not dB.
            TrimValueText.Text = Format(((TrimMouseValue - 60) / 4), "0.00") & " dB"
            RaiseEvent TrimChanged(ChanIndex, TrimMouseValue)
            RefreshTrimKnob()
        End If

    End Sub
    ''' <summary>
    ''' Host-side setter for the fader. It uses the inverse of MouseMove's mapping and raises no
    ''' valuechange, so setting a value from the host does not echo back. Object is late-bound, so
    ''' the value must convert to a number.
    ''' </summary>
    WriteOnly Property SetValue() As Object
        Set(ByVal value As Object)
            If SliderValue <> value Then
                ' For example, a value of 110 gives -((110-220)/220*136) + 352 = 420. No clamp is
                ' applied, so out-of-range values place the knob outside its tray.
                KnobTop = -(((value - maximum) / range) * 136) + 352
                SliderValue = value
                Dim OutTextValue As String
                OutTextValue = Format(((value / 4) - (40)), "0.00")
                If Len(OutTextValue) = 4 Then OutTextValue = "  " & OutTextValue
                If Len(OutTextValue) = 5 Then OutTextValue = " " & OutTextValue
                OutText = OutTextValue
                RefreshKnob()
            End If

        End Set

    End Property
    ''' <summary>
    ''' Stores a raw 0 to 120 trim value and redraws the knob and readout without raising
    ''' TrimChanged.
    ''' </summary>
    WriteOnly Property SetTrimValue() As Object
        Set(ByVal value As Object)
            If TrimMouseValue <> value Then
                TrimMouseValue = value
                TrimValueText.Text = Format(((TrimMouseValue - 60) / 4), "0.00") & " dB"
                RefreshTrimKnob()
            End If

        End Set

    End Property

    ReadOnly Property GetSliderValue() As Integer
        Get
            Return SliderValue
        End Get
    End Property
    ReadOnly Property GetTrimValue() As Integer
        Get
            Return TrimMouseValue
        End Get
    End Property

    ''' <summary>
    ''' Ends every gesture: it releases all pressed buttons, stops both drags, hides the trim
    ''' readout and redraws the button column.
    ''' </summary>
    Private Sub MixerStrip_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        For i As Integer = 0 To 5
            ButtonDown(i) = False
        Next
        KnobMouse = False
        TrimMouse = False
        TrimValueText.Visible = False
        RefreshButtons()
    End Sub


    ''' <summary>
    ''' Full redraw from state in this order: buttons, mute, polarity, channel number, meter, output
    ''' buttons, trim knob, fader tray and knob, then the name. The last three parts each replace
    ''' e.Graphics.Clip so that their Clear calls affect only their own rectangle.
    ''' </summary>
    Private Sub MixerStrip_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim center As New PointF
        Dim centerY As New PointF
        Dim outer As New PointF
        Dim outerY As New PointF
        Dim myPen As New Pen(Color.Red, 2)
        Dim rect As Rectangle
        Dim imageSize As New SizeF(43, 64)
        Dim comma As String
        Dim i As Integer


        ' This assigns the class field ButtonTop, not a local. After the loop it holds
        ' ButtonLocationY(3); Load has already used its starting value of 4.
        For i = 0 To 3
            rect = New Rectangle(ButtonLeft, ButtonTop, ButtonWidth, ButtonHeight)
            ButtonTop = ButtonLocationY(i)

            If ButtonDown(i) = False Then
                e.Graphics.DrawImage(ButtonImage, ButtonLeft, ButtonTop, ButtonWidth, ButtonHeight)
            Else
                e.Graphics.DrawImage(ButtonDownImage, ButtonLeft, ButtonTop, ButtonWidth, ButtonHeight)

            End If
            e.Graphics.DrawString(ButtonLabel(i), New Font("Arial", LabelSize, FontStyle.Bold), New SolidBrush(LabelColor), BTextX + ButtonLabelOffset(i), BTextY(i) - 7)
            e.Graphics.DrawString(ButtonText(i), New Font("Arial", ValueSize, FontStyle.Bold), New SolidBrush(ValueColor), BTextX, BTextY(i) + 10)
        Next
        rect = New Rectangle(MuteX, MuteY, MuteW, MuteH) 'write mute
        If (Muted = 0) Then
            e.Graphics.DrawImage(MuteImage, rect)
        Else
            e.Graphics.DrawImage(MuteDown, rect)
        End If

        rect = New Rectangle(PolX, PolY, PolW, PolH) 'write Pol
        If (Polarity = 0) Then
            e.Graphics.DrawImage(PolPlus, rect)
        Else
            e.Graphics.DrawImage(PolMinus, rect)
        End If

        comma = ChannelNumber
        e.Graphics.DrawString(comma, New Font("Arial", 12, FontStyle.Bold), New SolidBrush(Color.White), ChanNumX, ChanNumY)
        ' The grey backing spans from 2 pixels above MeterY(14) (Y 350) for 8*17+2 = 138 pixels,
        ' down to Y 488. This covers all 15 segments.
        rect = New Rectangle(MeterX - 2, MeterY(14) - 2, MeterW + 3, MeterH * 17 + 2) 'write meters
        e.Graphics.FillRectangle(Brushes.Gray, rect)
        rect = New Rectangle(MeterX, MeterStartY, MeterW, MeterH)
        ' Lights MeterVal segments from the bottom up. Each nested test stops at the first unlit
        ' index. For example, MeterVal=3 lights segments 0 to 2 and the loop below draws 3 to 14
        ' as off. Any value that never matches 0 to 14 lights all 15 segments and jumps over the
        ' off loop.
        If MeterVal <> 0 Then
            e.Graphics.DrawImage(Meter1, rect)
            If MeterVal <> 1 Then
                rect.Y = MeterY(1)
                e.Graphics.DrawImage(Meter2, rect)
                If MeterVal <> 2 Then
                    rect.Y = MeterY(2)
                    e.Graphics.DrawImage(Meter3, rect)
                    If MeterVal <> 3 Then
                        rect.Y = MeterY(3)
                        e.Graphics.DrawImage(Meter4, rect)
                        If MeterVal <> 4 Then
                            rect.Y = MeterY(4)
                            e.Graphics.DrawImage(Meter5, rect)
                            If MeterVal <> 5 Then
                                rect.Y = MeterY(5)
                                e.Graphics.DrawImage(Meter6, rect)
                                If MeterVal <> 6 Then
                                    rect.Y = MeterY(6)
                                    e.Graphics.DrawImage(Meter7, rect)
                                    If MeterVal <> 7 Then
                                        rect.Y = MeterY(7)
                                        e.Graphics.DrawImage(Meter8, rect)
                                        If MeterVal <> 8 Then
                                            rect.Y = MeterY(8)
                                            e.Graphics.DrawImage(Meter9, rect)
                                            If MeterVal <> 9 Then
                                                rect.Y = MeterY(9)
                                                e.Graphics.DrawImage(Meter10, rect)
                                                If MeterVal <> 10 Then
                                                    rect.Y = MeterY(10)
                                                    e.Graphics.DrawImage(Meter11, rect)
                                                    If MeterVal <> 11 Then
                                                        rect.Y = MeterY(11)
                                                        e.Graphics.DrawImage(Meter12, rect)
                                                        If MeterVal <> 12 Then
                                                            rect.Y = MeterY(12)
                                                            e.Graphics.DrawImage(Meter13, rect)
                                                            If MeterVal <> 13 Then
                                                                rect.Y = MeterY(13)
                                                                e.Graphics.DrawImage(Meter14, rect)
                                                                If MeterVal <> 14 Then
                                                                    rect.Y = MeterY(14)
                                                                    e.Graphics.DrawImage(Meter15, rect)
                                                                    GoTo endoflist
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

        ' Draws the remaining segments as off, from the first unlit index to the top.
        For i = MeterVal To 14
            rect.Y = MeterY(i)
            e.Graphics.DrawImage(MeterOff, rect)
        Next
endoflist:

        rect = New Rectangle(Chan1X, Chan1Y, ChanW, ChanH) 'channel buttons
        If OutState(0) = True Then
            e.Graphics.DrawImage(Chan1On, rect)
        Else
            e.Graphics.DrawImage(Chan1Off, rect)
        End If
        rect = New Rectangle(Chan2X, Chan2Y, ChanW, ChanH) 'channel buttons
        If OutState(1) = True Then
            e.Graphics.DrawImage(Chan2On, rect)
        Else
            e.Graphics.DrawImage(Chan2Off, rect)
        End If
        ' ChanView hides buttons from the end. For example, a value of 4 draws only buttons 1 to
        ' 4.
        If ChanView > 2 Then
            rect = New Rectangle(Chan3X, Chan3Y, ChanW, ChanH) 'channel buttons
            If OutState(2) = True Then
                e.Graphics.DrawImage(Chan3On, rect)
            Else
                e.Graphics.DrawImage(Chan3Off, rect)
            End If
        End If
        If ChanView > 3 Then
            rect = New Rectangle(Chan4X, Chan4Y, ChanW, ChanH) 'channel buttons
            If OutState(3) = True Then
                e.Graphics.DrawImage(Chan4On, rect)
            Else
                e.Graphics.DrawImage(Chan4Off, rect)
            End If
        End If

        If ChanView > 4 Then
            rect = New Rectangle(Chan5X, Chan5Y, ChanW, ChanH) 'channel buttons
            If OutState(4) = True Then
                e.Graphics.DrawImage(Chan5On, rect)
            Else
                e.Graphics.DrawImage(Chan5Off, rect)
            End If
        End If
        If ChanView > 5 Then
            rect = New Rectangle(Chan6X, Chan6Y, ChanW, ChanH) 'channel buttons
            If OutState(5) = True Then
                e.Graphics.DrawImage(Chan6On, rect)
            Else
                e.Graphics.DrawImage(Chan6Off, rect)
            End If

        End If
        If ChanView > 6 Then
            rect = New Rectangle(Chan7X, Chan7Y, ChanW, ChanH) 'channel buttons
            If OutState(6) = True Then
                e.Graphics.DrawImage(Chan7On, rect)
            Else
                e.Graphics.DrawImage(Chan7Off, rect)
            End If

        End If
        If ChanView > 7 Then
            rect = New Rectangle(Chan8X, Chan8Y, ChanW, ChanH) 'channel buttons
            If OutState(7) = True Then
                e.Graphics.DrawImage(Chan8On, rect)
            Else
                e.Graphics.DrawImage(Chan8Off, rect)
            End If
        End If

        Dim thin As New Pen(Color.Silver, KnobTickW)
        Dim x As Single
        Dim y As Single
        Dim x1 As Single
        Dim y1 As Single
        Dim myBrush As SolidBrush
        Dim myFont As Font
        ' Clears a 55-by-35 area at the top-left, then draws the knob image, the tick and the
        ' "MICTRIM" caption below it.
        e.Graphics.Clip = New Region(New Rectangle(2, TrimY, TrimW + 30, TrimH + 10))
        e.Graphics.Clear(Color.Black)
        rect = New Rectangle(TrimX, TrimY, TrimW, TrimH)
        e.Graphics.DrawImage(TrimKnob, rect)
        ' Sweeps 270 degrees, where 0.01745 converts degrees to radians. A value of 0 points to
        ' 225° (lower left), 60 points to 90° (straight up, ending at (30, 2.5) from the centre
        ' (30.5, 15.5)), and 120 points to -45° (lower right).
        x = (225 - (TrimMouseValue * 2.25)) * 0.01745
        center.X = TrimX + (TrimW / 2)
        center.Y = TrimY + (TrimH / 2)
        outer.X = (TrimW / 2) * Math.Cos(x) + 30
        outer.Y = 15 - (TrimW / 2) * Math.Sin(x)
        If MicPreOn = 1 Then e.Graphics.DrawLine(thin, center, outer)
        myFont = New Font("Arial", ValueSize, FontStyle.Bold)
        myBrush = New SolidBrush(Color.Silver)
        e.Graphics.DrawString("MICTRIM", myFont, myBrush, 7, 25)
        ' Clears the tray rectangle before drawing the tray bitmap, so the knob's old position
        ' does not remain visible.
        e.Graphics.Clip = New Region(New Rectangle(TrayX, TrayY, TrayW, TrayH))
        e.Graphics.Clear(Color.Beige)
        rect = New Rectangle(TrayX, TrayY, TrayW, TrayH)
        e.Graphics.DrawImage(Tray, rect)
        rect = New Rectangle(KnobLeft, KnobTop - (KnobHeight / 2), KnobWidth, KnobHeight) 'knob
        e.Graphics.DrawImage(Knob, rect)
        ' Setting GainVal.Text here puts the gain readout back on every repaint, replacing any
        ' half-typed entry.
        GainVal.Text = OutText

        ' Last clip: the name box is cleared to black before the name is drawn, so a shorter name
        ' does not leave old characters behind.
        e.Graphics.Clip = New Region(New Rectangle(ChanNameX, ChanNameY, ChanNameW, ChanNameH))
        e.Graphics.Clear(Color.Black)
        comma = ChannelName
        e.Graphics.DrawString(comma, New Font("Arial", 10, FontStyle.Bold), New SolidBrush(Color.White), ChanNameX, ChanNameY)

    End Sub

    ''' <summary>
    ''' Redraws only the four processing buttons with their pressed state, labels and values. It is
    ''' the same drawing as Paint's first loop, but uses its own Graphics and a local ButtonTop.
    ''' </summary>
    Sub RefreshButtons()
        Dim rect As Rectangle
        Dim ButtonTop As Integer

        Dim imageSize As New SizeF(43, 64)
        Dim I As Integer
        Dim g As Graphics = Me.CreateGraphics
        For I = 0 To 3
            rect = New Rectangle(ButtonLeft, ButtonTop, ButtonWidth, ButtonHeight)
            ButtonTop = ButtonLocationY(I)
            If ButtonDown(I) = False Then
                g.DrawImage(ButtonImage, ButtonLeft, ButtonTop, ButtonWidth, ButtonHeight)
            Else
                g.DrawImage(ButtonDownImage, ButtonLeft, ButtonTop, ButtonWidth, ButtonHeight)

            End If
            g.DrawString(ButtonLabel(I), New Font("Arial", LabelSize, FontStyle.Bold), New SolidBrush(LabelColor), BTextX + ButtonLabelOffset(I), BTextY(I) - 7)
            g.DrawString(ButtonText(I), New Font("Arial", ValueSize, FontStyle.Bold), New SolidBrush(ValueColor), BTextX, BTextY(I) + 10)
        Next

    End Sub
    ''' <summary>
    ''' Redraws only the mute button from Muted, without repainting the rest of the strip.
    ''' </summary>
    Sub RefreshMute()
        Dim rect As Rectangle

        Dim g As Graphics = Me.CreateGraphics


        rect = New Rectangle(MuteX, MuteY, MuteW, MuteH) 'write mute
        If (Muted = 0) Then
            g.DrawImage(MuteImage, rect)
        Else
            g.DrawImage(MuteDown, rect)
        End If
    End Sub
    Sub RefreshPolarity()
        Dim rect As Rectangle

        Dim g As Graphics = Me.CreateGraphics


        rect = New Rectangle(PolX, PolY, PolW, PolH) 'write Pol
        If (Polarity = 0) Then
            g.DrawImage(PolPlus, rect)
        Else
            g.DrawImage(PolMinus, rect)
        End If
    End Sub
    ''' <summary>
    ''' Stores the name and redraws just the name box. Unlike the click path, it applies no
    ''' six-character limit and raises no NameChanged.
    ''' </summary>
    WriteOnly Property SetChannelName() As String
        Set(ByVal value As String)
            Dim rect As Rectangle
            ChannelName = value
            Dim g As Graphics = Me.CreateGraphics
            g.Clip = New Region(New Rectangle(ChanNameX, ChanNameY, ChanNameW, ChanNameH))
            g.Clear(Color.Black)
            g.DrawString(ChannelName, New Font("Arial", 10, FontStyle.Bold), New SolidBrush(Color.White), ChanNameX, ChanNameY)

        End Set
    End Property
    ''' <summary>
    ''' Stores the level (number of lit segments, 0 to 15) and redraws just the meter. It uses the
    ''' same ladder as Paint, so a later repaint gives the same picture.
    ''' </summary>
    Property SetMeter() As Integer
        Get

        End Get
        Set(ByVal value As Integer)
            Dim rect As Rectangle
            Dim i As Integer
            Dim g As Graphics = Me.CreateGraphics
            MeterVal = value
            Dim imin15 As Integer = 15 - value
            rect = New Rectangle(MeterX - 2, MeterY(14) - 2, MeterW + 3, MeterH * 17 + 2) 'write meters
            g.FillRectangle(Brushes.Gray, rect)
            rect = New Rectangle(MeterX, MeterStartY, MeterW, MeterH)
            If value <> 0 Then
                g.DrawImage(Meter1, rect)
                If value <> 1 Then
                    rect.Y = MeterY(1)
                    g.DrawImage(Meter2, rect)
                    If value <> 2 Then
                        rect.Y = MeterY(2)
                        g.DrawImage(Meter3, rect)
                        If value <> 3 Then
                            rect.Y = MeterY(3)
                            g.DrawImage(Meter4, rect)
                            If value <> 4 Then
                                rect.Y = MeterY(4)
                                g.DrawImage(Meter5, rect)
                                If value <> 5 Then
                                    rect.Y = MeterY(5)
                                    g.DrawImage(Meter6, rect)
                                    If value <> 6 Then
                                        rect.Y = MeterY(6)
                                        g.DrawImage(Meter7, rect)
                                        If value <> 7 Then
                                            rect.Y = MeterY(7)
                                            g.DrawImage(Meter8, rect)
                                            If value <> 8 Then
                                                rect.Y = MeterY(8)
                                                g.DrawImage(Meter9, rect)
                                                If value <> 9 Then
                                                    rect.Y = MeterY(9)
                                                    g.DrawImage(Meter10, rect)
                                                    If value <> 10 Then
                                                        rect.Y = MeterY(10)
                                                        g.DrawImage(Meter11, rect)
                                                        If value <> 11 Then
                                                            rect.Y = MeterY(11)
                                                            g.DrawImage(Meter12, rect)
                                                            If value <> 12 Then
                                                                rect.Y = MeterY(12)
                                                                g.DrawImage(Meter13, rect)
                                                                If value <> 13 Then
                                                                    rect.Y = MeterY(13)
                                                                    g.DrawImage(Meter14, rect)
                                                                    If value <> 14 Then
                                                                        rect.Y = MeterY(14)
                                                                        g.DrawImage(Meter15, rect)
                                                                        GoTo endoflist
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

            For i = value To 14
                rect.Y = MeterY(i)
                g.DrawImage(MeterOff, rect)
            Next
endoflist:
            g.Dispose()
        End Set

    End Property
    ''' <summary>
    ''' Default indexed property. Setting Item(n, state) to anything stores state in OutState(n) and
    ''' redraws the output buttons. The assigned value itself is ignored and no ChanSelChanged is
    ''' raised.
    ''' </summary>
    Default Property SetChanSel(ByVal Val As Integer, ByVal State As Boolean) As Object
        Get

        End Get
        Set(ByVal value As Object)
            OutState(Val) = State
            RefreshChanButtons()
        End Set

    End Property
    ''' <summary>
    ''' Redraws the output buttons from OutState. Buttons 1 to 4 are drawn whatever ChanView is;
    ''' buttons 5 to 8 depend on it.
    ''' </summary>
    Sub RefreshChanButtons()
        Dim rect As Rectangle

        Dim g As Graphics = Me.CreateGraphics
        rect = New Rectangle(Chan1X, Chan1Y, ChanW, ChanH) 'channel buttons
        If OutState(0) = True Then
            g.DrawImage(Chan1On, rect)
        Else
            g.DrawImage(Chan1Off, rect)
        End If
        rect = New Rectangle(Chan2X, Chan2Y, ChanW, ChanH) 'channel buttons
        If OutState(1) = True Then
            g.DrawImage(Chan2On, rect)
        Else
            g.DrawImage(Chan2Off, rect)
        End If
        rect = New Rectangle(Chan3X, Chan3Y, ChanW, ChanH) 'channel buttons
        If OutState(2) = True Then
            g.DrawImage(Chan3On, rect)
        Else
            g.DrawImage(Chan3Off, rect)
        End If
        rect = New Rectangle(Chan4X, Chan4Y, ChanW, ChanH) 'channel buttons
        If OutState(3) = True Then
            g.DrawImage(Chan4On, rect)
        Else
            g.DrawImage(Chan4Off, rect)
        End If

        If ChanView > 4 Then
            rect = New Rectangle(Chan5X, Chan5Y, ChanW, ChanH) 'channel buttons
            If OutState(4) = True Then
                g.DrawImage(Chan5On, rect)
            Else
                g.DrawImage(Chan5Off, rect)
            End If
        End If
        If ChanView > 5 Then
            rect = New Rectangle(Chan6X, Chan6Y, ChanW, ChanH) 'channel buttons
            If OutState(5) = True Then
                g.DrawImage(Chan6On, rect)
            Else
                g.DrawImage(Chan6Off, rect)
            End If

        End If
        If ChanView > 6 Then
            rect = New Rectangle(Chan7X, Chan7Y, ChanW, ChanH) 'channel buttons
            If OutState(6) = True Then
                g.DrawImage(Chan7On, rect)
            Else
                g.DrawImage(Chan7Off, rect)
            End If

        End If
        If ChanView > 7 Then
            rect = New Rectangle(Chan8X, Chan8Y, ChanW, ChanH) 'channel buttons
            If OutState(7) = True Then
                g.DrawImage(Chan8On, rect)
            Else
                g.DrawImage(Chan8Off, rect)
            End If
        End If

    End Sub
    ReadOnly Property GetMuteValue() As Integer
        Get
            Return Muted
        End Get
    End Property
    ''' <summary>
    ''' Sets mute without raising MuteClick. Values other than 0 draw as muted.
    ''' </summary>
    WriteOnly Property SetMute() As Integer
        Set(ByVal value As Integer)
            Muted = value
            RefreshMute()

        End Set
    End Property

    ReadOnly Property GetPolarity() As Integer
        Get
            Return Polarity
        End Get
    End Property
    WriteOnly Property SetPolarity() As Integer
        Set(ByVal value As Integer)
            Polarity = value
            RefreshPolarity()

        End Set
    End Property

    ReadOnly Property GetChannelName() As String
        Get
            Return ChannelName
        End Get
    End Property

    WriteOnly Property SetGain() As String
        Set(ByVal value As String)


        End Set
    End Property

    ''' <summary>
    ''' Setting this to any value ends a trim drag and resets the trim to 60 (0.00 dB), without
    ''' raising TrimChanged.
    ''' </summary>
    WriteOnly Property ClearMouse() As Object
        Set(ByVal value As Object)
            TrimMouse = False
            TrimMouseValue = 60
            TrimValueText.Text = Format(((TrimMouseValue - 60) / 4), "0.00") & " dB"
            RefreshTrimKnob()
            TrimValueText.Visible = False
        End Set
    End Property

    ''' <summary>
    ''' Setting any value clears EnteringValue, so LostFocus stops raising ExitingGain, and then
    ''' repaints the whole strip.
    ''' </summary>
    WriteOnly Property EnterValueOff() As String
        Set(ByVal value As String)
            EnteringValue = False
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' The compare-first checks in these four label setters skip the redraw when the host sends the
    ''' same text again.
    ''' </summary>
    WriteOnly Property SetEQLabel() As String
        Set(ByVal value As String)
            If ButtonText(ButtonTextI.EQ) <> value Then
                ButtonText(ButtonTextI.EQ) = value
                RefreshButtons()
            End If


        End Set
    End Property
    WriteOnly Property SetFBXLabel() As String
        Set(ByVal value As String)
            If ButtonText(ButtonTextI.FBX) <> value Then
                ButtonText(ButtonTextI.FBX) = value
                RefreshButtons()
            End If


        End Set
    End Property
    WriteOnly Property SetCompLabel() As String
        Set(ByVal value As String)
            If ButtonText(ButtonTextI.Comp) <> value Then
                ButtonText(ButtonTextI.Comp) = value
                RefreshButtons()
            End If


        End Set
    End Property
    WriteOnly Property SetDelay() As String
        Set(ByVal value As String)
            If ButtonText(ButtonTextI.DLY) <> value Then
                ButtonText(ButtonTextI.DLY) = value
                RefreshButtons()
            End If


        End Set
    End Property
    ''' <summary>
    ''' A value of 1 selects the TrimKnobImg image and turns on the pointer tick. Any other value
    ''' uses the off image with no tick. The whole strip repaints.
    ''' </summary>
    WriteOnly Property SetMicPreOn() As Integer
        Set(ByVal value As Integer)
            MicPreOn = value

            If value = 1 Then
                TrimKnob = TrimKnobImg.Image
            Else
                TrimKnob = trimknoboff.Image
            End If
            Me.Refresh()
        End Set
    End Property
    ReadOnly Property GetMicPreOn() As Integer
        Get
            Return MicPreOn

        End Get
    End Property
    ''' <summary>
    ''' The argument is not used; all four button values are redrawn.
    ''' </summary>
    Public Sub RefreshText(ByVal I As Integer)

        RefreshButtons()

    End Sub
    ''' <summary>
    ''' Setting SetOutChanView(n) to anything stores n as the visible output count. Nothing is
    ''' redrawn until the next Paint or RefreshChanButtons.
    ''' </summary>
    WriteOnly Property SetOutChanView(ByVal val As Integer) As Object 'set number of out channels shown
        Set(ByVal Value As Object)
            ChanView = val

        End Set

    End Property

    ''' <summary>
    ''' The Get ignores its argument, and the Set stores the argument rather than the assigned
    ''' value. For example, Index(3) = Nothing makes ChanIndex 3, which every raised event then
    ''' carries.
    ''' </summary>
    Property Index(ByVal Val As Integer) As Object
        Get
            Return ChanIndex
        End Get
        Set(ByVal value As Object)
            ChanIndex = Val

        End Set
    End Property
    ''' <summary>
    ''' A positive channel number is stored and drawn, and it picks the strip's shading. Zero or
    ''' negative values are ignored.
    ''' </summary>
    Property SetCnum() As Object
        Get

        End Get
        Set(ByVal value As Object)
            Dim filename As String
            Dim g As Graphics
            filename = "d:\sabinenav\test\"
            If value > 0 Then
                g = Me.CreateGraphics
                ChannelNumber = value
                g.DrawString(ChannelNumber, New Font("Arial", 12, FontStyle.Bold), New SolidBrush(Color.White), ChanNumX, ChanNumY)
                ' Even channels get the light background and the light tray. Odd channels get the
                ' dark tray and keep the current background.
                If value Mod 2 = 0 Then
                    Me.BackgroundImage = GreyBG
                    Tray = My.Resources.Images.tray_light_full
                Else

                    Tray = My.Resources.Images.traynewdark2
                End If


            End If
        End Set
    End Property
    ''' <summary>
    ''' Redraws the tray and knob at KnobTop and copies OutText into GainVal. This is the fader part
    ''' of Paint, without clipping.
    ''' </summary>
    Sub RefreshKnob()
        Dim rect As Rectangle

        Dim g As Graphics = Me.CreateGraphics

        rect = New Rectangle(TrayX, TrayY, TrayW, TrayH)
        g.DrawImage(Tray, rect)
        rect = New Rectangle(KnobLeft, KnobTop - (KnobHeight / 2), KnobWidth, KnobHeight) 'knob
        g.DrawImage(Knob, rect)
        GainVal.Text = OutText
        g.Dispose()


    End Sub
    ''' <summary>
    ''' Same drawing as Paint's trim section. The clip keeps the black Clear within the trim area.
    ''' </summary>
    Sub RefreshTrimKnob()
        Dim rect As Rectangle
        Dim center As New PointF
        Dim outer As New PointF
        Dim centerY As New PointF
        Dim outerY As New PointF
        Dim thin As New Pen(Color.Silver, KnobTickW)
        Dim x As Single
        Dim y As Single
        Dim x1 As Single
        Dim y1 As Single
        Dim myBrush As SolidBrush
        Dim myFont As Font
        Dim g As Graphics = Me.CreateGraphics
        g.Clip = New Region(New Rectangle(2, TrimY, TrimW + 30, TrimH + 10))
        g.Clear(Color.Black)
        rect = New Rectangle(TrimX, TrimY, TrimW, TrimH)
        g.DrawImage(TrimKnob, rect)
        x = (225 - (TrimMouseValue * 2.25)) * 0.01745
        center.X = TrimX + (TrimW / 2)
        center.Y = TrimY + (TrimH / 2)

        outer.X = (TrimW / 2) * Math.Cos(x) + 30
        outer.Y = 15 - (TrimW / 2) * Math.Sin(x)

        If MicPreOn = 1 Then g.DrawLine(thin, center, outer)


        myFont = New Font("Arial", ValueSize, FontStyle.Bold)
        myBrush = New SolidBrush(Color.Silver)
        g.DrawString("MICTRIM", myFont, myBrush, 7, 25)


    End Sub

    Private Sub cmb1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb1.GotFocus

    End Sub

    ''' <summary>
    ''' Passes the combo box index to the host. This also fires when SetGroup or ClearGroups changes
    ''' the selection.
    ''' </summary>
    Private Sub cmb1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb1.SelectedIndexChanged

        RaiseEvent GroupChanged(ChanIndex, cmb1.SelectedIndex)

    End Sub
    ''' <summary>
    ''' Setting AddGroup(name) to anything appends name to the group list.
    ''' </summary>
    Property AddGroup(ByVal Item As String) As Object
        Get

        End Get
        Set(ByVal value As Object)

            cmb1.Items.Add(Item)

        End Set


    End Property
    ''' <summary>
    ''' Setting SetGroup(i) to anything selects item i. The resulting change raises GroupChanged.
    ''' </summary>
    Property SetGroup(ByVal Item As Integer) As Object
        Get

        End Get
        Set(ByVal value As Object)
            cmb1.SelectedIndex = Item

        End Set


    End Property
    ''' <summary>
    ''' Empties the list by removing item 0 once for each original item, then adds "NONE" and
    ''' selects it. The host therefore sees GroupChanged with index 0.
    ''' </summary>
    Property ClearGroups() As Object
        Get

        End Get
        Set(ByVal value As Object)
            Dim i As Integer
            Dim iTotal As Integer = cmb1.Items.Count
            For i = 0 To iTotal - 1
                cmb1.Items.RemoveAt(0)
            Next

            cmb1.Items.Add("NONE")
            cmb1.SelectedIndex = 0
        End Set

    End Property

    Property GetGroup() As Integer
        Get
            Return cmb1.SelectedIndex
        End Get
        Set(ByVal value As Integer)

        End Set
    End Property

    Private Sub GainVal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GainVal.Click
        GainVal.SelectAll()

    End Sub

    ''' <summary>
    ''' Keyboard gain entry. Up and Down change the typed dB by 0.25, or by 3 while Ctrl is held,
    ''' and raise valuechange in fader units. The handler moves nothing itself: the knob changes
    ''' only when the host calls SetValue.
    ''' </summary>
    Private Sub GainVal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GainVal.KeyDown
        If e.KeyValue = 38 Or e.KeyValue = 40 Then 'up / down arrow
            Dim changevalue As Single
            Dim OldVal As Single
            If ControlDown = False Then
                changevalue = 0.25

            Else
                changevalue = 3
            End If
            ' Val ignores leading blanks, so padded text such as " -2.50" reads as -2.5.
            OldVal = Val(sender.text)

            If e.KeyValue = 38 Then
                OldVal = OldVal + changevalue
            ElseIf e.KeyValue = 40 Then
                OldVal = OldVal - changevalue
            End If

            ' For example, with -12.50 shown, one Up press gives -12.25 and (27.75)*4 = 111. With
            ' Ctrl held it gives -9.5 and 122. No clamp is applied.
            Dim OutVal As Integer = CInt((OldVal + 40) * 4)

            RaiseEvent valuechange(ChanIndex, OutVal)
        ElseIf e.KeyValue = 13 Then 'enter
            ' Enter sends the typed value without clamping to 0 to 220: "0" gives 160, "-40" gives
            ' 0. Text with no number sends nothing and shows the gain again.
            If Not StartsWithNumber(sender.text) Then GainVal.Text = OutText : Exit Sub
            Dim OutVal As Integer = CInt((Val(sender.text) + 40#) * 4)

            RaiseEvent valuechange(ChanIndex, OutVal)
        ElseIf e.KeyValue = 17 Then 'ctrl kepress
            ControlDown = True


        End If
    End Sub

    Private Sub MixerStrip_valuechange(ByVal Index As Integer, ByVal Value As Integer) Handles Me.valuechange

    End Sub

    Private Sub GainVal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GainVal.KeyPress

    End Sub

    ''' <summary>
    ''' Clearing the flag on release returns arrow presses to the 0.25 dB step.
    ''' </summary>
    Private Sub GainVal_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GainVal.KeyUp
        If e.KeyValue = 17 Then 'ctrl kup
            ControlDown = False
        End If
    End Sub

    Private Sub GainVal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GainVal.TextChanged

    End Sub
End Class

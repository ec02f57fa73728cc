''' <summary>
''' A custom-drawn WinForms control for one channel strip: it paints five value buttons, mute and
''' polarity toggles, a mic-trim knob, a 15-segment level meter, a name box and a grid of up to
''' eight output-select buttons, all from bitmaps at fixed pixel coordinates. Mouse handlers
''' hit-test those coordinates, update the shared state fields (Muted, Polarity, OutState,
''' TrimMouseValue, ChanName) and raise events carrying ChanIndex so the host can act. Host code
''' pushes state back through the Set properties, each of which stores the value and redraws just
''' its own region through CreateGraphics. Those quick redraws are not retained, so the Paint
''' handler rebuilds the whole strip from the same fields, and both paths must read the same state.
''' Load has to run before any drawing, since it fills the bitmaps and the button and meter position
''' tables.
''' </summary>
Public Class MatrixStrip

    ''' <summary>
    ''' Names the five value buttons in left-to-right order; the members line up with the
    ''' ButtonText, ButtonDown and ButtonLocationX indexes 0 to 4 used throughout.
    ''' </summary>
    Public Enum ButtonTextI
        Gain
        FBX
        EQ
        Delay
        Comp
    End Enum


    ''' <summary>
    ''' Caches every bitmap and fills the layout tables; Paint, the Refresh methods and the mouse
    ''' hit-tests all read these, so nothing draws or hit-tests correctly before this runs.
    ''' </summary>
    Private Sub MatrixStrip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim I As Integer
        Dim ImagePath As String = "d:\sabinenav\test\"

        ButtonImage = My.Resources.Images.button
        ButtonDownImage = My.Resources.Images.buttondown
        MuteImage = My.Resources.Images.matrix_mute_off
        MuteDown = My.Resources.Images.matrix_mute_on
        PolPlus = My.Resources.Images.input_pos_up
        PolMinus = My.Resources.Images.input_pol_neg_down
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
        Chan1On = My.Resources.Images.input_1_down
        Chan2On = My.Resources.Images.input_2_down
        Chan3On = My.Resources.Images.input_3_down
        Chan4On = My.Resources.Images.input_4_down
        Chan5On = My.Resources.Images.input_5_down
        Chan6On = My.Resources.Images.input_6_down
        Chan7On = My.Resources.Images.input_7_down
        Chan8On = My.Resources.Images.input_8_down
        Chan1Off = My.Resources.Images.input_1_up
        Chan2Off = My.Resources.Images.input_2_up
        Chan3Off = My.Resources.Images.input_3_up
        Chan4Off = My.Resources.Images.input_4_up
        Chan5Off = My.Resources.Images.input_5_up
        Chan6Off = My.Resources.Images.input_6_up
        Chan7Off = My.Resources.Images.input_7_up
        Chan8Off = My.Resources.Images.input_8_up
        GreyBG = My.Resources.Images.matrix_strip_bg_light
        ' Starts with the unlit knob image; SetMicPreOn swaps it when the preamp is switched on.
        TrimKnob = trimknoboff.Image

        ' Buttons sit 2 px apart with ButtonWidth 43, so the left edges come out as 146, 191, 236,
        ' 281, 326 and 371.
        ButtonLocationX(0) = 146
        ButtonLocationX(1) = ButtonLocationX(0) + 2 + ButtonWidth
        ButtonLocationX(2) = ButtonLocationX(1) + 2 + ButtonWidth
        ButtonLocationX(3) = ButtonLocationX(2) + 2 + ButtonWidth
        ButtonLocationX(4) = ButtonLocationX(3) + 2 + ButtonWidth
        ButtonLocationX(5) = ButtonLocationX(4) + 2 + ButtonWidth
        ' Each label starts 5 px inside its button (151, 196, 241 and so on), and
        ' ButtonLabelOffset nudges it further when drawn.
        For I = 0 To 5
            ButtonDown(I) = False
            ButtonText(I) = "0.00"
            BTextX(I) = ButtonLocationX(I) + 5
        Next

        Muted = 0
        ' Per-button horizontal tweaks to the value text, added to BTextX at draw time; index 3
        ' (Delay) is shifted 1 px left, the others right.
        ButtonLabelOffset(2) = 2
        ButtonLabelOffset(3) = -1
        ButtonLabelOffset(4) = 3
        ButtonLabelOffset(0) = 1
        ButtonLabelOffset(1) = 0
        ' Meter segments are 9 px apart starting at x 2, giving 2, 11, 20 up to 128 for segments 0
        ' to 14.
        MeterX(0) = MeterStartX
        For I = 1 To 15
            MeterX(I) = MeterX(I - 1) + MeterSpace
        Next

    End Sub
    ''' <summary>
    ''' All events pass ChanIndex first so one handler can serve many strips; ChanSelChanged passes
    ''' a zero-based output number from 0 to 7.
    ''' </summary>
    Public Event valuechange(ByVal Index As Integer, ByVal Value As Integer)
    Public Event MixClick(ByVal Index As Integer)
    Public Event DelayClick(ByVal Index As Integer)
    Public Event EQClick(ByVal Index As Integer)
    Public Event CompClick(ByVal Index As Integer)
    Public Event FBXClick(ByVal Index As Integer)
    Public Event GainClick(ByVal Index As Integer)
    Public Event NameChanged(ByVal Index As Integer, ByVal Value As String)
    Public Event ChanSelChanged(ByVal Index As Integer, ByVal ChanNum As Integer, ByVal State As Boolean)
    ''' <summary>
    ''' val is the new toggled state, 0 or 1, already stored in the field before the event is
    ''' raised; PolarityClick works the same way.
    ''' </summary>
    Public Event MuteClick(ByVal Index As Integer, ByVal val As Integer)
    Public Event PolarityClick(ByVal Index As Integer, ByVal val As Integer)
    Public Event GroupChanged(ByVal Index As Integer, ByVal val As Integer)
    ''' <summary>
    ''' val is the raw knob position 0 to 120, not the dB figure shown in TrimValueText.
    ''' </summary>
    Public Event TrimChanged(ByVal index As Integer, ByVal val As Integer)
    Private ButtonText(6) As String
    Private ButtonLocationX(6) As Integer
    Private ButtonDown(6) As Boolean
    Private ButtonWidth As Integer = 43
    Private ButtonHeight As Integer = 64
    Private ButtonTop As Integer = 4
    Private ButtonLeft As Integer = 146
    Private ButtonSpace As Integer = 2
    Private ValueColor As Color = Color.WhiteSmoke
    Private BTextX(6) As Integer
    ''' <summary>
    ''' 64 / 2 - 5 gives 27, the shared vertical position for every button label.
    ''' </summary>
    Private BTextY As Integer = ButtonHeight / 2 - 5
    Private ButtonLabelOffset(6) As Integer

    Private ButtonImage As Bitmap
    Private ButtonDownImage As Bitmap
    Private MuteImage As Bitmap
    Private MuteDown As Bitmap
    Private PolPlus As Bitmap
    Private PolMinus As Bitmap

    Private Meter1 As Bitmap
    Private Meter2 As Bitmap
    Private Meter3 As Bitmap
    Private Meter4 As Bitmap
    Private Meter5 As Bitmap
    Private Meter6 As Bitmap
    Private Meter7 As Bitmap
    Private Meter8 As Bitmap
    Private Meter9 As Bitmap
    Private Meter10 As Bitmap
    Private Meter11 As Bitmap
    Private Meter12 As Bitmap
    Private Meter13 As Bitmap
    Private Meter14 As Bitmap
    Private Meter15 As Bitmap
    Private MeterOff As Bitmap
    Private GreyBG As Bitmap

    ''' <summary>
    ''' Meter geometry: segments are 8 by 7 px at y 60, leaving 1 px gaps because MeterSpace is 9.
    ''' </summary>
    Private MeterY As Integer = 60
    Private MeterH As Integer = 7
    Private MeterW As Integer = 8
    Private MeterX(15) As Integer
    Private MeterStartX As Integer = 2
    Private MeterSpace As Integer = 9
    ''' <summary>
    ''' Number of lit segments, 0 to 15; written by SetMeter and read by Paint so both show the same
    ''' level.
    ''' </summary>
    Private MeterVal As Integer = 0

    Private Chan1On As Bitmap
    Private Chan2On As Bitmap
    Private Chan3On As Bitmap
    Private Chan4On As Bitmap
    Private Chan5On As Bitmap
    Private Chan6On As Bitmap
    Private Chan7On As Bitmap
    Private Chan8On As Bitmap
    Private Chan1Off As Bitmap
    Private Chan2Off As Bitmap
    Private Chan3Off As Bitmap
    Private Chan4Off As Bitmap
    Private Chan5Off As Bitmap
    Private Chan6Off As Bitmap
    Private Chan7Off As Bitmap
    Private Chan8Off As Bitmap

    Private TrimKnob As Bitmap

    ''' <summary>
    ''' Output buttons form a two-column grid: odd channels at x 373, even at x 402, rows at y 4,
    ''' 20, 36 and 53, each button 26 by 16 px.
    ''' </summary>
    Private Chan1X As Integer = 373
    Private Chan1Y As Integer = 4
    Private Chan2X As Integer = 402
    Private Chan2Y As Integer = 4
    Private Chan3X As Integer = 373
    Private Chan3Y As Integer = 20
    Private Chan4X As Integer = 402
    Private Chan4Y As Integer = 20
    Private Chan5X As Integer = 373
    Private Chan5Y As Integer = 36
    Private Chan6X As Integer = 402
    Private Chan6Y As Integer = 36
    Private Chan7X As Integer = 373
    Private Chan7Y As Integer = 53
    Private Chan8X As Integer = 402
    Private Chan8Y As Integer = 53
    Private ChanH As Integer = 16
    Private ChanW As Integer = 26

    ''' <summary>
    ''' Mute sits below the polarity button in the same 45 px wide column starting at x 93.
    ''' </summary>
    Private MuteX As Integer = 93
    Private MuteY As Integer = 23
    Private MuteW As Integer = 45
    Private MuteH As Integer = 31

    Private PolX As Integer = 93
    Private PolY As Integer = 4
    Private PolW As Integer = 45
    Private PolH As Integer = 16

    Private ChanNumX As Integer = 7
    Private ChanNumY As Integer = 3
    Private ChanNameX As Integer = 4
    Private ChanNameY As Integer = 38
    Private ChanNameW As Integer = 87
    Private ChanNameH As Integer = 18

    ''' <summary>
    ''' How many output buttons are visible, set through SetOutChanView; defaults to all eight.
    ''' </summary>
    Private ChanView As Integer = 8

    ''' <summary>
    ''' 1 means the mic preamp is on; the knob drawing treats any other value as off.
    ''' </summary>
    Public ReadOnly Property GetMicPreOn() As Integer
        Get
            Return MicPreOn
        End Get
    End Property
    ''' <summary>
    ''' Chooses the lit or unlit knob bitmap and repaints, which also shows or hides the tick mark
    ''' because the tick is drawn only when MicPreOn is 1.
    ''' </summary>
    Public WriteOnly Property SetMicPreOn() As Integer
        Set(ByVal value As Integer)
            MicPreOn = value
            If value = 1 Then
                TrimKnob = TrimKnobImg.Image
            Else
                TrimKnob = trimknoboff.Image
            End If
            Refresh()
        End Set
    End Property
    ''' <summary>
    ''' The assigned value is ignored; setting this ends any drag, recentres the knob at 60, which
    ''' reads 0.00 dB, and hides the readout without raising TrimChanged.
    ''' </summary>
    Public WriteOnly Property ClearMouse()
        Set(ByVal value)
            TrimMouse = False
            TrimMouseValue = 60
            TrimValueText.Text = Format((TrimMouseValue - 60) / 4, "0.00") + " dB"
            RefreshTrimKnob()
            TrimValueText.Visible = False
        End Set
    End Property

    ''' <summary>
    ''' True only between a MouseDown on the knob and the next MouseUp; while set, MouseMove adjusts
    ''' the trim and MouseClick does nothing.
    ''' </summary>
    Private TrimMouse As Boolean = False
    ''' <summary>
    ''' Knob position 0 to 120, each step 0.25 dB around a centre of 60; for example 80 shows (80 -
    ''' 60) / 4 = 5.00 dB, and the full range is -15.00 to +15.00 dB.
    ''' </summary>
    Private TrimMouseValue As Integer = 0
    ''' <summary>
    ''' Y of the last mouse position seen during a drag, so each move adds only the change since the
    ''' previous event.
    ''' </summary>
    Private TrimMouseStart As Integer
    Private TrimX As Integer = 48
    Private TrimY As Integer = 3
    Private TrimW As Integer = 25
    Private TrimH As Integer = 25
    Private KnobTickW As Integer = 2
    Private ChanName As String
    Private ChanNumber As Integer
    ''' <summary>
    ''' Selection state of the outputs, indexes 0 to 7 matching the ChanNum passed by
    ''' ChanSelChanged.
    ''' </summary>
    Private OutState(8) As Boolean
    ''' <summary>
    ''' Muted and Polarity are held as 0 or 1 integers because the click handlers toggle them with
    ''' Mod 2 and pass them straight to events.
    ''' </summary>
    Private Muted As Integer
    Private ChannelName As String
    Private InChan As Boolean
    Private SliderValue As Integer
    Private ChanIndex As Integer
    Private Polarity As Integer
    Private MicPreOn As Integer

    ''' <summary>
    ''' Hit-tests a left click against each region in turn: the name box, the five value buttons,
    ''' mute, polarity, then the output grid; only the first matching region acts.
    ''' </summary>
    Private Sub MatrixStrip_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        Dim NewName As String
        Dim G As Graphics

        ' WinForms raises MouseClick before MouseUp, so a press that began a trim drag is still
        ' flagged here and is not also treated as a click.
        If TrimMouse Then
            Exit Sub
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            If e.X > ChanNameX And e.X < ChanNameX + ChanNameW And _
            e.Y > ChanNameY And e.Y < ChanNameY + ChanNameH Then
                ' Keeps asking until the entry is at most 6 characters; Cancel returns an empty
                ' string, which passes the check and blanks the name.
                Do
                    NewName = InputBox("Enter New Name for Channel " & ChanNumber, "Channel Name", ChanName)
                    If Len(NewName) <= 6 Then
                        Exit Do
                    End If
                    MsgBox("Channel name is limited to 6 characters!")
                Loop
                ChanName = NewName
                ' Redraws only the name box right away; Paint draws the same box from ChanName on
                ' the next full repaint.
                G = Me.CreateGraphics
                G.Clip = New Region(New Rectangle(ChanNameX, ChanNameY, ChanNameW, ChanNameH))
                G.Clear(Color.Black)
                G.DrawString(ChanName, New Font("Arial", 10, FontStyle.Bold), _
                            New SolidBrush(Color.White), ChanNameX, ChanNameY)
                RaiseEvent NameChanged(ChanIndex, ChanName)

            ElseIf e.X > ButtonLocationX(0) And e.X < ButtonLocationX(4) + ButtonWidth Then
                If e.X < ButtonLocationX(1) Then
                    RaiseEvent GainClick(ChanIndex)
                ElseIf e.X < ButtonLocationX(2) Then
                    RaiseEvent FBXClick(ChanIndex)
                ElseIf e.X < ButtonLocationX(3) Then
                    RaiseEvent EQClick(ChanIndex)
                ElseIf e.X < ButtonLocationX(4) Then
                    RaiseEvent DelayClick(ChanIndex)
                Else
                    ButtonDown(4) = True
                    RaiseEvent CompClick(ChanIndex)
                End If

            ElseIf e.X > MuteX And e.X < MuteX + MuteW And _
            e.Y > MuteY And e.Y < MuteY + MuteH Then
                ' Toggles 0 to 1 and 1 to 0; the host receives the new state before the mute image
                ' is redrawn.
                Muted = (Muted + 1) Mod 2
                RaiseEvent MuteClick(ChanIndex, Muted)
                RefreshMute()
            ElseIf e.X > PolX And e.X < PolX + PolW And _
           e.Y > PolY And e.Y < PolY + PolH Then
                Polarity = (Polarity + 1) Mod 2
                RaiseEvent PolarityClick(ChanIndex, Polarity)
                RefreshPolarity()
            ElseIf e.X > Chan1X And e.X < Chan2X + ChanW And _
                e.Y > Chan1Y And e.Y < Chan8Y + ChanH Then
                If e.X < Chan2X Then
                    ' Rows break at y 20, 36 and 53; for example a click at (410, 40) lands in the
                    ' right column, third row, and toggles output 5.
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
                Else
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
                ' Redraws the whole grid rather than one button, using the state just toggled.
                RefreshChanButtons()
            End If

        End If
    End Sub


    ''' <summary>
    ''' Presses the value button under the cursor or starts a knob drag; MouseUp undoes both.
    ''' </summary>
    Private Sub MatrixStrip_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If e.X > ButtonLocationX(0) And e.X < ButtonLocationX(4) + ButtonWidth Then
                If e.X < ButtonLocationX(1) Then
                    ButtonDown(0) = True
                ElseIf e.X < ButtonLocationX(2) Then
                    ButtonDown(1) = True
                ElseIf e.X < ButtonLocationX(3) Then
                    ButtonDown(2) = True
                ElseIf e.X < ButtonLocationX(4) Then
                    ButtonDown(3) = True
                Else
                    ButtonDown(4) = True
                End If
                RefreshButtons()
            ElseIf e.X > TrimX And e.X < PolX And e.Y > TrimY And e.Y < TrimY + TrimH Then
                TrimMouseStart = e.Y
                TrimMouse = True
                TrimValueText.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Dragging upward raises the trim one step per pixel; a 20 px upward drag from 60 reaches 80,
    ''' shown as 5.00 dB.
    ''' </summary>
    Private Sub MatrixStrip_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If TrimMouse Then
            TrimMouseValue += TrimMouseStart - e.Y
            ' Resetting the start point on each move keeps the change relative, so clamping stores
            ' no overshoot: past the top the value stays 120, and the first downward pixel lowers
            ' it at once.
            TrimMouseStart = e.Y
            If TrimMouseValue > 120 Then
                TrimMouseValue = 120
            End If
            If TrimMouseValue < 0 Then
                TrimMouseValue = 0
            End If
            ' The readout and the TrimChanged event update on every move, even when clamping
            ' leaves the value unchanged.
            TrimValueText.Text = Format((TrimMouseValue - 60) / 4, "0.00") + " dB"
            RaiseEvent TrimChanged(ChanIndex, TrimMouseValue)
            RefreshTrimKnob()
        End If
    End Sub

    ''' <summary>
    ''' Redraws just the knob area immediately through CreateGraphics, repeating the knob code in
    ''' Paint; a change to one should be mirrored in the other.
    ''' </summary>
    Public Sub RefreshTrimKnob()
        Dim G As Graphics = Me.CreateGraphics
        Dim TickPen As New Pen(Color.Silver, KnobTickW)
        ' The clip reaches 10 px to each side of the knob and 10 px below it, so the black clear
        ' also wipes the old tick and the MICTRIM label area before redrawing.
        G.Clip = New Region(New Rectangle(TrimX - 10, TrimY, TrimW + 20, TrimH + 10))
        G.Clear(Color.Black)
        Dim B_dest As New Rectangle(TrimX, TrimY, TrimW, TrimH)
        G.DrawImage(Me.TrimKnob, B_dest)

        ' Maps positions 0 to 120 onto 225 down to -45 degrees, a 270 degree sweep, with 0.01745
        ' converting degrees to radians; at 60 the angle is 90 degrees, so the tick points
        ' straight up.
        Dim Angle As Single = ((225 - (TrimMouseValue * 2.25)) * 0.01745)

        Dim Y1 As Single = TrimY + (TrimH / 2)
        Dim X1 As Single = TrimX + (TrimW / 2)
        ' The tick runs from the knob centre (60.5, 15.5) to a point one radius, 12.5 px, away;
        ' screen Y grows downward, hence the sine is subtracted. At position 60 the end point is
        ' (60.5, 2.5).
        Dim X2 As Single = ((TrimW / 2) * (Math.Cos(Angle))) + (TrimX + (TrimW / 2))
        Dim Y2 As Single = 15 - ((((TrimW / 2) * (Math.Sin(Angle)))))
        If Me.MicPreOn = 1 Then
            G.DrawLine(TickPen, X1, Y1, X2, Y2)
        End If
        G.DrawString("MICTRIM", New Font("Arial", 7, FontStyle.Bold), New SolidBrush(Color.Silver), TrimX - 10, 25)
    End Sub

    ''' <summary>
    ''' Releasing the mouse anywhere clears every pressed value button and ends any knob drag.
    ''' </summary>
    Private Sub MatrixStrip_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        Dim I As Integer
        For I = 0 To 5
            ButtonDown(I) = False
        Next
        TrimMouse = False
        TrimValueText.Visible = False
        RefreshButtons()

    End Sub

    ''' <summary>
    ''' Host-side update of the knob; it skips the redraw when the value is unchanged and raises no
    ''' TrimChanged, so setting it never echoes back to the host.
    ''' </summary>
    Public WriteOnly Property SetTrimValue() As Integer
        Set(ByVal value As Integer)
            If TrimMouseValue <> value Then
                TrimMouseValue = value
                TrimValueText.Text = Format((TrimMouseValue - 60) / 4, "0.00") + " dB"
                RefreshTrimKnob()
            End If
        End Set
    End Property
    Public ReadOnly Property GetTrimValue() As Integer
        Get
            Return TrimMouseValue
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds the whole strip from state, since everything drawn through CreateGraphics elsewhere
    ''' is lost whenever the control repaints.
    ''' </summary>
    Private Sub MatrixStrip_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim I As Integer
        Dim B_dest As Rectangle

        Dim MeterPen As New Pen(Color.Red, 2)

        Dim Text As String
        Dim ButtonSize As New SizeF(43, 64)
        ' Draws the five buttons pressed or released according to ButtonDown, then their value
        ' text on top.
        For I = 0 To 4
            B_dest = New Rectangle(ButtonLeft, ButtonTop, ButtonWidth, ButtonHeight)
            ButtonLeft = ButtonLocationX(I)
            If ButtonDown(I) = False Then
                e.Graphics.DrawImage(ButtonImage, ButtonLeft, ButtonTop, ButtonWidth, ButtonHeight)
            Else
                e.Graphics.DrawImage(ButtonDownImage, ButtonLeft, ButtonTop, ButtonWidth, ButtonHeight)
            End If
            Text = ButtonText(I)
            ' The Delay button (index 3) gets a 7 pt label while the others get 8 pt.
            If I = 3 Then
                e.Graphics.DrawString(Text, New Font("Arial", 7, FontStyle.Bold), New SolidBrush(ValueColor), BTextX(I) + ButtonLabelOffset(I), BTextY)

            Else
                e.Graphics.DrawString(Text, New Font("Arial", 8, FontStyle.Bold), New SolidBrush(ValueColor), BTextX(I) + ButtonLabelOffset(I), BTextY)

            End If
        Next

        B_dest = New Rectangle(MuteX, MuteY, MuteW, MuteH)
        If Muted = 0 Then
            e.Graphics.DrawImage(MuteImage, B_dest)
        Else
            e.Graphics.DrawImage(MuteDown, B_dest)
        End If
        B_dest = New Rectangle(PolX, PolY, PolW, PolH)
        If Polarity = 0 Then
            e.Graphics.DrawImage(PolPlus, B_dest)
        Else
            e.Graphics.DrawImage(PolMinus, B_dest)
        End If
        ' The channel number is drawn in white here but in ValueColor by SetChannelNumber.
        Text = ChanNumber
        e.Graphics.DrawString(Text, New Font("Arial", 20, FontStyle.Bold), New SolidBrush(Color.White), ChanNumX, ChanNumY)
        ' A gray backing 137 px wide from x 1 shows through the 1 px gaps between segments; the
        ' last segment ends at 128 + 8 = 136.
        B_dest = New Rectangle(MeterStartX - 1, MeterY - 1, (MeterW * 17) + 1, MeterH + 2)

        e.Graphics.FillRectangle(Brushes.Gray, B_dest)
        B_dest = New Rectangle(MeterStartX, MeterY, MeterW, MeterH)
        ' Each nested level lights one more segment, so the first MeterVal segments get Meter1
        ' onward; MeterVal 3 draws Meter1 to Meter3 at x 2, 11 and 20. A value outside 0 to 14
        ' never matches a test and lights all 15.
        If MeterVal <> 0 Then
            e.Graphics.DrawImage(Meter1, B_dest)
            If MeterVal <> 1 Then
                B_dest.X = MeterX(1)
                e.Graphics.DrawImage(Meter2, B_dest)
                If MeterVal <> 2 Then
                    B_dest.X = MeterX(2)
                    e.Graphics.DrawImage(Meter3, B_dest)
                    If MeterVal <> 3 Then
                        B_dest.X = MeterX(3)
                        e.Graphics.DrawImage(Meter4, B_dest)
                        If MeterVal <> 4 Then
                            B_dest.X = MeterX(4)
                            e.Graphics.DrawImage(Meter5, B_dest)
                            If MeterVal <> 5 Then
                                B_dest.X = MeterX(5)
                                e.Graphics.DrawImage(Meter6, B_dest)
                                If MeterVal <> 6 Then
                                    B_dest.X = MeterX(6)
                                    e.Graphics.DrawImage(Meter7, B_dest)
                                    If MeterVal <> 7 Then
                                        B_dest.X = MeterX(7)
                                        e.Graphics.DrawImage(Meter8, B_dest)
                                        If MeterVal <> 8 Then
                                            B_dest.X = MeterX(8)
                                            e.Graphics.DrawImage(Meter9, B_dest)
                                            If MeterVal <> 9 Then
                                                B_dest.X = MeterX(9)
                                                e.Graphics.DrawImage(Meter10, B_dest)
                                                If MeterVal <> 10 Then
                                                    B_dest.X = MeterX(10)
                                                    e.Graphics.DrawImage(Meter11, B_dest)
                                                    If MeterVal <> 11 Then
                                                        B_dest.X = MeterX(11)
                                                        e.Graphics.DrawImage(Meter12, B_dest)
                                                        If MeterVal <> 12 Then
                                                            B_dest.X = MeterX(12)
                                                            e.Graphics.DrawImage(Meter13, B_dest)
                                                            If MeterVal <> 13 Then
                                                                B_dest.X = MeterX(13)
                                                                e.Graphics.DrawImage(Meter14, B_dest)
                                                                If MeterVal <> 14 Then
                                                                    B_dest.X = MeterX(14)
                                                                    e.Graphics.DrawImage(Meter15, B_dest)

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
        ' Covers the remaining segments with the off image; MeterVal 3 draws it at segments 3
        ' through 14, and 15 draws none because the loop is empty.
        If MeterVal >= 0 Then
            For I = MeterVal To 14
                B_dest.X = MeterX(I)
                e.Graphics.DrawImage(MeterOff, B_dest)
            Next
        End If

        'Showing chans Off or On
        B_dest = New Rectangle(Chan1X, Chan1Y, ChanW, ChanH)
        If OutState(0) = True Then
            e.Graphics.DrawImage(Chan1On, B_dest)
        Else
            e.Graphics.DrawImage(Chan1Off, B_dest)
        End If
        B_dest = New Rectangle(Chan2X, Chan2Y, ChanW, ChanH)
        If OutState(1) = True Then
            e.Graphics.DrawImage(Chan2On, B_dest)
        Else
            e.Graphics.DrawImage(Chan2Off, B_dest)
        End If
        ' Outputs 1 and 2 always show; output n shows only when ChanView is at least n.
        If ChanView > 2 Then
            B_dest = New Rectangle(Chan3X, Chan3Y, ChanW, ChanH)
            If OutState(2) = True Then
                e.Graphics.DrawImage(Chan3On, B_dest)
            Else
                e.Graphics.DrawImage(Chan3Off, B_dest)
            End If
        End If
        If ChanView > 3 Then
            B_dest = New Rectangle(Chan4X, Chan4Y, ChanW, ChanH)
            If OutState(3) = True Then
                e.Graphics.DrawImage(Chan4On, B_dest)
            Else
                e.Graphics.DrawImage(Chan4Off, B_dest)
            End If
        End If
        If ChanView > 4 Then
            B_dest = New Rectangle(Chan5X, Chan5Y, ChanW, ChanH)
            If OutState(4) = True Then
                e.Graphics.DrawImage(Chan5On, B_dest)
            Else
                e.Graphics.DrawImage(Chan5Off, B_dest)
            End If
        End If
        If ChanView > 5 Then
            B_dest = New Rectangle(Chan6X, Chan6Y, ChanW, ChanH)
            If OutState(5) = True Then
                e.Graphics.DrawImage(Chan6On, B_dest)
            Else
                e.Graphics.DrawImage(Chan6Off, B_dest)
            End If
        End If
        If ChanView > 6 Then
            B_dest = New Rectangle(Chan7X, Chan7Y, ChanW, ChanH)
            If OutState(6) = True Then
                e.Graphics.DrawImage(Chan7On, B_dest)
            Else
                e.Graphics.DrawImage(Chan7Off, B_dest)
            End If
        End If
        If ChanView > 7 Then
            B_dest = New Rectangle(Chan8X, Chan8Y, ChanW, ChanH)
            If OutState(7) = True Then
                e.Graphics.DrawImage(Chan8On, B_dest)
            Else
                e.Graphics.DrawImage(Chan8Off, B_dest)
            End If
        End If

        'Draw Trim Button
        Dim TickPen As New Pen(Color.Silver, KnobTickW)
        ' The clip limits every later draw, which is why the knob and then the name box are
        ' painted after all other parts.
        e.Graphics.Clip = New Region(New Rectangle(TrimX - 10, TrimY, TrimW + 20, TrimH + 10))
        e.Graphics.Clear(Color.Black)
        B_dest = New Rectangle(TrimX, TrimY, TrimW, TrimH)
        e.Graphics.DrawImage(Me.TrimKnob, B_dest)

        Dim Angle As Single = ((225 - (TrimMouseValue * 2.25)) * 0.01745)

        Dim Y1 As Single = TrimY + (TrimH / 2)
        Dim X1 As Single = TrimX + (TrimW / 2)
        Dim X2 As Single = ((TrimW / 2) * (Math.Cos(Angle))) + (TrimX + (TrimW / 2))
        Dim Y2 As Single = 15 - ((((TrimW / 2) * (Math.Sin(Angle)))))
        If Me.MicPreOn = 1 Then
            e.Graphics.DrawLine(TickPen, X1, Y1, X2, Y2)
        End If
        e.Graphics.DrawString("MICTRIM", New Font("Arial", 7, FontStyle.Bold), New SolidBrush(Color.Silver), TrimX - 10, 25)
        ' Replacing the clip confines the black clear to the name box so it does not erase the
        ' knob just drawn.
        e.Graphics.Clip = New Region(New Rectangle(ChanNameX, ChanNameY, ChanNameW, ChanNameH))
        e.Graphics.Clear(Color.Black)
        Text = ChanName
        e.Graphics.DrawString(Text, New Font("Arial", 10, FontStyle.Bold), New SolidBrush(Color.White), ChanNameX, ChanNameY)

    End Sub

    ''' <summary>
    ''' Redraws only the five value buttons through CreateGraphics, with the same images and text
    ''' rules as Paint; the local constants repeat ButtonHeight, ButtonTop and the first button's X.
    ''' </summary>
    Public Sub RefreshButtons()
        Dim I As Integer
        Dim ButtonH As Integer = 64
        Dim ButtonB As Integer = 4
        Dim ButtonPX As Integer = 2
        Dim ButtonX As Integer = 146
        Dim MeterPen As New Pen(Color.Red, 2)

        Dim G As Graphics = Me.CreateGraphics
        Dim Text As String
        Dim ButtonSize As New SizeF(43, 64)
        For I = 0 To 4
            Dim B_dest As Rectangle = New Rectangle(ButtonX, ButtonB, ButtonWidth, ButtonH)
            ButtonX = ButtonLocationX(I)
            If ButtonDown(I) = False Then
                G.DrawImage(ButtonImage, ButtonX, ButtonB, ButtonWidth, ButtonH)
            Else
                G.DrawImage(ButtonDownImage, ButtonX, ButtonB, ButtonWidth, ButtonH)
            End If
            Text = ButtonText(I)
            If I = 3 Then
                G.DrawString(Text, New Font("Arial", 7, FontStyle.Bold), New SolidBrush(ValueColor), BTextX(I) + ButtonLabelOffset(I), BTextY)
            Else
                G.DrawString(Text, New Font("Arial", 8, FontStyle.Bold), New SolidBrush(ValueColor), BTextX(I) + ButtonLabelOffset(I), BTextY)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Immediate redraw of the mute image from Muted; Paint does the same on a full repaint.
    ''' </summary>
    Public Sub RefreshMute()
        Dim G As Graphics = Me.CreateGraphics
        Dim B_dest As Rectangle = New Rectangle(MuteX, MuteY, MuteW, MuteH)
        If Muted = 0 Then
            G.DrawImage(MuteImage, B_dest)
        Else
            G.DrawImage(MuteDown, B_dest)
        End If
    End Sub

    Public Sub RefreshPolarity()
        Dim G As Graphics = Me.CreateGraphics
        Dim B_dest As Rectangle = New Rectangle(PolX, PolY, PolW, PolH)
        If Polarity = 0 Then
            G.DrawImage(PolPlus, B_dest)
        Else
            G.DrawImage(PolMinus, B_dest)
        End If
    End Sub


    ''' <summary>
    ''' Draws the number at once and gives even-numbered strips the lighter background, so
    ''' neighbouring strips alternate; odd numbers keep whatever background they already have.
    ''' </summary>
    Public WriteOnly Property SetChannelNumber() As Integer
        Set(ByVal value As Integer)
            Dim G As Graphics = Me.CreateGraphics
            ChanNumber = value
            G.DrawString(ChanNumber, New Font("Arial", 20, FontStyle.Bold), New SolidBrush(ValueColor), ChanNumX, ChanNumY)
            If ChanNumber Mod 2 = 0 Then
                Me.BackgroundImage = GreyBG
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stores the name and repaints the name box immediately; unlike an edit made by clicking, no
    ''' NameChanged event is raised.
    ''' </summary>
    Public WriteOnly Property SetChannelName() As String
        Set(ByVal value As String)
            ChanName = value
            Dim G As Graphics = Me.CreateGraphics
            G.Clip = New Region(New Rectangle(ChanNameX, ChanNameY, ChanNameW, ChanNameH))
            G.Clear(Color.Black)
            G.DrawString(ChanName, New Font("Arial", 10, FontStyle.Bold), New SolidBrush(Color.White), ChanNameX, ChanNameY)
        End Set
    End Property

    Public Property SetMeter() As Integer
        Get
        End Get
        Set(ByVal value As Integer)
            Dim I As Integer
            Dim K As Integer
            ' Stored so Paint can redraw the same level; the drawing below follows the same
            ' lit-then-off sequence as Paint, with 0 showing all segments off and 15 all lit.
            MeterVal = value
            Dim G As Graphics = Me.CreateGraphics
            K = 15 - value
            Dim B_dest As Rectangle = New Rectangle(MeterStartX, MeterY, MeterW, MeterH)
            If value <> 0 Then
                G.DrawImage(Meter1, B_dest)
                If value <> 1 Then
                    B_dest.X = MeterX(1)
                    G.DrawImage(Meter2, B_dest)
                    If value <> 2 Then
                        B_dest.X = MeterX(2)
                        G.DrawImage(Meter3, B_dest)
                        If value <> 3 Then
                            B_dest.X = MeterX(3)
                            G.DrawImage(Meter4, B_dest)
                            If value <> 4 Then
                                B_dest.X = MeterX(4)
                                G.DrawImage(Meter5, B_dest)
                                If value <> 5 Then
                                    B_dest.X = MeterX(5)
                                    G.DrawImage(Meter6, B_dest)
                                    If value <> 6 Then
                                        B_dest.X = MeterX(6)
                                        G.DrawImage(Meter7, B_dest)
                                        If value <> 7 Then
                                            B_dest.X = MeterX(7)
                                            G.DrawImage(Meter8, B_dest)
                                            If value <> 8 Then
                                                B_dest.X = MeterX(8)
                                                G.DrawImage(Meter9, B_dest)
                                                If value <> 9 Then
                                                    B_dest.X = MeterX(9)
                                                    G.DrawImage(Meter10, B_dest)
                                                    If value <> 10 Then
                                                        B_dest.X = MeterX(10)
                                                        G.DrawImage(Meter11, B_dest)
                                                        If value <> 11 Then
                                                            B_dest.X = MeterX(11)
                                                            G.DrawImage(Meter12, B_dest)
                                                            If value <> 12 Then
                                                                B_dest.X = MeterX(12)
                                                                G.DrawImage(Meter13, B_dest)
                                                                If value <> 13 Then
                                                                    B_dest.X = MeterX(13)
                                                                    G.DrawImage(Meter14, B_dest)
                                                                    If value <> 14 Then
                                                                        B_dest.X = MeterX(14)
                                                                        G.DrawImage(Meter15, B_dest)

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
            If value >= 0 Then
                For I = value To 14
                    B_dest.X = MeterX(I)
                    G.DrawImage(MeterOff, B_dest)
                Next
            End If
        End Set
    End Property

    ''' <summary>
    ''' Default indexed property: strip(n, state) = anything sets output n's selection to state and
    ''' redraws the grid; the assigned value is ignored and no ChanSelChanged is raised.
    ''' </summary>
    Default Public Property SetChanSel(ByVal Val As Integer, ByVal State As Boolean)
        Get
        End Get
        Set(ByVal value)
            OutState(Val) = State
            RefreshChanButtons()
        End Set
    End Property

    ''' <summary>
    ''' Redraws the output grid immediately from OutState; unlike Paint, outputs 3 and 4 are drawn
    ''' here whatever ChanView holds.
    ''' </summary>
    Public Sub RefreshChanButtons()
        Dim G As Graphics = Me.CreateGraphics
        Dim B_Dest As Rectangle = New Rectangle(Chan1X, Chan1Y, ChanW, ChanH)
        If OutState(0) = True Then
            G.DrawImage(Chan1On, B_Dest)
        Else
            G.DrawImage(Chan1Off, B_Dest)
        End If
        B_Dest = New Rectangle(Chan2X, Chan2Y, ChanW, ChanH)
        If OutState(1) = True Then
            G.DrawImage(Chan2On, B_Dest)
        Else
            G.DrawImage(Chan2Off, B_Dest)
        End If
        B_Dest = New Rectangle(Chan3X, Chan3Y, ChanW, ChanH)
        If OutState(2) = True Then
            G.DrawImage(Chan3On, B_Dest)
        Else
            G.DrawImage(Chan3Off, B_Dest)
        End If
        B_Dest = New Rectangle(Chan4X, Chan4Y, ChanW, ChanH)
        If OutState(3) = True Then
            G.DrawImage(Chan4On, B_Dest)
        Else
            G.DrawImage(Chan4Off, B_Dest)
        End If
        If ChanView > 4 Then
            B_Dest = New Rectangle(Chan5X, Chan5Y, ChanW, ChanH)
            If OutState(4) = True Then
                G.DrawImage(Chan5On, B_Dest)
            Else
                G.DrawImage(Chan5Off, B_Dest)
            End If
        End If
        If ChanView > 5 Then
            B_Dest = New Rectangle(Chan6X, Chan6Y, ChanW, ChanH)
            If OutState(5) = True Then
                G.DrawImage(Chan6On, B_Dest)
            Else
                G.DrawImage(Chan6Off, B_Dest)
            End If
        End If
        If ChanView > 6 Then
            B_Dest = New Rectangle(Chan7X, Chan7Y, ChanW, ChanH)
            If OutState(6) = True Then
                G.DrawImage(Chan7On, B_Dest)
            Else
                G.DrawImage(Chan7Off, B_Dest)
            End If
        End If
        If ChanView > 7 Then
            B_Dest = New Rectangle(Chan8X, Chan8Y, ChanW, ChanH)
            If OutState(7) = True Then
                G.DrawImage(Chan8On, B_Dest)
            Else
                G.DrawImage(Chan8Off, B_Dest)
            End If
        End If
    End Sub


    Public ReadOnly Property GetMuteValue() As Integer
        Get
            Return Muted
        End Get
    End Property
    ''' <summary>
    ''' Sets the mute state from the host and redraws it without raising MuteClick; SetPolarity
    ''' below does the same for polarity.
    ''' </summary>
    Public WriteOnly Property SetMute() As Integer
        Set(ByVal value As Integer)
            Muted = value
            RefreshMute()
        End Set
    End Property

    Public WriteOnly Property SetPolarity() As Integer
        Set(ByVal Value As Integer)
            Polarity = Value
            RefreshPolarity()

        End Set
    End Property
    Public ReadOnly Property GetChannelName() As String
        Get
            Return ChanName
        End Get
    End Property


    ''' <summary>
    ''' The getter ignores Val and returns ChanIndex; the setter stores the index argument Val
    ''' rather than the assigned value, so strip.Index(5) = anything makes this strip report 5 in
    ''' every event.
    ''' </summary>
    Public Property Index(ByVal Val As Integer) As Object
        Get
            Return ChanIndex
        End Get
        Set(ByVal Value)
            ChanIndex = Val
        End Set
    End Property
    ''' <summary>
    ''' Each label setter redraws only when the text changes; the setters map to button indexes Gain
    ''' 0, FBX 1, EQ 2, Delay 3 and Comp 4.
    ''' </summary>
    Public WriteOnly Property SetGain() As String
        Set(ByVal value As String)
            If ButtonText(0) <> value Then
                ButtonText(0) = value
                RefreshText(0)
            End If
        End Set
    End Property
    Public WriteOnly Property SetEQLabel() As String
        Set(ByVal value As String)
            If ButtonText(2) <> value Then
                ButtonText(2) = value
                RefreshText(2)
            End If
        End Set
    End Property
    Public WriteOnly Property SetFBXLabel() As String
        Set(ByVal value As String)
            If ButtonText(1) <> value Then
                ButtonText(1) = value
                RefreshText(1)
            End If
        End Set
    End Property
    Public WriteOnly Property SetCompLabel() As String
        Set(ByVal Value As String)
            If ButtonText(4) <> Value Then
                ButtonText(4) = Value
                RefreshText(4)
            End If
        End Set
    End Property
    Public WriteOnly Property SetDelay() As String
        Set(ByVal Value As String)
            If ButtonText(3) <> Value Then
                ButtonText(3) = Value
                RefreshText(3)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Draws the new text in 10 pt inside a clip, then RefreshButtons repaints all five buttons
    ''' with their labels at the normal sizes over it.
    ''' </summary>
    Public Sub RefreshText(ByVal I As Integer)
        Dim G As Graphics = Me.CreateGraphics
        G.Clip = New Region(New Rectangle(BTextX(I), BTextY, ButtonWidth, ButtonHeight))

        G.DrawString(ButtonText(I), New Font("Arial", 10, FontStyle.Bold), New SolidBrush(ValueColor), BTextX(I) + ButtonLabelOffset(I), BTextY)
        RefreshButtons()


    End Sub

    ''' <summary>
    ''' Stores the val argument and ignores the assigned value; the new count takes effect on the
    ''' next Paint or RefreshChanButtons call.
    ''' </summary>
    Public WriteOnly Property SetOutChanView(ByVal val As Integer) As Object
        Set(ByVal Value)
            ChanView = val
        End Set
    End Property
End Class

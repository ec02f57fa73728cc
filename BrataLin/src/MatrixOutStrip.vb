' Draws one output strip of a matrix mixer as a user control and turns mouse clicks on its painted
' regions into events. The strip keeps its state in private fields: six labelled buttons, mute and
' polarity flags, eight output-selection lights, a fifteen-segment level meter, and a channel
' number and name. Everything is drawn from bitmaps that the Load handler loads from the project
' resources, so no drawing may happen before Load has run. Paint redraws the whole strip from that
' state, while the Refresh routines and the setters draw single regions at once through
' CreateGraphics. Those immediate drawings are lost on the next repaint, so Paint and the matching
' Refresh routine must be kept in step. User clicks raise events tagged with the strip's index,
' whereas the setters change state and redraw without raising events.
Imports System
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Resources
Public Class MatrixOutStrip
Inherits System.Windows.Forms.UserControl
#Region "Variables"
    ''' <summary>
    ''' Positions of the six buttons from left to right. The numeric values match the indexes used
    ''' by ButtonText, ButtonDown and the label setters: Mix is 0 and Comp is 5.
    ''' </summary>
    Public Enum ButtonTextI As Integer
        Mix
        EQ
        Xover
        Delay
        Gain
        Comp
    End Enum
    ''' <summary>
    ''' Value text shown on each button. Load fills slots 0 to 5 with "0.00", and afterwards they
    ''' change only through the label, gain and delay setters.
    ''' </summary>
    Private ButtonText(0 To 6) As String
    ''' <summary>
    ''' Left edge of each button in client pixels, computed in Load. The click, press and paint code
    ''' all split the strip into button columns by comparing against these values, so they must stay
    ''' in ascending order.
    ''' </summary>
    Private ButtonLocationX(0 To 6) As Integer
    ''' <summary>
    ''' Pressed flag per button. Paint and RefreshButtons choose the up or down bitmap from it,
    ''' MouseDown sets one flag and MouseUp clears all six.
    ''' </summary>
    Private ButtonDown(0 To 6) As Boolean
    ''' <summary>
    ''' Extra horizontal nudge, in pixels, added to each button's text position so that labels sit
    ''' where intended inside their buttons.
    ''' </summary>
    Private ButtonLabelOffset(0 To 6) As Integer
    ''' <summary>
    ''' Shared by every button. Together with the two-pixel gap added in Load, the width is also the
    ''' step between button columns.
    ''' </summary>
    Private ButtonWidth As Integer = 44
    Private ButtonHeight As Integer = 64
    Private ButtonTop As Integer = 4
    ''' <summary>
    ''' Paint overwrites this with each button's left edge before each use.
    ''' </summary>
    Private ButtonLeft As Integer = 146
    Private ButtonSpace As Integer = 2
    Private ValueColor As Color = Color.WhiteSmoke

    Private BTextX(0 To 6) As Integer
    ''' <summary>
    ''' Vertical position of all button text. With a 64-pixel button this evaluates to CInt(32 - 5)
    ''' = 27. It depends on ButtonHeight being declared above it, because field initialisers run in
    ''' declaration order.
    ''' </summary>
    Private BTextY As Integer = CInt((ButtonHeight / 2) - 5)

    'images for buttons and fader group
    Dim ButtonImage As Bitmap
    Dim ButtonDownImage As Bitmap
    Dim MuteImage, MuteDown As Bitmap
    Dim PolPlus, PolMinus As Bitmap
    ''' <summary>
    ''' Lit images for the fifteen meter segments in left-to-right order, plus one unlit image.
    ''' MeterN is always drawn at segment N-1.
    ''' </summary>
    Dim Meter1, Meter2, Meter3, Meter4, Meter5, Meter6, Meter7, Meter8, Meter9, Meter10, Meter11, Meter12, Meter13, Meter14, Meter15, MeterOff As Bitmap
    Dim GreyBG As Bitmap
    'Meter
    Dim MeterY As Integer = 59
    Dim MeterH As Integer = 7
    Dim MeterW As Integer = 8
    ''' <summary>
    ''' X position of each meter segment, filled in Load as 378 + 9*I. Segment 0 is at 378 and
    ''' segment 14 at 504; slot 15 (513) is filled, but drawing stops at segment 14.
    ''' </summary>
    Dim MeterX(0 To 15) As Integer
    Dim MeterStartX As Integer = 378
    Dim MeterSpace As Integer = 9
    ''' <summary>
    ''' Number of lit segments, normally 0 to 15. SetMeter stores it and Paint redraws from it.
    ''' </summary>
    Dim MeterVal As Integer = 0

    'channel lights and toggles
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
    'Channel Light Sizes and Places
    Private Chan1X As Integer = 40
    Private Chan1Y As Integer = 4
    Private Chan2X As Integer = 69
    Private Chan2Y As Integer = 4
    Private Chan3X As Integer = 40
    Private Chan3Y As Integer = 21
    Private Chan4X As Integer = 69
    Private Chan4Y As Integer = 21
    Private Chan5X As Integer = 40
    Private Chan5Y As Integer = 37
    Private Chan6X As Integer = 69
    Private Chan6Y As Integer = 37
    Private Chan7X As Integer = 40
    Private Chan7Y As Integer = 54
    Private Chan8X As Integer = 69
    Private Chan8Y As Integer = 54
    Private ChanH As Integer = 16
    Private ChanW As Integer = 26

    ''' <summary>
    ''' Mute button rectangle, x 375 to 420 and y 23 to 54. Clicks strictly inside it toggle Muted.
    ''' </summary>
    Private MuteX As Integer = 375
    Private MuteY As Integer = 23
    Private MuteW As Integer = 45
    Private MuteH As Integer = 31

    ''' <summary>
    ''' Polarity button rectangle, x 375 to 420 and y 3 to 19, just above the mute button.
    ''' </summary>
    Private PolX As Integer = 375
    Private PolY As Integer = 3
    Private PolW As Integer = 45
    Private PolH As Integer = 16

    'ChannelNumberLabel
    Private ChanNumX As Integer = 482
    Private ChanNumY As Integer = 3

    ''' <summary>
    ''' Channel-name box, x 436 to 523 and y 30 to 48. A left click inside it opens the rename
    ''' prompt, and the box is cleared to black before each name is drawn.
    ''' </summary>
    Private ChanNameX As Integer = 436
    Private ChanNameY As Integer = 30
    Private ChanNameW As Integer = 87
    Private ChanNameH As Integer = 18
    ''' <summary>
    ''' How many output lights are shown. Lights 1 and 2 are always drawn, and light N (3 to 8) is
    ''' drawn only when ChanView is at least N. The default shows all eight.
    ''' </summary>
    Private ChanView As Integer = 8
    Private ChanName As String
    Private ChanNumber As Integer

    ''' <summary>
    ''' Selection state of the output lights, index 0 for light 1 through index 7 for light 8.
    ''' Clicks toggle it and SetChanSel sets it.
    ''' </summary>
    Private OutState(0 To 8) As Boolean
    ''' <summary>
    ''' Raised after a click toggles a light. Index is this strip's ChanIndex, ChanNum is the
    ''' zero-based light index and State is the light's new value.
    ''' </summary>
    Public Event ChanSelChanged(ByVal Index As Integer, ByVal ChanNum As Integer, ByVal State As Boolean)

    ''' <summary>
    ''' 0 shows the mute-off image and 1 the mute-on image. Clicks toggle between these two values,
    ''' while SetMute stores whatever it is given, and any nonzero value draws as muted.
    ''' </summary>
    Private Muted As Integer
    Private ChannelName As String
    Private InChan As Boolean
    Private SliderValue As Integer
    ''' <summary>
    ''' Set through the Index property and passed as the first argument of every event this strip
    ''' raises, so a host handling several strips can tell them apart.
    ''' </summary>
    Private ChanIndex As Integer
    ''' <summary>
    ''' 0 draws the positive-polarity image and any other value the negative one. Clicks toggle it
    ''' between 0 and 1.
    ''' </summary>
    Private Polarity As Integer

    Public Event valuechange(ByVal Index As Integer, ByVal Value As Integer)
    Public Event MixClick(ByVal Index As Integer)
    Public Event DelayClick(ByVal Index As Integer)
    Public Event EQClick(ByVal Index As Integer)
    Public Event CompClick(ByVal Index As Integer)
    Public Event XovrClick(ByVal index As Integer)
    Public Event FBXClick(ByVal Index As Integer)
    Public Event GainClick(ByVal Index As Integer)
    Public Event NameChanged(ByVal Index As Integer, ByVal Value As String)
    Public Event MuteClick(ByVal Index As Integer, ByVal val As Integer)
    Public Event PolarityClick(ByVal Index As Integer, ByVal val As Integer)
    Public Event GroupChanged(ByVal Index As Integer, ByVal val As Integer)


#End Region

#Region "Form Events"

    ''' <summary>
    ''' Loads every bitmap and fills the layout arrays. All drawing routines read these images and
    ''' positions, so they rely on this having run first.
    ''' </summary>
    Private Sub MatrixStrip_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Dim I As Integer
        ButtonImage = My.Resources.Images.output_up
        ButtonDownImage = My.Resources.Images.output_down
        MuteImage = My.Resources.Images.matrix_mute_off
        MuteDown = My.Resources.Images.matrix_mute_on
        PolPlus = My.Resources.Images.output_pol_pos_up
        PolMinus = My.Resources.Images.output_pol_neg_down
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
        Chan1On = My.Resources.Images.output_1_down
        Chan2On = My.Resources.Images.output_2_down
        Chan3On = My.Resources.Images.output_3_down
        Chan4On = My.Resources.Images.output_4_down
        Chan5On = My.Resources.Images.output_5_down
        Chan6On = My.Resources.Images.output_6_down
        Chan7On = My.Resources.Images.output_7_down
        Chan8On = My.Resources.Images.output_8_down
        Chan1Off = My.Resources.Images.output_1_up
        Chan2Off = My.Resources.Images.output_2_up
        Chan3Off = My.Resources.Images.output_3_up
        Chan4Off = My.Resources.Images.output_4_up
        Chan5Off = My.Resources.Images.output_5_up
        Chan6Off = My.Resources.Images.output_6_up
        Chan7Off = My.Resources.Images.output_7_up
        Chan8Off = My.Resources.Images.output_8_up
        GreyBG = My.Resources.Images.matrix_out_strip_bg_light

        ' Each button starts two pixels after the previous one ends: 100, 146, 192, 238, 284 and
        ' 330. The button area therefore spans x 100 to 374.
        ButtonLocationX(0) = 100
        ButtonLocationX(1) = ButtonLocationX(0) + 2 + ButtonWidth
        ButtonLocationX(2) = ButtonLocationX(1) + 2 + ButtonWidth
        ButtonLocationX(3) = ButtonLocationX(2) + 2 + ButtonWidth
        ButtonLocationX(4) = ButtonLocationX(3) + 2 + ButtonWidth
        ButtonLocationX(5) = ButtonLocationX(4) + 2 + ButtonWidth

        ' All six buttons start released with "0.00" as their text, and each label begins five
        ' pixels inside its button.
        For I = 0 To 5
            ButtonDown(I) = False
            ButtonText(I) = "0.00"
            BTextX(I) = ButtonLocationX(I) + 5
        Next
        Muted = 0

        ' Label nudges: the EQ text moves 1 pixel right, the Delay text 1 pixel left and the Comp
        ' text 3 pixels right.
        ButtonLabelOffset(1) = 1
        ButtonLabelOffset(3) = -1
        ButtonLabelOffset(5) = 3
        ButtonLabelOffset(4) = 0
        ButtonLabelOffset(0) = 0
        ButtonLabelOffset(2) = 0

        ' Segment positions step by MeterSpace from MeterStartX: 378, 387, 396 and so on up to
        ' slot 15.
        MeterX(0) = MeterStartX
        For I = 1 To 15
            MeterX(I) = MeterX(I - 1) + MeterSpace
        Next
    End Sub

#End Region

#Region "Mouse Events"

    ''' <summary>
    ''' Tests a left click against the regions in a fixed order and acts on the first match: name
    ''' box, button area, mute, polarity, output lights. With the current constants the regions do
    ''' not overlap, so the order matters only if the layout changes.
    ''' </summary>
    Private Sub MatrixStrip_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Comparisons are strict, so a click exactly on a region's edge pixel falls through to
            ' the next test.
            If e.X > ChanNameX And e.X < ChanNameX + ChanNameW And e.Y > ChanNameY And e.Y < ChanNameY + ChanNameH Then
                Dim g As Graphics
                Dim tempname As String
                ' Prompts again until the entry is at most six characters. InputBox returns an
                ' empty string when cancelled, which passes the check and leaves the name empty.
                Do
                    tempname = InputBox("Enter New Name for Channel " & ChanNumber, "Channel Name", ChanName)
                    If Len(tempname) <= 6 Then Exit Do
                    MsgBox("Channel name is limited to 6 characters!")
                Loop

                ChanName = tempname
                g = Me.CreateGraphics
                ' Clipping to the name box lets Clear black out only that box before the new name
                ' is drawn.
                g.Clip = New Region(New Rectangle(ChanNameX, ChanNameY, ChanNameW, ChanNameH))
                g.Clear(Color.Black)
                g.DrawString(ChanName, New Font("Arial", 10, FontStyle.Bold), New SolidBrush(Color.White), ChanNameX, ChanNameY)

                ' Raised only after the name is stored and drawn, so a handler that reads
                ' GetChannelName sees the new value.
                RaiseEvent NameChanged(ChanIndex, ChanName)

            ElseIf e.X > ButtonLocationX(0) And e.X < ButtonLocationX(5) + ButtonWidth Then
                ' Example: a click at x 200 is not below 146 or 192 but is below 238, so it lands
                ' in the third column.
                If e.X < ButtonLocationX(1) Then
                    RaiseEvent MixClick(ChanIndex)
                ElseIf e.X < ButtonLocationX(2) Then
                    RaiseEvent EQClick(ChanIndex)
                ElseIf e.X < ButtonLocationX(3) Then
                    RaiseEvent EQClick(ChanIndex)
                ElseIf e.X < ButtonLocationX(4) Then
                    RaiseEvent DelayClick(ChanIndex)
                ElseIf e.X < ButtonLocationX(5) Then
                    RaiseEvent GainClick(ChanIndex)
                Else
                    ButtonDown(5) = True
                    RaiseEvent CompClick(ChanIndex)
                End If
            ElseIf e.X > MuteX And e.X < MuteX + MuteW And e.Y > MuteY And e.Y < MuteY + MuteH Then
                ' Toggles between 0 and 1; from 1 it becomes (1 + 1) Mod 2 = 0. The event carries
                ' the new value and is raised before the button is redrawn.
                Muted = (Muted + 1) Mod 2
                RaiseEvent MuteClick(ChanIndex, Muted)
                RefreshMute()

            ElseIf e.X > PolX And e.X < PolX + PolW And e.Y > PolY And e.Y < PolY + PolH Then
                ' Same toggle as mute. The event reports the new polarity before RefreshPolarity
                ' redraws the button.
                Polarity = (Polarity + 1) Mod 2
                RaiseEvent PolarityClick(ChanIndex, Polarity)
                RefreshPolarity()

            ElseIf e.X > Chan1X And e.X < Chan2X + ChanW And e.Y > Chan1Y And e.Y < Chan8Y + ChanH Then
                'Display a toggle of channel lights here - will generate events for updating the currently displayed channels

                If e.X < Chan2X Then  'channel light 1,3,5,7
                    ' The left column holds lights 1, 3, 5 and 7. Rows are chosen by the top edge
                    ' of the next row: y below 21 is the first row, below 37 the second, below 54
                    ' the third, otherwise the fourth.
                    If e.Y < Chan4Y Then 'channel 1
                        If OutState(0) = True Then
                            OutState(0) = False
                            ' The light number reported is zero-based, so light 1 reports 0.
                            RaiseEvent ChanSelChanged(ChanIndex, 0, False)
                        Else
                            OutState(0) = True
                            RaiseEvent ChanSelChanged(ChanIndex, 0, True)
                        End If

                    ElseIf e.Y < Chan6Y Then 'channel 3
                        If OutState(2) = True Then
                            OutState(2) = False
                            RaiseEvent ChanSelChanged(ChanIndex, 2, False)
                        Else
                            OutState(2) = True
                            RaiseEvent ChanSelChanged(ChanIndex, 2, True)
                        End If

                    ElseIf e.Y < Chan8Y Then 'channel 5
                        If OutState(4) = True Then
                            OutState(4) = False
                            RaiseEvent ChanSelChanged(ChanIndex, 4, False)
                        Else
                            OutState(4) = True
                            RaiseEvent ChanSelChanged(ChanIndex, 4, True)
                        End If

                    Else 'channel 7
                        If OutState(6) = True Then
                            OutState(6) = False
                            RaiseEvent ChanSelChanged(ChanIndex, 6, False)
                        Else
                            OutState(6) = True
                            RaiseEvent ChanSelChanged(ChanIndex, 6, True)
                        End If

                    End If

                Else 'channel light 2,4,6,8
                    ' The right column holds lights 2, 4, 6 and 8 (indexes 1, 3, 5 and 7), split
                    ' into rows by the same y edges.
                    If e.Y < Chan4Y Then  'chan 2
                        If OutState(1) = True Then
                            OutState(1) = False
                            RaiseEvent ChanSelChanged(ChanIndex, 1, False)
                        Else
                            OutState(1) = True
                            RaiseEvent ChanSelChanged(ChanIndex, 1, True)
                        End If

                    ElseIf e.Y < Chan6Y Then 'chan 4
                        If OutState(3) = True Then
                            OutState(3) = False
                            RaiseEvent ChanSelChanged(ChanIndex, 3, False)
                        Else
                            OutState(3) = True
                            RaiseEvent ChanSelChanged(ChanIndex, 3, True)
                        End If

                    ElseIf e.Y < Chan8Y Then 'chan 6
                        If OutState(5) = True Then
                            OutState(5) = False
                            RaiseEvent ChanSelChanged(ChanIndex, 5, False)
                        Else
                            OutState(5) = True
                            RaiseEvent ChanSelChanged(ChanIndex, 5, True)
                        End If

                    Else 'chan 8
                        If OutState(7) = True Then
                            OutState(7) = False
                            RaiseEvent ChanSelChanged(ChanIndex, 7, False)
                        Else
                            OutState(7) = True
                            RaiseEvent ChanSelChanged(ChanIndex, 7, True)
                        End If
                    End If
                End If
                ' Only OutState was changed above, so the lights are redrawn here to show the
                ' toggle.
                RefreshChanButtons()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Marks the pressed button using the same column split as the click handler. It redraws at
    ''' once so the pressed image shows while the mouse button is held.
    ''' </summary>
    Private Sub MatrixStrip_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Only x is tested, so any left press between x 100 and 374 presses a button, whatever
            ' its height on the strip.
            If e.X > ButtonLocationX(0) And e.X < ButtonLocationX(5) + ButtonWidth Then
                If e.X < ButtonLocationX(1) Then                                          ' mix
                    ButtonDown(0) = True
                ElseIf e.X < ButtonLocationX(2) Then                                      ' EQ button
                    ButtonDown(1) = True
                ElseIf e.X < ButtonLocationX(3) Then                                      ' Xo button
                    ButtonDown(2) = True
                ElseIf e.X < ButtonLocationX(4) Then                                      ' Delay button
                    ButtonDown(3) = True
                ElseIf e.X < ButtonLocationX(5) Then                                     ' Gain
                    ButtonDown(4) = True
                Else                                                                    'comp
                    ButtonDown(5) = True
                End If
                RefreshButtons()
            End If
        End If

    End Sub


    ''' <summary>
    ''' Releases all six buttons, wherever the pointer is, then redraws. Windows Forms raises
    ''' MouseUp before MouseClick, so the click events fire after the pressed images are cleared.
    ''' </summary>
    Private Sub MatrixStrip_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        Dim I As Integer
        For I = 0 To 5
            ButtonDown(I) = False
        Next
        RefreshButtons()
    End Sub


    ''' <summary>
    ''' Repaints the whole strip from the stored state, in this order: buttons with their text, mute
    ''' and polarity buttons, channel number, meter, output lights, and the channel name last.
    ''' </summary>
    Private Sub MatrixStrip_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim I As Integer
        Dim RedRec As Rectangle
        Dim ValueString As String
        For I = 0 To 5
            'Draw buttons on strip
            ButtonLeft = ButtonLocationX(I)
            If Not ButtonDown(I) Then
                e.Graphics.DrawImage(ButtonImage, ButtonLeft, ButtonTop, ButtonWidth, ButtonHeight)
            Else
                e.Graphics.DrawImage(ButtonDownImage, ButtonLeft, ButtonTop, ButtonWidth, ButtonHeight)
            End If
            'DrawButton Text
            If I = 3 Then
                ' The Delay button's text uses a 7-point font; the other five buttons use 8-point.
                Using f As New Font("Arial", 7, FontStyle.Bold), b As New SolidBrush(ValueColor)
                    e.Graphics.DrawString(ButtonText(I), f, b, BTextX(I) + ButtonLabelOffset(I), BTextY)
                End Using
            Else
                Using f As New Font("Arial", 8, FontStyle.Bold), b As New SolidBrush(ValueColor)
                    e.Graphics.DrawString(ButtonText(I), f, b, BTextX(I) + ButtonLabelOffset(I), BTextY)
                End Using
            End If
        Next

        ' put in mute button
        RedRec = New Rectangle(MuteX, MuteY, MuteW, MuteH)
        If (Muted = 0) Then
            e.Graphics.DrawImage(MuteImage, RedRec)
        Else
            e.Graphics.DrawImage(MuteDown, RedRec)
        End If

        'put in polarity button
        RedRec = New Rectangle(PolX, PolY, PolW, PolH)
        If (Polarity = 0) Then
            e.Graphics.DrawImage(PolPlus, RedRec)
        Else
            e.Graphics.DrawImage(PolMinus, RedRec)
        End If

        'put in ChanNum
        ValueString = CStr(ChanNumber)
        ' The number is drawn on every paint because anything SetChannelNumber drew directly would
        ' be lost when the control repaints.
        e.Graphics.DrawString(ValueString, New Font("Arial", 20, FontStyle.Bold), New SolidBrush(Color.White), ChanNumX, ChanNumY)

        'clear out SignalMeter
        RedRec = New Rectangle(MeterStartX - 1, MeterY - 1, MeterW * 17 + 1, MeterH + 2)
        ' Fills a gray rectangle one pixel larger than the meter on each side, 137 by 9 pixels
        ' from (377, 58), so no earlier segment image survives.
        e.Graphics.FillRectangle(Brushes.Gray, RedRec)

        'put in meter level
        RedRec = New Rectangle(MeterStartX, MeterY, MeterW, MeterH)
        ' Each nested test draws one more lit segment, so MeterVal = n lights segments 0 to n-1.
        ' For example, 3 lights the segments at x 378, 387 and 396, and 15 lights all of them.
        If MeterVal <> 0 Then
            e.Graphics.DrawImage(Meter1, RedRec)
            If MeterVal <> 1 Then
                RedRec.X = MeterX(1)
                e.Graphics.DrawImage(Meter2, RedRec)
                If MeterVal <> 2 Then
                    RedRec.X = MeterX(2)
                    e.Graphics.DrawImage(Meter3, RedRec)
                    If MeterVal <> 3 Then
                        RedRec.X = MeterX(3)
                        e.Graphics.DrawImage(Meter4, RedRec)
                        If MeterVal <> 4 Then
                            RedRec.X = MeterX(4)
                            e.Graphics.DrawImage(Meter5, RedRec)
                            If MeterVal <> 5 Then
                                RedRec.X = MeterX(5)
                                e.Graphics.DrawImage(Meter6, RedRec)
                                If MeterVal <> 6 Then
                                    RedRec.X = MeterX(6)
                                    e.Graphics.DrawImage(Meter7, RedRec)
                                    If MeterVal <> 7 Then
                                        RedRec.X = MeterX(7)
                                        e.Graphics.DrawImage(Meter8, RedRec)
                                        If MeterVal <> 8 Then
                                            RedRec.X = MeterX(8)
                                            e.Graphics.DrawImage(Meter9, RedRec)
                                            If MeterVal <> 9 Then
                                                RedRec.X = MeterX(9)
                                                e.Graphics.DrawImage(Meter10, RedRec)
                                                If MeterVal <> 10 Then
                                                    RedRec.X = MeterX(10)
                                                    e.Graphics.DrawImage(Meter11, RedRec)
                                                    If MeterVal <> 11 Then
                                                        RedRec.X = MeterX(11)
                                                        e.Graphics.DrawImage(Meter12, RedRec)
                                                        If MeterVal <> 12 Then
                                                            RedRec.X = MeterX(12)
                                                            e.Graphics.DrawImage(Meter13, RedRec)
                                                            If MeterVal <> 13 Then
                                                                RedRec.X = MeterX(13)
                                                                e.Graphics.DrawImage(Meter14, RedRec)
                                                                If MeterVal <> 14 Then
                                                                    RedRec.X = MeterX(14)
                                                                    e.Graphics.DrawImage(Meter15, RedRec)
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

        ' Unlit images fill segments MeterVal through 14. With MeterVal 3 that is segments 3 to
        ' 14; with MeterVal 15 the loop runs zero times.
        If MeterVal >= 0 Then
            For I = MeterVal To 14
                RedRec.X = MeterX(I)
                e.Graphics.DrawImage(MeterOff, RedRec)
            Next
        End If

        '' put in outputlights 
        RedRec = New Rectangle(Chan1X, Chan1Y, ChanW, ChanH)
        ' Lights 1 and 2 are drawn whatever ChanView is.
        If OutState(0) Then
            e.Graphics.DrawImage(Chan1On, RedRec)
        Else
            e.Graphics.DrawImage(Chan1Off, RedRec)
        End If
        RedRec = New Rectangle(Chan2X, Chan2Y, ChanW, ChanH)
        If OutState(1) Then
            e.Graphics.DrawImage(Chan2On, RedRec)
        Else
            e.Graphics.DrawImage(Chan2Off, RedRec)
        End If
        ' Each further light is drawn only when ChanView admits it; for example, ChanView 4 shows
        ' lights 1 to 4.
        If ChanView > 2 Then
            RedRec = New Rectangle(Chan3X, Chan3Y, ChanW, ChanH)
            If OutState(2) Then
                e.Graphics.DrawImage(Chan3On, RedRec)
            Else
                e.Graphics.DrawImage(Chan3Off, RedRec)
            End If
        End If

        If ChanView > 3 Then
            RedRec = New Rectangle(Chan4X, Chan4Y, ChanW, ChanH)
            If OutState(3) Then
                e.Graphics.DrawImage(Chan4On, RedRec)
            Else
                e.Graphics.DrawImage(Chan4Off, RedRec)
            End If
        End If

        If ChanView > 4 Then
            RedRec = New Rectangle(Chan5X, Chan5Y, ChanW, ChanH)
            If OutState(4) Then
                e.Graphics.DrawImage(Chan5On, RedRec)
            Else
                e.Graphics.DrawImage(Chan5Off, RedRec)
            End If
        End If

        If ChanView > 5 Then
            RedRec = New Rectangle(Chan6X, Chan6Y, ChanW, ChanH)
            If OutState(5) Then
                e.Graphics.DrawImage(Chan6On, RedRec)
            Else
                e.Graphics.DrawImage(Chan6Off, RedRec)
            End If
        End If

        If ChanView > 6 Then
            RedRec = New Rectangle(Chan7X, Chan7Y, ChanW, ChanH)
            If OutState(6) Then
                e.Graphics.DrawImage(Chan7On, RedRec)
            Else
                e.Graphics.DrawImage(Chan7Off, RedRec)
            End If
        End If

        If ChanView > 7 Then
            RedRec = New Rectangle(Chan8X, Chan8Y, ChanW, ChanH)
            If OutState(7) Then
                e.Graphics.DrawImage(Chan8On, RedRec)
            Else
                e.Graphics.DrawImage(Chan8Off, RedRec)
            End If
        End If

        'put in channel name
        e.Graphics.Clip = New Region(New Rectangle(ChanNameX, ChanNameY, ChanNameW, ChanNameH))
        ' Setting Clip first confines Clear to the name box. The clip stays in force afterwards,
        ' so this must remain the last drawing step in Paint.
        e.Graphics.Clear(Color.Black)
        ValueString = ChanName
        e.Graphics.DrawString(ValueString, New Font("Arial", 10, FontStyle.Bold), New SolidBrush(Color.White), ChanNameX, ChanNameY)

    End Sub
#End Region

#Region "Screen Updates"


    ''' <summary>
    ''' Redraws all six buttons and their text at once; it runs on press, on release and after a
    ''' label changes. Its text drawing must stay identical to Paint's.
    ''' </summary>
    Public Sub RefreshButtons()
        ' These locals hold the same height and top as the fields ButtonHeight and ButtonTop.
        Dim buttonheight As Integer = 64
        Dim top As Integer = 4
        Dim left As Integer = 146
        Dim g As Graphics
        Dim I As Integer

        ' Graphics from CreateGraphics draws straight onto the control and is disposed at the end
        ' of this routine.
        g = Me.CreateGraphics
        For I = 0 To 5
            'Draw buttons on strip
            left = ButtonLocationX(I)
            If Not ButtonDown(I) Then
                g.DrawImage(ButtonImage, left, top, ButtonWidth, buttonheight)
            Else
                g.DrawImage(ButtonDownImage, left, top, ButtonWidth, buttonheight)
            End If

            'DrawButton Text
            If I = 3 Then
                Using f As New Font("Arial", 7, FontStyle.Bold), b As New SolidBrush(ValueColor)
                    g.DrawString(ButtonText(I), f, b, BTextX(I) + ButtonLabelOffset(I), BTextY)
                End Using
            Else
                Using f As New Font("Arial", 8, FontStyle.Bold), b As New SolidBrush(ValueColor)
                    g.DrawString(ButtonText(I), f, b, BTextX(I) + ButtonLabelOffset(I), BTextY)
                End Using
            End If

        Next
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Redraws only the mute button, from Muted, at once. It is called after a click toggle and by
    ''' SetMute.
    ''' </summary>
    Public Sub RefreshMute()
        Dim g As Graphics
        Dim RedRec As Rectangle
        g = Me.CreateGraphics
        RedRec = New Rectangle(MuteX, MuteY, MuteW, MuteH)
        If (Muted = 0) Then
            g.DrawImage(MuteImage, RedRec)
        Else
            g.DrawImage(MuteDown, RedRec)
        End If

    End Sub

    ''' <summary>
    ''' Redraws only the polarity button, from Polarity, at once. It is called after a click toggle
    ''' and by SetPolarity.
    ''' </summary>
    Public Sub RefreshPolarity()
        Dim g As Graphics
        Dim RedRec As Rectangle
        g = Me.CreateGraphics
        RedRec = New Rectangle(PolX, PolY, PolW, PolH)

        If (Polarity = 0) Then
            g.DrawImage(PolPlus, RedRec)
        Else
            g.DrawImage(PolMinus, RedRec)
        End If
    End Sub

    ''' <summary>
    ''' Stores the channel number and draws it at once. An even number switches the background to
    ''' the lighter image; an odd number leaves the background as it is, so strips numbered in
    ''' sequence alternate.
    ''' </summary>
    Public WriteOnly Property SetChannelNumber() As Integer
        Set(ByVal value As Integer)
            Dim g As Graphics
            g = Me.CreateGraphics
            ChanNumber = value
            g.DrawString(CStr(ChanNumber), New Font("Arial", 20, FontStyle.Bold), New SolidBrush(Color.White), ChanNumX, ChanNumY)
            If (ChanNumber Mod 2 = 0) Then
                Me.BackgroundImage = GreyBG
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stores the name and redraws the name box at once. It applies no length check and raises no
    ''' NameChanged; the six-character limit applies only to names typed by the user.
    ''' </summary>
    Public WriteOnly Property SetChannelName() As String
        Set(ByVal value As String)
            Dim g As Graphics
            ChanName = value
            g = Me.CreateGraphics
            g.Clip = New Region(New Rectangle(ChanNameX, ChanNameY, ChanNameW, ChanNameH))
            g.Clear(Color.Black)
            g.DrawString(ChanName, New Font("Arial", 10, FontStyle.Bold), New SolidBrush(Color.White), ChanNameX, ChanNameY)
        End Set
    End Property

    ''' <summary>
    ''' Stores the level and redraws the meter at once, using the same cascade as Paint. The getter
    ''' returns nothing explicitly, so reading it gives 0.
    ''' </summary>
    Public Property SetMeter() As Integer
        Get
        End Get
        Set(ByVal value As Integer)
            Dim I As Integer
            ' Keeping the level in MeterVal lets the next Paint show the same level.
            MeterVal = value
            Using g As Graphics = Me.CreateGraphics
            Dim RedRec As Rectangle
            'put in meter level
            RedRec = New Rectangle(MeterStartX, MeterY, MeterW, MeterH)
            ' value = n draws lit segments 0 to n-1. Once the fifteenth segment is drawn, the
            ' property exits because no unlit segments remain, and the Using block still disposes
            ' the Graphics.
            If value <> 0 Then
                g.DrawImage(Meter1, RedRec)
                If value <> 1 Then
                    RedRec.X = MeterX(1)
                    g.DrawImage(Meter2, RedRec)
                    If value <> 2 Then
                        RedRec.X = MeterX(2)
                        g.DrawImage(Meter3, RedRec)
                        If value <> 3 Then
                            RedRec.X = MeterX(3)
                            g.DrawImage(Meter4, RedRec)
                            If value <> 4 Then
                                RedRec.X = MeterX(4)
                                g.DrawImage(Meter5, RedRec)
                                If value <> 5 Then
                                    RedRec.X = MeterX(5)
                                    g.DrawImage(Meter6, RedRec)
                                    If value <> 6 Then
                                        RedRec.X = MeterX(6)
                                        g.DrawImage(Meter7, RedRec)
                                        If value <> 7 Then
                                            RedRec.X = MeterX(7)
                                            g.DrawImage(Meter8, RedRec)
                                            If value <> 8 Then
                                                RedRec.X = MeterX(8)
                                                g.DrawImage(Meter9, RedRec)
                                                If value <> 9 Then
                                                    RedRec.X = MeterX(9)
                                                    g.DrawImage(Meter10, RedRec)
                                                    If value <> 10 Then
                                                        RedRec.X = MeterX(10)
                                                        g.DrawImage(Meter11, RedRec)
                                                        If value <> 11 Then
                                                            RedRec.X = MeterX(11)
                                                            g.DrawImage(Meter12, RedRec)
                                                            If value <> 12 Then
                                                                RedRec.X = MeterX(12)
                                                                g.DrawImage(Meter13, RedRec)
                                                                If value <> 13 Then
                                                                    RedRec.X = MeterX(13)
                                                                    g.DrawImage(Meter14, RedRec)
                                                                    If value <> 14 Then
                                                                        RedRec.X = MeterX(14)
                                                                        g.DrawImage(Meter15, RedRec)
                                                                        Exit Property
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

            ' Fills the remaining segments with the unlit image. For example, value 0 draws all
            ' fifteen unlit and value 14 draws only segment 14 unlit.
            For I = value To 14
                RedRec.X = MeterX(I)
                g.DrawImage(MeterOff, RedRec)
            Next
            End Using
        End Set
    End Property

    ''' <summary>
    ''' Default property, so strip(3, True) = x selects light 4, because Val is the zero-based light
    ''' index. The assigned value is not used, only the State argument. The lights are redrawn at
    ''' once and ChanSelChanged is not raised.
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
    ''' Redraws the output lights from OutState at once, applying ChanView exactly as Paint does.
    ''' Call it after changing OutState.
    ''' </summary>
    Public Sub RefreshChanButtons()
        Dim g As Graphics
        'put in outputlights 
        g = Me.CreateGraphics
        Dim RedRec As Rectangle
        RedRec = New Rectangle(Chan1X, Chan1Y, ChanW, ChanH)
        If OutState(0) Then
            g.DrawImage(Chan1On, RedRec)
        Else
            g.DrawImage(Chan1Off, RedRec)
        End If
        RedRec = New Rectangle(Chan2X, Chan2Y, ChanW, ChanH)
        If OutState(1) Then
            g.DrawImage(Chan2On, RedRec)
        Else
            g.DrawImage(Chan2Off, RedRec)
        End If
        If ChanView > 2 Then
            RedRec = New Rectangle(Chan3X, Chan3Y, ChanW, ChanH)
            If OutState(2) Then
                g.DrawImage(Chan3On, RedRec)
            Else
                g.DrawImage(Chan3Off, RedRec)
            End If
        End If

        If ChanView > 3 Then
            RedRec = New Rectangle(Chan4X, Chan4Y, ChanW, ChanH)
            If OutState(3) Then
                g.DrawImage(Chan4On, RedRec)
            Else
                g.DrawImage(Chan4Off, RedRec)
            End If
        End If

        If ChanView > 4 Then
            RedRec = New Rectangle(Chan5X, Chan5Y, ChanW, ChanH)
            If OutState(4) Then
                g.DrawImage(Chan5On, RedRec)
            Else
                g.DrawImage(Chan5Off, RedRec)
            End If
        End If

        If ChanView > 5 Then
            RedRec = New Rectangle(Chan6X, Chan6Y, ChanW, ChanH)
            If OutState(5) Then
                g.DrawImage(Chan6On, RedRec)
            Else
                g.DrawImage(Chan6Off, RedRec)
            End If
        End If

        If ChanView > 6 Then
            RedRec = New Rectangle(Chan7X, Chan7Y, ChanW, ChanH)
            If OutState(6) Then
                g.DrawImage(Chan7On, RedRec)
            Else
                g.DrawImage(Chan7Off, RedRec)
            End If
        End If

        If ChanView > 7 Then
            RedRec = New Rectangle(Chan8X, Chan8Y, ChanW, ChanH)
            If OutState(7) Then
                g.DrawImage(Chan8On, RedRec)
            Else
                g.DrawImage(Chan8Off, RedRec)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Current mute value as stored: 0 or 1 after clicks, or whatever SetMute last stored.
    ''' </summary>
    Public ReadOnly Property GetMuteValue() As Integer
        Get
            Return Muted
        End Get
    End Property

    ''' <summary>
    ''' Lets the host set the mute state and redraws the button. MuteClick is not raised.
    ''' </summary>
    Public WriteOnly Property SetMute() As Integer
        Set(ByVal value As Integer)
            Muted = value
            RefreshMute()
        End Set
    End Property

    ''' <summary>
    ''' Lets the host set the polarity and redraws the button. PolarityClick is not raised.
    ''' </summary>
    Public WriteOnly Property SetPolarity() As Integer
        Set(ByVal value As Integer)
            Polarity = value
            RefreshPolarity()
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored name, whether the host set it or the user typed it.
    ''' </summary>
    Public ReadOnly Property GetChannelName() As String
        Get
            Return ChanName
        End Get
    End Property

#End Region

    ''' <summary>
    ''' The index comes from the argument, so strip.Index(5) = anything sets ChanIndex to 5 and the
    ''' assigned value is not used. The getter returns ChanIndex whatever argument it is given.
    ''' </summary>
    Public Property Index(ByVal Val As Integer)
        Set(ByVal value)
            ChanIndex = Val
        End Set
        Get
            Return ChanIndex
        End Get
    End Property

    ''' <summary>
    ''' Updates the Gain button text (index 4). An unchanged value returns early, so repeated
    ''' identical updates cause no redraw.
    ''' </summary>
    Public WriteOnly Property SetGain() As String
        Set(ByVal value As String)
            If ButtonText(4) = value Then Exit Property
            ButtonText(4) = value
            RefreshText(4)
        End Set
    End Property

    ''' <summary>
    ''' EQ button text, index 1, with the same early return on an unchanged value.
    ''' </summary>
    Public WriteOnly Property SetEQLabel() As String
        Set(ByVal value As String)
            If ButtonText(1) = value Then Exit Property
            ButtonText(1) = value
            RefreshText(1)
        End Set
    End Property

    ''' <summary>
    ''' Comp button text, index 5, with the same early return on an unchanged value.
    ''' </summary>
    Public WriteOnly Property SetCompLabel() As String
        Set(ByVal value As String)
            If ButtonText(5) = value Then Exit Property
            ButtonText(5) = value
            RefreshText(5)
        End Set
    End Property

    ''' <summary>
    ''' Delay button text, index 3, which is drawn in the smaller font.
    ''' </summary>
    Public WriteOnly Property SetDelay() As String
        Set(ByVal value As String)
            If ButtonText(3) = value Then Exit Property
            ButtonText(3) = value
            RefreshText(3)
        End Set
    End Property

    ''' <summary>
    ''' Mix button text, index 0, with the same early return on an unchanged value.
    ''' </summary>
    Public WriteOnly Property SetMixLabel() As String
        Set(ByVal value As String)
            If ButtonText(0) = value Then Exit Property
            ButtonText(0) = value
            RefreshText(0)
        End Set
    End Property

    ''' <summary>
    ''' Xover button text, index 2, with the same early return on an unchanged value.
    ''' </summary>
    Public WriteOnly Property SetXLabel() As String
        Set(ByVal value As String)
            If ButtonText(2) = value Then Exit Property
            ButtonText(2) = value
            RefreshText(2)
        End Set
    End Property

    Public Sub RefreshText(ByVal I As Integer)
        RefreshButtons()
    End Sub

    ''' <summary>
    ''' Like Index, this takes the count from the argument and ignores the assigned value; for
    ''' example, SetInChanView(4) = 0 shows four lights. Nothing is redrawn here, so the change
    ''' appears at the next Paint or RefreshChanButtons call.
    ''' </summary>
    Public WriteOnly Property SetInChanView(ByVal val As Integer)
        Set(ByVal Value) 'max 8 - or view channels up to the number set here
            ChanView = val
        End Set
    End Property

End Class

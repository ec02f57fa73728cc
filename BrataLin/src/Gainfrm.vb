' Edits the mix gains of up to eight inputs feeding one selected output of the current device
' (m_nDev), using faders, typed dB boxes, per-input mute buttons and output selector buttons. Each
' edit is written with DatSet to an address list made of device, card 1, output channel Chan Mod 8
' and input cluster, and then sets bit 2048 in UpdateScreen or clears UpsyncLoadedGain. On each
' timer tick NewGainFrmTimer checks those flags, reads every Int_MIX0 value back with DatGet and
' repaints the faders, dB text and mute images. Handlers reach one input's controls through the
' shared Temp fields, so GetFaderHandle must run before those fields are used. A stored gain
' converts to dB as value / 4 - 40.25, and 0 shows as OFF.
Option Explicit On
Imports System.Drawing
Imports System.IO.Ports


Public Class Gainfrm
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' One-based number of the gain box the user has clicked into, or 0 when no box is being typed
    ''' in. NewGainFrmTimer skips that box so its typed text is not overwritten.
    ''' </summary>
    Dim GainEdit As Integer = 0
    Dim ButtonColorOff As Color = Color.Gray
    Dim ButtonColorOn As Color = Color.Green
    ''' <summary>
    ''' Controls of the input most recently chosen by GetFaderHandle: its fader, its dB text box,
    ''' its name label and its mute button.
    ''' </summary>
    Dim TempFader, TempValue, TempName, TempMute As Object
    Dim MyName As String = " Mix: Input Source Control for Output "
    ''' <summary>
    ''' The eight channel colours are copied from ChanColor entries 0 to 7 when the form is
    ''' constructed.
    ''' </summary>
    Dim ButtonColorOn1 As Color = ChanColor(0)
    Dim ButtonColorOn2 As Color = ChanColor(1)
    Dim ButtonColorOn3 As Color = ChanColor(2)
    Dim ButtonColorOn4 As Color = ChanColor(3)
    Dim ButtonColorOn5 As Color = ChanColor(4)
    Dim ButtonColorOn6 As Color = ChanColor(5)
    Dim ButtonColorOn7 As Color = ChanColor(6)
    Dim ButtonColorOn8 As Color = ChanColor(7)
    ''' <summary>
    ''' Set while Ctrl (key value 17) is held in a gain box. KeyDown reads it to choose the
    ''' arrow-key step, and KeyUp clears it.
    ''' </summary>
    Dim ControlDown As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Gainfrm_BackColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.BackColorChanged

    End Sub

    ''' <summary>
    ''' Turning the timer off stops NewGainFrmTimer from running for this form. The 2048 bit is also
    ''' set in the shared UpdateScreen entry for this device.
    ''' </summary>
    Private Sub Gainfrm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        UpdateTimer.Enabled = False
        UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 2048
    End Sub
    Private Sub Gain1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Gain1.Click, Gain2.Click, Gain3.Click, Gain4.Click, Gain5.Click, Gain6.Click, Gain7.Click, Gain8.Click
        ' Gain boxes are identified by TabIndex minus 20, so a box with TabIndex 21 gives input 1.
        ' Any value from 1 to 8 here makes NewGainFrmTimer leave that box alone.
        GainEdit = sender.tabindex - 20
        sender.selectall()
    End Sub
    Private Sub Gain1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Gain1.KeyDown, Gain2.KeyDown, Gain3.KeyDown, Gain4.KeyDown, Gain5.KeyDown, Gain6.KeyDown, Gain7.KeyDown, Gain8.KeyDown
        Dim ninc As Integer
        Dim target As New ArrayList
        ' Same TabIndex mapping as in Click, giving the 1-based input number that GetFaderHandle
        ' expects.
        Dim ninput As Integer = sender.tabindex - 20
        GetFaderHandle(ninput)
        ' Arrow keys change the stored gain in place: it is read back, stepped and written again,
        ' rather than taken from the box text.
        If e.KeyValue = Keys.Up Or e.KeyValue = Keys.Down Then
            Dim work3 As Integer
            For work3 = 0 To 4
                ' The address list holds five entries that start at -1; only the device, card,
                ' channel and cluster slots are filled below.
                target.Add(-1)
            Next
            target(idxDEVICE) = m_nDev
            target(idxCARD) = 1
            target(idxCHANNEL) = Chan Mod 8
            target(idxCLUSTER) = ninput - 1
            Dim symbol As String = "Int_MIX0"
            ' Clearing GainEdit lets the next timer refresh rewrite this box from the stored value
            ' after the step.
            GainEdit = 0
            Dim ngain As Integer = DatGet(symbol, target)
            If ControlDown = True Then
                ' Each unit is a quarter dB, so Ctrl+arrow moves the gain 3 dB and a plain arrow
                ' moves it 0.25 dB. For example, 161 (0 dB) becomes 149, which is -3 dB.
                ninc = 12
            Else
                ninc = 1
            End If
            If e.KeyValue = Keys.Up Then
                ngain += ninc
            ElseIf e.KeyValue = Keys.Down Then
                ngain -= ninc
            End If
            ' The first DatSet argument is the input number plus 31, so input 1 uses 32. The
            ' cluster in target also selects the input.
            DatSet(ninput + 31, target, ngain)
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 2048
            TempFader.refresh()
            ' Clearing the sync flag makes the next NewGainFrmTimer call treat every flag as set
            ' and reload all eight gains.
            UpsyncLoadedGain(m_nDev) = False
        ElseIf e.KeyValue = Keys.Enter Then
            Dim ngain As Integer
            ' Val reads only the leading number, so "-12 dB" gives (-12 + 40.25) * 4 = 113.
            ngain = CInt((Val(sender.text) + 40.25) * 4)
            ' A typed -40.25 dB converts to 0, which is the OFF level.
            If ngain = 0 Then TempValue.Text = "OFF"
            Dim work3 As Integer
            For work3 = 0 To 4
                target.Add(-1)
            Next
            target(idxDEVICE) = m_nDev
            target(idxCARD) = 1
            target(idxCHANNEL) = Chan Mod 8
            target(idxCLUSTER) = ninput - 1
            Dim symbol As String = "Int_MIX0"
            ' Text with no number, such as "OFF", keeps the stored gain.
            If Not StartsWithNumber(sender.text) Then ngain = DatGet(symbol, target)
            ' Reset before writing so the timer refresh that follows also rewrites this box from
            ' the stored value.
            GainEdit = 0
            DatSet(ninput + 31, target, ngain)
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 2048
            TempFader.refresh()
            If ngain = 0 Then
                TempMute.image = muteon.image
            Else
                TempMute.image = muteoff.image
            End If
            ' The routing-lines panel of NewMatrix is redrawn only when Lines is on and the mixer
            ' window for this device is closed.
            If Lines = True And MixerOpen(m_nDev) = False Then
                NewMatrix.pnlLines.Refresh()
            End If
            UpsyncLoadedGain(m_nDev) = False
        ElseIf e.KeyValue = 17 Then
            ControlDown = True
        End If
    End Sub
    Private Sub Gain1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Gain1.KeyPress, Gain2.KeyPress, Gain3.KeyPress, Gain4.KeyPress, Gain5.KeyPress, Gain6.KeyPress, Gain7.KeyPress, Gain8.KeyPress

    End Sub
    Private Sub Gain1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Gain1.KeyUp, Gain2.KeyUp, Gain3.KeyUp, Gain4.KeyUp, Gain5.KeyUp, Gain6.KeyUp, Gain7.KeyUp, Gain8.KeyUp
        If e.KeyValue = 17 Then
            ControlDown = False
        End If
    End Sub
    Private Sub Gain1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Gain1.LostFocus, Gain2.LostFocus, Gain3.LostFocus, Gain4.LostFocus, Gain5.LostFocus, Gain6.LostFocus, Gain7.LostFocus, Gain8.LostFocus
        GainEdit = 0
        UpsyncLoadedGain(m_nDev) = False
    End Sub
    Private Sub Gainfrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The title set here is replaced when LoadNewChan runs at the end of Load.
        Me.Text = m_strDevName(m_nDev)
        If Me.Text = "" Then Me.Text = "Device " & Me.Tag + 1
        Me.Text = Me.Text & MyName & Chan Mod 8 - 8
        Me.Top = MDITop
        Call UpdateNames()
        BackColor = FormBackcolor
        ' Each fader is given its 1-based input number, which its valuechange event passes back as
        ' index.
        Me.Fader1.Index(1) = 1
        Me.Fader2.Index(2) = 2
        Me.Fader3.Index(3) = 3
        Me.Fader4.Index(4) = 4
        Me.Fader5.Index(5) = 5
        Me.Fader6.Index(6) = 6
        Me.Fader7.Index(7) = 7
        Me.Fader8.Index(8) = 8
        ' Only the selector for the current output (Chan Mod 8) starts with the pressed image.
        If Chan Mod 8 = 0 Then ChanSel1.Image = OutDown.Image
        If Chan Mod 8 = 1 Then ChanSel2.Image = OutDown.Image
        If Chan Mod 8 = 2 Then ChanSel3.Image = OutDown.Image
        If Chan Mod 8 = 3 Then ChanSel4.Image = OutDown.Image
        If Chan Mod 8 = 4 Then ChanSel5.Image = OutDown.Image
        If Chan Mod 8 = 5 Then ChanSel6.Image = OutDown.Image
        If Chan Mod 8 = 6 Then ChanSel7.Image = OutDown.Image
        If Chan Mod 8 = 7 Then ChanSel8.Image = OutDown.Image
        ' The layout is adjusted only for devices with 2, 3 or 4 inputs. For any other count other
        ' than 8, the designer layout stays as it is.
        If m_nChInNum(m_nDev) <> 8 Then
            If m_nChInNum(m_nDev) = 2 Then
                GroupBox3.Visible = False
                GroupBox4.Visible = False
                GroupBox5.Visible = False
                GroupBox6.Visible = False
                GroupBox7.Visible = False
                GroupBox8.Visible = False
                mute3.Visible = False
                mute4.Visible = False
                mute5.Visible = False
                mute6.Visible = False
                mute7.Visible = False
                mute8.Visible = False
                ChanSel5.Visible = False
                ChanSel6.Visible = False
                ChanSel7.Visible = False
                ChanSel8.Visible = False
                ' For a 2-input device the remaining strips are packed next to the visible
                ' selectors, and the form is narrowed to end just after MuteAll.
                GroupBox1.Left = ChanSel1.Left + ChanSel1.Width - 15
                mute1.Left = GroupBox1.Left
                GroupBox2.Left = GroupBox1.Left + GroupBox1.Width
                mute2.Left = GroupBox2.Left
                GroupBox3.Left = GroupBox2.Left + GroupBox1.Width
                mute3.Left = GroupBox3.Left
                Me.Width = ChanSel4.Width + ChanSel4.Left + MuteAll.Width + 20
                MuteAll.Left = ChanSel4.Left + ChanSel1.Width + 10
            ElseIf m_nChInNum(m_nDev) = 3 Then
                GroupBox4.Visible = False
                GroupBox5.Visible = False
                GroupBox6.Visible = False
                GroupBox7.Visible = False
                GroupBox8.Visible = False
                mute4.Visible = False
                mute5.Visible = False
                mute6.Visible = False
                mute7.Visible = False
                mute8.Visible = False
                ChanSel7.Visible = False
                ChanSel8.Visible = False
                ' For a 3-input device the first three strips start at the second selector's
                ' position, and only selectors 7 and 8 are hidden.
                GroupBox1.Left = ChanSel2.Left
                mute1.Left = GroupBox1.Left
                GroupBox2.Left = GroupBox1.Left + GroupBox1.Width
                mute2.Left = GroupBox2.Left
                GroupBox3.Left = GroupBox2.Left + GroupBox1.Width
                mute3.Left = GroupBox3.Left
                Me.Width = ChanSel6.Width + ChanSel6.Left + MuteAll.Width + 64
                MuteAll.Left = ChanSel6.Left + ChanSel1.Width + 10
            ElseIf m_nChInNum(m_nDev) = 4 Then
                GroupBox5.Visible = False
                GroupBox6.Visible = False
                GroupBox7.Visible = False
                GroupBox8.Visible = False
                mute5.Visible = False
                mute6.Visible = False
                mute7.Visible = False
                mute8.Visible = False
                ' For a 4-input device all eight selectors stay visible. The width is taken before
                ' the selectors are respaced at ChanSel1.Width intervals from x = 8, and the four
                ' strips start at x = 85.
                Me.Width = ChanSel8.Width + ChanSel8.Left + 80
                ChanSel1.Left = 8
                ChanSel2.Left = ChanSel1.Left + ChanSel1.Width
                ChanSel3.Left = ChanSel2.Left + ChanSel1.Width
                ChanSel4.Left = ChanSel3.Left + ChanSel1.Width
                ChanSel5.Left = ChanSel4.Left + ChanSel1.Width
                ChanSel6.Left = ChanSel5.Left + ChanSel1.Width
                ChanSel7.Left = ChanSel6.Left + ChanSel1.Width
                ChanSel8.Left = ChanSel7.Left + ChanSel1.Width
                MuteAll.Left = ChanSel8.Left + ChanSel1.Width + 10
                GroupBox1.Left = 85
                GroupBox2.Left = GroupBox1.Left + GroupBox1.Width
                GroupBox3.Left = GroupBox2.Left + GroupBox1.Width
                GroupBox4.Left = GroupBox3.Left + GroupBox1.Width
                mute1.Left = GroupBox1.Left
                mute2.Left = GroupBox2.Left
                mute3.Left = GroupBox3.Left
                mute4.Left = GroupBox4.Left
            End If
        End If
        ' Setting the maximum and minimum sizes to the final size keeps the user from resizing the
        ' form.
        Dim size As New Size()
        size.Width = Me.Width
        size.Height = Me.Height
        Me.MaximumSize = size
        Me.MinimumSize = size
        ' Sets the title from the output number and clears the sync flag, so the first timer tick
        ' loads all gains.
        LoadNewChan()
    End Sub
    ''' <summary>
    ''' A paint of any one group box redraws the scale on all eight group boxes through
    ''' CreateGraphics, not on the sender only.
    ''' </summary>
    Private Sub GroupBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GroupBox2.Paint, GroupBox1.Paint, GroupBox3.Paint, GroupBox4.Paint, GroupBox5.Paint, GroupBox6.Paint, GroupBox7.Paint, GroupBox8.Paint
        Dim sender2 As Object
        Dim group1 As Graphics
        Dim DrawMark As New Pen(Color.LightGray, 1)
        Dim v, i As Integer
        For v = 0 To 7
            Select Case v
                Case 0
                    sender2 = GroupBox1
                Case 1
                    sender2 = GroupBox2
                Case 2
                    sender2 = GroupBox3
                Case 3
                    sender2 = GroupBox4
                Case 4
                    sender2 = GroupBox5
                Case 5
                    sender2 = GroupBox6
                Case 6
                    sender2 = GroupBox7
                Case 7
                    sender2 = GroupBox8
            End Select
            group1 = sender2.CreateGraphics
            ' Long ticks are drawn every 19 pixels from y = 64, and short ticks sit halfway
            ' between them from y = 74.
            For i = 0 To 9
                group1.DrawLine(DrawMark, 12, 64 + (i * 19), 32, 64 + (i * 19))
            Next i
            For i = 0 To 8
                group1.DrawLine(DrawMark, 12, 74 + (i * 19), 30, 74 + (i * 19))
            Next i
            Dim ArialFont As New Font("Arial", 8)
            Dim Brush1 As New SolidBrush(Color.White)
            ' Each label is drawn 8 pixels above a long tick and repeats every 38 pixels, or two
            ' ticks. The 0 dB label matches the tick at 64 and the -10 dB label matches the tick
            ' at 102, so one long tick spans 5 dB.
            group1.DrawString(" 0 dB", ArialFont, Brush1, 33, 56)
            group1.DrawString("-10 dB", ArialFont, Brush1, 33, 56 + 38)
            group1.DrawString("-20 dB", ArialFont, Brush1, 33, 56 + 76)
            group1.DrawString("-30 dB", ArialFont, Brush1, 33, 56 + 114)
            group1.DrawString("-40 dB", ArialFont, Brush1, 33, 56 + 152)
            group1.DrawString(" OFF", ArialFont, Brush1, 33, 56 + 169)
            ArialFont.Dispose()
            Brush1.Dispose()
            group1.Dispose()
        Next v
        DrawMark.Dispose()
    End Sub
    Private Sub Gainfrm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' NewGainFrmTimer exits at once while GainOpen is False.
        GainOpen = False
    End Sub
    Private Sub Fader6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fader6.Load

    End Sub
    Private Sub mute1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mute1.Click, mute2.Click, mute3.Click, mute4.Click, mute5.Click, mute6.Click, mute7.Click, mute8.Click
        ' Each mute button's Tag holds its 1-based input number. That number picks the controls
        ' here and gives the cluster (Tag - 1) below.
        GetFaderHandle(sender.tag)
        Dim ngain, work3 As Integer
        Dim target As New ArrayList               'used for the new way of doing all the parameters
        For work3 = 0 To 4                      ' make an array with the coordinates
            target.Add(-1)
        Next
        target(idxDEVICE) = m_nDev
        target(idxCARD) = 1
        target(idxCHANNEL) = Chan Mod 8
        target(idxCLUSTER) = sender.tag - 1
        Dim symbol As String = "Int_MIX0"
        ngain = DatGet(symbol, target)
        ' Toggles the gain: any stored gain above 0 is set to 0 (OFF), and OFF is set to 1. A
        ' value of 1 shows as 1 / 4 - 40.25 = -40.00 dB, which matches the text set on that
        ' branch.
        If ngain > 0 Then
            TempValue.Text = "OFF"
            DatSet(Chan Mod 8 + 32, target, 0)
            TempFader.setvalue(0) = 0
            sender.Image = muteoff.Image
        Else
            TempValue.Text = Format((-40), "0.00") & " dB"
            DatSet(Chan Mod 8 + 32, target, 1)
            TempFader.setvalue(1) = 1
            sender.Image = muteon.Image
        End If
        UpdateChanSel = True
        UpsyncLoadedGain(m_nDev) = False
        UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 2048
        ' When no mixer window is open for this device, the routing-lines panel is shown or hidden
        ' to follow RouteLines, and it is invalidated when shown.
        If MixerOpen(m_nDev) = False Then
            If RouteLines = False Then
                NewMatrix.pnlLines.Visible = False
            Else
                NewMatrix.pnlLines.Visible = True
                NewMatrix.pnlLines.Invalidate()
            End If
        End If
    End Sub
    Private Sub ChanSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChanSel8.Click, ChanSel4.Click, ChanSel6.Click, ChanSel2.Click, ChanSel7.Click, ChanSel3.Click, ChanSel5.Click, ChanSel1.Click
        Dim x As Integer
        For x = 0 To 7
            ' Every selector is reset to the up image before the clicked one is marked, so only
            ' one appears pressed.
            GetOutNameHandle(x).image = OutUp.image
        Next
        sender.image = OutDown.image
        ' Selector Tags are offset by 9, so a button with Tag 9 selects output 0.
        Chan = sender.tag - 9
        LoadNewChan()
    End Sub
    ''' <summary>
    ''' Runs after each change of output. Clearing the sync flag makes the next timer tick reload
    ''' all eight gains for the new output. The title then shows the output as Chan Mod 8 + 1.
    ''' </summary>
    Private Sub LoadNewChan()
        Me.mute1.Image = Me.muteoff.Image
        UpsyncLoadedGain(m_nDev) = False
        Text = m_strDevName(m_nDev)
        If Text = "" Then Text = "Device " & Me.Tag + 1
        Text = Text & MyName & Chan Mod 8 + 1
    End Sub
    Private Sub UpdateTimer_Elapsed(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs) Handles UpdateTimer.Elapsed
        NewGainFrmTimer()
    End Sub
    ''' <summary>
    ''' Maps a zero-based output index to its selector button. Any value outside 0 to 7 returns
    ''' Nothing.
    ''' </summary>
    Function GetOutNameHandle(ByVal nCh As Integer) As Object
        Select Case nCh
            Case 0
                GetOutNameHandle = ChanSel1
            Case 1
                GetOutNameHandle = ChanSel2
            Case 2
                GetOutNameHandle = ChanSel3
            Case 3
                GetOutNameHandle = ChanSel4
            Case 4
                GetOutNameHandle = ChanSel5
            Case 5
                GetOutNameHandle = ChanSel6
            Case 6
                GetOutNameHandle = ChanSel7
            Case 7
                GetOutNameHandle = ChanSel8
        End Select
    End Function
    ''' <summary>
    ''' Maps a zero-based input index to its name label. Any value outside 0 to 7 returns Nothing.
    ''' </summary>
    Function GetInNameHandle(ByVal nCh As Integer) As Object
        Select Case nCh
            Case 0
                GetInNameHandle = Label1
            Case 1
                GetInNameHandle = Label2
            Case 2
                GetInNameHandle = Label3
            Case 3
                GetInNameHandle = Label4
            Case 4
                GetInNameHandle = Label5
            Case 5
                GetInNameHandle = Label6
            Case 6
                GetInNameHandle = Label7
            Case 7
                GetInNameHandle = Label8
        End Select
    End Function
    ''' <summary>
    ''' Takes a 1-based input number from 1 to 8. Any other value leaves the Temp fields pointing at
    ''' the controls chosen by the previous call.
    ''' </summary>
    Sub GetFaderHandle(ByVal nCh As Integer)
        Select Case nCh
            Case 1
                TempFader = Fader1
                TempValue = Gain1
                TempName = Label1
                TempMute = mute1
            Case 2
                TempFader = Fader2
                TempValue = Gain2
                TempName = Label2
                TempMute = mute2
            Case 3
                TempFader = Fader3
                TempValue = Gain3
                TempName = Label3
                TempMute = mute3
            Case 4
                TempFader = Fader4
                TempValue = Gain4
                TempName = Label4
                TempMute = mute4
            Case 5
                TempFader = Fader5
                TempValue = Gain5
                TempName = Label5
                TempMute = mute5
            Case 6
                TempFader = Fader6
                TempValue = Gain6
                TempName = Label6
                TempMute = mute6
            Case 7
                TempFader = Fader7
                TempValue = Gain7
                TempName = Label7
                TempMute = mute7
            Case 8
                TempFader = Fader8
                TempValue = Gain8
                TempName = Label8
                TempMute = mute8
        End Select
    End Sub
    ''' <summary>
    ''' Each fader reports its own 1-based index, set during Load, together with its raw value. For
    ''' example, value 161 shows as 161 / 4 - 40.25 = 0.00 dB.
    ''' </summary>
    Private Sub Fader1_valuechange1(ByVal index As Integer, ByVal Value As Integer) Handles Fader8.valuechange, Fader7.valuechange, Fader6.valuechange, Fader5.valuechange, Fader2.valuechange, Fader1.valuechange, Fader3.valuechange, Fader4.valuechange
        Dim work3 As Integer
        TempValue.focus()
        GetFaderHandle(index)
        TempValue.Text = Format((Value / 4 - 40.25), "0.00") & " dB"
        If Value = 0 Then TempValue.Text = "OFF"
        Dim target As New ArrayList               'used for the new way of doing all the parameters
        For work3 = 0 To 4                      ' make an array with the coordinates
            target.Add(-1)
        Next
        target(idxDEVICE) = m_nDev
        target(idxCARD) = 1
        target(idxCHANNEL) = Chan Mod 8
        target(idxCLUSTER) = index - 1
        Dim symbol As String = "Int_MIX0"
        ' The value goes to the store at once, and the 2048 bit makes the next timer tick re-read
        ' all eight inputs.
        DatSet(index + 31, target, Value)
        UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 2048
        TempFader.refresh()
        TempValue.refresh()
        If Value = 0 Then
            TempMute.image = muteon.image
        Else
            TempMute.image = muteoff.image
        End If
        If Lines = True And MixerOpen(m_nDev) = False Then
            NewMatrix.pnlLines.Refresh()
        End If
    End Sub
    Private Sub Gainfrm_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        ' Keeps the form from being moved above the MDITop line.
        If Me.Top < MDITop Then Me.Top = MDITop
    End Sub
    Private Sub MuteAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MuteAll.Click
        Dim i As Integer
        ' Runs the fader handler with value 0 for each input, so each one is stored as 0, shows
        ' OFF and gets the mute image.
        For i = 1 To 8
            Fader1_valuechange1(i, 0)
        Next
        UpsyncLoadedGain(m_nDev) = False
        ' Clearing both sync flags forces a full reload on the next timer tick.
        UpsyncLoadedMixer(m_nDev) = False
    End Sub
    Public Sub NewGainFrmTimer()
        If GainOpen = False Then Exit Sub
        Dim OutState(6) As Byte
        Dim SYMBOL As String
        Dim target As New ArrayList
        ' A cleared UpsyncLoadedGain turns the flags into -1, which has every bit set, so the 2048
        ' check below passes. The flag is set again so that the forced reload happens once.
        Dim UpdateFlags As Long = UpdateScreen(m_nDev)
        If UpsyncLoadedGain(m_nDev) = False Then
            UpdateFlags = -1
            UpsyncLoadedGain(m_nDev) = True
        End If
        Dim Upscreenvar As Long
        Dim work3 As Integer
        Upscreenvar = 0
        For work3 = 0 To 4                      ' make an array with the coordinates
            target.Add(-1)
        Next
        If Me.CheckMixUpdate(UpdateFlags) = True Then
            If UpdateFlags And 2048 Then
                ' Re-reads all eight input gains for the current output. Chan values of 8 or more
                ' are shifted down by 8 to give the channel.
                For work1 As Integer = 0 To 7
                    target(idxDEVICE) = m_nDev
                    target(idxCARD) = 1
                    If Chan < 8 Then
                        target(idxCHANNEL) = Chan
                    Else
                        target(idxCHANNEL) = Chan - 8
                    End If
                    target(idxCLUSTER) = work1
                    Dim TempHold As Integer
                    GetFaderHandle(work1 + 1)
                    ' With GainEdit at 0 the test is against -1, so every input is refreshed. With
                    ' GainEdit at 3 the third box (work1 = 2) keeps its typed text.
                    If GainEdit - 1 <> work1 Then
                        SYMBOL = "Int_MIX0"
                        TempHold = DatGet(SYMBOL, target)
                        TempFader.setvalue(TempHold) = TempHold
                        TempValue.text = Format((TempHold / 4 - 40.25), "0.00") & " dB"
                        If TempHold = 0 Then
                            TempValue.Text = "OFF"
                            TempMute.image = muteon.image
                        Else
                            TempMute.image = muteoff.image
                        End If
                    End If
                Next
                Upscreenvar = Upscreenvar Or 2048
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the input labels (target(2) = 0) and the output selector captions (target(2) = 1) from the
    ''' Int_CHN0 characters.
    ''' </summary>
    Public Sub UpdateNames()
        Dim w2, work2, work3 As Integer
        Dim GetDatFlags As Integer
        Dim SYMBOL As String
        Dim msg As String
        Dim target As New ArrayList               'used for the new way of doing all the parameters
        ' DVInfo holds seven entries, from 0 to 6, so the loops below expect DatGetCount to return
        ' at most seven characters.
        Dim DVInfo() As Byte
        ReDim DVInfo(6)
        For work3 = 0 To 4                      ' make an array with the coordinates
            target.Add(-1)
        Next
        ' Card 0 gives the eight input names, and the loop starting at the later For gives the
        ' card 1 output names.
        For work2 = 0 To 7
            target(idxCHANNEL) = work2
            target(idxCARD) = 0
            target(idxDEVICE) = m_nDev
            SYMBOL = "Int_CHN0"
            GetDatFlags = DatGet(SYMBOL, target)
            msg = ""
            For w2 = 0 To DatGetCount(SYMBOL, target) - 1
                target(idxCLUSTER) = w2
                ' Each stored value plus one is the 1-based position passed to Mid$, which picks
                ' one character from the string.
                DVInfo(w2) = DatGet(SYMBOL, target) + 1
                msg += Mid$(" ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789abcdefghijklmnopqrstuvwxyz-<>?,./~!@#$%^&*()=+':", CInt(DVInfo(w2)), 1)
            Next w2
            ' A name made only of blanks falls back to "In" plus the channel number.
            If Trim(msg) = "" Then
                If work2 < 8 Then
                    msg = "In " & work2 + 1
                Else
                    msg = "Out " & ((work2 Mod 8) + 1)
                End If
            End If
            GetInNameHandle(work2).text = msg

        Next work2
        For work2 = 0 To 7
            target(idxCHANNEL) = work2
            target(idxCARD) = 1
            target(idxDEVICE) = m_nDev
            SYMBOL = "Int_CHN0"
            GetDatFlags = DatGet(SYMBOL, target)
            msg = ""
            For w2 = 0 To DatGetCount(SYMBOL, target) - 1
                target(idxCLUSTER) = w2
                DVInfo(w2) = DatGet(SYMBOL, target) + 1
                msg += Mid$(" ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789abcdefghijklmnopqrstuvwxyz-<>?,./~!@#$%^&*()=+':", CInt(DVInfo(w2)), 1)
            Next w2
            ' Card 1 names that are all blank fall back to "Out" plus the channel number.
            If Trim(msg) = "" Then
                If target(idxCARD) = 0 Then
                    msg = "In " & work2 + 1
                Else
                    msg = "Out " & ((work2 Mod 8) + 1)
                End If
            End If
            GetOutNameHandle(work2).text = msg
        Next work2
    End Sub
    ''' <summary>
    ''' Reports whether bit 2048 is set in the flags. With the forced value of -1 it is always True.
    ''' </summary>
    Function CheckMixUpdate(ByVal UpdateFlags As Long) As Boolean
        If UpdateFlags And 2048 Then Return True
        Return False
    End Function
    Private Sub Gain1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Gain1.TextChanged

    End Sub
    Private Sub Fader1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fader1.Load

    End Sub
End Class

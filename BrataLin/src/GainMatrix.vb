''' <summary>
''' Shows eight channel strips for one device's input or output side, each with a fader, a dB text
''' box, mute and polarity buttons and a name label, and keeps them in step with a shared data store
''' through DatGet and DatSet. User actions (fader moves, arrow and Enter keys in a gain box, mute
''' and polarity clicks) build a five-slot address list of device, card, channel and cluster, write
''' the new value, and clear the Upsync flags. A timer tick calls NewGainTimer, which reads the
''' store back into every control when UpdateScreen reports a change or when this form's Upsync flag
''' has been cleared. GetFaderHandle must run before any code that uses the Temp fields, since they
''' point at whichever channel it last selected.
''' </summary>
Public Class GainMatrix
    ''' <summary>
    ''' One-based channel whose gain box is being edited, or 0 for none; NewGainTimer skips
    ''' rewriting that channel's level so text being typed is not overwritten.
    ''' </summary>
    Dim GainEdit As Integer = 0
    ''' <summary>
    ''' Set by GetFaderHandle to one channel's controls; declared as Object, so their members are
    ''' called late-bound.
    ''' </summary>
    Dim TempFader, TempValue, TempName As Object
    Dim TempMute, TempPol As Object
    ''' <summary>
    ''' True when Chan is above 7; it selects the output widths, group box headings and default
    ''' channel names.
    ''' </summary>
    Dim Output As Boolean = False
    ''' <summary>
    ''' Set while Ctrl is held in a gain box and cleared on key up, so the arrow keys step by 12 raw
    ''' units instead of 1.
    ''' </summary>
    Dim ControlDown As Boolean

    ''' <summary>
    ''' The leading space keeps it apart from the "Input" or "Output" word before it.
    ''' </summary>
    Dim MyName As String = " Gain Control"

    Private Sub GainMatrix_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' When no device name is stored, the title falls back to "Device n", with n taken from Tag
        ' plus one.
        Me.Text = m_strDevName(m_nDev)
        If Me.Text = "" Then
            Me.Text = "Device " & Me.Tag + 1
        End If
        ' Chan 8 and above makes this an output view; the same split picks card 1 rather than card
        ' 0 in every read and write below.
        If Chan > 7 Then
            Me.Text = Me.Text + " Output" + MyName
        Else
            Me.Text = Me.Text + " Input" + MyName

        End If

        Me.Top = MDITop
        If Chan > 7 Then
            Output = True
        End If

        'sets faders and text boxes to correct index

        Fader1.Index(1) = 1
        Fader2.Index(2) = 2
        Fader3.Index(3) = 3
        Fader4.Index(4) = 4
        Fader5.Index(5) = 5
        Fader6.Index(6) = 6
        Fader7.Index(7) = 7
        Fader8.Index(8) = 8
        Fader1.Tag = 220
        Fader2.Tag = 220
        Fader3.Tag = 220
        Fader4.Tag = 220
        Fader5.Tag = 220
        Fader6.Tag = 220
        Fader7.Tag = 220
        Fader8.Tag = 220

        ' Records this device's channel counts in the m_nChInNum and m_nChOutNum arrays.
        m_nChInNum(m_nDev) = InChCount(m_nDev)
        m_nChOutNum(m_nDev) = OutChCount(m_nDev)

        'set correct form width according to number of inputs outputs.
        If Output = False Then
            ' Narrower widths leave only the first strips visible; a count of 8, or one not listed
            ' here (such as 5 inputs or 2 outputs), keeps the designer width.
            If InChCount(m_nDev) <> 8 Then
                If InChCount(m_nDev) = 2 Then
                    Me.Width = 152
                Else
                    If InChCount(m_nDev) = 3 Then
                        Me.Width = 224
                    Else
                        If InChCount(m_nDev) = 4 Then
                            Me.Width = 295
                        Else
                            If InChCount(m_nDev) = 6 Then
                                Me.Width = 439
                            End If
                        End If
                    End If
                End If
            End If
        Else
            If OutChCount(m_nDev) <> 8 Then
                If OutChCount(m_nDev) = 4 Then
                    Me.Width = 295
                Else
                    If OutChCount(m_nDev) = 6 Then
                        Me.Width = 439
                    End If
                End If
            End If
            GroupBox1.Text = "Out 1"
            GroupBox2.Text = "Out 2"
            GroupBox3.Text = "Out 3"
            GroupBox4.Text = "Out 4"
            GroupBox5.Text = "Out 5"
            GroupBox6.Text = "Out 6"
            GroupBox7.Text = "Out 7"
            GroupBox8.Text = "Out 8"

        End If

        ' Setting the minimum and maximum to the current size stops resizing, so strips cut off by
        ' the width stay hidden.
        Dim MSize As Size
        MSize.Width = Me.Width
        MSize.Height = Me.Height
        Me.MaximumSize = MSize
        Me.MinimumSize = MSize

    End Sub

    Private Sub GroupBox1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GroupBox8.Paint, GroupBox7.Paint, GroupBox6.Paint, GroupBox5.Paint, GroupBox4.Paint, GroupBox3.Paint, GroupBox2.Paint, GroupBox1.Paint
        'draws grid on groupbox
        Dim graphics As System.Drawing.Graphics
        ' Any one group box painting redraws the grid on all eight, each through its own Graphics
        ' object that is disposed at the end of its pass.
        Dim PenGrey As New Pen(Color.LightGray, 1)
        Dim GB As Object
        For I = 0 To 7
            Select Case I
                Case 0
                    GB = GroupBox1
                Case 1
                    GB = GroupBox2
                Case 2
                    GB = GroupBox3
                Case 3
                    GB = GroupBox4
                Case 4
                    GB = GroupBox5
                Case 5
                    GB = GroupBox6
                Case 6
                    GB = GroupBox7
                Case 7
                    GB = GroupBox8
            End Select
            graphics = GB.CreateGraphics()

            ' Twelve long ticks 14 pixels apart start at y 64, and eleven short ticks sit midway
            ' between them from y 71.
            For J = 0 To 11
                graphics.DrawLine(PenGrey, 12, 64 + J * 14, 32, 64 + J * 14)
            Next
            For J = 0 To 10
                graphics.DrawLine(PenGrey, 12, 71 + J * 14, 30, 71 + J * 14)
            Next
            Dim font As New Font("Arial", 8)
            Dim fntbrush As New SolidBrush(Drawing.Color.White)
            graphics.DrawString("+15 dB", font, fntbrush, 33, 56)
            graphics.DrawString("0 dB", font, fntbrush, 33, 98)
            graphics.DrawString("-10 dB", font, fntbrush, 33, 126)
            graphics.DrawString("-20 dB", font, fntbrush, 33, 154)
            graphics.DrawString("-30 dB", font, fntbrush, 33, 182)
            graphics.DrawString("-40 dB", font, fntbrush, 33, 210)
            font.Dispose()
            fntbrush.Dispose()
            graphics.Dispose()
        Next
        PenGrey.Dispose()
    End Sub

    ''' <summary>
    ''' Values outside 1 to 8 match no case and leave the Temp fields on the channel chosen before.
    ''' </summary>
    Public Sub GetFaderHandle(ByVal nCh As Integer)
        Select Case nCh
            Case 1
                TempFader = Fader1
                TempValue = Gain1
                TempName = Label1
                TempMute = mute1
                TempPol = pol1
            Case 2
                TempFader = Fader2
                TempValue = Gain2
                TempName = Label2
                TempMute = mute2
                TempPol = pol2
            Case 3
                TempFader = Fader3
                TempValue = Gain3
                TempName = Label3
                TempMute = mute3
                TempPol = pol3
            Case 4
                TempFader = Fader4
                TempValue = Gain4
                TempName = Label4
                TempMute = mute4
                TempPol = pol4
            Case 5
                TempFader = Fader5
                TempValue = Gain5
                TempName = Label5
                TempMute = mute5
                TempPol = pol5
            Case 6
                TempFader = Fader6
                TempValue = Gain6
                TempName = Label6
                TempMute = mute6
                TempPol = pol6
            Case 7
                TempFader = Fader7
                TempValue = Gain7
                TempName = Label7
                TempMute = mute7
                TempPol = pol7
            Case 8
                TempFader = Fader8
                TempValue = Gain8
                TempName = Label8
                TempMute = mute8
                TempPol = pol8

        End Select
    End Sub

    ''' <summary>
    ''' index is the fader's one-based channel and Value its raw level; the shown dB is Value / 4 -
    ''' 40, so 160 reads "0.00 dB" and 100 reads "-15.00 dB".
    ''' </summary>
    Private Sub Fader1_valuechange1(ByVal index As Integer, ByVal Value As Integer) Handles Fader4.valuechange, Fader3.valuechange, Fader2.valuechange, Fader8.valuechange, Fader7.valuechange, Fader6.valuechange, Fader5.valuechange, Fader1.valuechange
        'read fader value and send to device
        Dim nChNum As Integer

        If Output = True Then
            nChNum = 8
        Else
            nChNum = 0
        End If

        GetFaderHandle(index)
        ' Focus moves to this channel's gain box, so later arrow keys reach its KeyDown handler.
        TempValue.focus()
        TempValue.Text = Format((Value / 4) - 40, "0.00") + " dB"

        Dim TempArr As New ArrayList

        ' Slots not filled below keep -1.
        For I = 0 To 4
            TempArr.Add(-1)
        Next I

        TempArr.Item(idxDEVICE) = m_nDev
        If Chan < 8 Then
            TempArr.Item(idxCARD) = 0
        Else
            TempArr.Item(idxCARD) = 1
        End If
        ' The store takes channels zero-based, so fader 1 addresses channel 0.
        TempArr.Item(idxCHANNEL) = index - 1
        TempArr.Item(idxCLUSTER) = 0

        Dim TempName As String = "Int_LVL0"

        DatSet(93, TempArr, Value)
        TempFader.REFRESH()
        TempValue.refresh()


        ' Lets pending window messages, including the repaints just requested, run before the
        ' handler returns.
        Application.DoEvents()

        ' Clearing this flag for the matrix view makes that view reload from the store.
        UpsyncLoadedMatrix(m_nDev) = False

    End Sub

    Private Sub Gainmatrix_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        ' Keeps the window from being dragged above MDITop.
        If Me.Top < MDITop Then Me.Top = MDITop
    End Sub

    Private Sub mute1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mute8.Click, mute7.Click, mute6.Click, mute5.Click, mute4.Click, mute3.Click, mute2.Click, mute1.Click

        'set mute

        Dim TempArr As New ArrayList

        For I = 0 To 4
            TempArr.Add(-1)
        Next I

        TempArr.Item(idxDEVICE) = m_nDev
        If Chan < 8 Then
            TempArr.Item(idxCARD) = 0
        Else
            TempArr.Item(idxCARD) = 1
        End If
        ' The button's Tag holds its one-based channel.
        TempArr.Item(idxCHANNEL) = sender.tag - 1
        TempArr.Item(idxCLUSTER) = 0

        Dim TempName As String = "Int_MUT0"

        ' Toggle: a stored 0 becomes 1 and any other value becomes 0. Only the store changes here;
        ' the button image follows on the next tick, because clearing UpsyncLoadedGainMatrix
        ' forces NewGainTimer to reload every channel.
        Dim J As Integer = DatGet(TempName, TempArr)
        If J = 0 Then
            J = 1
        Else
            J = 0
        End If

        DatSet(0, TempArr, J)

        UpsyncLoadedGainMatrix(m_nDev) = False
        UpsyncLoadedMatrix(m_nDev) = False
        UpsyncLoadedMixer(m_nDev) = False

    End Sub

    Private Sub Timer1_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Timer1.Elapsed
        ' Each tick runs the full refresh check.
        NewGainTimer()

    End Sub

    Private Sub GainMatrix_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' NewGainTimer exits at once while GainMatrixOpen is False; clearing the Upsync flag makes
        ' a reopened form reload every channel.
        GainMatrixOpen = False
        Timer1.Enabled = False
        UpsyncLoadedGainMatrix(m_nDev) = False
    End Sub

    Private Sub pol1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pol8.Click, pol7.Click, pol6.Click, pol5.Click, pol4.Click, pol3.Click, pol2.Click, pol1.Click

        'sets polarity

        Dim TempArr As New ArrayList

        For I = 0 To 4
            TempArr.Add(-1)
        Next I

        TempArr.Item(idxDEVICE) = m_nDev
        If Chan < 8 Then
            TempArr.Item(idxCARD) = 0
        Else
            TempArr.Item(idxCARD) = 1
        End If
        TempArr.Item(idxCHANNEL) = sender.tag - 1
        TempArr.Item(idxCLUSTER) = 0

        Dim TempName As String = "Int_POL0"

        ' The same toggle as mute, read from "Int_POL0" and written with its own DatSet code.
        Dim J As Integer = DatGet(TempName, TempArr)
        If J = 0 Then
            J = 1
        Else
            J = 0
        End If

        DatSet(16, TempArr, J)

        UpsyncLoadedGainMatrix(m_nDev) = False
        UpsyncLoadedMatrix(m_nDev) = False
        UpsyncLoadedMixer(m_nDev) = False
        UpsyncLoadedGainMatrix(m_nDev) = False
    End Sub

    Private Sub Fader1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fader1.Load
    End Sub

    Public Sub NewGainTimer()

        'updates controls from incoming data

        If GainMatrixOpen = False Then Exit Sub
        Dim tmpbyte(6) As Byte
        Dim TempArr As New ArrayList
        Dim I, X As Integer
        Dim DataName, TempName2 As String
        Dim DataValue As Integer
        Dim updateFlags As Long

        ' Any nonzero value from UpdateScreen refreshes all eight channels, and its bits are not
        ' examined. -1 forces one full reload after the flag was cleared; the flag is then set, so
        ' later ticks depend only on UpdateScreen.
        updateFlags = UpdateScreen(m_nDev)
        If UpsyncLoadedGainMatrix(m_nDev) = False Then
            updateFlags = -1
            UpsyncLoadedGainMatrix(m_nDev) = True
        End If
        Dim BeginTime As Long = 0
        For I = 0 To 4
            TempArr.Add(-1)
        Next I
        If Not updateFlags = 0 Then
            For I = 0 To 7
                TempArr.Item(idxDEVICE) = m_nDev
                If Chan < 8 Then
                    TempArr.Item(idxCARD) = 0
                Else
                    TempArr.Item(idxCARD) = 1
                End If
                TempArr.Item(idxCHANNEL) = I
                ' Reset on each pass because the name loop below leaves the cluster at its last
                ' character index.
                TempArr.Item(idxCLUSTER) = 0
                GetFaderHandle(I + 1)
                If Not (GainEdit - 1) = I Then

                    DataName = "Int_LVL0"
                    DataValue = DatGet(DataName, TempArr)
                    TempFader.setvalue(DataValue) = DataValue
                    TempValue.text = Format((DataValue / 4) - 40, "0.00") + " dB"
                End If

                DataName = "Int_MUT0"
                DataValue = DatGet(DataName, TempArr)
                If DataValue = 0 Then
                    TempMute.image = muteoff.Image
                Else
                    TempMute.image = muteon.Image
                End If
                DataName = "Int_POL0"
                TempArr.Item(idxCLUSTER) = 0
                DataValue = DatGet(DataName, TempArr)
                If DataValue = 0 Then
                    TempPol.image = polplus.Image
                Else
                    TempPol.image = polminus.Image
                End If

                DataName = "Int_CHN0"
                DataValue = DatGet(DataName, TempArr)
                TempName2 = ""

                ' Each cluster of "Int_CHN0" holds one character; the stored value plus one is a
                ' one-based position in the character string passed to Mid, so a stored 0 adds a
                ' space. A name made only of spaces trims to empty and gets a default.
                For X = 0 To DatGetCount(DataName, TempArr) - 1
                    TempArr.Item(idxCLUSTER) = X
                    tmpbyte(X) = DatGet(DataName, TempArr) + 1
                    TempName2 = TempName2 & Mid(" ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789abcdefghijklmnopqrstuvwxyz-<>?,./~!@#$%^&*()=+':", tmpbyte(X), 1)
                Next

                If Trim(TempName2) = "" Then
                    If Output = False Then
                        TempName2 = "In " & I + 1
                    Else
                        TempName2 = "Out " & I Mod 8 + 1
                    End If
                End If
                ' The label is written only when the name differs, so ticks with no change leave
                ' it alone.
                If TempName.text <> TempName2 Then
                    TempName.text = TempName2
                End If

            Next
        End If
    End Sub

    Private Sub Gain1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Gain8.Click, Gain7.Click, Gain6.Click, Gain5.Click, Gain4.Click, Gain3.Click, Gain2.Click, Gain1.Click
        ' The code expects gain boxes to have tab indexes from 21, so subtracting 20 gives the
        ' one-based channel; tab index 23 gives channel 3.
        GainEdit = sender.tabindex - 20
        sender.selectall()
    End Sub

    Private Sub Gain1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Gain8.KeyDown, Gain7.KeyDown, Gain6.KeyDown, Gain5.KeyDown, Gain4.KeyDown, Gain3.KeyDown, Gain2.KeyDown, Gain1.KeyDown
        'set gain from keyboard input
        Dim I, J, XFader As Integer
        Dim TempArr As New ArrayList
        XFader = sender.tabindex - 20
        For I = 0 To 4
            TempArr.Add(-1)
        Next I
        ' Key codes 38 and 40 are Up and Down, 13 is Enter and 17 is Control.
        If e.KeyValue = 38 Or e.KeyValue = 40 Then
            TempArr.Item(idxDEVICE) = m_nDev
            If Chan < 8 Then
                TempArr.Item(idxCARD) = 0
            Else
                TempArr.Item(idxCARD) = 1
            End If
            TempArr.Item(idxCHANNEL) = XFader - 1
            TempArr.Item(idxCLUSTER) = 0
            Dim TempName As String = "Int_LVL0"

            J = DatGet(TempName, TempArr)

            ' With Ctrl held a step is 12 raw units, or 3 dB; otherwise it is 1 unit, or 0.25 dB.
            If ControlDown = True Then
                I = 12
            Else
                I = 1
            End If

            If e.KeyValue = 38 Then
                J = J + I
            ElseIf e.KeyValue = 40 Then
                J = J - I
            End If

            DatSet(93, TempArr, J)
            ' Ending the edit lets the next tick rewrite this channel's level and text from the
            ' store.
            GainEdit = 0
            TempFader.REFRESH()
            UpsyncLoadedMatrix(m_nDev) = False
        ElseIf e.KeyValue = 13 Then
            ' Enter converts the typed dB back to raw as (dB + 40) * 4, so "-6 dB" gives 136. Val
            ' reads only the leading number and ignores the " dB" suffix.
            J = (Val(sender.text) + 40) * 4
            TempArr.Item(idxDEVICE) = m_nDev
            If Chan < 8 Then
                TempArr.Item(idxCARD) = 0
            Else
                TempArr.Item(idxCARD) = 1
            End If
            TempArr.Item(idxCHANNEL) = XFader - 1
            TempArr.Item(idxCLUSTER) = 0
            Dim TempName As String = "Int_LVL0"
            ' Text with no number keeps the stored level.
            If Not StartsWithNumber(sender.text) Then J = DatGet(TempName, TempArr)
            DatSet(93, TempArr, J)
            GainEdit = 0
            TempFader.REFRESH()
            UpsyncLoadedMatrix(m_nDev) = False
        ElseIf e.KeyValue = 17 Then
            ' The flag stays set until Gain1_KeyUp sees the same key released.
            ControlDown = True
        End If

    End Sub

    Private Sub Gain1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Gain8.KeyUp, Gain7.KeyUp, Gain6.KeyUp, Gain5.KeyUp, Gain4.KeyUp, Gain3.KeyUp, Gain2.KeyUp, Gain1.KeyUp
        If e.KeyValue = 17 Then
            ControlDown = False
        End If
    End Sub

    Private Sub Gain1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Gain8.LostFocus, Gain7.LostFocus, Gain6.LostFocus, Gain5.LostFocus, Gain4.LostFocus, Gain3.LostFocus, Gain2.LostFocus, Gain1.LostFocus
        ' Once the box loses focus, its edit ends and the timer updates its text again.
        GainEdit = 0
    End Sub

    Private Sub Gain1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gain1.TextChanged

    End Sub

Private Sub GroupBox8_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox8.Enter

End Sub
End Class

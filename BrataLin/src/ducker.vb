' Edits the six global ducker settings of the current device (m_nDev) and the per-input
' priorities, and draws the threshold line, the attenuation curve and a meter for the priority
' input. Fader and preset edits change only DuckerGlobalsBuf. Timer1_Tick compares that buffer
' with DuckerGlobals, copies each changed entry across and sends it with SendDuckerGlobals; the
' close and bypass paths do the same push at once. When DuckerReceived is raised, Timer1_Tick
' reloads the buffer from DuckerGlobals and redraws through UpdateDucker. Priorities bypass the
' buffer: they are written with DatSet and read back with DatGet.
Imports System.Drawing.Drawing2D

Public Class Ducker
    ''' <summary>
    ''' Late-bound slots filled by GetCMB and GetFader. Callers read them right after the call, so
    ''' any later GetCMB or GetFader call replaces what an earlier one picked.
    ''' </summary>
    Dim Cmb, TempValue, TempFader As Object
    ''' <summary>
    ''' While Loading is True, the fader, combo and preset change handlers exit at once. Code that
    ''' moves controls to stored values sets it so those values are not written back as edits.
    ''' </summary>
    Dim ControlDown, Loading As Boolean
    Dim GainEdit As Integer
    ''' <summary>
    ''' Local edit copy of DuckerGlobals, indexed by device and then parameter. Only parameters 0 to
    ''' 5 are read or written here. The faders map to them as Fader1→3, Fader2→2, Fader3→4,
    ''' Fader4→1, Fader5→0 and Fader6→5.
    ''' </summary>
    Dim DuckerGlobalsBuf(16, 6) As Integer
    ''' <summary>
    ''' Cleared by the preset handler and set by Timer1_Tick or the bypass button once the buffer
    ''' has been pushed. The preset handler waits on it.
    ''' </summary>
    Dim Sent As Boolean
    Dim InMeterVal As Integer
    ''' <summary>
    ''' Input with the lowest priority number. It is the input that MeterTimer_Tick reads and that
    ''' is shown in red.
    ''' </summary>
    Dim PriorityChan As Integer
    ''' <summary>
    ''' Last segment count shown for each input. MeterTimer_Tick only calls InputMeter.SetMeter when
    ''' the new count differs from this one.
    ''' </summary>
    Dim OldMeterValues(16) As Integer
    Dim LedON As Boolean
    ''' <summary>
    ''' Parameter 2 as it was before bypass. It is restored when bypass is turned off.
    ''' </summary>
    Dim BPvalue As Integer
    Dim Bypassed As Boolean

    Private Sub Ducker_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        DuckerOpen = False
    End Sub

    ''' <summary>
    ''' Sends edits still pending in the buffer, because Timer1 may not have ticked since the last
    ''' fader move.
    ''' </summary>
    Private Sub Ducker_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim d As Integer

        For d = 0 To 5
            If DuckerGlobalsBuf(m_nDev, d) <> DuckerGlobals(m_nDev, d) Then
                DuckerGlobals(m_nDev, d) = DuckerGlobalsBuf(m_nDev, d)
                SendDuckerGlobals(m_nDev, d, DuckerGlobals(m_nDev, d))
            End If
        Next

    End Sub

    Private Sub Ducker_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim Chan, I, d As Integer

        ' The flag is shared outside the form and is cleared again in Ducker_FormClosed.
        DuckerOpen = True
        Loading = True
        ' The device's values arrive later and Timer1_Tick shows them (DuckerReceived).
        ReadDuckerGlobals(m_nDev)

        ' Starting the buffer equal to DuckerGlobals means the first Timer1_Tick finds no
        ' differences and sends nothing.
        For d = 0 To 5
            DuckerGlobalsBuf(m_nDev, d) = DuckerGlobals(m_nDev, d)
        Next

        ' Each fader reports this index to Fader1_valuechange, which subtracts 1 to pick the
        ' matching TextBox and fader through GetFader.
        Fader1.Index(1) = 1
        Fader2.Index(2) = 2
        Fader3.Index(3) = 3
        Fader4.Index(4) = 4
        Fader5.Index(5) = 5
        Fader6.Index(6) = 6

        cmbPresets.Items.Add("Default (disabled)")
        cmbPresets.Items.Add("In 1: Hi Priority")

        ' Ranges match the conversions in Fader1_valuechange. Fader1 and Fader2 run in reverse (20
        ' − position and 26 − position), and the others are stored as they stand.
        Fader1.SetMax(20) = 20
        Fader1.SetMin(0) = 0
        Fader2.SetMax(26) = 26
        Fader2.SetMin(0) = 0
        Fader3.SetMax(253) = 253
        Fader3.SetMin(0) = 0
        Fader4.SetMax(13) = 13
        Fader4.SetMin(0) = 0
        Fader5.SetMax(63) = 63
        Fader5.SetMin(0) = 0
        Fader6.SetMax(253) = 253
        Fader6.SetMin(0) = 0

        ' Only as many priority combos as the device has inputs stay visible. Each combo gets the
        ' items 1..N, so SelectedIndex holds the priority number and the item shows it plus 1. Any
        ' count other than 2, 3 or 4 uses all eight.
        If m_nChInNum(m_nDev) = 2 Then
            Cmb3.Visible = False
            Cmb4.Visible = False
            Cmb5.Visible = False
            Cmb6.Visible = False
            Cmb7.Visible = False
            Cmb8.Visible = False
            Label4.Visible = False
            Label5.Visible = False
            Label6.Visible = False
            Label7.Visible = False
            Label8.Visible = False
            Label9.Visible = False
            For Chan = 0 To 1
                GetCMB(Chan)
                For I = 0 To 1
                    Cmb.items.Add(I + 1)
                Next
            Next
        ElseIf m_nChInNum(m_nDev) = 3 Then
            Cmb4.Visible = False
            Cmb5.Visible = False
            Cmb6.Visible = False
            Cmb7.Visible = False
            Cmb8.Visible = False
            Label5.Visible = False
            Label6.Visible = False
            Label7.Visible = False
            Label8.Visible = False
            Label9.Visible = False
            For Chan = 0 To 2
                GetCMB(Chan)
                For I = 0 To 2
                    Cmb.items.Add(I + 1)
                Next
            Next
        ElseIf m_nChInNum(m_nDev) = 4 Then
            Cmb5.Visible = False
            Cmb6.Visible = False
            Cmb7.Visible = False
            Cmb8.Visible = False
            Label6.Visible = False
            Label7.Visible = False
            Label8.Visible = False
            Label9.Visible = False
            For Chan = 0 To 3
                GetCMB(Chan)
                For I = 0 To 3
                    Cmb.items.Add(I + 1)
                Next
            Next
        Else
            For Chan = 0 To 7
                GetCMB(Chan)
                For I = 0 To 7
                    Cmb.items.Add(I + 1)
                Next
            Next
        End If


        ' Runs with Loading still True, so placing the faders and combos here does not write back
        ' into the buffer or the device.
        UpdateDucker()

        InputMeter.Left = 115
        InputMeter.Top = 34
        Loading = False

    End Sub

    ''' <summary>
    ''' Points Cmb at the combo for input num (0–7); any other num leaves Cmb as it was. The result
    ''' is in the shared field, not in the return value.
    ''' </summary>
    Public Function GetCMB(ByVal num As Integer) As Integer

        Select Case num
            Case 0
                Cmb = Cmb1
            Case 1
                Cmb = Cmb2
            Case 2
                Cmb = Cmb3
            Case 3
                Cmb = Cmb4
            Case 4
                Cmb = Cmb5
            Case 5
                Cmb = Cmb6
            Case 6
                Cmb = Cmb7
            Case 7
                Cmb = Cmb8
        End Select
    End Function

    ''' <summary>
    ''' Points TempValue and TempFader at the TextBox and fader for slot num (0–5); any other num
    ''' leaves them unchanged.
    ''' </summary>
    Public Function GetFader(ByVal num As Integer) As Integer

        Select Case num
            Case 0
                TempValue = TextBox1
                TempFader = Fader1
            Case 1
                TempValue = TextBox2
                TempFader = Fader2
            Case 2
                TempValue = TextBox3
                TempFader = Fader3
            Case 3
                TempValue = TextBox4
                TempFader = Fader4
            Case 4
                TempValue = TextBox5
                TempFader = Fader5
            Case 5
                TempValue = TextBox6
                TempFader = Fader6
        End Select
    End Function

    Private Sub Fader1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Fader1.MouseDown
        Fader1.Focus()
    End Sub

    ''' <summary>
    ''' index is the 1-based fader number set in Ducker_Load. The stored value is written only to
    ''' DuckerGlobalsBuf; Timer1_Tick sends it later.
    ''' </summary>
    Private Sub Fader1_valuechange(ByVal index As Integer, ByVal Value As Integer) Handles Fader1.valuechange, Fader2.valuechange, Fader3.valuechange, Fader4.valuechange, Fader5.valuechange, Fader6.valuechange
        Dim Parameter As Integer

        If Loading Then Exit Sub

        GetFader(index - 1)
        TempValue.focus()

        Select Case index - 1
            Case 0
                ' Fader1 is reversed: position 5 gives Value 15, shown as "45 dB" and stored in
                ' parameter 3.
                Value = 20 - Value
                TempValue.Text = Format((Value * 3), "0") + " dB"
                Parameter = 3
            Case 1
                ' Fader2 is reversed and shown as 18 − 3·Value. For example, position 20 gives
                ' Value 6, shown as "0 dB". Value 0 takes the first branch, which also gives 18.
                Value = 26 - Value
                If Value = 0 Then
                    TempValue.Text = Format((Value * 3 + 18), "0") + " dB"
                Else
                    TempValue.Text = Format(-(Value * 3) + 18, "0") + " dB"
                End If
                Parameter = 2
            Case 2
                ' 96 steps map to 400 mS here, so 96 shows as "400.00 mS" and 253 as "1054.17 mS".
                TempValue.Text = Format((Value * 400 * 1) / 96, "0.00") + " mS"
                Parameter = 4
            Case 3
                TempValue.Text = Format(Value * 8, "0") + " mS"
                Parameter = 1
            Case 4
                TempValue.Text = Format(Value * 8, "0") + " mS"
                Parameter = 0
            Case 5
                TempValue.Text = Format((Value * 400 * 1) / 96, "0") + " mS"
                Parameter = 5
        End Select

        ' Parameter was set by the Select above. Value is the reversed value for Fader1 and
        ' Fader2, so the buffer always holds stored units, not fader positions.
        DuckerGlobalsBuf(m_nDev, Parameter) = Value

        TempFader.REFRESH()
        ' The graph reads DuckerGlobalsBuf, so it is redrawn at once to follow the fader.
        PGraph.Refresh()
        TempValue.refresh()
        GetFader(index - 1)
        TempFader.focus()
        Application.DoEvents()
    End Sub

    Private Sub Cmb1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb1.SelectedIndexChanged, Cmb2.SelectedIndexChanged, Cmb3.SelectedIndexChanged, Cmb4.SelectedIndexChanged, Cmb5.SelectedIndexChanged, Cmb6.SelectedIndexChanged, Cmb7.SelectedIndexChanged, Cmb8.SelectedIndexChanged
        Dim k, Num, Priority, Chan As Integer
        Dim a As New ArrayList
        Dim Param As String

        If Loading Then Exit Sub

        ' The input number comes from the sender's TabIndex. Cmb1..Cmb8 must therefore have
        ' TabIndex 1..8 in input order.
        GetCMB(sender.tabindex - 1)

        For k = 0 To 4
            a.Add(-1)
        Next

        a(1) = m_nDev
        a(2) = 0
        a(3) = sender.tabindex - 1
        a(4) = 0
        Param = "Int_%DGO"
        ' The selected index is the new priority number for this input. It goes straight to the
        ' device store, not through DuckerGlobalsBuf.
        DatSet(155, a, sender.selectedindex)

        Application.DoEvents()

        ' Starting at 9, above any index the combos can hold, means any stored priority wins the
        ' first comparison. The strict "<" keeps the lowest-numbered input when priorities tie. If
        ' no input reads below 9, PriorityChan keeps its old value.
        Priority = 9
        ' Clearing the remembered count for the old and new priority inputs and zeroing the meter
        ' keeps OldMeterValues in step with the blank meter. The next MeterTimer tick then redraws
        ' it from zero.
        OldMeterValues(PriorityChan) = 0
        InputMeter.SetMeter = 0
        For Chan = 0 To m_nChInNum(m_nDev) - 1
            a(1) = m_nDev
            a(2) = 0
            a(3) = Chan
            a(4) = 0
            Param = "Int_DPRI"
            Num = DatGet(Param, a)
            If Num < Priority Then
                Priority = Num
                PriorityChan = Chan
            End If
        Next
        OldMeterValues(PriorityChan) = 0

        For Chan = 0 To m_nChInNum(m_nDev) - 1
            GetCMB(Chan)
            Cmb.backcolor = Color.White
        Next

        GetCMB(PriorityChan)
        Cmb.backcolor = Color.Red
        PLbl.Text = "(Input " & PriorityChan + 1 & ")"
    End Sub

    ''' <summary>
    ''' Loads the priority combos from DatGet and the faders and value boxes from DuckerGlobals,
    ''' then recolours the priority combo. Callers set Loading first so the handlers these control
    ''' changes fire do not store anything. Negative stored values leave the control where it was.
    ''' </summary>
    Sub UpdateDucker()
        Dim k, Num, Priority, Chan As Integer
        Dim a As New ArrayList
        Dim Param As String

        For k = 0 To 4
            a.Add(-1)
        Next

        Priority = 9

        OldMeterValues(PriorityChan) = 0
        InputMeter.SetMeter = 0

        For Chan = 0 To m_nChInNum(m_nDev) - 1
            a(1) = m_nDev
            a(2) = 0
            a(3) = Chan
            a(4) = 0
            GetCMB(Chan)
            Param = "Int_DPRI"
            Num = DatGet(Param, a)
            ' The stored priority becomes the combo index. It has to be below the input count,
            ' because each combo holds only that many items.
            If Num >= 0 Then Cmb.selectedindex = Num
            If Num < Priority Then
                Priority = Num
                PriorityChan = Chan
            End If
        Next

        For Chan = 0 To m_nChInNum(m_nDev) - 1
            GetCMB(Chan)
            Cmb.backcolor = Color.White
        Next

        GetCMB(PriorityChan)
        Cmb.backcolor = Color.Red
        PLbl.Text = "(Input " & PriorityChan + 1 & ")"

        For k = 0 To 5
            GetFader(k)

            ' The display formulas repeat those in Fader1_valuechange, and the reversed faders get
            ' 20 − Num or 26 − Num. For example, parameter 3 = 15 shows "45 dB" and puts Fader1 at
            ' 5.
            Select Case k
                Case 0
                    Num = DuckerGlobals(m_nDev, 3)
                    TempValue.Text = Format((Num * 3), "0") + " dB"
                    Num = 20 - Num
                    If Num >= 0 Then TempFader.setvalue(Num) = Num
                Case 1
                    Num = DuckerGlobals(m_nDev, 2)
                    If Num = 0 Then
                        TempValue.Text = Format((Num * 3 + 18), "0") + " dB"
                    Else
                        TempValue.Text = Format(-(Num * 3) + 18, "0") + " dB"
                    End If
                    Num = 26 - Num
                    If Num >= 0 Then TempFader.setvalue(Num) = Num
                Case 2
                    Num = DuckerGlobals(m_nDev, 4)
                    If Num >= 0 Then TempFader.setvalue(Num) = Num
                    TempValue.Text = Format((Num * 400 * 1) / 96, "0.00") + " mS"
                Case 3
                    Num = DuckerGlobals(m_nDev, 1)
                    If Num >= 0 Then TempFader.setvalue(Num) = Num
                    TempValue.Text = Format(Num * 8, "0") + " mS"
                Case 4
                    Num = DuckerGlobals(m_nDev, 0)
                    If Num >= 0 Then TempFader.setvalue(Num) = Num
                    TempValue.Text = Format(Num * 8, "0") + " mS"
                Case 5
                    Num = DuckerGlobals(m_nDev, 5)
                    If Num >= 0 Then TempFader.setvalue(Num) = Num
                    TempValue.Text = Format((Num * 400 * 1) / 96, "0") + " mS"
            End Select
        Next
    End Sub

    Private Sub Fader1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fader1.Load
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown, TextBox2.KeyDown, TextBox3.KeyDown, TextBox4.KeyDown, TextBox5.KeyDown, TextBox6.KeyDown
        Dim m, Inc, Num, Chan As Integer
        Dim Param As String
        Dim a As New ArrayList

        ' The slot comes from TabIndex − 5, so TextBox1..TextBox6 need TabIndex 5..10.
        Chan = sender.tabindex - 5

        For m = 0 To 4
            a.Add(-1)
        Next

        ' Windows key codes are 38 for Up, 40 for Down, 13 for Enter and 17 for Control. Up and
        ' Down step the stored entry by 1, or by 12 with Ctrl held, then reload every control
        ' through UpdateDucker.
        If (e.KeyValue = 38 Or e.KeyValue = 40) Then
            a(1) = m_nDev
            a(2) = 0
            a(3) = 0
            a(4) = Chan
            Param = "Int_%DGO"
            Num = DatGet(Param, a)
            ControlDown = e.Control
            If ControlDown Then
                Inc = 12
            Else
                Inc = 1
            End If
            If e.KeyValue = 38 Then
                Num = Num + Inc
            ElseIf e.KeyValue = 40 Then
                Num = Num - Inc
            End If
            DatSet(156, a, Num)
            GainEdit = 0
            UpdateDucker()
        ElseIf e.KeyValue = 13 Then
            ' The typed number goes to the box's own entry, the one the arrow keys step. Val reads
            ' only the leading number, so "12 mS" gives 12, and an empty box gives 0.
            Num = Val(sender.text)
            a(1) = m_nDev
            a(2) = 0
            a(3) = 0
            a(4) = Chan
            Param = "Int_%DGO"
            DatSet(156, a, Num)
            GainEdit = 0
            TempFader.REFRESH()
            UpsyncLoadedMatrix(m_nDev) = False
        ElseIf e.KeyValue = 17 Then
            ControlDown = True
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
    End Sub

    Private Sub Fader21_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fader3.Load
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each tick first takes in any values that have arrived, then pushes local edits, then blinks
    ''' the bypass button.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim d As Integer

        ' DuckerReceived is set elsewhere when device values arrive. The buffer is overwritten
        ' from DuckerGlobals, so an edit not yet sent is dropped in favour of the received values.
        If DuckerReceived Then
            DuckerReceived = False
            Loading = True
            For d = 0 To 5
                DuckerGlobalsBuf(m_nDev, d) = DuckerGlobals(m_nDev, d)
            Next
            UpdateDucker()
            PGraph.Refresh()
            Loading = False
        End If

        ' Only changed entries are copied and sent, so a tick with no edits sends nothing.
        For d = 0 To 5
            If DuckerGlobalsBuf(m_nDev, d) <> DuckerGlobals(m_nDev, d) Then
                DuckerGlobals(m_nDev, d) = DuckerGlobalsBuf(m_nDev, d)
                SendDuckerGlobals(m_nDev, d, DuckerGlobals(m_nDev, d))
            End If
        Next

        ' Releases the wait loop in cmbPresets_SelectedIndexChanged once a push pass has run.
        Sent = True

        ' While bypassed, the button alternates between red and gray on each tick.
        If Bypassed Then
            If Button1.BackColor <> Color.Red Then
                Button1.BackColor = Color.Red
            Else
                Button1.BackColor = Color.Gray
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the buffer and the priority combos from a fixed preset. Setting each combo fires
    ''' Cmb1_SelectedIndexChanged, which writes that priority to the device. The handler then waits
    ''' for Timer1_Tick to push the buffer before reloading the controls.
    ''' </summary>
    Private Sub cmbPresets_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPresets.SelectedIndexChanged
        If Loading Then Exit Sub

        Select Case cmbPresets.SelectedIndex
            Case 0
                DuckerGlobalsBuf(m_nDev, 0) = 0
                DuckerGlobalsBuf(m_nDev, 1) = 0
                DuckerGlobalsBuf(m_nDev, 2) = 0
                DuckerGlobalsBuf(m_nDev, 3) = 0
                DuckerGlobalsBuf(m_nDev, 4) = 0
                DuckerGlobalsBuf(m_nDev, 5) = 0

                Sent = False

                Cmb1.SelectedIndex = 0
                Cmb2.SelectedIndex = 0
                ' The nested tests follow the input count, so combos hidden in Ducker_Load are
                ' left alone. Inputs 5 to 8 are set only when there are more than four inputs.
                If m_nChInNum(m_nDev) > 2 Then
                    Cmb3.SelectedIndex = 0
                    If m_nChInNum(m_nDev) > 3 Then
                        Cmb4.SelectedIndex = 0
                        If m_nChInNum(m_nDev) > 4 Then
                            Cmb5.SelectedIndex = 0
                            Cmb6.SelectedIndex = 0
                            Cmb7.SelectedIndex = 0
                            Cmb8.SelectedIndex = 0
                        End If
                    End If
                End If
            Case 1
                ' Example preset: parameter 3 = 20 shows 60 dB, parameter 2 = 15 shows −27 dB, and
                ' parameters 1 and 0 = 2 show 16 mS each. Input 1 gets priority 0 and every other
                ' input gets 1, so input 1 becomes the priority input.
                DuckerGlobalsBuf(m_nDev, 0) = 60
                DuckerGlobalsBuf(m_nDev, 1) = 2
                DuckerGlobalsBuf(m_nDev, 2) = 15
                DuckerGlobalsBuf(m_nDev, 3) = 20
                DuckerGlobalsBuf(m_nDev, 4) = 2
                DuckerGlobalsBuf(m_nDev, 5) = 100

                Sent = False

                Cmb1.SelectedIndex = 0
                Cmb2.SelectedIndex = 1
                If m_nChInNum(m_nDev) > 2 Then
                    Cmb3.SelectedIndex = 1
                    If m_nChInNum(m_nDev) > 3 Then
                        Cmb4.SelectedIndex = 1
                        If m_nChInNum(m_nDev) > 4 Then
                            Cmb5.SelectedIndex = 1
                            Cmb6.SelectedIndex = 1
                            Cmb7.SelectedIndex = 1
                            Cmb8.SelectedIndex = 1
                        End If
                    End If
                End If
        End Select

        ' Loading stays True while the loop pumps messages, so faders moved during the wait do not
        ' store values. Timer1_Tick sets Sent, which ends the loop.
        Loading = True

        Do Until Sent

            Application.DoEvents()
        Loop

        UpdateDucker()

        PGraph.Refresh()

        Loading = False
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Graph_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub


    Private Sub Fader2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fader2.Load

    End Sub

    Private Sub Fader1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Fader1.MouseUp

    End Sub

    Private Sub Fader1_MouseUpp() Handles Fader1.MouseUpp, Fader2.MouseUpp, Fader3.MouseUpp, Fader4.MouseUpp, Fader5.MouseUpp, Fader6.MouseUpp
        PGraph.Refresh()
    End Sub

    Private Sub Fader5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fader5.Load
    End Sub

    Private Sub PGraph_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PGraph.Click

    End Sub

    Private Sub PGraph_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PGraph.EnabledChanged

    End Sub

    ''' <summary>
    ''' Left panel: a scale from +18 to −60 dBV in 13 dB steps every 28 px, with a red arrow at the
    ''' threshold. Right panel: an attenuation-over-time envelope built from buffer values, so it
    ''' follows the faders before anything is sent.
    ''' </summary>
    Private Sub PGraph_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PGraph.Paint
        Dim PenX, PenY, TopMargin, RightMargin, BottomMargin, LeftMargin, AuxCoord1, AuxCoord2, AuxCoord3 As Integer
        Dim LeftMarginW2, TopMarginW2, Width, Height As Integer
        Dim ThresholdRight, LeftLabelX As Integer
        Dim NewFont, newfont2, newfont3 As Drawing.Font
        Dim PenY2, AuxCoord4 As Integer
        Dim myPen, fontPen, bpen, rpen, bluepen As System.Drawing.Pen
        Dim Font1 As New Font("Arial", 8, FontStyle.Regular)

        TopMargin = 40
        LeftMargin = 100
        RightMargin = 466
        BottomMargin = 215
        LeftMarginW2 = 238
        TopMarginW2 = 5
        ThresholdRight = 228
        LeftLabelX = 82
        Height = BottomMargin - TopMargin
        Width = RightMargin - LeftMargin

        AuxCoord1 = 258
        AuxCoord2 = 40
        AuxCoord3 = 215
        AuxCoord4 = 240

        NewFont = New Drawing.Font("Arial", 8, FontStyle.Bold)
        fontPen = New System.Drawing.Pen(Color.Black, 1)
        bpen = New System.Drawing.Pen(Color.Black, 2)
        bluepen = New System.Drawing.Pen(Color.Red, 2)
        newfont2 = New Drawing.Font("Arial", 10, FontStyle.Bold)

        e.Graphics.DrawLine(System.Drawing.Pens.Black, LeftMargin, TopMargin, LeftMargin, BottomMargin)
        e.Graphics.DrawString("Priority Input Threshold", newfont2, Brushes.Green, 50, 5)
        e.Graphics.DrawString(" dBV", NewFont, Brushes.Black, LeftLabelX - 5, TopMarginW2 + 17)
        e.Graphics.DrawString("+18", NewFont, Brushes.Black, LeftLabelX - 2, TopMarginW2 + 27)
        e.Graphics.DrawString(" +5", NewFont, Brushes.Black, LeftLabelX, TopMarginW2 + 27 + (1 * 28))
        e.Graphics.DrawString(" -8", NewFont, Brushes.Black, LeftLabelX, TopMarginW2 + 27 + (2 * 28))
        e.Graphics.DrawString("-21", NewFont, Brushes.Black, LeftLabelX, TopMarginW2 + 27 + (3 * 28))
        e.Graphics.DrawString("-34", NewFont, Brushes.Black, LeftLabelX, TopMarginW2 + 27 + (4 * 28))
        e.Graphics.DrawString("-47", NewFont, Brushes.Black, LeftLabelX, TopMarginW2 + 27 + (5 * 28))
        e.Graphics.DrawString("-60", NewFont, Brushes.Black, LeftLabelX, TopMarginW2 + 27 + (6 * 28))

        e.Graphics.DrawLine(bpen, LeftMarginW2, 0, LeftMarginW2, 230)

        e.Graphics.DrawLine(System.Drawing.Pens.Black, AuxCoord1, AuxCoord2, AuxCoord1, AuxCoord3)
        e.Graphics.DrawLine(System.Drawing.Pens.Black, AuxCoord1, AuxCoord3, RightMargin, AuxCoord3)
        e.Graphics.DrawString("Ducked Input Attenuation", newfont2, Brushes.Green, LeftMarginW2 + 42, 5)
        e.Graphics.DrawString(" dB", NewFont, Brushes.Black, AuxCoord4, TopMarginW2 + 17)
        e.Graphics.DrawString("  0", NewFont, Brushes.Black, AuxCoord4, TopMarginW2 + 27)
        e.Graphics.DrawString("-10", NewFont, Brushes.Black, AuxCoord4, TopMarginW2 + 27 + (1 * 28))
        e.Graphics.DrawString("-20", NewFont, Brushes.Black, AuxCoord4, TopMarginW2 + 27 + (2 * 28))
        e.Graphics.DrawString("-30", NewFont, Brushes.Black, AuxCoord4, TopMarginW2 + 27 + (3 * 28))
        e.Graphics.DrawString("-40", NewFont, Brushes.Black, AuxCoord4, TopMarginW2 + 27 + (4 * 28))
        e.Graphics.DrawString("-50", NewFont, Brushes.Black, AuxCoord4, TopMarginW2 + 27 + (5 * 28))
        e.Graphics.DrawString("-60", NewFont, Brushes.Black, AuxCoord4, TopMarginW2 + 27 + (6 * 28))

        e.Graphics.DrawString("Time", NewFont, Brushes.Black, AuxCoord4 + 100, AuxCoord3)

        Dim HoldVal As Integer = DuckerGlobalsBuf(m_nDev, 2)
        ' Parameter 2 sets the threshold height as y = value·6.6 + 40. For example, 15 gives y =
        ' 139, and 0 (bypass) puts the arrow at the top line.
        Dim UpThresholdVal As Integer = HoldVal * 6.6 + TopMargin
        e.Graphics.DrawLine(bluepen, LeftMargin + 18, UpThresholdVal, ThresholdRight - (100) + (18), UpThresholdVal)
        e.Graphics.DrawLine(bluepen, LeftMargin + 18, UpThresholdVal, (LeftMargin + 10) + 18, UpThresholdVal - 10)
        e.Graphics.DrawLine(bluepen, LeftMargin + 18, UpThresholdVal, (LeftMargin + 10) + 18, UpThresholdVal + 10)

        'Release End Attenuation
        AuxCoord2 = DuckerGlobalsBuf(m_nDev, 4)
        AuxCoord2 = AuxCoord2 * 0.21 + AuxCoord1 + 2
        e.Graphics.DrawLine(bluepen, AuxCoord1 + 2, TopMargin, AuxCoord2, TopMargin)

        'Attack Begin
        Dim HoldingTimeStart As Integer = DuckerGlobalsBuf(m_nDev, 3)
        ' Despite its name, HoldingX1on is the vertical (y) position of the fully ducked level.
        ' HoldingY1on is the x position where that level is reached.
        Dim HoldingX1on As Integer = HoldingTimeStart * 8.5 + TopMargin
        Dim HoldingY1on As Integer = DuckerGlobalsBuf(m_nDev, 1)
        Dim HoldingStartsAt As Integer = AuxCoord2
        HoldingY1on = HoldingY1on * 1 + HoldingStartsAt

        e.Graphics.DrawLine(bluepen, AuxCoord2, TopMargin, HoldingY1on, HoldingX1on)

        'Attack End Attenuation
        AuxCoord2 = DuckerGlobalsBuf(m_nDev, 5)
        AuxCoord2 = AuxCoord2 * 0.41 + HoldingY1on
        e.Graphics.DrawLine(bluepen, HoldingY1on, HoldingX1on, AuxCoord2, HoldingX1on)

        'Release Begin Attenuation
        AuxCoord3 = DuckerGlobalsBuf(m_nDev, 0)
        AuxCoord3 = AuxCoord3 * 1.3 + AuxCoord2
        e.Graphics.DrawLine(bluepen, AuxCoord2, HoldingX1on, AuxCoord3, TopMargin)

        e.Graphics.DrawLine(bluepen, AuxCoord3, TopMargin, RightMargin, TopMargin)

        NewFont.Dispose()
        newfont2.Dispose()
        Font1.Dispose()
        fontPen.Dispose()
        bpen.Dispose()
        bluepen.Dispose()

    End Sub

    ''' <summary>
    ''' Shows the level of the priority input on a 0–16 segment meter. It also lights the LED when
    ''' that level passes a limit set by parameter 2.
    ''' </summary>
    Private Sub MeterTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MeterTimer.Tick
        Dim k, Chan As Integer
        Dim a As New ArrayList
        Dim Param As String

        Param = "Int_MTR0"

        For k = 0 To 4
            a.Add(-1)
        Next

        a(1) = m_nDev
        a(2) = 0
        a(3) = PriorityChan
        a(4) = 0

        Chan = DatGet(Param, a)

        ' Raw readings above 72 become raw \ 17 (100 → 5, 255 → 15). Readings 49–72 map to 3,
        ' 25–48 to 2, 1–24 to 1, and zero or less to 0. The clamps then hold the result within
        ' 0..16.
        If Chan > 72 Then
            Chan = Chan \ 17
        ElseIf Chan > 48 Then
            Chan = 3
        ElseIf Chan > 24 Then
            Chan = 2
        ElseIf Chan > 0 Then
            Chan = 1
        Else
            Chan = 0
        End If

        If Chan < 0 Then Chan = 0
        If Chan > 16 Then Chan = 16

        ' The meter is redrawn only when the segment count changes. The reset in UpdateDucker and
        ' Cmb1_SelectedIndexChanged relies on this.
        If OldMeterValues(PriorityChan) <> Chan Then
            InputMeter.SetMeter = Chan
            OldMeterValues(PriorityChan) = Chan
        End If

        ' The LED limit falls as parameter 2 rises. With 15 the limit is 255 − 147 = 108, so 7 or
        ' more segments (119) light it. With 0, as in bypass, only 16 segments (272) do.
        If (Chan * 17) > (255 - (9.8 * DuckerGlobalsBuf(m_nDev, 2))) Then
            ' The image is swapped only when the state flips, which avoids reassigning it on every
            ' tick.
            If Not LedON Then
                LedON = True
                LED.Image = Ledimg.Image
            End If
        Else
            If LedON Then
                LedON = False
                LED.Image = LED.BackgroundImage
            End If
        End If

    End Sub

    ''' <summary>
    ''' Draws fixed scale labels beside Fader2 (dBV), Fader4, Fader6 and Fader5 (mS) and Fader1
    ''' (dB). Each scale has 12 labelled ticks 14 px apart from 16 px below the fader's top, plus 11
    ''' short ticks between them. The label text is fixed and is not computed from the value
    ''' conversions.
    ''' </summary>
    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        Dim I As Integer
        Dim NewFont As Drawing.Font
        Dim myPen As System.Drawing.Pen
        Dim number() As String
        Dim number1() As String
        Dim number2() As String
        Dim number5() As String
        Dim number6() As String
        NewFont = New Drawing.Font("Arial", 8, FontStyle.Regular)

        myPen = New System.Drawing.Pen(Color.Black, 1)

        number = {"+18", "+12", " +3", " -3", " -9", "-18", "-24", "-30", "-39", "-45", "-51", "-60"}
        number1 = {"104", "96", "88", "72", "64", "56", "48", "40", "32", "16", " 8", " 0"}
        number2 = {" 0", " 6", "12", "18", "21", "27", "33", "39", "42", "48", "54", "60"}
        number5 = {"1054", "  950", "  860", "  760", "  670", "  580", "  480", "  390", "  290", "  190", "  100", "     0"}
        number6 = {"504", "456", "416", "368", "320", "280", "232", "184", "136", "  96", "  48", "    0"}

        For I = 0 To 11
            e.Graphics.DrawLine(myPen, Fader2.Left - 5, Fader2.Top + 16 + (I * 14), Fader2.Left - 1, Fader2.Top + 16 + (I * 14))
            e.Graphics.DrawString(number(I), NewFont, Brushes.Black, Fader2.Left - 26, Fader2.Top + 9 + (I * 14))
        Next I

        For I = 0 To 10
            e.Graphics.DrawLine(myPen, Fader2.Left - 3, Fader2.Top + 24 + (I * 14), Fader2.Left - 1, Fader2.Top + 24 + (I * 14))
        Next I

        e.Graphics.DrawString("dBV", NewFont, Brushes.Black, Fader2.Left - 24, Fader2.Top - 4)

        For I = 0 To 11
            e.Graphics.DrawLine(myPen, Fader4.Left - 5, Fader4.Top + 16 + (I * 14), Fader4.Left - 1, Fader4.Top + 16 + (I * 14))
            If I = 0 Then
                e.Graphics.DrawString(number1(I), NewFont, Brushes.Black, Fader4.Left - 26, Fader4.Top + 9 + (I * 14))
            Else
                e.Graphics.DrawString(number1(I), NewFont, Brushes.Black, Fader4.Left - 20, Fader4.Top + 9 + (I * 14))
            End If
        Next I

        For I = 0 To 10
            e.Graphics.DrawLine(myPen, Fader4.Left - 3, Fader4.Top + 24 + (I * 14), Fader4.Left - 1, Fader4.Top + 24 + (I * 14))
        Next I

        e.Graphics.DrawString("mS", NewFont, Brushes.Black, Fader4.Left - 22, Fader4.Top - 4)

        For I = 0 To 11
            e.Graphics.DrawLine(myPen, Fader1.Left - 5, Fader1.Top + 16 + (I * 14), Fader1.Left - 1, Fader1.Top + 16 + (I * 14))
            e.Graphics.DrawString(number2(I), NewFont, Brushes.Black, Fader1.Left - 20, Fader1.Top + 9 + (I * 14))
        Next I

        For I = 0 To 10
            e.Graphics.DrawLine(myPen, Fader1.Left - 3, Fader1.Top + 24 + (I * 14), Fader1.Left - 1, Fader1.Top + 24 + (I * 14))
        Next I

        e.Graphics.DrawString("dB", NewFont, Brushes.Black, Fader1.Left - 22, Fader1.Top - 4)

        For I = 0 To 11
            e.Graphics.DrawLine(myPen, Fader6.Left - 5, Fader6.Top + 16 + (I * 14), Fader6.Left - 1, Fader6.Top + 16 + (I * 14))
            e.Graphics.DrawString(number5(I), NewFont, Brushes.Black, Fader6.Left - 32, Fader6.Top + 9 + (I * 14))
        Next I

        For I = 0 To 10
            e.Graphics.DrawLine(myPen, Fader6.Left - 3, Fader1.Top + 24 + (I * 14), Fader6.Left - 1, Fader6.Top + 24 + (I * 14))
        Next I

        e.Graphics.DrawString("mS", NewFont, Brushes.Black, Fader6.Left - 22, Fader6.Top - 4)

        For I = 0 To 11
            e.Graphics.DrawLine(myPen, Fader5.Left - 5, Fader5.Top + 16 + (I * 14), Fader5.Left - 1, Fader5.Top + 16 + (I * 14))
            e.Graphics.DrawString(number6(I), NewFont, Brushes.Black, Fader5.Left - 26, Fader5.Top + 9 + (I * 14))
        Next I

        For I = 0 To 10
            e.Graphics.DrawLine(myPen, Fader5.Left - 3, Fader5.Top + 24 + (I * 14), Fader5.Left - 1, Fader5.Top + 24 + (I * 14))
        Next I

        e.Graphics.DrawString("mS", NewFont, Brushes.Black, Fader5.Left - 22, Fader5.Top - 4)

        NewFont.Dispose()
        myPen.Dispose()

    End Sub

    ''' <summary>
    ''' Bypass saves parameter 2, sets it to 0 and pushes every changed entry at once instead of
    ''' waiting for Timer1. It then reloads the controls and locks all six faders. Leaving bypass
    ''' restores the saved value the same way and unlocks the faders.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim d As Integer
        If Bypassed = False Then
            Bypassed = True
            Button1.Text = "BYPASSED"
            BPvalue = DuckerGlobalsBuf(m_nDev, 2)
            DuckerGlobalsBuf(m_nDev, 2) = 0
            For d = 0 To 5
                If DuckerGlobalsBuf(m_nDev, d) <> DuckerGlobals(m_nDev, d) Then
                    DuckerGlobals(m_nDev, d) = DuckerGlobalsBuf(m_nDev, d)
                    SendDuckerGlobals(m_nDev, d, DuckerGlobals(m_nDev, d))
                End If
            Next

            ' Marks the push as done, as Timer1_Tick would, so a preset wait in progress can end.
            Sent = True

            UpdateDucker()
            Fader2.Refresh()
            TextBox2.Refresh()
            Fader1.DisabledKnob = 1
            Fader2.DisabledKnob = 1
            Fader3.DisabledKnob = 1
            Fader4.DisabledKnob = 1
            Fader5.DisabledKnob = 1
            Fader6.DisabledKnob = 1
            Fader1.Enabled = False
            Fader2.Enabled = False
            Fader3.Enabled = False
            Fader4.Enabled = False
            Fader5.Enabled = False
            Fader6.Enabled = False


        Else
            Bypassed = False
            ' The button is reset to gray here because Timer1_Tick stops blinking it once Bypassed
            ' is False, and it could otherwise be left red.
            Button1.BackColor = Color.Gray
            Button1.Text = "Bypass"
            DuckerGlobalsBuf(m_nDev, 2) = BPvalue
            For d = 0 To 5
                If DuckerGlobalsBuf(m_nDev, d) <> DuckerGlobals(m_nDev, d) Then
                    DuckerGlobals(m_nDev, d) = DuckerGlobalsBuf(m_nDev, d)
                    SendDuckerGlobals(m_nDev, d, DuckerGlobals(m_nDev, d))
                End If
            Next

            Sent = True

            UpdateDucker()
            Fader2.Refresh()
            TextBox2.Refresh()
            Fader1.EnabledKnob = 1
            Fader2.EnabledKnob = 1
            Fader3.EnabledKnob = 1
            Fader4.EnabledKnob = 1
            Fader5.EnabledKnob = 1
            Fader6.EnabledKnob = 1
            Fader1.Enabled = True
            Fader2.Enabled = True
            Fader3.Enabled = True
            Fader4.Enabled = True
            Fader5.Enabled = True
            Fader6.Enabled = True
        End If

        PGraph.Refresh()
    End Sub
End Class

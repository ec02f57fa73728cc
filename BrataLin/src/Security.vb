''' <summary>
''' Shows and edits the lock flags held in m_bSecurity for the current device m_nDev, with one
''' coloured toggle button per flag. When the form loads and the device's port is online in live
''' mode, it asks the device for its lock state and waits up to one second for a reply before
''' colouring the buttons. Each click flips one flag and recolours every button through
''' UpdateButtons. The confirm button writes a changed password one character at a time, sends the
''' lock and closes the form, and SecurityOpen tracks whether the form is showing.
''' </summary>
Public Class Security
    Dim ButtonOn As Color = Color.LightGreen
    Dim ButtonOff As Color = Color.Silver
    Dim TimerExp As Boolean


    Private Sub Security_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SecurityOpen = False
    End Sub

    Private Sub Security_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = m_strDevName(m_nDev)
        ' + binds tighter than &, so the Tag is incremented first: Tag 0 gives the title "Device
        ' 1".
        If Me.Text = "" Then Me.Text = "Device " & Me.Tag + 1
        Me.Top = MDITop
        SecurityOpen = True
        ' Cleared before the request so the wait loop below ends only on a reply to this request
        ' or on the timeout.
        Gotsecurity = False
        If m_bComOnline(m_nDev) = 1 And m_bLiveMode = 1 Then
            TimerExp = False
            ' One second for the reply, as Setup gives a port's read.
            Timer1.Interval = 1000
            Timer1.Enabled = True
            ReadLock(m_nDev)
            ' The loop exits when Gotsecurity becomes True or the one-shot timer expires. DoEvents
            ' keeps the message loop running meanwhile. When the device is offline, the buttons
            ' show the stored m_bSecurity values instead.
            While Not Gotsecurity And Not TimerExp
                Application.DoEvents()
            End While
        End If
        ' Runs in every case, so the colours show whichever flags are current after a reply, after
        ' the timeout, or with no request sent at all.
        UpdateButtons()

        ' Seeds the temporary password slot with the stored password each time the form opens.
        m_strDevPasswordTemp(m_nDev) = m_strDevPassword(m_nDev)
    End Sub

    ''' <summary>
    ''' Indices 0 to 8 are the input buttons, 9 is input bypass, 10 to 15 are the output buttons, 16
    ''' is output bypass, 17 is recall, 18 is system and 19 is mute. Every flag is re-read on each
    ''' call, so a caller can change any number of flags and then call this once.
    ''' </summary>
    Sub UpdateButtons()
        If m_bSecurity(m_nDev, 0) = True Then
            InGain.BackColor = ButtonOn
        Else
            InGain.BackColor = ButtonOff
        End If
        If m_bSecurity(m_nDev, 1) = True Then
            InSig.BackColor = ButtonOn
        Else
            InSig.BackColor = ButtonOff
        End If
        If m_bSecurity(m_nDev, 2) = True Then
            InEQ.BackColor = ButtonOn
        Else
            InEQ.BackColor = ButtonOff
        End If
        If m_bSecurity(m_nDev, 3) = True Then
            InFBX.BackColor = ButtonOn
        Else
            InFBX.BackColor = ButtonOff
        End If
        If m_bSecurity(m_nDev, 4) = True Then
            InFBXGlob.BackColor = ButtonOn
        Else
            InFBXGlob.BackColor = ButtonOff
        End If
        If m_bSecurity(m_nDev, 5) = True Then
            InFBXSet.BackColor = ButtonOn
        Else
            InFBXSet.BackColor = ButtonOff
        End If
        If m_bSecurity(m_nDev, 6) = True Then
            InDucker.BackColor = ButtonOn
        Else
            InDucker.BackColor = ButtonOff
        End If
        If m_bSecurity(m_nDev, 7) = True Then
            InComp.BackColor = ButtonOn
        Else
            InComp.BackColor = ButtonOff
        End If
        If m_bSecurity(m_nDev, 8) = True Then
            InName.BackColor = ButtonOn
        Else
            InName.BackColor = ButtonOff
        End If

        If m_bSecurity(m_nDev, 10) = True Then
            OutSig.BackColor = ButtonOn
        Else
            OutSig.BackColor = ButtonOff
        End If
        If m_bSecurity(m_nDev, 11) = True Then
            OutEQ.BackColor = ButtonOn
        Else
            OutEQ.BackColor = ButtonOff
        End If
        If m_bSecurity(m_nDev, 12) = True Then
            OutX.BackColor = ButtonOn
        Else
            OutX.BackColor = ButtonOff
        End If
        If m_bSecurity(m_nDev, 13) = True Then
            OutComp.BackColor = ButtonOn
        Else
            OutComp.BackColor = ButtonOff
        End If
        If m_bSecurity(m_nDev, 14) = True Then
            OutMix.BackColor = ButtonOn
        Else
            OutMix.BackColor = ButtonOff
        End If
        If m_bSecurity(m_nDev, 15) = True Then
            OutName.BackColor = ButtonOn
        Else
            OutName.BackColor = ButtonOff
        End If
        If m_bSecurity(m_nDev, 18) = True Then
            Sys.BackColor = ButtonOn
        Else
            Sys.BackColor = ButtonOff
        End If


        If m_bSecurity(m_nDev, 19) = True Then
            Mute.BackColor = ButtonOn
        Else
            Mute.BackColor = ButtonOff
        End If
        If m_bSecurity(m_nDev, 9) = True Then
            InBypass.BackColor = ButtonOn
        Else
            InBypass.BackColor = ButtonOff
        End If

        If m_bSecurity(m_nDev, 16) = True Then
            OutBypass.BackColor = ButtonOn
        Else
            OutBypass.BackColor = ButtonOff
        End If

        If m_bSecurity(m_nDev, 17) = True Then
            Recall.BackColor = ButtonOn
        Else
            Recall.BackColor = ButtonOff
        End If

    End Sub

    Private Sub InSig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InGain.Click, InSig.Click, InEQ.Click, InFBX.Click, InFBXGlob.Click, InFBXSet.Click, InComp.Click, InName.Click, OutSig.Click, OutEQ.Click, OutX.Click, OutComp.Click, OutMix.Click, OutName.Click, InDucker.Click, Sys.Click, Mute.Click
        ' The flag index is the button's Tag minus one, so a Tag must be one more than the index
        ' UpdateButtons reads for that button; InGain, for example, needs Tag 1 to toggle and show
        ' index 0. This handler only flips the array entry and recolours the buttons.
        m_bSecurity(m_nDev, sender.tag - 1) = Not (m_bSecurity(m_nDev, sender.tag - 1))
        UpdateButtons()
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click

        Dim i As Integer
        Dim nData As Long = 0
        Dim strPassword As String = DatSys(m_nDev).GetParamStr("Str_" & "Password", 0)
        Dim strvalue As String
        Dim nValue As Integer
        Dim arrList As ArrayList

        ' Slot 1 holds the device and slot 4 the character position, 1 to 4, set in the loop
        ' below; slot 0 keeps -1.
        arrList = New ArrayList
        For i = 0 To 4
            arrList.Add(-1)
        Next
        arrList(1) = m_nDev
        arrList(2) = 0
        arrList(3) = 0
        arrList(4) = 0
        ' The password is written only when the typed text differs from the stored parameter; an
        ' unchanged password goes straight to the lock send.
        If strPassword <> TextBox1.Text Then

            ' Exactly four characters go out: an encoded string shorter than four is padded with
            ' spaces, and anything past the fourth character is dropped.
            strvalue = StrEncode(TextBox1.Text, 16)

            'string must be padded with spaces if less than 4 char
            For i = 1 To 4
                arrList(4) = i
                Dim chValue As Char
                If (i <= strvalue.Length) Then
                    chValue = Mid(strvalue, i, 1)
                Else
                    chValue = " "c
                End If
                ' The stored parameter gets the character code itself, while the device gets a
                ' zero-based position and the code minus one. A padding space, for example, is
                ' stored as 32 and sent as 31.
                DatSet("Str_" & "Password", arrList, AscW(chValue))

                SendPassword(m_nDev, (i - 1), AscW(chValue) - 1)
            Next

        End If
        ' Runs whether or not the password changed, just before the form closes.
        SendLock(m_nDev, i, nValue)

        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears the flag here as well as in FormClosed, so it is false whichever close event fires.
    ''' </summary>
    Private Sub Security_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        SecurityOpen = False
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        'Close security
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same toggle as the shared handler; to match UpdateButtons, InBypass needs Tag 10, Recall Tag
    ''' 18 and OutBypass Tag 17.
    ''' </summary>
    Private Sub InBypass_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InBypass.Click
        m_bSecurity(m_nDev, sender.tag - 1) = Not (m_bSecurity(m_nDev, sender.tag - 1))
        UpdateButtons()
    End Sub


    Private Sub Recall_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Recall.Click
        m_bSecurity(m_nDev, sender.tag - 1) = Not (m_bSecurity(m_nDev, sender.tag - 1))
        UpdateButtons()
    End Sub


    Private Sub OutBypass_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OutBypass.Click
        m_bSecurity(m_nDev, sender.tag - 1) = Not (m_bSecurity(m_nDev, sender.tag - 1))
        UpdateButtons()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disabling the timer on its first tick makes it one-shot, and TimerExp ends the wait loop
        ' in Security_Load.
        TimerExp = True
        Timer1.Enabled = False
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InGain.Click

    End Sub
End Class

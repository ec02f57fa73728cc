''' <summary>
''' Lets the user copy selected groups of processing parameters from one source device channel to
''' any number of destination device channels. The form has a source grid and a destination grid of
''' 32 buttons each. In both grids, indices 0-15 are devices, 16-23 are inputs and 24-31 are
''' outputs, and GetButtonHandle reaches each button by its index. The click handlers keep
''' ButtonStateSrc, ButtonStateDest, SourceDev and SourceChan in step with the button colours, and
''' the function buttons toggle CopyFn flags that GetModName turns into module names. btnCopy_Click
''' checks these selections, then for every chosen function, destination device and destination
''' channel it reads each matching data entry from the source target and writes it to the
''' destination before forcing an update.
''' </summary>
Public Class Copy
    Inherits System.Windows.Forms.Form

    Dim LinkOff As Color = Color.DarkGray
    ''' <summary>
    ''' ButtonOn marks selected source and destination buttons, ButtonOff unselected ones, and
    ''' FnButtonON selected function buttons; the logic reads the state arrays, never the colours.
    ''' </summary>
    Dim ButtonOn As Color = Color.Green
    Dim ButtonOff As Color = Color.Gray
    Dim FnButtonON As Color = Color.LightGreen

    ''' <summary>
    ''' Source selection flags, indexed like GetButtonHandle: 0-15 devices and 16-31 channels, with
    ''' one flag per group set after a click in that group. The upper bound of 32 gives an index 32
    ''' that is never touched.
    ''' </summary>
    Dim ButtonStateSrc(32) As Boolean
    ''' <summary>
    ''' One-based source channel: 1-8 are Input 1-8 (grid index 16-23) and 9-16 are Output 1-8
    ''' (index 24-31); it decides which half of the destination channels may be chosen.
    ''' </summary>
    Dim SourceChan As Integer
    ''' <summary>
    ''' Zero-based source device, equal to its grid index, so ButtonStateDest(SourceDev) tells
    ''' whether the source device is also a destination.
    ''' </summary>
    Dim SourceDev As Integer
    ''' <summary>
    ''' Destination selection flags with the same index layout; here any number of devices and
    ''' channels may be set at once.
    ''' </summary>
    Dim ButtonStateDest(32) As Boolean

    ''' <summary>
    ''' One flag per function button, indexed by the button's TabIndex minus 100; GetModName gives
    ''' names for indices 0-14.
    ''' </summary>
    Dim CopyFn(15) As Boolean

    Dim bFlag As Boolean
    Dim m_bCopyIn As Boolean = True
    Dim allon As Boolean = False
    ''' <summary>
    ''' Used as the form caption on load.
    ''' </summary>
    Dim MyName As String = " Copy Parameters"

    Private Sub copy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Aligns the form's top edge with the shared MDITop value.
        Top = MDITop
        Text = MyName
        ' Labels both grids the same way and clears every button; for example, X = 18 gives "Input
        ' 3" (18 - 15) and X = 27 gives "Output 4" (27 - 23).
        For X = 0 To 31
            GetButtonHandle(0, X).backcolor = ButtonOff
            GetButtonHandle(1, X).backcolor = ButtonOff
            If X < 16 Then
                GetButtonHandle(0, X).text = "Device " & X + 1
                GetButtonHandle(1, X).text = "Device " & X + 1
            ElseIf X < 24 Then
                GetButtonHandle(0, X).text = "Input " & X - 15
                GetButtonHandle(1, X).text = "Input " & X - 15
            Else
                GetButtonHandle(0, X).text = "Output " & X - 23
                GetButtonHandle(1, X).text = "Output " & X - 23
            End If
        Next X
        ' Hides source channel buttons according to ChInNumRd(m_nDev): below 4 it hides Input 4-8
        ' (b20-b24) and Output 7-8 (b31, b32), and from 4 to 7 it hides Input 5-8. The destination
        ' grid stays fully visible.
        If ChInNumRd(m_nDev) < 8 Then
            If ChInNumRd(m_nDev) < 4 Then
                b20.Visible = False
                b21.Visible = False
                b22.Visible = False
                b23.Visible = False
                b24.Visible = False
                b31.Visible = False
                b32.Visible = False
            Else
                b21.Visible = False
                b22.Visible = False
                b23.Visible = False
                b24.Visible = False
            End If
        End If
        ' Function buttons start unselected, matching the all-False default of CopyFn.
        Mutebtn.BackColor = ButtonOff
        Gainbtn.BackColor = ButtonOff
        Polbtn.BackColor = ButtonOff
        Dlybtn.BackColor = ButtonOff
        Mixbtn.BackColor = ButtonOff

        Button1.BackColor = ButtonOff
        Button2.BackColor = ButtonOff
        EQBtn.BackColor = ButtonOff
        Xbtn.BackColor = ButtonOff
        Button3.BackColor = ButtonOff
        Button4.BackColor = ButtonOff
        Compbtn.BackColor = ButtonOff
        Button5.BackColor = ButtonOff
        Button6.BackColor = ButtonOff
        Button7.BackColor = ButtonOff

    End Sub

    ''' <summary>
    ''' Maps a grid side (SD = 0 for source, any other value for destination) and an index from 0 to
    ''' 31 to its button, so loops can address the designer buttons by number. The return is a
    ''' late-bound Object, and an index outside 0-31 falls through and yields Nothing.
    ''' </summary>
    Public Function GetButtonHandle(ByVal SD As Integer, ByVal Num As Integer)

        If (SD = 0) Then
            Select Case Num
                Case 0
                    Return (b1)
                Case 1
                    Return (b2)
                Case 2
                    Return (b3)
                Case 3
                    Return (b4)
                Case 4
                    Return (b5)
                Case 5
                    Return (b6)
                Case 6
                    Return (b7)
                Case 7
                    Return (b8)
                Case 8
                    Return (b9)
                Case 9
                    Return (b10)
                Case 10
                    Return (b11)
                Case 11
                    Return (b12)
                Case 12
                    Return (b13)
                Case 13
                    Return (b14)
                Case 14
                    Return (b15)
                Case 15
                    Return (b16)
                Case 16
                    Return (b17)
                Case 17
                    Return (b18)
                Case 18
                    Return (b19)
                Case 19
                    Return (b20)
                Case 20
                    Return (b21)
                Case 21
                    Return (b22)
                Case 22
                    Return (b23)
                Case 23
                    Return (b24)
                Case 24
                    Return (b25)
                Case 25
                    Return (b26)
                Case 26
                    Return (b27)
                Case 27
                    Return (b28)
                Case 28
                    Return (b29)
                Case 29
                    Return (b30)
                Case 30
                    Return (b31)
                Case 31
                    Return (b32)
            End Select
        Else
            ' Destination buttons run from b33 to b64, each 32 above its source counterpart.
            Select Case Num
                Case 0
                    Return (b33)
                Case 1
                    Return (b34)
                Case 2
                    Return (b35)
                Case 3
                    Return (b36)
                Case 4
                    Return (b37)
                Case 5
                    Return (b38)
                Case 6
                    Return (b39)
                Case 7
                    Return (b40)
                Case 8
                    Return (b41)
                Case 9
                    Return (b42)
                Case 10
                    Return (b43)
                Case 11
                    Return (b44)
                Case 12
                    Return (b45)
                Case 13
                    Return (b46)
                Case 14
                    Return (b47)
                Case 15
                    Return (b48)
                Case 16
                    Return (b49)
                Case 17
                    Return (b50)
                Case 18
                    Return (b51)
                Case 19
                    Return (b52)
                Case 20
                    Return (b53)
                Case 21
                    Return (b54)
                Case 22
                    Return (b55)
                Case 23
                    Return (b56)
                Case 24
                    Return (b57)
                Case 25
                    Return (b58)
                Case 26
                    Return (b59)
                Case 27
                    Return (b60)
                Case 28
                    Return (b61)
                Case 29
                    Return (b62)
                Case 30
                    Return (b63)
                Case 31
                    Return (b64)
            End Select
        End If
    End Function

    ''' <summary>
    ''' Clicks on b49 are also handled by b33_Click, which holds all the destination logic.
    ''' </summary>
    Private Sub b49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b49.Click

    End Sub

    ''' <summary>
    ''' Handles every source button and treats each one's TabIndex as its grid index plus one:
    ''' TabIndex 1-16 picks a device and 17-32 picks a channel. Each pick is exclusive within its
    ''' group.
    ''' </summary>
    Private Sub b1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b32.Click, b31.Click, b30.Click, b29.Click, b28.Click, b27.Click, b26.Click, b25.Click, b24.Click, b23.Click, b22.Click, b21.Click, b20.Click, b19.Click, b18.Click, b17.Click, b16.Click, b15.Click, b14.Click, b13.Click, b12.Click, b11.Click, b10.Click, b9.Click, b8.Click, b7.Click, b6.Click, b5.Click, b4.Click, b3.Click, b2.Click, b1.Click

        If sender.tabindex > 16 Then
            ' Example: a button with TabIndex 19 gives SourceChan 3 (Input 3) and sets
            ' ButtonStateSrc(18).
            SourceChan = sender.tabindex - 16
            For X = 16 To 31
                GetButtonHandle(0, X).backcolor = ButtonOff
                ButtonStateSrc(X) = False
            Next X
            sender.backcolor = ButtonOn
            ButtonStateSrc(sender.tabindex - 1) = True

            ' Destination channels must be the same kind as the source, so the opposite half is
            ' cleared. An input source (1-8) clears destination outputs at index 24-31, and an
            ' output source clears destination inputs at 16-23. b33_Click keeps the same rule on
            ' later clicks.
            If SourceChan < 9 Then
                For X = 8 To 15
                    ButtonStateDest(X + 16) = False
                    GetButtonHandle(1, X + 16).backcolor = ButtonOff
                Next X
            Else
                For X = 0 To 7
                    ButtonStateDest(X + 16) = False
                    GetButtonHandle(1, X + 16).backcolor = ButtonOff
                Next X
            End If


        Else
            ' Device pick: TabIndex 1-16 becomes SourceDev 0-15.
            SourceDev = sender.tabindex - 1

            For X = 0 To 15
                GetButtonHandle(0, X).backcolor = ButtonOff

                ButtonStateSrc(X) = False
            Next X
            sender.backcolor = ButtonOn

            ButtonStateSrc(sender.tabindex - 1) = True
        End If

    End Sub

    ''' <summary>
    ''' Treats TabIndex minus 40 as the destination grid index. TabIndex 40-55 are devices (0-15)
    ''' and toggle freely. TabIndex 56-63 are inputs (16-23) and 64-71 are outputs (24-31); these
    ''' toggle only when they match the source channel's kind and are otherwise ignored.
    ''' </summary>
    Private Sub b33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b64.Click, b63.Click, b62.Click, b61.Click, b60.Click, b59.Click, b58.Click, b57.Click, b56.Click, b55.Click, b54.Click, b53.Click, b52.Click, b51.Click, b50.Click, b49.Click, b48.Click, b47.Click, b46.Click, b45.Click, b44.Click, b43.Click, b42.Click, b41.Click, b40.Click, b39.Click, b38.Click, b37.Click, b36.Click, b35.Click, b34.Click, b33.Click
        If sender.tabindex < 56 Then
            If ButtonStateDest(sender.tabindex - 40) Then

                ButtonStateDest(sender.tabindex - 40) = False
                GetButtonHandle(1, sender.tabindex - 40).backcolor = ButtonOff
            Else
                ButtonStateDest(sender.tabindex - 40) = True
                GetButtonHandle(1, sender.tabindex - 40).backcolor = ButtonOn

            End If
        Else
            ' Example: with SourceChan 2 (an input), a click on TabIndex 66 (Output 3) passes
            ' neither test and changes nothing.
            If SourceChan < 9 Then
                If sender.tabindex < 64 Then
                    If ButtonStateDest(sender.tabindex - 40) Then
                        ButtonStateDest(sender.tabindex - 40) = False
                        GetButtonHandle(1, sender.tabindex - 40).backcolor = ButtonOff
                    Else
                        ButtonStateDest(sender.tabindex - 40) = True
                        GetButtonHandle(1, sender.tabindex - 40).backcolor = ButtonOn
                    End If
                End If
            Else
                If sender.tabindex > 63 Then
                    If ButtonStateDest(sender.tabindex - 40) Then
                        ButtonStateDest(sender.tabindex - 40) = False
                        GetButtonHandle(1, sender.tabindex - 40).backcolor = ButtonOff
                    Else
                        ButtonStateDest(sender.tabindex - 40) = True
                        GetButtonHandle(1, sender.tabindex - 40).backcolor = ButtonOn
                    End If
                End If
            End If
        End If
        ' Reverts a channel pick that would copy onto the source itself, when the source device is
        ' also a destination and the clicked channel is the selected source channel. Example:
        ' SourceDev 2 is a destination and source Input 2 (index 17) is selected; clicking
        ' destination Input 2 sets and then clears ButtonStateDest(17). In VB, '=' binds tighter
        ' than And, so the last term compares the two flags at that index.
        If (sender.tabindex > 55) And ButtonStateDest(sender.tabindex - 40) And ButtonStateDest(SourceDev) And ButtonStateDest(sender.tabindex - 40) = ButtonStateSrc(sender.tabindex - 40) Then
            ButtonStateDest(sender.tabindex - 40) = False
            GetButtonHandle(1, sender.tabindex - 40).backcolor = ButtonOff
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' Handles all function buttons plus All, which has TabIndex 1000. All flips allon and sets
    ''' every CopyFn flag and button colour to match. Any other button toggles CopyFn(TabIndex -
    ''' 100) on its own. allon follows only All clicks, not the individual flags.
    ''' </summary>
    Private Sub Mutebtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click, Button6.Click, Button5.Click, Compbtn.Click, Button4.Click, Button3.Click, Button2.Click, Button1.Click, Xbtn.Click, Mixbtn.Click, Gainbtn.Click, EQBtn.Click, Dlybtn.Click, Polbtn.Click, Mutebtn.Click, All.Click
        If sender.tabindex = 1000 Then
            If allon = False Then
                For I = 0 To 15
                    CopyFn(I) = True
                Next I
                Mutebtn.BackColor = FnButtonON
                EQBtn.BackColor = FnButtonON
                Dlybtn.BackColor = FnButtonON
                Compbtn.BackColor = FnButtonON
                Gainbtn.BackColor = FnButtonON
                Mixbtn.BackColor = FnButtonON
                Polbtn.BackColor = FnButtonON
                Xbtn.BackColor = FnButtonON
                Button1.BackColor = FnButtonON
                Button2.BackColor = FnButtonON
                Button3.BackColor = FnButtonON
                Button4.BackColor = FnButtonON
                Button5.BackColor = FnButtonON
                Button6.BackColor = FnButtonON
                Button7.BackColor = FnButtonON
                allon = True
            Else
                For I = 0 To 15
                    CopyFn(I) = False
                Next I
                Mutebtn.BackColor = ButtonOff
                EQBtn.BackColor = ButtonOff
                Dlybtn.BackColor = ButtonOff
                Compbtn.BackColor = ButtonOff
                Gainbtn.BackColor = ButtonOff
                Mixbtn.BackColor = ButtonOff
                Polbtn.BackColor = ButtonOff
                Xbtn.BackColor = ButtonOff
                Button1.BackColor = ButtonOff
                Button2.BackColor = ButtonOff
                Button3.BackColor = ButtonOff
                Button4.BackColor = ButtonOff
                Button5.BackColor = ButtonOff
                Button6.BackColor = ButtonOff
                Button7.BackColor = ButtonOff
                allon = False
            End If
        Else
            ' Example: a button with TabIndex 105 toggles CopyFn(5), which GetModName maps to
            ' "EQF0".
            If CopyFn(sender.tabindex - 100) = False Then
                CopyFn(sender.tabindex - 100) = True
                sender.backcolor = FnButtonON
            Else
                CopyFn(sender.tabindex - 100) = False
                sender.backcolor = ButtonOff
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks the selections in a fixed order and stops with a message at the first one missing;
    ''' only then does it copy.
    ''' </summary>
    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click

        Dim bFound As Boolean = False

        ' Only flags 0-14 count here, the range that GetModName names.
        For Idx As Integer = 0 To 14   ' At least one parameter has to be selected
            If CopyFn(Idx) Then
                bFound = True
            End If
        Next Idx
        If bFound = False Then
            MsgBox("Please select at least one function to copy")
            Return
        End If

        bFound = False ' At least one source device has to be selected

        For Idx As Integer = 0 To 15
            If ButtonStateSrc(Idx) Then
                bFound = True
            End If
        Next Idx
        If bFound = False Then
            MsgBox("Please select a source device")
            Return
        End If

        bFound = False ' At least one source channel has to be selected

        For Idx As Integer = 16 To 31
            If ButtonStateSrc(Idx) Then
                bFound = True
            End If
        Next Idx
        If bFound = False Then
            MsgBox("Please select a source channel")
            Return
        End If

        bFound = False ' At least one destination device has to be selected

        For Idx As Integer = 0 To 15
            If ButtonStateDest(Idx) Then
                bFound = True
            End If
        Next Idx
        If bFound = False Then
            MsgBox("Please select at least one destination device")
            Return
        End If

        bFound = False ' At least one destination channel has to be selected

        For Idx As Integer = 16 To 31
            If ButtonStateDest(Idx) Then
                bFound = True
            End If
        Next Idx
        If bFound = False Then
            MsgBox("Please select at least one destination channel")
            Return
        End If

        Dim I As Integer
        Dim J As Integer
        Dim strMessage As String
        Dim nCh As Integer
        Dim sourceTarget As New ArrayList
        Dim D As Integer
        Dim moduleName As String
        Dim [Type] As Integer

        ' The source device and channel are fixed, so the source target is built once, before any
        ' loop.
        Dim Source = SourceDev

        ' Reassigned through SetTarget for each destination channel below.
        Dim destTarget = Module1.SetTarget(-1, 0, 0, 0, 0)

        ' Turns the one-based SourceChan into a zero-based channel plus a kind: 1-8 give kind 0
        ' and channel 0-7, and 9-16 give kind 1 and channel 0-7. For example, SourceChan 11 gives
        ' kind 1, channel 2 (Output 3). The destination loop uses the same kinds.
        If SourceChan < 9 Then
            nCh = SourceChan - 1
            sourceTarget = SetTarget(-1, Source, 0, nCh, 0)
        Else
            nCh = SourceChan - 9
            sourceTarget = SetTarget(-1, Source, 1, nCh, 0)
        End If

        ' Walks every selected function, then every selected destination device, then every
        ' selected destination channel, so the work multiplies: 2 functions, 3 devices and 2
        ' channels give 12 targets.
        For I = 0 To 15
            If CopyFn(I) Then
                moduleName = GetModName(I)

                For D = 0 To 15
                    If ButtonStateDest(D) Then
                        ' Now copy to all destination channels
                        ' OUT 1-8 IN 1-8

                        For N As Integer = 16 To 31
                            If ButtonStateDest(N) Then
                                ' Grid index 24-31 becomes kind 1, channel 0-7, and 16-23 becomes
                                ' kind 0, channel 0-7; for example, N = 26 gives kind 1, channel
                                ' 2.
                                If N > 23 Then
                                    [Type] = 1
                                    nCh = N - 24
                                Else
                                    [Type] = 0
                                    nCh = N - 16
                                End If

                                destTarget = SetTarget(-1, D, [Type], nCh, 0)

                                ' Scans all nModCount modules for those whose "Str_Module"
                                ' parameter equals the function's module name, and each match
                                ' copies for this target.
                                For J = 0 To nModCount - 1
                                    If moduleName = Modu(J).GetParamStr("Str_Module") Then
                                        Dim title = DatInfo.GetTitleFromMod(moduleName)
                                        ' Entries titled "Int_MTR0" are left out of the copy.
                                        If title <> "Int_MTR0" Then
                                            ' The For bound is evaluated once, from the count for
                                            ' the source target. Element 4 of both targets is set
                                            ' to the same k, so entry k read from the source is
                                            ' written to entry k of the destination.
                                            For k = 0 To DatGetCount(title, sourceTarget) - 1
                                                sourceTarget(4) = k
                                                destTarget(4) = k
                                                DatSet(GetTitleIndex(title), destTarget, DatGet(title, sourceTarget))
                                            Next
                                        End If
                                    End If
                                Next
                            End If
                        Next
                    End If
                Next
            End If
        Next

        ' Runs once, after all writes, before the completion message.
        ForceUpdate(0)

        strMessage = "Copy Complete!"
        MsgBox(strMessage)

    End Sub

    ''' <summary>
    ''' Maps a CopyFn index to its module name; indices 0-14 have names, and any other index,
    ''' including 15, returns an empty string.
    ''' </summary>
    Public Function GetModName(ByVal index As Integer) As String

        Select Case index
            Case 0
                Return "MUT0"
            Case 1
                Return "LVL0"
            Case 2
                Return "POL0"
            Case 3
                Return "DLY3"
            Case 4
                Return "MIX0"
            Case 5
                Return "EQF0"
            Case 6
                Return "EQL0"
            Case 7
                Return "EQB0"
            Case 8
                Return "XRT0"
            Case 9
                Return "XRF0"
            Case 10
                Return "XRS0"
            Case 11
                Return "CMA0"
            Case 12
                Return "CMR0"
            Case 13
                Return "CMX0"
            Case 14
                Return "CMT0"

        End Select

        Return ""

    End Function
End Class

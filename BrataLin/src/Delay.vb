' Shows one window of sixteen delay strips for the current device m_nDev. Strips 1 to 8 are input
' channels on card 0 and strips 9 to 16 are output channels on card 1, each addressed by an index
' from 0 to 15. User clicks and value changes are written through DatSet with a parameter list of
' device, card, channel and cluster. The handlers then set flag bits in UpdateScreen or clear
' UpsyncLoadedDelay to ask for a redraw. Each timer tick runs NewDelayTimer, which reads those
' flags and pushes stored values back into the strips found through GetDelayHandle, and DelayOpen
' going False on closing stops that refresh.
Imports System.ComponentModel

Public Class Delay
    ''' <summary>
    ''' While this is True, DelayChange returns without writing, so values set on a strip at that
    ''' time are not sent back through DatSet.
    ''' </summary>
    Private Updating As Boolean
    Private DelayHand As Object
    ''' <summary>
    ''' Appended to the device name to form the window title, so a device with no stored name and
    ''' Tag 0 gets "Device 1 Delay Control".
    ''' </summary>
    Dim MyName As String = " Delay Control"

    Private Sub Delay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = m_strDevName(m_nDev)
        ' An empty stored name falls back to a one-based device number taken from Tag.
        If Me.Text = "" Then
            Me.Text = "Device " & Me.Tag + 1
        End If
        Me.Text = Me.Text & MyName
        Me.Top = MDITop

        ' Strip labels are filled from stored channel names before the window is shown.
        UpdateNames()


        'set the index of all the delay controls
        Me.DelayControl1.Index(0) = 0
        Me.DelayControl2.Index(1) = 1
        Me.DelayControl3.Index(2) = 2
        Me.DelayControl4.Index(3) = 3
        Me.DelayControl5.Index(4) = 4
        Me.DelayControl6.Index(5) = 5
        Me.DelayControl7.Index(6) = 6
        Me.DelayControl8.Index(7) = 7

        ' Strips 9 to 16 get indexes 8 to 15, which the handlers turn into card 1 with the channel
        ' reduced by 8.
        Me.DelayControl9.Index(8) = 8
        Me.DelayControl10.Index(9) = 9
        Me.DelayControl11.Index(10) = 10
        Me.DelayControl12.Index(11) = 11
        Me.DelayControl13.Index(12) = 12
        Me.DelayControl14.Index(13) = 13
        Me.DelayControl15.Index(14) = 14
        Me.DelayControl16.Index(15) = 15

        m_nChInNum(m_nDev) = InChCount(m_nDev)
        m_nChOutNum(m_nDev) = OutChCount(m_nDev)

        ' Only input counts of 2, 3 or 4 hide strips, and any other count leaves all eight shown.
        ' With 3 inputs, strips 4 to 8 are hidden and the width drops to 516; with 4, the designed
        ' width is kept.
        If m_nChInNum(m_nDev) <> 8 Then
            If m_nChInNum(m_nDev) = 3 Then
                Me.DelayControl4.Visible = 0
                Me.DelayControl5.Visible = 0
                Me.DelayControl6.Visible = 0
                Me.DelayControl7.Visible = 0
                Me.DelayControl8.Visible = 0
                Me.Width = 516
            ElseIf m_nChInNum(m_nDev) = 4 Then
                Me.DelayControl5.Visible = 0
                Me.DelayControl6.Visible = 0
                Me.DelayControl7.Visible = 0
                Me.DelayControl8.Visible = 0
            ElseIf m_nChInNum(m_nDev) = 2 Then
                Me.DelayControl3.Visible = 0        'less than three chan
                Me.DelayControl4.Visible = 0
                Me.DelayControl5.Visible = 0
                Me.DelayControl6.Visible = 0
                Me.DelayControl7.Visible = 0
                Me.DelayControl8.Visible = 0
                Me.Width = 350
            End If
        End If

        ' Outputs are trimmed from the top without changing the width: 6 outputs hide strips 15
        ' and 16, and 4 outputs hide strips 13 to 16.
        If m_nChOutNum(m_nDev) <> 8 Then
            If m_nChOutNum(m_nDev) = 6 Then
                Me.DelayControl15.Visible = 0
                Me.DelayControl16.Visible = 0
            ElseIf m_nChOutNum(m_nDev) = 4 Then

                Me.DelayControl13.Visible = 0
                Me.DelayControl14.Visible = 0
                Me.DelayControl15.Visible = 0
                Me.DelayControl16.Visible = 0
            End If
        End If

        ' Pinning the minimum and maximum size to the current size stops the window being resized
        ' once its width has been chosen.
        Dim newsize As Size

        newsize.Width = Me.Width
        newsize.Height = Me.Height
        Me.MaximumSize = newsize
        Me.MinimumSize = newsize

    End Sub

    Private Sub Delay_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' NewDelayTimer checks this flag first and does nothing once it is False.
        DelayOpen = False
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub UpdateTimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles UpdateTimer.Elapsed
        ' Each tick runs the full refresh, and the work done depends on the flags the handlers
        ' below have set.
        NewDelayTimer()
    End Sub


    'This procedure toggles the bypass of a specific control
    Private Sub DelayControl1_BypassClick(ByVal index As Integer, ByVal BPVal As Integer) Handles DelayControl8.BypassClick, _
        DelayControl7.BypassClick, DelayControl6.BypassClick, DelayControl5.BypassClick, DelayControl4.BypassClick, DelayControl3.BypassClick, _
        DelayControl2.BypassClick, DelayControl1.BypassClick, DelayControl16.BypassClick, DelayControl15.BypassClick, DelayControl14.BypassClick, _
        DelayControl13.BypassClick, DelayControl12.BypassClick, DelayControl11.BypassClick, DelayControl10.BypassClick, DelayControl9.BypassClick
        ' Five slots start at -1, and only device, card, channel and cluster are filled below, so
        ' any other slot keeps -1. For example, index 11 becomes card 1, channel 3, cluster 0.
        Dim m_datParam As New ArrayList
        Dim i As Integer
        Dim tval As Integer
        For i = 0 To 4
            m_datParam.Add(-1)
        Next i
        m_datParam(idxDEVICE) = m_nDev
        ' Indexes below 8 are input strips on card 0, while 8 and above map to card 1 with the
        ' channel reduced by 8.
        If index < 8 Then
            m_datParam(idxCARD) = 0
            m_datParam(idxCHANNEL) = index
        Else
            m_datParam(idxCARD) = 1
            m_datParam(idxCHANNEL) = index - 8
        End If
        m_datParam(idxCLUSTER) = 0
        Dim bpstr As String = "Int_BPDY"
        ' This is a toggle: a stored bypass of 1 is written as 0 and any other value as 1, so the
        ' new state comes from the stored value and not from the strip.
        tval = DatGet(bpstr, m_datParam)
        If tval = 1 Then
            DatSet(86, m_datParam, 0)
        Else
            DatSet(86, m_datParam, 1)
        End If
        UpsyncLoadedDelay(m_nDev) = 0           'need to reget downloaded values since this one was changed
    End Sub

    Private Sub DelayControl1_DelayChange(ByVal Index As Integer, ByVal DVal As Integer) Handles DelayControl16.DelayChange, _
        DelayControl15.DelayChange, DelayControl14.DelayChange, DelayControl13.DelayChange, DelayControl12.DelayChange, _
        DelayControl11.DelayChange, DelayControl10.DelayChange, DelayControl9.DelayChange, DelayControl8.DelayChange, DelayControl7.DelayChange, _
        DelayControl6.DelayChange, DelayControl5.DelayChange, DelayControl4.DelayChange, DelayControl3.DelayChange, DelayControl2.DelayChange, DelayControl1.DelayChange

        Dim m_datParam As New ArrayList
        Dim i As Integer
        If Updating = True Then Exit Sub
        For i = 0 To 4
            m_datParam.Add(-1)
        Next i
        m_datParam(idxDEVICE) = m_nDev      'device
        If Index < 8 Then
            m_datParam(idxCARD) = 0       'input
            m_datParam(idxCHANNEL) = Index
        Else
            m_datParam(idxCARD) = 1       'output
            m_datParam(idxCHANNEL) = Index - 8
        End If
        m_datParam(idxCLUSTER) = 0
        ' The parameter number is offset by the strip index, so strip index 9 (output channel 2)
        ' writes parameter 119, while device, card and channel still go in m_datParam.
        DatSet(110 + Index, m_datParam, DVal)
        UpsyncLoadedDelay(m_nDev) = 0           'need to reget downloaded values since this one was changed
        ' Bit 64 makes the next NewDelayTimer tick reread the delay value for all sixteen strips.
        UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 64

    End Sub

    ''' <summary>
    ''' Returns Object, so NewDelayTimer and UpdateNames reach setvalue, setbypass, setname and the
    ''' polarity members by late binding. An index outside 0 to 15 falls through to Nothing.
    ''' </summary>
    Public Function GetDelayHandle(ByVal index As Integer)
        Dim tmpret As Object = Nothing
        Select Case index         'select a delay control
            Case 0
                Return Me.DelayControl1
            Case 1
                Return Me.DelayControl2
            Case 2
                Return Me.DelayControl3
            Case 3
                Return Me.DelayControl4
            Case 4
                Return Me.DelayControl5
            Case 5
                Return Me.DelayControl6
            Case 6
                Return Me.DelayControl7
            Case 7
                Return Me.DelayControl8
            Case 8
                Return Me.DelayControl9
            Case 9
                Return Me.DelayControl10
            Case 10
                Return Me.DelayControl11
            Case 11
                Return Me.DelayControl12
            Case 12
                Return Me.DelayControl13
            Case 13
                Return Me.DelayControl14
            Case 14
                Return Me.DelayControl15
            Case 15
                Return Me.DelayControl16
        End Select
        Return tmpret
    End Function

    Private Sub Delay_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Stopping the timer and clearing UpsyncLoadedDelay means the next time the window opens
        ' it starts with a full refresh.
        UpdateTimer.Enabled = 0
        UpsyncLoadedDelay(m_nDev) = 0           'need to reget downloaded values since this one was changed
    End Sub


    Private Sub Delay_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Move

        ' Keeps the window from moving above MDITop, the same top edge set on load.
        If Me.Top < MDITop Then
            Me.Top = MDITop
        End If
    End Sub

    Private Sub DelayControl1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Public Sub NewDelayTimer()
        'takes care of all updating in the delay window
        Dim i, tval As Integer
        Dim delayControl As Object
        Dim m_datParam As New ArrayList
        Dim charCodes(6) As Byte
        Dim updatemask As Long
        Dim DoneMask As Long
        Dim str As String
        If DelayOpen = False Then Exit Sub
        ' Any run-time error below, such as a failed late-bound call on a strip, jumps to ErrorOut
        ' and shows the error text and number in a message box.
        On Error GoTo ErrorOut


        updatemask = UpdateScreen(m_nDev)
        ' A cleared UpsyncLoadedDelay forces a full refresh: -1 has every bit set, so value,
        ' bypass and polarity are all reread. The flag goes back to 1 so this happens only once
        ' per clear.
        If UpsyncLoadedDelay(m_nDev) = 0 Then
            updatemask = -1
            UpsyncLoadedDelay(m_nDev) = 1
        End If
        DoneMask = 0
        For i = 0 To 4      'build a base parameter array
            m_datParam.Add(-1)
        Next i
        ' With no bits set, nothing is read and the strips keep what they already show.
        If updatemask = 0 Then GoTo OverUpdate      'if no update required, skip it
        For i = 0 To 15     'for all delay controls
            m_datParam(idxDEVICE) = m_nDev      'fill in the parameters
            If i < 8 Then
                m_datParam(idxCARD) = 0       'input
                m_datParam(idxCHANNEL) = i
            Else
                m_datParam(idxCARD) = 1       'output
                m_datParam(idxCHANNEL) = i - 8
            End If
            m_datParam(idxCLUSTER) = 0           '1st element
            delayControl = GetDelayHandle(i)   'find the specific delay control

            If (updatemask And 64) <> 0 Then
                'it's time to set the value
                str = "Int_DLY3"
                tval = DatGet(str, m_datParam)
                delayControl.setvalue(tval) = tval
                DoneMask = DoneMask Or 64
            End If

            ' The bypass handler does not set this bit in UpdateScreen; it clears
            ' UpsyncLoadedDelay instead, and the forced -1 mask covers this bit.
            If (updatemask And 68719476736) <> 0 Then
                'it's time to set the bypass
                str = "Int_BPDY"
                tval = DatGet(str, m_datParam)
                delayControl.setbypass(tval) = tval
                DoneMask = DoneMask Or 68719476736
            End If

            If (updatemask And 32) <> 0 Then
                'set the polarity
                str = "Int_POL0"
                m_datParam(idxCLUSTER) = 0       'update polarity bits in element 0
                tval = DatGet(str, m_datParam)       'see if it's changed
                ' Polarity is written only when the strip's current value differs, so an unchanged
                ' strip is left alone.
                If delayControl.GetPolarity <> tval Then
                    delayControl.SetPolarity = tval
                End If
                DoneMask = DoneMask Or 32
            End If

        Next i

OverUpdate:
        ' This exit keeps the normal path from falling into the error message below.
        Exit Sub
ErrorOut:

        MsgBox("Error in DelayUpdate, " & Err.Description & "," & Err.Number)
    End Sub

    Public Sub UpdateNames()
        Dim i, j As Integer
        Dim m_datParam As New ArrayList
        Dim str As String
        Dim charCodes(6) As Byte
        Dim tstr As String
        For i = 0 To 4      'build a base parameter array
            m_datParam.Add(-1)
        Next i
        ' Values of j from 0 to 7 are input channels on card 0, and 8 to 15 are output channels 0
        ' to 7 on card 1.
        For j = 0 To 15     'this is the control count
            m_datParam(idxCHANNEL) = j Mod 8
            If j > 7 Then
                m_datParam(idxCARD) = 1       'output
            Else
                m_datParam(idxCARD) = 0       'input
            End If
            m_datParam(idxDEVICE) = m_nDev
            str = "Int_CHN0"
            Dim cnt As Integer
            cnt = DatGet(str, m_datParam)
            tstr = ""
            ' charCodes holds seven entries, 0 to 6, so a count above seven raises an index error.
            For i = 0 To DatGetCount(str, m_datParam) - 1
                m_datParam(idxCLUSTER) = i
                ' Each element is a code that becomes a one-based position in the table: 0 gives a
                ' space, 1 gives A, 26 gives Z and 27 gives the digit 0.
                charCodes(i) = DatGet(str, m_datParam) + 1
                tstr = tstr & Mid(" ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789abcdefghijklmnopqrstuvwxyz-<>?,./~!@#$%^&*()=+':", charCodes(i), 1)
            Next i
            ' A name made only of spaces counts as empty and is replaced, so j 3 becomes "In 4"
            ' and j 10 becomes "Out 3".
            If Trim(tstr) = "" Then     'change the default names
                If j < 8 Then
                    tstr = "In " & j + 1
                Else
                    tstr = "Out " & (j Mod 8) + 1
                End If

            End If
            GetDelayHandle(j).setname(tstr) = tstr
        Next j
    End Sub

    Private Sub DelayControl1_Load_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DelayControl1.Load

    End Sub

    Private Sub DelayControl1_PolarityClick(ByVal Index As Integer, ByVal val As Integer) Handles DelayControl16.PolarityClick, _
        DelayControl15.PolarityClick, DelayControl14.PolarityClick, DelayControl13.PolarityClick, DelayControl12.PolarityClick, _
        DelayControl11.PolarityClick, DelayControl10.PolarityClick, DelayControl9.PolarityClick, DelayControl8.PolarityClick, DelayControl7.PolarityClick, _
        DelayControl6.PolarityClick, DelayControl5.PolarityClick, DelayControl4.PolarityClick, DelayControl3.PolarityClick, DelayControl2.PolarityClick, DelayControl1.PolarityClick

        ' Built the same way as in the other handlers, with index 5 giving card 0, channel 5 and
        ' index 12 giving card 1, channel 4.
        Dim m_datParam As New ArrayList
        Dim i As Integer

        For i = 0 To 4
            m_datParam.Add(-1)
        Next i
        m_datParam(idxDEVICE) = m_nDev      'device
        If Index < 8 Then
            m_datParam(idxCARD) = 0       'input
            m_datParam(idxCHANNEL) = Index
        Else
            m_datParam(idxCARD) = 1       'output
            m_datParam(idxCHANNEL) = Index - 8
        End If
        m_datParam(idxCLUSTER) = 0
        DatSet(16, m_datParam, val)         'set the polarity
        ' Bit 32 makes the next tick compare stored polarity with every strip and update only
        ' those that differ.
        UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 32
    End Sub
End Class

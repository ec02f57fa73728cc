' Shows five device settings in drop-down lists, where each list index is the value itself, and
' keeps them in step with a shared store in both directions. Timer ticks call NewFBXTimer, which
' reads the device's UpdateScreen flag word. When CheckGlobalUpdate finds one of its five bits
' set, or the values have not been loaded yet, it reads all five settings with DatGet, selects
' them and then clears those bits. A user's selection goes the other way, through DatSet. While
' the Updating field is True, the selection handlers do nothing, so selections made by code are
' not written back.
Imports System.Timers.Timer
Imports System.Timers.ElapsedEventArgs
Imports System.ComponentModel

Public Class FBXGlobal
    ''' <summary>
    ''' Starts True so the SelectedIndex assignments made during Load are not sent through DatSet;
    ''' it becomes False only when NewFBXTimer finishes or fails a refresh.
    ''' </summary>
    Private Updating As Boolean = True

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FBXGlobal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim MenuItem As String

        Me.Text = m_strDevName(m_nDev)
        If Me.Text = "" Then
            ' With no stored name, the title falls back to Tag plus one; + binds before &, so a
            ' Tag of 2 gives "Device 3".
            Me.Text = "Device " & Me.Tag + 1
        End If

        Me.Top = MDITop
        GlobalOpen = True

        ' Set up width combo

        CmbWidth.Items.Remove(0)
        For i = 1 To 100
            ' Index i-1 holds i/100 octave, so index 0 is "0.01 Oct" and index 99 is "1.00 Oct";
            ' DatSet stores this index and DatGet returns it.
            MenuItem = Format(i / 100, "0.00") & " Oct"
            CmbWidth.Items.Add(MenuItem)
        Next
        CmbWidth.SelectedIndex = 0

        ' Set up depth combo
        CmbDepth.Items.Remove(0)
        ' Adds 81 entries, where index n stands for n+4 dB: index 0 is 4 dB and index 80 is 84 dB.
        For i = 4 To 84
            MenuItem = i & " dB"
            CmbDepth.Items.Add(MenuItem)
        Next
        CmbDepth.SelectedIndex = 0

        ' Set up sensitivity combo
        CmbSens.Items.Remove(0)
        ' Here and in the persistence list the index is the value minus one; the threshold list
        ' starts at 0, so its index equals its value.
        For i = 1 To 5
            MenuItem = i
            CmbSens.Items.Add(MenuItem)
        Next
        CmbSens.SelectedIndex = 0

        ' Set up persistence combo
        CmbPers.Items.Remove(0)
        For i = 1 To 5
            MenuItem = i
            CmbPers.Items.Add(MenuItem)
        Next
        CmbPers.SelectedIndex = 0

        ' Set up threshold combo
        cmbThresh.Items.Remove(0)
        For i = 0 To 5
            MenuItem = i
            cmbThresh.Items.Add(MenuItem)
        Next
        cmbThresh.SelectedIndex = 0

        ' Marks the values as not loaded, so the next NewFBXTimer call treats every flag as set
        ' and fills the lists from the store.
        UpsyncLoadedGlobal(m_nDev) = False

    End Sub

    Private Sub FBXGlobal_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Stops the ticks first so that NewFBXTimer does not run against the closing form.
        UpdateTimer.Enabled = False
        Me.Close()
    End Sub

    Private Sub UpdateTimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles UpdateTimer.Elapsed
        ' Each tick hands off to NewFBXTimer, which changes nothing unless a watched flag is set
        ' or a reload is pending.
        NewFBXTimer()
    End Sub

    Private Sub CmbWidth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbWidth.SelectedIndexChanged
        If Updating Then Exit Sub

        Dim Index As Integer
        Dim target As ArrayList = New ArrayList

        ' Builds the five-slot address list with every slot at -1 and then fills device, card,
        ' channel and cluster; any slot not named stays -1.
        For Index = 0 To 4
            target.Add(-1)
        Next
        target.Item(idxDEVICE) = m_nDev
        target.Item(idxCARD) = 0
        target.Item(idxCHANNEL) = Chan
        target.Item(idxCLUSTER) = 0
        ' Sends the selected list index, not the octave figure shown.
        DatSet(45, target, CmbWidth.SelectedIndex)
    End Sub

    Private Sub CmbDepth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbDepth.SelectedIndexChanged
        If Updating Then Exit Sub

        Dim Index As Integer
        Dim target As ArrayList = New ArrayList

        For Index = 0 To 4
            target.Add(-1)
        Next
        target.Item(idxDEVICE) = m_nDev
        target.Item(idxCARD) = 0
        target.Item(idxCHANNEL) = Chan
        target.Item(idxCLUSTER) = 0
        DatSet(44, target, CmbDepth.SelectedIndex)
    End Sub


    Private Sub CmbSens_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSens.SelectedIndexChanged
        If Updating Then Exit Sub

        Dim Index As Integer
        Dim target As ArrayList = New ArrayList

        For Index = 0 To 4
            target.Add(-1)
        Next
        target.Item(idxDEVICE) = m_nDev
        target.Item(idxCARD) = 0
        target.Item(idxCHANNEL) = Chan
        target.Item(idxCLUSTER) = 0
        DatSet(46, target, CmbSens.SelectedIndex)
    End Sub

    Private Sub CmbPers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbPers.SelectedIndexChanged
        If Updating Then Exit Sub

        Dim Index As Integer
        Dim target As ArrayList = New ArrayList

        For Index = 0 To 4
            target.Add(-1)
        Next
        target.Item(idxDEVICE) = m_nDev
        target.Item(idxCARD) = 0
        target.Item(idxCHANNEL) = Chan
        target.Item(idxCLUSTER) = 0
        DatSet(47, target, CmbPers.SelectedIndex)
    End Sub

    Private Sub FBXGlobal_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        GlobalOpen = False
        ' Clearing the loaded mark makes a reopened form reload all values on its first tick.
        UpsyncLoadedGlobal(m_nDev) = False
    End Sub

    Private Sub FBXGlobal_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Move
        ' Keeps the form from being moved above MDITop.
        If Me.Top < MDITop Then Me.Top = MDITop
    End Sub

    Public Sub NewFBXTimer()
        Dim Index As Integer
        Dim Dummy As Byte() = New Byte(6) {}
        Dim GetVals As ArrayList = New ArrayList
        Dim pendingFlags As Long
        Dim Temp1Str As String
        Dim Temp As Integer

        ' If a read or a SelectedIndex assignment fails, the rest is skipped. Updating is cleared
        ' and the flags stay set, or the full reload is asked for again, so the next tick tries
        ' again.
        On Error GoTo L0

        ' This is a copy of the flags; the bits are cleared in UpdateScreen itself further down,
        ' not in this copy.
        pendingFlags = UpdateScreen(m_nDev)
        If UpsyncLoadedGlobal(m_nDev) = False Then
            ' -1 has every bit set, so CheckGlobalUpdate returns True and all five values are
            ' read.
            pendingFlags = -1 ' Force all to update
            UpsyncLoadedGlobal(m_nDev) = True
        End If

        Index = 0
        For Index = 0 To 4
            GetVals.Add(-1)
        Next
        If CheckGlobalUpdate(pendingFlags) Then
            ' Blocks the selection handlers so that the assignments below are not sent back
            ' through DatSet.
            Updating = True
            GetVals.Item(idxDEVICE) = m_nDev
            GetVals.Item(idxCARD) = 0
            GetVals.Item(idxCHANNEL) = Chan
            GetVals.Item(idxCLUSTER) = 0
            Temp1Str = "Int_FMDP"
            Temp = DatGet(Temp1Str, GetVals)
            ' A returned index outside the list's range makes this assignment fail, which jumps to
            ' L0.
            CmbDepth.SelectedIndex = Temp
            Temp1Str = "Int_FWID"
            Temp = DatGet(Temp1Str, GetVals)
            CmbWidth.SelectedIndex = Temp
            Temp1Str = "Int_FSEN"
            Temp = DatGet(Temp1Str, GetVals)
            CmbSens.SelectedIndex = Temp
            Temp1Str = "Int_FPER"
            Temp = DatGet(Temp1Str, GetVals)
            CmbPers.SelectedIndex = Temp
            Temp1Str = "Int_FTHS"
            Temp = DatGet(Temp1Str, GetVals)
            cmbThresh.SelectedIndex = Temp

            ' Clears the same five bits that CheckGlobalUpdate tests, and only after every read
            ' has succeeded. The eight-digit masks are Integer literals with the top bit set, so
            ' they are negative and widen to Long with the upper 32 bits set: &HEFFFFFFF becomes
            ' &HFFFFFFFFEFFFFFFF, which clears bit 28 alone and leaves bits 33 and 34 alone.
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) And &HFFFFFFFDFFFFFFFFL
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) And &HEFFFFFFF
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) And &HF7FFFFFF
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) And &HFBFFFFFF
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) And &HFFFFFFFBFFFFFFFFL
            Updating = False
        End If

        Exit Sub
L0:
        Updating = False
        UpsyncLoadedGlobal(m_nDev) = False
    End Sub

    Private Sub cmbThresh_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbThresh.SelectedIndexChanged
        If Updating Then Exit Sub

        Dim Index As Integer
        Dim target As ArrayList = New ArrayList

        For Index = 0 To 4
            target.Add(-1)
        Next
        target.Item(idxDEVICE) = m_nDev
        target.Item(idxCARD) = 0
        target.Item(idxCHANNEL) = Chan
        target.Item(idxCLUSTER) = 0
        DatSet(48, target, cmbThresh.SelectedIndex)
    End Sub

    Private Sub Label8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label8.Click

    End Sub

    Public Function CheckGlobalUpdate(ByVal UpdateFlags As Long) As Boolean
        ' Any nonzero And result counts as True. The masks are bits 28, 27, 26, 34 and 33, the
        ' same bits NewFBXTimer clears; bits above 31 are why the parameter is a Long.
        If UpdateFlags And 268435456L Then Return True
        If UpdateFlags And 134217728L Then Return True
        If UpdateFlags And 67108864L Then Return True
        If UpdateFlags And 17179869184L Then Return True
        If UpdateFlags And 8589934592L Then Return True
        Return False
    End Function

End Class

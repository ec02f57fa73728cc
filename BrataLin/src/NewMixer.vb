''' <summary>
''' Presents one device's mixer as eight input strips and eight output strips, laid out and shown
''' according to InChCount and OutChCount, and keeps them in step with the device data behind DatGet
''' and DatSet. Strip events such as level, mute, polarity, name, trim, crosspoint selection and
''' group choice become DatSet writes addressed by a five-slot ArrayList of device, side, channel
''' and element; several then set bits in the shared UpdateScreen(m_nDev) or clear
''' UpsyncLoadedMixer(m_nDev). StatTimer calls NewMixerTimer, which reads those flags, re-reads only
''' the marked registers for all sixteen strips, pushes values that differ into the strips and
''' clears the bits it handled. Loading stays True until the end of Load, and Load clears
''' UpsyncLoadedMixer after filling crosspoints, so the first timer pass refreshes every strip. EQ,
''' compressor, delay and gain windows are opened from keys or strip buttons through shared open
''' flags and the shared Chan index, where inputs are 0–7 and outputs 8–15.
''' </summary>
Public Class NewMixer

    Dim ControlDown As Boolean = False
    ''' <summary>
    ''' True only while valuechange is writing a level; NewMixerTimer returns before its flag
    ''' processing when it sees True, leaving pending bits for the next tick.
    ''' </summary>
    Dim updating As Boolean
    Dim ViewDone As Boolean = False
    ''' <summary>
    ''' TabIndex (1–16) of the strip last clicked; because Load gives each strip the same TabIndex
    ''' as its GetChanstripHandle number, this value doubles as that handle number.
    ''' </summary>
    Dim ActiveChannel As Integer = 0
    ''' <summary>
    ''' Starts True and is cleared at the very end of NewMixer_Load; both GroupChanged handlers
    ''' return at once while it is True, so group settings restored during Load never remove or add
    ''' links.
    ''' </summary>
    Dim Loading As Boolean = True
    ''' <summary>
    ''' Remaining flashes of MicPreWarning; TrimChanged sets it to 6 and MicPreTimer_Tick counts it
    ''' down.
    ''' </summary>
    Dim MicPreTimeout As Integer
    ''' <summary>
    ''' Pixel gap added between the input block and the first output strip in every layout branch of
    ''' Load and LoadChannels.
    ''' </summary>
    Dim InOutSpace As Integer = 8


    ''' <summary>
    ''' Clearing MixerView makes StatTimer_Tick stop calling NewMixerTimer for this form.
    ''' </summary>
    Private Sub NewMixer_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MixerView = False
    End Sub

    ''' <summary>
    ''' Function keys open tool windows: F2 and F5 the EQ plot for inputs and outputs, F4 and F6 the
    ''' compressor for inputs and outputs, F3 the delay window and F7 the gain window. Each uses a
    ''' shared open flag plus an input/output flag: a closed window is created, a window open for
    ''' the other side is closed and recreated, and otherwise the open one is raised and maximized.
    ''' Chan is set to 0 for the first input or 8 for the first output.
    ''' </summary>
    Private Sub NewMixer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyValue = Keys.F2 Then
            If EQopen = False Then
                EQopen = True
                InputEQ = True
                Chan = 0
                NewMDIChildPlot = New Plot
                NewMDIChildPlot.Tag = m_nDev     'allow Plot to see current channel
                NewMDIChildPlot.Show()
            ElseIf InputEQ = False Then
                NewMDIChildPlot.Close()
                InputEQ = True
                Chan = 0
                NewMDIChildPlot = New Plot
                NewMDIChildPlot.Tag = m_nDev     'allow Plot to see current channel
                NewMDIChildPlot.Show()
                EQopen = True
            Else
                NewMDIChildPlot.BringToFront()
                NewMDIChildPlot.WindowState = FormWindowState.Maximized
            End If
            Exit Sub
        End If


        ' Mirrors F2 for the output side; Chan 8 is the first output because outputs occupy Chan
        ' 8–15 throughout this form.
        If e.KeyValue = CInt(Keys.F5) Then
            If EQopen = False Then
                EQopen = True
                InputEQ = False
                Chan = 8
                NewMDIChildPlot = New Plot
                NewMDIChildPlot.Tag = m_nDev     'allow Plot to see current channel
                NewMDIChildPlot.Show()
            ElseIf InputEQ = True Then
                NewMDIChildPlot.Close()
                InputEQ = False
                Chan = 8
                NewMDIChildPlot = New Plot
                NewMDIChildPlot.Tag = m_nDev     'allow Plot to see current channel
                NewMDIChildPlot.Show()
                EQopen = True
            Else
                NewMDIChildPlot.BringToFront()
                NewMDIChildPlot.WindowState = FormWindowState.Maximized
            End If
            Exit Sub
        End If


        ' Delay has no input/output split: a single Delay window is created once and afterwards
        ' only raised.
        If e.KeyValue = CInt(Keys.F3) Then
            If DelayOpen = False Then
                DelayOpen = True
                NewMDIChildDelay = New Delay
                NewMDIChildDelay.Tag = Tag                      'allow Delay to see current channel
                NewMDIChildDelay.Show()
            Else
                NewMDIChildDelay.BringToFront()
                NewMDIChildDelay.WindowState = FormWindowState.Maximized
            End If

        End If


        ' Same open/replace/raise pattern as F2 and F5, using CompOpen and InputComp for the one
        ' Compressor window.
        If e.KeyValue = CInt(Keys.F4) Then
            If CompOpen = False Then
                CompOpen = True
                InputComp = True
                Chan = 0
                NewMDIChildComp = New Compressor
                NewMDIChildComp.Tag = Tag                      'allow Compressor to see current channel
                NewMDIChildComp.Show()
            ElseIf InputComp = False Then
                NewMDIChildComp.Close()
                InputComp = True
                Chan = 0
                NewMDIChildComp = New Compressor
                NewMDIChildComp.Tag = m_nDev                      'allow Compressor to see current channel
                NewMDIChildComp.Show()
                CompOpen = True
            Else
                NewMDIChildComp.BringToFront()
                NewMDIChildComp.WindowState = FormWindowState.Maximized
            End If

            Exit Sub
        End If

        If e.KeyValue = CInt(Keys.F6) Then
            If CompOpen = False Then
                CompOpen = True
                InputComp = False
                Chan = 8
                NewMDIChildComp = New Compressor
                NewMDIChildComp.Tag = Tag                      'allow Compressor to see current channel
                NewMDIChildComp.Show()
            ElseIf InputComp = True Then
                NewMDIChildComp.Close()
                InputComp = False
                Chan = 8
                NewMDIChildComp = New Compressor
                NewMDIChildComp.Tag = m_nDev                      'allow Compressor to see current channel
                NewMDIChildComp.Show()
                CompOpen = True
            Else
                NewMDIChildComp.BringToFront()
                NewMDIChildComp.WindowState = FormWindowState.Maximized
            End If
            Exit Sub
        End If

        ' Opens a single Gainfrm on Chan 0, or raises the existing one without changing Chan.
        If e.KeyValue = CInt(Keys.F7) Then
            If GainOpen = False Then
                GainOpen = True
                NewMDIChildGainfrm = New Gainfrm
                NewMDIChildGainfrm.Tag = Tag                      'allow Gainfrm to see current channel
                Chan = 0
                NewMDIChildGainfrm.Show()
            Else
                NewMDIChildGainfrm.BringToFront()
                NewMDIChildGainfrm.WindowState = FormWindowState.Maximized
            End If
        End If

        If e.KeyValue = CInt(Keys.Tab) Then
        End If

    End Sub

    Private Sub NewMixer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = vbTab Then
        End If
    End Sub

    ''' <summary>
    ''' Builds the view for device m_nDev in a fixed order: title, strip numbering and tab order,
    ''' default levels, layout for the channel counts, group names and memberships from the link
    ''' tables, crosspoint selections, update flags, then visibility and preamp state.
    ''' </summary>
    Private Sub NewMixer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim InputGroups As String
        Dim i As Short
        Dim n As Short
        Dim InGroup(8) As Integer


        MixerView = True
        Left = 0
        Top = 0
        ' Tag carries the device index for child windows opened from this form; the round trip
        ' back into m_nDev converts it to Short.
        Tag = m_nDev
        m_nDev = CType(Tag, Short)

        ' Device numbers are shown one-based, so index 0 titles as "Device 1", followed by the
        ' device name only when that name is not blank after trimming.
        Text = "Device " & CStr(m_nDev + 1)
        If Trim(DatSys(m_nDev).GetParamStr("Str_DevName")) <> "" Then
            Text = Text & ": " & DatSys(m_nDev).GetParamStr("Str_DevName")
        End If
        Text = Text & " - Mixer View"
        NavName.Text = Text

        NavName.BackColor = System.Drawing.Color.FromArgb(RGB(47, 57, 67))
        StatLbl.BackColor = System.Drawing.Color.FromArgb(RGB(47, 57, 67))
        LastLoadlbl.BackColor = System.Drawing.Color.FromArgb(RGB(47, 57, 67))
        Label2.BackColor = StatLbl.BackColor


        Loading = True
        ' Strips are addressed 1–16 through GetChanstripHandle, inputs first, and every meter
        ' starts at zero.
        For i = 1 To 16
            'zero meters
            GetChanstripHandle(i).setmeter = 0
        Next


        ' SetCnum gives each strip its displayed channel number; input and output strips both
        ' count 1–8.
        MixerStrip1.SetCnum = 1
        MixerStrip2.SetCnum = 2
        MixerStrip3.SetCnum = 3
        MixerStrip4.SetCnum = 4
        MixerStrip5.SetCnum = 5
        MixerStrip6.SetCnum = 6
        MixerStrip7.SetCnum = 7
        MixerStrip8.SetCnum = 8

        ' TabIndex uses the same 1–16 numbering as GetChanstripHandle, which MixerStrip1_Click
        ' relies on to map the clicked strip back to its handle.
        MixerStrip1.TabIndex = 1
        MixerStrip2.TabIndex = 2
        MixerStrip3.TabIndex = 3
        MixerStrip4.TabIndex = 4
        MixerStrip5.TabIndex = 5
        MixerStrip6.TabIndex = 6
        MixerStrip7.TabIndex = 7
        MixerStrip8.TabIndex = 8
        MixerOutStrip1.TabIndex = 9
        MixerOutStrip2.TabIndex = 10
        MixerOutStrip3.TabIndex = 11
        MixerOutStrip4.TabIndex = 12
        MixerOutStrip5.TabIndex = 13
        MixerOutStrip6.TabIndex = 14
        MixerOutStrip7.TabIndex = 15
        MixerOutStrip8.TabIndex = 16

        MixerOutStrip1.SetCnum = 1               'set initial channel #
        MixerOutStrip2.SetCnum = 2
        MixerOutStrip3.SetCnum = 3
        MixerOutStrip4.SetCnum = 4
        MixerOutStrip5.SetCnum = 5
        MixerOutStrip6.SetCnum = 6
        MixerOutStrip7.SetCnum = 7
        MixerOutStrip8.SetCnum = 8

        ' Each strip gets its 1–16 index; handlers in this form read their Index argument on that
        ' scale, treating below 9 as an input and above 8 as an output.
        MixerStrip1.Index(1) = 1
        MixerStrip2.Index(2) = 2
        MixerStrip3.Index(3) = 3
        MixerStrip4.Index(4) = 4
        MixerStrip5.Index(5) = 5
        MixerStrip6.Index(6) = 6
        MixerStrip7.Index(7) = 7
        MixerStrip8.Index(8) = 8
        MixerOutStrip1.Index(9) = 9
        MixerOutStrip2.Index(10) = 10
        MixerOutStrip3.Index(11) = 11
        MixerOutStrip4.Index(12) = 12
        MixerOutStrip5.Index(13) = 13
        MixerOutStrip6.Index(14) = 14
        MixerOutStrip7.Index(15) = 15
        MixerOutStrip8.Index(16) = 16

        'level
        MixerStrip1.SetValue = 100
        ' A level of 100 is only a starting position; because Load later clears UpsyncLoadedMixer,
        ' the first NewMixerTimer pass replaces it with the Int_LVL0 value wherever they differ.
        MixerStrip2.SetValue = 100
        MixerStrip3.SetValue = 100
        MixerStrip4.SetValue = 100
        MixerStrip5.SetValue = 100
        MixerStrip6.SetValue = 100
        MixerStrip7.SetValue = 100
        MixerStrip8.SetValue = 100
        MixerOutStrip1.SetValue = 100
        MixerOutStrip2.SetValue = 100
        MixerOutStrip3.SetValue = 100
        MixerOutStrip4.SetValue = 100
        MixerOutStrip5.SetValue = 100
        MixerOutStrip6.SetValue = 100
        MixerOutStrip7.SetValue = 100
        MixerOutStrip8.SetValue = 100


        'set # chans on screen
        m_nChInNum(m_nDev) = InChCount(m_nDev)
        ' The three layout branches below handle the 2/4, 3/6 and 4/8 count pairs; any other pair
        ' keeps the positions the strips already have.
        m_nChOutNum(m_nDev) = OutChCount(m_nDev)

        ' Two inputs and four outputs: the output block starts after where a third input would
        ' sit, plus 200 pixels, and each further output follows at one strip width. For example,
        ' with MixerStrip3.Left 200 and width 100, MixerOutStrip1.Left is 200 + 8 + 100 + 200 =
        ' 508 and MixerOutStrip2.Left is 608.
        If InChCount(m_nDev) = 2 And OutChCount(m_nDev) = 4 Then
            'need to change left for the in/out strips.
            MixerOutStrip1.Left = MixerStrip3.Left + InOutSpace + MixerStrip3.Width + 200
            MixerOutStrip2.Left = MixerOutStrip1.Left + MixerOutStrip1.Width
            MixerOutStrip3.Left = MixerOutStrip2.Left + MixerOutStrip1.Width
            MixerOutStrip4.Left = MixerOutStrip3.Left + MixerOutStrip1.Width
            'Change out meter count
            MixerStrip1.SetOutChanView(4) = 4
            MixerStrip2.SetOutChanView(4) = 4

            'Change Input Meter Counts
            MixerOutStrip1.SetOutChanView(2) = 2
            MixerOutStrip2.SetOutChanView(2) = 2
            MixerOutStrip3.SetOutChanView(2) = 2
            MixerOutStrip4.SetOutChanView(2) = 2


            ' Label1 and its column (Label4–6) sit just right of the last used input; Label3 and
            ' its column (Label7–10) sit just left of the first output.
            Label1.Left = MixerStrip2.Left + MixerStrip2.Width
            Label4.Left = Label1.Left
            Label5.Left = Label1.Left
            Label6.Left = Label1.Left

            Label3.Left = MixerOutStrip1.Left - Label3.Width
            Label9.Left = Label3.Left
            Label7.Left = Label3.Left
            Label10.Left = Label3.Left
            Label8.Left = Label3.Left
        End If

        ' Three inputs and six outputs: the offset is taken from MixerStrip4 plus 150;
        ' MixerOutStrip7 and 8 also receive the count, though Load does not make them visible for
        ' this count.
        If InChCount(m_nDev) = 3 And OutChCount(m_nDev) = 6 Then

            MixerOutStrip1.Left = MixerStrip4.Left + InOutSpace + MixerOutStrip1.Width + 150
            MixerOutStrip2.Left = MixerOutStrip1.Left + MixerOutStrip1.Width
            MixerOutStrip3.Left = MixerOutStrip2.Left + MixerOutStrip1.Width
            MixerOutStrip4.Left = MixerOutStrip3.Left + MixerOutStrip1.Width
            MixerOutStrip5.Left = MixerOutStrip4.Left + MixerOutStrip1.Width
            MixerOutStrip6.Left = MixerOutStrip5.Left + MixerOutStrip1.Width

            'Change out meter count
            MixerStrip1.SetOutChanView(6) = 6
            MixerStrip2.SetOutChanView(6) = 6
            MixerStrip3.SetOutChanView(6) = 6

            'Change Input Meter Counts
            MixerOutStrip1.SetOutChanView(3) = 3
            MixerOutStrip2.SetOutChanView(3) = 3
            MixerOutStrip3.SetOutChanView(3) = 3
            MixerOutStrip4.SetOutChanView(3) = 3
            MixerOutStrip5.SetOutChanView(3) = 3
            MixerOutStrip6.SetOutChanView(3) = 3
            MixerOutStrip7.SetOutChanView(3) = 3
            MixerOutStrip8.SetOutChanView(3) = 3

            Label1.Left = MixerStrip3.Left + MixerStrip2.Width
            Label4.Left = Label1.Left
            Label5.Left = Label1.Left
            Label6.Left = Label1.Left

            Label3.Left = MixerOutStrip1.Left - Label3.Width
            Label9.Left = Label3.Left
            Label7.Left = Label3.Left
            Label10.Left = Label3.Left
            Label8.Left = Label3.Left
        End If


        ' Four inputs and eight outputs: the offset is taken from MixerStrip4 plus 100, and only
        ' the output strips have SetOutChanView changed here.
        If InChCount(m_nDev) = 4 And OutChCount(m_nDev) = 8 Then
            MixerOutStrip1.Left = MixerStrip4.Left + InOutSpace + MixerOutStrip1.Width + 100
            MixerOutStrip2.Left = MixerOutStrip1.Left + MixerOutStrip1.Width
            MixerOutStrip3.Left = MixerOutStrip2.Left + MixerOutStrip1.Width
            MixerOutStrip4.Left = MixerOutStrip3.Left + MixerOutStrip1.Width
            MixerOutStrip5.Left = MixerOutStrip4.Left + MixerOutStrip1.Width
            MixerOutStrip6.Left = MixerOutStrip5.Left + MixerOutStrip1.Width
            MixerOutStrip7.Left = MixerOutStrip6.Left + MixerOutStrip1.Width
            MixerOutStrip8.Left = MixerOutStrip7.Left + MixerOutStrip1.Width

            'Change out meter count
            MixerOutStrip1.SetOutChanView(4) = 4
            MixerOutStrip2.SetOutChanView(4) = 4
            MixerOutStrip3.SetOutChanView(4) = 4
            MixerOutStrip4.SetOutChanView(4) = 4
            MixerOutStrip5.SetOutChanView(4) = 4
            MixerOutStrip6.SetOutChanView(4) = 4
            MixerOutStrip7.SetOutChanView(4) = 4
            MixerOutStrip8.SetOutChanView(4) = 4

            Label1.Left = MixerStrip4.Left + MixerStrip2.Width
            Label4.Left = Label1.Left
            Label5.Left = Label1.Left
            Label6.Left = Label1.Left

            Label3.Left = MixerOutStrip1.Left - Label3.Width
            Label9.Left = Label3.Left
            Label7.Left = Label3.Left
            Label10.Left = Label3.Left
            Label8.Left = Label3.Left
        End If

        ' The Outputs caption follows wherever the first output strip ended up.
        OutputsText.Left = MixerOutStrip1.Left

        ' Input strips take their group list from m_strLinkName(91..98) and output strips from
        ' m_strLinkName(81..88); lists are cleared before being refilled.
        For i = 1 To 8
            GetChanstripHandle(i).ClearGroups = 0
        Next


        For n = 0 To 7
            InputGroups = m_strLinkName(n + 91)
            Dim sfound As Boolean = False
            ' A name counts as present only if it holds at least one character that is not Chr(0);
            ' an empty name, or one made only of Chr(0), adds nothing to the lists.
            For i = 0 To Len(InputGroups) - 1
                If Asc(Mid(InputGroups, i + 1, 1)) <> 0 Then
                    sfound = True
                End If
            Next
            If sfound Then
                For i = 1 To 8
                    GetChanstripHandle(i).AddGroup(m_strLinkName(n + 91)) = m_strLinkName(n + 91)
                Next
            End If
        Next

        For n = 9 To 16
            GetChanstripHandle(n).ClearGroups = 0
        Next
        For n = 0 To 7
            InputGroups = m_strLinkName(n + 81)
            Dim sfound As Boolean = False
            For i = 0 To Len(InputGroups) - 1
                If Asc(Mid(InputGroups, i + 1, 1)) <> 0 Then
                    sfound = True
                End If
            Next
            If sfound Then
                For i = 9 To 16
                    GetChanstripHandle(i).AddGroup(m_strLinkName(n + 81)) = m_strLinkName(n + 81)
                Next
            End If
        Next
        ' Memberships come from m_bLink(group, device, channel): inputs 0–7 check groups 91–98 and
        ' outputs 8–15 check 81–88, and setgroup receives the one-based group number, so
        ' m_bLink(93, dev, 2) puts input strip 3 in group 3. If a channel has several true
        ' entries, the last one checked is applied last.
        For n = 0 To 7
            For i = 0 To 7
                If m_bLink(i + 91, m_nDev, n) Then GetChanstripHandle(n + 1).setgroup(i + 1) = i + 1
            Next
        Next
        For n = 8 To 15
            For i = 0 To 7
                If m_bLink(i + 81, m_nDev, n) Then GetChanstripHandle(n + 1).setgroup(i + 1) = i + 1
            Next
        Next
        ' Crosspoint selections are filled before UpsyncLoadedMixer is cleared below, because
        ' UpdateInputSource ORs &H800 into that value.
        UpdateInputSource()

        ' Setting both size limits to the same 1020 × 672 size keeps the form from being resized.
        Dim MixerSize As New System.Drawing.Size
        MixerSize.Width = 1020
        MixerSize.Height = 672
        MaximumSize = MixerSize
        MinimumSize = MixerSize
        ' MixerOpen marks this device's mixer as showing; UpsyncLoadedMixer = False makes the next
        ' NewMixerTimer pass set every update flag, and UpdateScreen = -1 sets every pending bit
        ' as well.
        MixerOpen(m_nDev) = True
        UpsyncLoadedMixer(m_nDev) = False
        UpdateScreen(m_nDev) = -1
        UpdateName()

        ' DoEvents runs queued messages before the strips are shown; any timer tick processed here
        ' already sees MixerView True while Loading is still True.
        My.Application.DoEvents()

        ' Only strips for the configured input count are switched on; this block never hides a
        ' strip, which is left to LoadChannels. Counts other than 2, 3 or 4 show all sixteen
        ' strips.
        If InChCount(m_nDev) = 2 Then
            MixerStrip1.Visible = True
            MixerStrip2.Visible = True

            MixerOutStrip1.Visible = True
            MixerOutStrip2.Visible = True
            MixerOutStrip3.Visible = True
            MixerOutStrip4.Visible = True

        ElseIf InChCount(m_nDev) = 3 Then
            MixerStrip1.Visible = True
            MixerStrip2.Visible = True
            MixerStrip3.Visible = True


            MixerOutStrip1.Visible = True
            MixerOutStrip2.Visible = True
            MixerOutStrip3.Visible = True
            MixerOutStrip4.Visible = True
            MixerOutStrip5.Visible = True
            MixerOutStrip6.Visible = True
        ElseIf InChCount(m_nDev) = 4 Then
            MixerStrip1.Visible = True
            MixerStrip2.Visible = True
            MixerStrip3.Visible = True
            MixerStrip4.Visible = True


            MixerOutStrip1.Visible = True
            MixerOutStrip2.Visible = True
            MixerOutStrip3.Visible = True
            MixerOutStrip4.Visible = True
            MixerOutStrip5.Visible = True
            MixerOutStrip6.Visible = True
            MixerOutStrip7.Visible = True
            MixerOutStrip8.Visible = True

        Else
            MixerStrip1.Visible = True
            MixerStrip2.Visible = True
            MixerStrip3.Visible = True
            MixerStrip4.Visible = True
            MixerStrip5.Visible = True
            MixerStrip6.Visible = True
            MixerStrip7.Visible = True
            MixerStrip8.Visible = True

            MixerOutStrip1.Visible = True
            MixerOutStrip2.Visible = True
            MixerOutStrip3.Visible = True
            MixerOutStrip4.Visible = True
            MixerOutStrip5.Visible = True
            MixerOutStrip6.Visible = True
            MixerOutStrip7.Visible = True
            MixerOutStrip8.Visible = True
        End If


        My.Application.DoEvents()

        ' For the six product names listed, every input strip's mic preamp switch is set on in the
        ' view.
        If m_strProductName(m_nDev) = "NAV240" Or m_strProductName(m_nDev) = "NAV360" Or m_strProductName(m_nDev) = "NAV480" Or m_strProductName(m_nDev) = "NAV240S" Or m_strProductName(m_nDev) = "NAV360S" Or m_strProductName(m_nDev) = "NAV480S" Then

            'for NAV240,360 and 480 mic preamps are always on
            For i = 1 To 8
                GetChanstripHandle(i).setmicpreon = 1
            Next
        End If


        ' Loading is cleared only after the refresh, so group events raised by everything above
        ' are ignored.
        Me.Refresh()
        Loading = False

    End Sub

    ''' <summary>
    ''' Hit-tests the click against the MatrixBtn, Groups and OutGroups bounds with strict
    ''' inequalities, so a click exactly on an edge does nothing. Inside MatrixBtn it leaves the
    ''' mixer view by clearing MixerView, which stops the timer updates.
    ''' </summary>
    Private Sub NewMixer_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseClick

        If e.X > MatrixBtn.Left And e.X < MatrixBtn.Left + MatrixBtn.Width And e.Y > MatrixBtn.Top And e.Y < MatrixBtn.Top + MatrixBtn.Height Then
            MixerView = False
        End If

        If e.X > Groups.Left And e.X < Groups.Left + Groups.Width And e.Y > Groups.Top And e.Y < Groups.Top + Groups.Height Then
            ShowInGroups()
        End If
        If e.X > OutGroups.Left And e.X < OutGroups.Left + OutGroups.Width And e.Y > OutGroups.Top And e.Y < OutGroups.Top + OutGroups.Height Then
            ShowOutGroups()
        End If
    End Sub


    ''' <summary>
    ''' Toggles one crosspoint of the mix matrix. The address uses ar(2) = 1, ar(3) as the output
    ''' and ar(4) as the input, so an input strip supplies its own index in ar(4) and the chosen
    ''' output in ar(3), while an output strip does the reverse. For example, output strip 2 (Index
    ''' 10) choosing ChanNum 5 reads Int_MIX0 at output 1, input 5.
    ''' </summary>
    Private Sub ChanStripInput1_ChanSelChanged(ByVal Index As Integer, ByVal ChanNum As Integer, ByVal State As Boolean) Handles MixerStrip1.ChanSelChanged, MixerStrip2.ChanSelChanged, MixerStrip3.ChanSelChanged, MixerStrip4.ChanSelChanged, MixerStrip5.ChanSelChanged, MixerStrip6.ChanSelChanged, MixerStrip7.ChanSelChanged, MixerStrip8.ChanSelChanged, MixerOutStrip1.ChanSelChanged, MixerOutStrip2.ChanSelChanged, MixerOutStrip3.ChanSelChanged, MixerOutStrip4.ChanSelChanged, MixerOutStrip5.ChanSelChanged, MixerOutStrip6.ChanSelChanged, MixerOutStrip7.ChanSelChanged, MixerOutStrip8.ChanSelChanged
        Dim ar As New ArrayList
        Dim r As Integer
        Dim szREG As String
        Dim datvalue As Integer
        ' Five slots: ar(0) stays -1, ar(1) is the device, ar(2) the side, ar(3) the channel and
        ' ar(4) the element; every DatGet and DatSet in this form uses this shape.
        For r = 0 To 4
            ar.Add(-1)
        Next r
        ar(2) = 1
        ar(1) = m_nDev
        szREG = "Int_MIX0"
        If Index < 9 Then
            'input strip
            ar(3) = ChanNum
            ar(4) = Index - 1
            datvalue = DatGet(szREG, ar)
            ' A zero reading is treated as off and written as 137 through DatSet id 32; any other
            ' value is written back as 0.
            If datvalue = 0 Then
                DatSet(32, ar, 137)
            Else
                DatSet(32, ar, 0)
            End If
        Else
            'output strip
            ar(3) = Index - 9
            ar(4) = ChanNum
            datvalue = DatGet(szREG, ar)
            If datvalue = 0 Then
                DatSet(32, ar, 137)
            Else
                DatSet(32, ar, 0)
            End If
        End If
        ' Re-reads the whole matrix so the input strip and the output strip sharing this
        ' crosspoint both show the new state.
        UpdateInputSource()
    End Sub

    ''' <summary>
    ''' Copies all 64 Int_MIX0 crosspoints into the strips twice: each input strip i gets its row
    ''' over outputs k, and each output strip i gets its column over inputs k. For example, a
    ''' nonzero value at output 3, input 5 checks SetChanSel(3) on input strip 6 and SetChanSel(5)
    ''' on output strip 4. It then ORs &amp;H800 into UpsyncLoadedMatrix and UpsyncLoadedMixer for
    ''' this device.
    ''' </summary>
    Sub UpdateInputSource()
        Dim Ich As Object
        Dim i As Integer
        Dim k As Integer
        Dim ar As New ArrayList
        Dim szREG As String
        Dim datvalue As Integer
        For k = 0 To 4
            ar.Add(-1)
        Next k
        ar(2) = 1
        ar(1) = m_nDev
        szREG = "Int_MIX0"
        For i = 0 To 7
            ar(4) = i
            Ich = GetChanstripHandle(i + 1)
            For k = 0 To 7
                ar(3) = k
                datvalue = DatGet(szREG, ar)
                ' Any value above zero counts as selected, not only the 137 written by
                ' ChanSelChanged.
                If datvalue > 0 Then
                    Ich.SetChanSel(k, True) = True
                Else
                    Ich.SetChanSel(k, False) = False
                End If
            Next k
        Next i

        For i = 0 To 7
            Ich = GetChanstripHandle(i + 9)
            ar(3) = i
            For k = 0 To 7
                ar(4) = k
                datvalue = DatGet(szREG, ar)
                If datvalue > 0 Then
                    Ich.SetChanSel(k, True) = True

                Else
                    Ich.SetChanSel(k, False) = False
                End If
            Next k
        Next i
        UpsyncLoadedMatrix(m_nDev) = UpsyncLoadedMatrix(m_nDev) Or &H800
        UpsyncLoadedMixer(m_nDev) = UpsyncLoadedMixer(m_nDev) Or &H800
    End Sub


    ''' <summary>
    ''' Maps 1–8 to MixerStrip1–8 and 9–16 to MixerOutStrip1–8. With no return type declared it
    ''' returns Object, so callers use the strips late-bound; any other number falls through and
    ''' returns Nothing.
    ''' </summary>
    Public Function GetChanstripHandle(ByVal nCh As Integer)
        Select Case nCh
            Case 1
                Return MixerStrip1
            Case 2
                Return MixerStrip2
            Case 3
                Return MixerStrip3
            Case 4
                Return MixerStrip4
            Case 5
                Return MixerStrip5
            Case 6
                Return MixerStrip6
            Case 7
                Return MixerStrip7
            Case 8
                Return MixerStrip8
            Case 9
                Return MixerOutStrip1
            Case 10
                Return MixerOutStrip2
            Case 11
                Return MixerOutStrip3
            Case 12
                Return MixerOutStrip4
            Case 13
                Return MixerOutStrip5
            Case 14
                Return MixerOutStrip6
            Case 15
                Return MixerOutStrip7
            Case 16
                Return MixerOutStrip8
        End Select
    End Function

    ''' <summary>
    ''' Opens the single Compressor window for the clicked strip, with Chan = Index - 1, giving 0–7
    ''' for inputs and 8–15 for outputs. If the window is open for the other side it is closed and
    ''' replaced; if it is open on the same side it is only raised, and Chan is not changed, so the
    ''' window keeps the channel it already had.
    ''' </summary>
    Private Sub MixerStrip1_CompClick(ByVal Index As Integer) Handles MixerStrip1.CompClick, MixerStrip2.CompClick, MixerStrip3.CompClick, MixerStrip4.CompClick, MixerStrip5.CompClick, MixerStrip6.CompClick, MixerStrip7.CompClick, MixerStrip8.CompClick, MixerOutStrip1.CompClick, MixerOutStrip2.CompClick, MixerOutStrip3.CompClick, MixerOutStrip4.CompClick, MixerOutStrip5.CompClick, MixerOutStrip6.CompClick, MixerOutStrip7.CompClick, MixerOutStrip8.CompClick

        If CompOpen = False Then
            CompOpen = True
            If Index > 8 Then
                'output
                InputComp = False
            Else
                InputComp = True
            End If
            Chan = Index - 1
            NewMDIChildComp = New Compressor
            NewMDIChildComp.Tag = Tag                      'allow Compressor to see current channel
            NewMDIChildComp.Show()
        Else
            ' Index > 8 with an input window, or Index < 9 with an output window, means the side
            ' has to change.
            If ((Index > 8 And InputComp = True) Or (Index < 9 And InputComp = False)) Then
                NewMDIChildComp.Close()
                If Index > 8 Then
                    'output
                    InputComp = False
                Else
                    InputComp = True
                End If
                Chan = Index - 1
                NewMDIChildComp = New Compressor
                NewMDIChildComp.Tag = m_nDev
                NewMDIChildComp.Show()
                CompOpen = True
            Else
                NewMDIChildComp.BringToFront()
                NewMDIChildComp.WindowState = FormWindowState.Maximized
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every strip shares one Delay window; Index is not read, so the clicked channel is not passed
    ''' on.
    ''' </summary>
    Private Sub MixerStrip1_DelayClick(ByVal Index As Integer) Handles MixerStrip1.DelayClick, MixerStrip2.DelayClick, MixerStrip3.DelayClick, MixerStrip4.DelayClick, MixerStrip5.DelayClick, MixerStrip6.DelayClick, MixerStrip7.DelayClick, MixerStrip8.DelayClick, MixerOutStrip1.DelayClick, MixerOutStrip2.DelayClick, MixerOutStrip3.DelayClick, MixerOutStrip4.DelayClick, MixerOutStrip5.DelayClick, MixerOutStrip6.DelayClick, MixerOutStrip7.DelayClick, MixerOutStrip8.DelayClick

        If DelayOpen = False Then
            DelayOpen = True
            NewMDIChildDelay = New Delay
            NewMDIChildDelay.Tag = Tag                      'allow Delay to see current channel
            NewMDIChildDelay.Show()
        Else
            NewMDIChildDelay.BringToFront()
            NewMDIChildDelay.WindowState = FormWindowState.Maximized
        End If
    End Sub
    ''' <summary>
    ''' Serves the EQ and FBX buttons of input strips and the EQ buttons of output strips, all
    ''' opening the one Plot window with the same open/replace/raise rules as CompClick; Chan is
    ''' Index - 1.
    ''' </summary>
    Private Sub MixerOutStrip1_EQClick(ByVal Index As Integer) Handles MixerStrip1.EQClick, MixerStrip2.EQClick, MixerStrip3.EQClick, MixerStrip4.EQClick, MixerStrip5.EQClick, MixerStrip6.EQClick, MixerStrip7.EQClick, MixerStrip8.EQClick, MixerStrip1.FBXClick, MixerStrip2.FBXClick, MixerStrip3.FBXClick, MixerStrip4.FBXClick, MixerStrip5.FBXClick, MixerStrip6.FBXClick, MixerStrip7.FBXClick, MixerStrip8.FBXClick, MixerOutStrip1.EQClick, MixerOutStrip2.EQClick, MixerOutStrip3.EQClick, MixerOutStrip4.EQClick, MixerOutStrip5.EQClick, MixerOutStrip6.EQClick, MixerOutStrip7.EQClick, MixerOutStrip8.EQClick

        If EQopen = False Then
            EQopen = True
            If Index > 8 Then
                'output
                InputEQ = False
            Else
                InputEQ = True
            End If

            Chan = Index - 1
            NewMDIChildPlot = New Plot
            NewMDIChildPlot.Tag = m_nDev     'allow Plot to see current channel
            NewMDIChildPlot.Show()
        Else
            If ((Index > 8 And InputEQ = True) Or (Index < 9 And InputEQ = False)) Then
                NewMDIChildPlot.Close()
                If Index > 8 Then
                    'output
                    InputEQ = False
                Else
                    InputEQ = True
                End If

                Chan = Index - 1
                NewMDIChildPlot = New Plot
                NewMDIChildPlot.Tag = m_nDev     'allow Plot to see current channel
                NewMDIChildPlot.Show()
                EQopen = True
            Else
                NewMDIChildPlot.BringToFront()
                NewMDIChildPlot.WindowState = FormWindowState.Maximized
            End If
        End If
    End Sub


    ''' <summary>
    ''' Opens a Plot with Chan = Index - 1 on first use; once a window is open it is only raised,
    ''' whatever side was clicked.
    ''' </summary>
    Private Sub MixerStrip1_FBXClick(ByVal Index As Integer)

        If EQopen = False Then
            EQopen = True
            If Index > 8 Then
                'output
                InputEQ = False
            Else
                InputEQ = True
            End If

            Chan = Index - 1
            NewMDIChildPlot = New Plot
            NewMDIChildPlot.Show()
        Else
            NewMDIChildPlot.BringToFront()
            NewMDIChildPlot.WindowState = FormWindowState.Maximized
        End If
    End Sub


    ''' <summary>
    ''' Rewrites input link membership when an input strip picks group val. It first removes link
    ''' ids 10–19 for this input, then adds a link with id val + 10 from every other input strip
    ''' already in that group to this one. For example, input strip 3 choosing group 2 while strip 5
    ''' is in group 2 calls AddLink(m_nDev, 12, 4, 2, 0); a val of 0 only removes.
    ''' </summary>
    Private Sub MixerStrip1_GroupChanged(ByVal Index As Integer, ByVal val As Integer) Handles MixerStrip1.GroupChanged, MixerStrip2.GroupChanged, MixerStrip3.GroupChanged, MixerStrip4.GroupChanged, MixerStrip5.GroupChanged, MixerStrip6.GroupChanged, MixerStrip7.GroupChanged, MixerStrip8.GroupChanged

        'when a group changes allow link change
        'for inputs only

        'find index value of input - this is zero based
        Dim curGroup(8) As Integer
        ' Ignored during Load, so group settings restored there do not remove and re-add links.
        If Loading Then Exit Sub
        Dim ingroup As Integer
        Dim i As Integer
        ingroup = val
        Dim grp As Integer
        ' Index is one-based; the guard skips removal if a strip reports 0.
        If Index > 0 Then
            'remove any previous connections with inputs
            For i = 10 To 19
                RemoveLink(m_nDev, i, Index - 1)
            Next
        End If
        For i = 0 To 7
            grp = GetChanstripHandle(i + 1).GetGroup()
            If grp > 0 And grp = ingroup And (Index - 1) <> i Then
                AddLink(m_nDev, ingroup + 10, i, Index - 1, 0)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Output counterpart: removes link ids 0–19 for this strip's Index - 1, then adds links with
    ''' id val itself from the other output strips in the same group, scanning handles 9–16 as
    ''' channel numbers 8–15. For example, output strip 2 (Index 10) choosing group 1 while output
    ''' strip 4 is in group 1 calls AddLink(m_nDev, 1, 11, 9, 0).
    ''' </summary>
    Private Sub MixerOutStrip1_GroupChanged(ByVal Index As Integer, ByVal val As Integer) Handles MixerOutStrip1.GroupChanged, MixerOutStrip2.GroupChanged, MixerOutStrip3.GroupChanged, MixerOutStrip4.GroupChanged, MixerOutStrip5.GroupChanged, MixerOutStrip6.GroupChanged, MixerOutStrip7.GroupChanged, MixerOutStrip8.GroupChanged

        'when a group changes allow link change
        'for outputs only

        Dim curGroup(8) As Integer
        If Loading Then Exit Sub
        Dim ingroup As Integer
        Dim i As Integer
        ingroup = val
        Dim grp As Integer
        If Index > 0 Then
            For i = 0 To 19
                RemoveLink(m_nDev, i, Index - 1)
            Next
        End If
        For i = 8 To 15
            grp = GetChanstripHandle(i + 1).GetGroup
            If grp > 0 And grp = ingroup And (Index - 1) <> i Then
                AddLink(m_nDev, ingroup, i, Index - 1, 0)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes the mute value with Index - 1 as the DatSet id, so the id differs per strip, 0–7 for
    ''' inputs and 8–15 for outputs, with side and channel in ar(2) and ar(3). Clearing
    ''' UpsyncLoadedMixer makes the next timer pass refresh every flag, not only mute.
    ''' </summary>
    Private Sub MixerStrip1_MuteClick(ByVal Index As Integer, ByVal val As Integer) Handles MixerStrip1.MuteClick, MixerStrip2.MuteClick, MixerStrip3.MuteClick, MixerStrip4.MuteClick, MixerStrip5.MuteClick, MixerStrip6.MuteClick, MixerStrip7.MuteClick, MixerStrip8.MuteClick, MixerOutStrip1.MuteClick, MixerOutStrip2.MuteClick, MixerOutStrip3.MuteClick, MixerOutStrip4.MuteClick, MixerOutStrip5.MuteClick, MixerOutStrip6.MuteClick, MixerOutStrip7.MuteClick, MixerOutStrip8.MuteClick


        Dim ar As New ArrayList
        Dim i As Integer
        For i = 0 To 4
            ar.Add(-1)
        Next i
        ar(1) = m_nDev
        If Index < 9 Then
            ar(2) = 0       'no element in instrm array
            ar(3) = Index - 1     'element is set to -1 to ignore
        Else
            ar(2) = 1       'no element in instrm array
            ar(3) = Index - 9    'element is set to -1 to ignore
        End If
        ar(4) = 0
        DatSet(Index - 1, ar, val)


        UpsyncLoadedMixer(m_nDev) = False

    End Sub

    ''' <summary>
    ''' Stores a strip name as six characters: the text is cut to 6, padded with spaces when
    ''' shorter, passed through sys.StrEncode with nChNameLen, and each of the first six characters
    ''' is written as its character code minus one to DatSet id 133, elements 0–5. NewMixerTimer's
    ''' name reader adds one to each stored value before using it as a position in its character
    ''' string.
    ''' </summary>
    Private Sub MixerStrip1_NameChanged(ByVal Index As Integer, ByVal Value As String) Handles MixerStrip1.NameChanged, MixerStrip2.NameChanged, MixerStrip3.NameChanged, MixerStrip4.NameChanged, MixerStrip5.NameChanged, MixerStrip6.NameChanged, MixerStrip7.NameChanged, MixerStrip8.NameChanged, MixerOutStrip1.NameChanged, MixerOutStrip2.NameChanged, MixerOutStrip3.NameChanged, MixerOutStrip4.NameChanged, MixerOutStrip5.NameChanged, MixerOutStrip6.NameChanged, MixerOutStrip7.NameChanged, MixerOutStrip8.NameChanged

        Dim ar As New ArrayList 'creates the object

        Dim NewName As String   'creates a string to use to modify the name
        Dim NewName2 As String  'creates a string to use to modify the name

        Dim i As Integer

        'this handles the name change done in the subwindow
        'it's given the new name, and limited to 6 characters
        'if it's less than 6 characters, it's padded with spaces.

        NewName = Mid$(Value, 1, 6)

        For i = 0 To 4
            ar.Add(-1)
        Next i
        ar(1) = m_nDev
        If Index < 9 Then
            ar(2) = 0       'no element in instrm array
            ar(3) = Index - 1    'element is set to -1 to ignore
        Else
            ar(2) = 1       'no element in instrm array
            ar(3) = Index - 9    'element is set to -1 to ignore
        End If
        ar(4) = 0

        If Len(NewName) < 6 Then
            'pad name out to 6 characters
            NewName2 = NewName
            ' The loop runs from Len to 6 inclusive, so a 4-character name such as "Kick" gains 3
            ' spaces and becomes 7 long; only the first six characters are written below.
            For i = Len(NewName) To 6
                NewName2 = NewName2 + " "
            Next
        Else
            'name is already 6 characters
            NewName2 = NewName
        End If

        NewName2 = sys.StrEncode(NewName2, nChNameLen)

        ' Positions past the encoded string's length are written as a space, so a shorter result
        ' still fills all six elements.
        For i = 1 To 6
            ar(4) = i - 1
            Dim b As Char
            If i <= NewName2.Length Then
                b = Mid$(NewName2, i, 1)
            Else
                b = " "c
            End If

            DatSet(133, ar, AscW(b) - 1)
        Next
        ' UpdateScreen is assigned, not ORed, so other pending bits are replaced by the name bit
        ' &H80000; clearing both Upsync flags also forces full refreshes of the mixer and the
        ' matrix.
        UpdateScreen(m_nDev) = &H80000

        UpsyncLoadedMixer(m_nDev) = False
        UpsyncLoadedMatrix(m_nDev) = False


    End Sub

    ''' <summary>
    ''' Writes polarity through DatSet id 16 and ORs &amp;H20 into UpdateScreen, so the next timer
    ''' pass re-reads Int_POL0 for all strips.
    ''' </summary>
    Private Sub MixerStrip1_PolarityClick(ByVal Index As Integer, ByVal val As Integer) Handles MixerStrip1.PolarityClick, MixerStrip2.PolarityClick, MixerStrip3.PolarityClick, MixerStrip4.PolarityClick, MixerStrip5.PolarityClick, MixerStrip6.PolarityClick, MixerStrip7.PolarityClick, MixerStrip8.PolarityClick, MixerOutStrip1.PolarityClick, MixerOutStrip2.PolarityClick, MixerOutStrip3.PolarityClick, MixerOutStrip4.PolarityClick, MixerOutStrip5.PolarityClick, MixerOutStrip6.PolarityClick, MixerOutStrip7.PolarityClick, MixerOutStrip8.PolarityClick

        Dim ar As New ArrayList
        Dim i As Integer
        For i = 0 To 4
            ar.Add(-1)
        Next i
        ar(1) = m_nDev
        If Index < 9 Then
            ar(2) = 0       'no element in instrm array
            ar(3) = Index - 1    'element is set to -1 to ignore
        Else
            ar(2) = 1       'no element in instrm array
            ar(3) = Index - 9    'element is set to -1 to ignore
        End If
        ar(4) = 0
        DatSet(16, ar, val)


        UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or &H20

    End Sub


    ''' <summary>
    ''' Writes the new slider value through DatSet id 93 and ORs &amp;H8 into UpdateScreen, so the
    ''' next timer pass re-reads Int_LVL0 for all strips.
    ''' </summary>
    Private Sub MixerStrip1_valuechange(ByVal Index As Integer, ByVal Value As Integer) Handles MixerStrip1.valuechange, MixerStrip2.valuechange, MixerStrip3.valuechange, MixerStrip4.valuechange, MixerStrip5.valuechange, MixerStrip6.valuechange, MixerStrip7.valuechange, MixerStrip8.valuechange, MixerOutStrip1.valuechange, MixerOutStrip2.valuechange, MixerOutStrip3.valuechange, MixerOutStrip4.valuechange, MixerOutStrip5.valuechange, MixerOutStrip6.valuechange, MixerOutStrip7.valuechange, MixerOutStrip8.valuechange

        'note value passed is not the dB value.  different input and output levels are different.
        'the variation changes on a per channel basis.
        Dim ar As New ArrayList 'creates the object
        Dim nTmp As String      'creates a string to use for the name
        Dim i As Integer


        ' A timer pass that sees updating True returns before reading the flags, so it cannot push
        ' levels back while this write is in progress.
        updating = True
        For i = 0 To 4
            ar.Add(-1)
        Next i
        ar(1) = m_nDev
        If Index < 9 Then
            ar(2) = 0       'no element in instrm array
            ar(3) = Index - 1    'element is set to -1 to ignore
        Else
            ar(2) = 1       'no element in instrm array
            ar(3) = Index - 9    'element is set to -1 to ignore
        End If
        ar(4) = 0
        nTmp = "Int_LVL0"
        DatSet(93, ar, Value)

        'show on screen
        UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or &H8
        updating = False

    End Sub

    ''' <summary>
    ''' Refreshes only while MixerView is True; FormClosed, MatrixBtn and the Matrix controls clear
    ''' it.
    ''' </summary>
    Private Sub StatTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatTimer.Tick

        If Not MixerView Then
            Exit Sub
        End If
        NewMixerTimer()

    End Sub


    ''' <summary>
    ''' Shows Inputfrm modally, then rebuilds every output strip's group list from GroupName(0–7),
    ''' skipping empty names, and restores each strip's previous group if the name in that slot is
    ''' still not empty. For example, a strip that was in group 3 keeps it only if GroupName(2) is
    ''' not "" after the dialog.
    ''' </summary>
    Private Sub ShowOutGroups()

        Dim Group As Integer
        Dim i As Integer
        Dim groupsett(8) As Integer
        Dim d As New Inputfrm
        d.ShowDialog()
        ' Each strip's group number is saved before its list is cleared, since ClearGroups comes
        ' right after.
        For Group = 9 To 16
            groupsett(Group - 9) = CInt(GetChanstripHandle(Group).GetGroup())
            GetChanstripHandle(Group).ClearGroups = 0
        Next
        For i = 0 To 7
            If GroupName(i) <> "" Then
                For Group = 9 To 16
                    GetChanstripHandle(Group).AddGroup(GroupName(i)) = GroupName(i)
                Next Group
            End If
        Next i
        For Group = 9 To 16
            If groupsett(Group - 9) > 0 Then
                If GroupName(groupsett(Group - 9) - 1) <> "" Then
                    GetChanstripHandle(Group).setgroup(groupsett(Group - 9)) = groupsett(Group - 9)

                End If
            End If
        Next Group
    End Sub

    ''' <summary>
    ''' Input counterpart of ShowOutGroups, using the InGroups dialog, InGroupName and input strips
    ''' 1–8.
    ''' </summary>
    Private Sub ShowInGroups()

        Dim Group As Integer
        Dim i As Integer
        Dim groupsett(8) As Integer
        Dim d As New InGroups
        d.ShowDialog()
        For Group = 1 To 8
            groupsett(Group - 1) = CInt(GetChanstripHandle(Group).GetGroup())
            GetChanstripHandle(Group).ClearGroups = 0
        Next
        For i = 0 To 7
            If InGroupName(i) <> "" Then
                For Group = 1 To 8
                    GetChanstripHandle(Group).AddGroup(InGroupName(i)) = InGroupName(i)
                Next Group
            End If
        Next i
        For Group = 1 To 8
            If groupsett(Group - 1) > 0 Then
                If InGroupName(groupsett(Group - 1) - 1) <> "" Then
                    GetChanstripHandle(Group).setgroup(groupsett(Group - 1)) = groupsett(Group - 1)

                End If
            End If
        Next Group
    End Sub


    ''' <summary>
    ''' Clicking Matrix or its image leaves the mixer view the same way as MatrixBtn.
    ''' </summary>
    Private Sub Matrix_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Matrix.Click, matriximg.Click
        'open the matrix
        MixerView = False
    End Sub

    Private Sub Groups_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Groups.Click
        ShowInGroups()
    End Sub

    Private Sub OutGroups_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OutGroups.Click

        ShowOutGroups()
    End Sub

    ''' <summary>
    ''' While the button is held Matrix shows its BackgroundImage; Matrix_MouseUp puts matriximg's
    ''' image back.
    ''' </summary>
    Private Sub Matrix_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Matrix.MouseDown, matriximg.MouseDown
        Matrix.Image = Matrix.BackgroundImage

    End Sub


    Private Sub MixerStrip1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MixerStrip1.Load

    End Sub

    Private Sub MixerStrip4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MixerStrip4.Load

    End Sub

    Private Sub MixerOutStrip7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MixerOutStrip7.Load

    End Sub

    Private Sub MixerOutStrip5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MixerOutStrip5.Load

    End Sub

    Private Sub MixerOutStrip3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MixerOutStrip3.Load

    End Sub

    Private Sub MixerOutStrip1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MixerOutStrip1.Load

    End Sub
    ''' <summary>
    ''' Opens one Gainfrm for output strips with Chan = Index - 1 (8–15); when it is already open it
    ''' is only raised and Chan is left unchanged.
    ''' </summary>
    Private Sub MixerOutStrip1_MixClick(ByVal Index As Integer) Handles MixerOutStrip1.MixClick, MixerOutStrip2.MixClick, MixerOutStrip3.MixClick, MixerOutStrip4.MixClick, MixerOutStrip5.MixClick, MixerOutStrip6.MixClick, MixerOutStrip7.MixClick, MixerOutStrip8.MixClick

        If GainOpen = False Then
            GainOpen = True
            NewMDIChildGainfrm = New Gainfrm
            NewMDIChildGainfrm.Tag = Tag                      'allow Gainfrm to see current channel
            Chan = Index - 1
            NewMDIChildGainfrm.Show()
        Else
            NewMDIChildGainfrm.BringToFront()
            NewMDIChildGainfrm.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub MixerOutStrip4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MixerOutStrip4.Load

    End Sub

    ''' <summary>
    ''' Runs on each StatTimer tick while MixerView is True. It first handles device changes, status
    ''' text and meters, returns early while a level write is in progress, then takes the pending
    ''' bits from UpdateScreen(m_nDev), or every bit when UpsyncLoadedMixer is 0. For each of the
    ''' sixteen strips it re-reads only the registers whose bit is set and pushes values that
    ''' differ, then clears from UpdateScreen exactly the bits it handled. A runtime error jumps to
    ''' MTERR and is shown in a message box.
    ''' </summary>
    Public Sub NewMixerTimer()
        Dim Ch As Object
        Dim i As Integer
        Dim ar As ArrayList
        Dim updateflags As Long
        Dim updateused As Long = 0
        Dim szREG As String
        Dim datvalue As Integer
        Dim newfreq As Single
        Dim newstr As String
        ' Seven bytes, indexes 0–6, holding the character positions read for the current name.
        Dim dispstr(6) As Byte
        Dim val As Integer
        Dim val2 As Integer
        ar = New ArrayList
        Dim k As Integer
        Dim checkdone As Boolean = False
        On Error GoTo MTERR

        ' A device change reloads the title and strip layout before any values are refreshed.
        If DeviceChanged Then
            DeviceChanged = False
            UpdateName()
            LoadChannels()
            Me.Refresh()
        End If


        StatLbl.Text = StatusStr

        ' Meters are refreshed only when UpdateMixMtrs has been set, and the flag is cleared after
        ' one pass.
        If UpdateMixMtrs Then
            UpdateMixerMeters()
            UpdateMixMtrs = False
        End If

        ' Returns before touching UpdateScreen, so pending bits stay set for the next tick.
        If updating Then
            Exit Sub
        End If



        updateflags = UpdateScreen(m_nDev)
        ' &HFFFFFFFF is the Integer -1, so assigning it to the Long sets all 64 bits, including
        ' bit 39 for mic trim; UpsyncLoadedMixer then becomes 1, so the full pass happens once per
        ' reset.
        If UpsyncLoadedMixer(m_nDev) = 0 Then
            'check everything
            updateflags = &HFFFFFFFF
            UpsyncLoadedMixer(m_nDev) = 1
        End If
        updateused = 0

        If LastLoad <> LastLoadlbl.Text Then
            LastLoadlbl.Text = LastLoad
        End If


        ' CheckMixerUpdate is True when any bit handled below is set; otherwise nothing is read on
        ' this tick.
        If CheckMixerUpdate(updateflags) Then
            'there's a change to the Matrix

            For i = 0 To 4
                ar.Add(-1)
            Next i

            ' ar is filled once before the loop; each strip then overwrites slots 1–4, and blocks
            ' that move ar(4) or ar(3) set them back where needed.
            For k = 0 To 15


                Ch = GetChanstripHandle(k + 1)
                ar(1) = m_nDev
                ' Strips 0–7 are inputs (ar(2) = 0, channel k); strips 8–15 are outputs (ar(2) =
                ' 1, channel k - 8).
                If k < 8 Then
                    ar(2) = 0       'no element in instrm array
                    ar(3) = k    'element is set to -1 to ignore
                Else
                    ar(2) = 1       'no element in instrm array
                    ar(3) = k - 8    'element is set to -1 to ignore
                End If
                ar(4) = 0

                ' And with a bit mask: 2 ^ 1 is a Double that VB converts to the Long 2, and any
                ' nonzero result counts as True.
                If updateflags And (2 ^ 1) Then
                    szREG = "Int_MUT0"
                    datvalue = DatGet(szREG, ar)
                    If Ch.GetMuteValue() <> datvalue Then
                        Ch.SetMute = datvalue
                    End If
                    updateused = updateused Or (2 ^ 1)
                End If
                If updateflags And (2 ^ 3) Then
                    szREG = "Int_LVL0"
                    datvalue = DatGet(szREG, ar)
                    If Ch.GetSliderValue <> datvalue Then
                        Ch.SetValue = datvalue
                    End If
                    updateused = updateused Or (2 ^ 3)
                End If
                ' The mic trim bit 39 (&H8000000000) applies to inputs only and is not added to
                ' updateused, so this routine leaves it set in UpdateScreen.
                If (k < 8) Then
                    If updateflags And (2 ^ 39) Then
                        szREG = "Int_MIC0"
                        datvalue = DatGet(szREG, ar)
                        If Ch.GetTrimValue <> datvalue Then
                            Ch.SetTrimValue = datvalue
                        End If
                    End If

                    ' For the two 7-character product prefixes checked, each input's preamp switch
                    ' is matched to MicPreVal on every pass, whatever the flags say.
                    If Mid(m_strProductName(m_nDev), 1, 7) = "NAV4802" Or Mid(m_strProductName(m_nDev), 1, 7) = "NAV8802" Then
                        'handle mic preamp changes
                        If Ch.getmicpreon <> MicPreVal(m_nDev, k) Then
                            Ch.setmicpreon = MicPreVal(m_nDev, k)
                        End If
                    End If
                End If
                ' Name characters: each stored value plus one is a one-based position in the
                ' character string below, so a stored 0 gives its first character, a space. A name
                ' that is all spaces falls back to "In n" or "Out n"; for example, k = 10 shows
                ' "Out 3".
                If updateflags And (2 ^ 19) Then
                    'channel name
                    szREG = "Int_CHN0"

                    datvalue = DatGet(szREG, ar)
                    newstr = ""
                    ' DatGetCount gives the number of elements for this register and channel;
                    ' ar(4) is left at the last character index afterwards, and the polarity block
                    ' sets it back to 0.
                    For i = 0 To DatGetCount(szREG, ar) - 1
                        ar(4) = i
                        dispstr(i) = CByte(DatGet(szREG, ar) + 1)
                        newstr = newstr + Mid$(" ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789abcdefghijklmnopqrstuvwxyz-<>?,./~!@#$%^&*()=+':", dispstr(i), 1)
                    Next i
                    If Trim(newstr) = "" Then
                        If k < 8 Then
                            newstr = "In " & CStr(k + 1)
                        Else
                            newstr = "Out " & CStr((k Mod 8) + 1)
                        End If
                    End If
                    If Ch.GetChannelName() <> newstr Then
                        Ch.SetChannelName = newstr
                    End If
                    updateused = updateused Or (2 ^ 19)
                End If
                If updateflags And (2 ^ 5) Then
                    szREG = "Int_POL0"
                    ar(4) = 0
                    datvalue = DatGet(szREG, ar)
                    If Ch.GetPolarity <> datvalue Then
                        Ch.SetPolarity = datvalue
                    End If
                    updateused = updateused Or (2 ^ 5)
                End If

                ' Delay is shown as the raw Int_DLY3 value times 0.020833333333 with three
                ' decimals; a raw 480 shows 10.000, or 5.000 for the two product names that halve
                ' it.
                If updateflags And (2 ^ 6) Then
                    'delay
                    szREG = "Int_DLY3"
                    newfreq = DatGet(szREG, ar)
                    If m_strProductName(m_nDev) = "NAV4802" Or m_strProductName(m_nDev) = "NAV8802" Then
                        newfreq = 0.020833333333 * newfreq / 2
                    Else
                        newfreq = 0.020833333333 * newfreq
                    End If
                    newstr = Format$(newfreq, "0.000")
                    Ch.SetDelay = newstr
                    updateused = updateused Or (2 ^ 6)
                End If

                ' The EQ label is the count of the eight Int_EQL0 elements whose value is not 120;
                ' three elements away from 120 set SetEQLabel to 3.
                If updateflags And (2 ^ 8) Then
                    'EQ
                    szREG = "Int_EQL0"
                    val = 0
                    For i = 0 To 7
                        ar(4) = i
                        datvalue = DatGet(szREG, ar)
                        If datvalue <> 120 Then
                            val = val + 1
                        End If
                    Next i
                    Ch.SetEQLabel = val
                    updateused = updateused Or (2 ^ 8)
                End If
                ' And binds tighter than Or, so this tests bit 15 or bit 18. When Int_CMX0 is
                ' above zero the label shows Int_CMT0 / 2 - 20 dB, so 30 gives "-5.0 dB"; zero
                ' shows "OFF". ar(4) is reset because the EQ loop leaves it at 7.
                If updateflags And (2 ^ 15) Or updateflags And (2 ^ 18) Then
                    ' compressor
                    ar(4) = 0
                    szREG = "Int_CMX0"
                    datvalue = DatGet(szREG, ar)
                    val = datvalue
                    szREG = "Int_CMT0"
                    datvalue = DatGet(szREG, ar)
                    If val > 0 Then
                        Ch.SetCompLabel = Format$(datvalue / 2 - 20, "0.0") & " dB"

                    Else
                        Ch.SetCompLabel = "OFF"

                    End If
                    updateused = updateused Or (2 ^ 15)
                    updateused = updateused Or (2 ^ 18)
                End If
                ' For inputs only, the FBX label counts how many of the eight Int_FFRQ elements
                ' are above zero; either bit 23 or bit 24 triggers it.
                If k < 8 Then
                    If updateflags And (2 ^ 24) Or updateflags And (2 ^ 23) Then
                        'feedback eliminator on input has something on that channel
                        szREG = "Int_FFRQ"
                        val = 0
                        For i = 0 To 7
                            ar(4) = i
                            datvalue = DatGet(szREG, ar)
                            If datvalue > 0 Then
                                val = val + 1
                            End If
                        Next i
                        Ch.SetFBXLabel = val
                        updateused = updateused Or (2 ^ 24)
                        updateused = updateused Or (2 ^ 23)
                    End If
                End If
                If k > 7 Then
                    'check assignment changes
                    If updateflags And (2 ^ 11) Then
                        ' The reads here change no strip; the assignment change is applied once,
                        ' after all strips, by UpdateInputSource through checkdone. This loop sets
                        ' ar(2) to 1 and leaves ar(3) at 7.
                        szREG = "Int_MIX0"
                        ar(2) = 1
                        For i = 0 To 7
                            ar(3) = i
                            datvalue = DatGet(szREG, ar)

                            If datvalue > 0 Then
                            End If
                        Next i
                        checkdone = True
                        updateused = updateused Or (2 ^ 11)
                    End If

                    ' ar(3) is set back to this output's channel because the assignment loop may
                    ' have left it at 7. Elements 0 and 1 of Int_XRT0 give "BP" when both are
                    ' above zero, "HP" or "LP" when only one is, and "NONE" otherwise.
                    If updateflags And (2 ^ 13) Then
                        'get hpf and lpf state for this output
                        ar(3) = k - 8
                        szREG = "Int_XRT0"
                        ar(4) = 0
                        val = DatGet(szREG, ar)
                        ar(4) = 1
                        val2 = DatGet(szREG, ar)
                        If val > 0 And val2 > 0 Then
                            newstr = "BP"
                        ElseIf val > 0 Then
                            newstr = "HP"
                        ElseIf val2 > 0 Then
                            newstr = "LP"
                        Else
                            newstr = "NONE"
                        End If
                        Ch.setXLabel = newstr
                        updateused = updateused Or (2 ^ 13)

                    End If

                End If


            Next k

            ' Crosspoints are refreshed once for the whole matrix rather than per output strip.
            If checkdone Then
                UpdateInputSource()
            End If
            ' Only the bits handled on this pass are cleared; other bits, such as mic trim, stay
            ' pending.
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) And Not updateused
        End If
        Exit Sub
' An error lands here before UpdateScreen is cleared, so the same bits are tried again on the next
' tick.
MTERR:
        MsgBox("Error in MixerUpdate, " & Err.Description & "," & Err.Number)
    End Sub

    Private Sub StatLbl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatLbl.Click

    End Sub

    ''' <summary>
    ''' Reads Int_MTR0 for all sixteen strips, scales it as (raw - 22) / 16 into an Integer with
    ''' negatives clamped to 0, and sends it only when it differs from the value last sent. A raw 86
    ''' gives 4 and a raw 10 gives 0; assigning the Double back to Integer rounds half to even, so a
    ''' raw 30 (0.5) gives 0 and a raw 46 (1.5) gives 2.
    ''' </summary>
    Public Sub UpdateMixerMeters()
        Dim ch As Object
        Dim i As Integer
        ' Static keeps each strip's last sent value between calls; it starts at 0, so an initial
        ' zero reading is not sent again.
        Static laststate(16) As Integer
        Dim ar As New ArrayList
        Dim datavalue As Integer
        Dim szREG As String
        szREG = "Int_MTR0"
        For i = 0 To 4
            ar.Add(-1)
        Next i

        For i = 0 To 15
            ar(1) = m_nDev
            If i < 8 Then
                ar(2) = 0       'no element in instrm array
                ar(3) = i    'element is set to -1 to ignore
            Else
                ar(2) = 1       'no element in instrm array
                ar(3) = i - 8    'element is set to -1 to ignore
            End If
            ar(4) = 0

            datavalue = DatGet(szREG, ar)
            datavalue = datavalue - 22
            datavalue = datavalue / 16.0
            If datavalue < 0 Then datavalue = 0

            If laststate(i) <> datavalue Then
                ch = GetChanstripHandle(i + 1)
                ch.SetMeter = datavalue
                laststate(i) = datavalue
            End If
        Next i


    End Sub

    ''' <summary>
    ''' Returns True if any bit that NewMixerTimer handles is set: &amp;H2 mute, &amp;H8 level,
    ''' &amp;H20 polarity, &amp;H40 delay, &amp;H100 EQ, &amp;H800 assignments, &amp;H2000
    ''' crossover, &amp;H8000 and &amp;H40000 compressor, &amp;H80000 name, &amp;H800000 and
    ''' &amp;H1000000 FBX, and &amp;H8000000000 mic trim. A bit handled by NewMixerTimer is reached
    ''' only if it is also listed here.
    ''' </summary>
    Public Function CheckMixerUpdate(ByVal UpdateFlags As Long) As Boolean

        If &H2 And UpdateFlags Then Return True

        If &H8 And UpdateFlags Then Return True
        If &H20 And UpdateFlags Then Return True
        If &H800 And UpdateFlags Then Return True


        If &H80000 And UpdateFlags Then Return True
        If &H40 And UpdateFlags Then Return True
        If &H40000 And UpdateFlags Then Return True
        If &H8000 And UpdateFlags Then Return True
        If &H2000 And UpdateFlags Then Return True
        If &H1000000 And UpdateFlags Then Return True
        If &H100 And UpdateFlags Then Return True
        If &H800000 And UpdateFlags Then Return True
        If &H8000000000 And UpdateFlags Then Return True
        Return False
    End Function
    Private Sub Mixer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mixer.Click

    End Sub

    Private Sub Matrix_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Matrix.MouseUp, matriximg.MouseUp
        Matrix.Image = matriximg.Image
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    ''' <summary>
    ''' Draws MixerName in white bold 9-point Arial at NavName's position, one pixel lower, on every
    ''' paint; the Refresh calls in Load and NewMixerTimer trigger it.
    ''' </summary>
    Private Sub NewMixer_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        e.Graphics.DrawString(MixerName, New Font("arial", 9, FontStyle.Bold), New SolidBrush(Color.White), NavName.Left, NavName.Top + 1)
    End Sub
    ''' <summary>
    ''' Re-applies the strip layout when the device's channel counts change; unlike Load it also
    ''' hides strips beyond the input count. Counts of 2, 3 and 4 inputs each have their own branch,
    ''' and 8 inputs show every input strip with the outputs placed after MixerStrip8 plus 50. Any
    ''' other input count changes only the shared label positions at the end.
    ''' </summary>
    Public Sub LoadChannels()

        m_nChInNum(m_nDev) = InChCount(m_nDev)
        m_nChOutNum(m_nDev) = OutChCount(m_nDev)
        If InChCount(m_nDev) <> 8 Then
            If InChCount(m_nDev) = 2 Then
                MixerStrip3.Visible = False
                MixerStrip4.Visible = False
                MixerStrip5.Visible = False
                MixerStrip6.Visible = False
                MixerStrip7.Visible = False
                MixerStrip8.Visible = False
                MixerOutStrip1.SetOutChanView(2) = 2
                MixerOutStrip2.SetOutChanView(2) = 2
                MixerOutStrip3.SetOutChanView(2) = 2
                MixerOutStrip4.SetOutChanView(2) = 2
                MixerOutStrip5.Visible = False
                MixerOutStrip6.Visible = False
                MixerOutStrip7.Visible = False
                MixerOutStrip8.Visible = False

                MixerStrip1.SetOutChanView(4) = 4
                MixerStrip2.SetOutChanView(4) = 4
                MixerOutStrip1.Left = MixerStrip3.Left + InOutSpace + MixerStrip3.Width + 200
                MixerOutStrip2.Left = MixerOutStrip1.Left + MixerOutStrip1.Width
                MixerOutStrip3.Left = MixerOutStrip2.Left + MixerOutStrip1.Width
                MixerOutStrip4.Left = MixerOutStrip3.Left + MixerOutStrip1.Width
                Label1.Left = MixerStrip2.Left + MixerStrip2.Width
                Label3.Left = MixerOutStrip1.Left - Label3.Width
            End If

            If InChCount(m_nDev) = 3 Then
                MixerStrip3.Visible = True
                MixerStrip4.Visible = False
                MixerStrip5.Visible = False
                MixerStrip6.Visible = False
                MixerStrip7.Visible = False
                MixerStrip8.Visible = False
                MixerOutStrip1.SetOutChanView(3) = 3
                MixerOutStrip2.SetOutChanView(3) = 3
                MixerOutStrip3.SetOutChanView(3) = 3
                MixerOutStrip4.SetOutChanView(3) = 3
                MixerOutStrip5.SetOutChanView(3) = 3
                MixerOutStrip6.SetOutChanView(3) = 3

                MixerOutStrip5.Visible = True
                MixerOutStrip6.Visible = True
                MixerOutStrip7.Visible = False
                MixerOutStrip8.Visible = False

                MixerStrip1.SetOutChanView(6) = 6
                MixerStrip2.SetOutChanView(6) = 6
                MixerStrip3.SetOutChanView(6) = 6
                MixerOutStrip1.Left = MixerStrip4.Left + InOutSpace + MixerOutStrip1.Width + 150
                MixerOutStrip2.Left = MixerOutStrip1.Left + MixerOutStrip1.Width
                MixerOutStrip3.Left = MixerOutStrip2.Left + MixerOutStrip1.Width
                MixerOutStrip4.Left = MixerOutStrip3.Left + MixerOutStrip1.Width
                MixerOutStrip5.Left = MixerOutStrip4.Left + MixerOutStrip1.Width
                MixerOutStrip6.Left = MixerOutStrip5.Left + MixerOutStrip1.Width
                Label1.Left = MixerStrip3.Left + MixerStrip2.Width
                Label3.Left = MixerOutStrip1.Left - Label3.Width
            End If

            If InChCount(m_nDev) = 4 Then
                MixerStrip3.Visible = True
                MixerStrip4.Visible = True
                MixerStrip5.Visible = False
                MixerStrip6.Visible = False
                MixerStrip7.Visible = False
                MixerStrip8.Visible = False
                MixerOutStrip1.SetOutChanView(4) = 4
                MixerOutStrip2.SetOutChanView(4) = 4
                MixerOutStrip3.SetOutChanView(4) = 4
                MixerOutStrip4.SetOutChanView(4) = 4
                MixerOutStrip5.SetOutChanView(4) = 4
                MixerOutStrip6.SetOutChanView(4) = 4
                MixerOutStrip7.SetOutChanView(4) = 4
                MixerOutStrip8.SetOutChanView(4) = 4
                MixerStrip1.SetOutChanView(8) = 8
                MixerStrip2.SetOutChanView(8) = 8
                MixerStrip3.SetOutChanView(8) = 8
                MixerStrip4.SetOutChanView(8) = 8
                MixerStrip5.SetOutChanView(8) = 8
                MixerStrip6.SetOutChanView(8) = 8
                MixerStrip7.SetOutChanView(8) = 8
                MixerStrip8.SetOutChanView(8) = 8
                MixerOutStrip1.Left = MixerStrip4.Left + InOutSpace + MixerOutStrip1.Width + 100
                MixerOutStrip2.Left = MixerOutStrip1.Left + MixerOutStrip1.Width
                MixerOutStrip3.Left = MixerOutStrip2.Left + MixerOutStrip1.Width
                MixerOutStrip4.Left = MixerOutStrip3.Left + MixerOutStrip1.Width
                MixerOutStrip5.Left = MixerOutStrip4.Left + MixerOutStrip1.Width
                MixerOutStrip6.Left = MixerOutStrip5.Left + MixerOutStrip1.Width
                MixerOutStrip7.Left = MixerOutStrip6.Left + MixerOutStrip1.Width
                MixerOutStrip8.Left = MixerOutStrip7.Left + MixerOutStrip1.Width

                Label1.Left = MixerStrip4.Left + MixerStrip2.Width
                Label3.Left = MixerOutStrip1.Left - Label3.Width
            End If

        Else
            MixerStrip3.Visible = True
            MixerStrip4.Visible = True
            MixerStrip5.Visible = True
            MixerStrip6.Visible = True
            MixerStrip7.Visible = True
            MixerStrip8.Visible = True

            MixerOutStrip1.SetOutChanView(8) = 8
            MixerOutStrip2.SetOutChanView(8) = 8
            MixerOutStrip3.SetOutChanView(8) = 8
            MixerOutStrip4.SetOutChanView(8) = 8
            MixerOutStrip5.SetOutChanView(8) = 8
            MixerOutStrip6.SetOutChanView(8) = 8
            MixerOutStrip7.SetOutChanView(8) = 8
            MixerOutStrip8.SetOutChanView(8) = 8

            MixerStrip1.SetOutChanView(8) = 8
            MixerStrip2.SetOutChanView(8) = 8
            MixerStrip3.SetOutChanView(8) = 8
            MixerStrip4.SetOutChanView(8) = 8
            MixerStrip5.SetOutChanView(8) = 8
            MixerStrip6.SetOutChanView(8) = 8
            MixerStrip7.SetOutChanView(8) = 8
            MixerStrip8.SetOutChanView(8) = 8

            MixerOutStrip1.Left = MixerStrip8.Left + InOutSpace + MixerOutStrip1.Width + 50
            MixerOutStrip2.Left = MixerOutStrip1.Left + MixerOutStrip1.Width
            MixerOutStrip3.Left = MixerOutStrip2.Left + MixerOutStrip1.Width
            MixerOutStrip4.Left = MixerOutStrip3.Left + MixerOutStrip1.Width
            MixerOutStrip5.Left = MixerOutStrip4.Left + MixerOutStrip1.Width
            MixerOutStrip6.Left = MixerOutStrip5.Left + MixerOutStrip1.Width
            MixerOutStrip7.Left = MixerOutStrip6.Left + MixerOutStrip1.Width
            MixerOutStrip8.Left = MixerOutStrip7.Left + MixerOutStrip1.Width

            Label1.Left = MixerStrip8.Left + MixerStrip2.Width
            Label3.Left = MixerOutStrip1.Left - Label3.Width
        End If
        ' Each label column follows its anchor label, whichever branch set that anchor.
        Label4.Left = Label1.Left
        Label5.Left = Label1.Left
        Label6.Left = Label1.Left

        Label9.Left = Label3.Left
        Label7.Left = Label3.Left
        Label10.Left = Label3.Left
        Label8.Left = Label3.Left

        OutputsText.Left = MixerOutStrip1.Left
    End Sub

    ''' <summary>
    ''' The sender's TabIndex equals its GetChanstripHandle number, set in Load, so every other
    ''' strip gets EnterValueOff = 0 while the clicked one is left as it is.
    ''' </summary>
    Private Sub MixerStrip1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MixerStrip1.Click, MixerStrip2.Click, MixerStrip3.Click, MixerStrip4.Click, MixerStrip5.Click, MixerStrip6.Click, MixerStrip7.Click, MixerStrip8.Click, MixerOutStrip1.Click, MixerOutStrip2.Click, MixerOutStrip3.Click, MixerOutStrip4.Click, MixerOutStrip5.Click, MixerOutStrip6.Click, MixerOutStrip7.Click, MixerOutStrip8.Click
        Dim i As Integer

        ActiveChannel = sender.tabindex
        For i = 1 To 16
            If i <> ActiveChannel Then
                GetChanstripHandle(i).EnterValueOff = 0
            End If
        Next

    End Sub

    Private Sub MixerStrip8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MixerStrip8.Load

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub MixerStrip1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MixerStrip1.KeyDown

    End Sub

    ''' <summary>
    ''' Any character typed while MixerStrip1 has focus shows this message box.
    ''' </summary>
    Private Sub MixerStrip1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MixerStrip1.KeyPress
        MsgBox("Tab on mixstrip")
    End Sub

    ''' <summary>
    ''' Accepts a trim change when this input's MicPreVal is 1 or the product name is one of the six
    ''' listed, writes it through DatSet id 157, and for those six names starts the flashing
    ''' warning. Otherwise the strip's mouse state is reset through ClearMouse, a message is shown
    ''' and nothing is written.
    ''' </summary>
    Private Sub MixerStrip1_TrimChanged(ByVal index As Integer, ByVal val As Integer) Handles MixerStrip1.TrimChanged, MixerStrip2.TrimChanged, MixerStrip3.TrimChanged, MixerStrip4.TrimChanged, MixerStrip5.TrimChanged, MixerStrip6.TrimChanged, MixerStrip7.TrimChanged, MixerStrip8.TrimChanged

        If MicPreVal(m_nDev, index - 1) = 1 Or m_strProductName(m_nDev) = "NAV240" Or m_strProductName(m_nDev) = "NAV360" Or m_strProductName(m_nDev) = "NAV480" Or m_strProductName(m_nDev) = "NAV240S" Or m_strProductName(m_nDev) = "NAV360S" Or m_strProductName(m_nDev) = "NAV480S" Then
            'handle change
            Dim ar As New ArrayList 'creates the object
            Dim i As Integer
            For i = 0 To 4
                ar.Add(-1)
            Next i
            ar(1) = m_nDev
            ar(2) = 0       'mic input
            ar(3) = index - 1    'element is set to -1 to ignore
            ar(4) = 0

            DatSet(157, ar, val)


            ' Six ticks of toggling follow, then one more tick that stops the timer and hides the
            ' warning.
            If m_strProductName(m_nDev) = "NAV240" Or m_strProductName(m_nDev) = "NAV360" Or m_strProductName(m_nDev) = "NAV480" Or m_strProductName(m_nDev) = "NAV240S" Or m_strProductName(m_nDev) = "NAV360S" Or m_strProductName(m_nDev) = "NAV480S" Then
                'handle mic prewarning
                MicPreWarning.Visible = True
                MicPreTimeout = 6
                MicPreTimer.Enabled = True
            End If

        Else
            'prevent change if mic preamps aren't enabled
            GetChanstripHandle(index).ClearMouse = 0
            MsgBox("MicTrim is only available when the mic preamps are enabled")
        End If
    End Sub

    ''' <summary>
    ''' Toggles MicPreWarning on each tick while MicPreTimeout counts down. Starting visible with 6
    ''' left, it toggles six times and ends visible; the seventh tick disables the timer and hides
    ''' the warning.
    ''' </summary>
    Private Sub MicPreTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MicPreTimer.Tick
        'make mic  pre warning flash

        If MicPreTimeout > 0 Then
            If MicPreWarning.Visible Then
                MicPreWarning.Visible = False
            Else
                MicPreWarning.Visible = True
            End If
            MicPreTimeout = MicPreTimeout - 1
        Else
            MicPreTimer.Enabled = False
            MicPreWarning.Visible = False
        End If

    End Sub

End Class

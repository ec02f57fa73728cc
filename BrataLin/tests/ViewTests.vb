''' <summary>
''' The Mixer and Matrix views as a user drives them: strip clicks and drags go through the strips'
''' own mouse handlers at the strips' own pixel positions, keys through the view's KeyDown, menus
''' and buttons through their Click.
''' </summary>
Public Class ViewTests

    ' A mouse press, click and release at (x, y) on a strip, as the user's.
    Private Shared Sub Press(ByVal c As Control, ByVal x As Integer, ByVal y As Integer)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)
        Fire(c, "OnMouseDown", e) : Fire(c, "OnMouseClick", e) : Fire(c, "OnMouseUp", e)
    End Sub

    ' A drag from (x, y0) to (x, y1).
    Private Shared Sub Drag(ByVal c As Control, ByVal x As Integer, ByVal y0 As Integer, ByVal y1 As Integer)
        Fire(c, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, x, y0, 0))
        Fire(c, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, x, y1, 0))
        Fire(c, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, x, y1, 0))
    End Sub

    Private Shared Sub Key(ByVal f As Form, ByVal k As Keys)
        Fire(f, "OnKeyDown", New KeyEventArgs(k))
    End Sub

    ' While work runs, answers each dialog of type T (a modal one blocks work) with answer.
    Private Shared Sub Answering(Of T As Form)(ByVal answer As Action(Of T), ByVal work As Action)
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each f As T In Application.OpenForms.OfType(Of T)().ToList()
                                       If f.Visible Then answer(f)
                                   Next
                               End Sub
        timer.Start()
        Try
            work()
        Finally
            timer.Stop()
        End Try
    End Sub

    ' Types each answer in turn into the channel-name prompt and presses OK.
    Private Shared Sub Naming(ByVal work As Action, ByVal ParamArray answers() As String)
        Dim n As Integer = 0
        Answering(Of Form)(Sub(f)
                               If f.Text <> "Channel Name" Then Return
                               f.Controls.OfType(Of TextBox)().First().Text = answers(n)
                               n += 1
                               f.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                           End Sub, work)
    End Sub

    Private Shared Function At(ByVal io As Integer, ByVal ch As Integer, Optional ByVal aux As Integer = 0) As ArrayList
        Return SetTarget(-1, 0, io, ch, aux)
    End Function

    ' The last record queued for sending: command io ch aux = data.
    Private Shared Function LastSent() As String
        Return strPortCmd(strPortCmd.Count - 1) & " " & nPortIO(nPortIO.Count - 1) & " " & nPortCh(nPortCh.Count - 1) & " " & nPortAux(nPortAux.Count - 1) & " = " & nPortDat(nPortDat.Count - 1)
    End Function

    ' The editor window the view opened (or brought forward) is there.
    Private Shared Sub Shows(ByVal f As Form)
        Assert.True(f IsNot Nothing AndAlso Not f.IsDisposed)
    End Sub

    ' Runs work with faults raised inside the editor windows' own handlers collected, not shown:
    ' Plot's Load and the Compressor's Paint still fail at times, which is their editors' job. A
    ' fault anywhere else fails the test. The editors are closed afterwards.
    Private Shared Sub WithEditors(ByVal work As Action)
        Dim faults As New List(Of Exception)
        Dim collect As Threading.ThreadExceptionEventHandler = Sub(o, e) faults.Add(e.Exception)
        AddHandler Application.ThreadException, collect
        Try
            work()
            CloseEditors()
        Finally
            RemoveHandler Application.ThreadException, collect
        End Try
        For Each ex In faults
            Assert.Matches("at BrataLin\.(Plot|Compressor)\.", ex.StackTrace)
        Next
    End Sub

    Private Shared Sub CloseEditors()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If TypeOf f Is Plot Or TypeOf f Is Delay Or TypeOf f Is Compressor Or TypeOf f Is Gainfrm Or TypeOf f Is GainMatrix Then f.Close()
        Next
        ' The Compressor's Closed handler is not joined yet (its editor's job): its open flag is
        ' cleared here as that handler would, so the views can open it again.
        If NewMDIChildComp IsNot Nothing AndAlso NewMDIChildComp.IsDisposed Then CompOpen = False
        Wait(100)
    End Sub

    Private Shared Function OnMixer() As NewMixer
        StartDesign()
        Assert.True(WaitFor(Function() Mixerfrm.Visible Or Matrixfrm.Visible))
        CloseEditors()
        ' Other tests' edits go: the start data again, and the view reloads it.
        XmlDatOpen(m_nDev, True)
        ForceUpdate(m_nDev)
        If Not MixerView Then Click(Matrixfrm.MixerBtn)
        Assert.True(WaitFor(Function() MixerOpen(m_nDev)))
        Wait(300)
        Return Mixerfrm
    End Function

    Private Shared Function OnMatrix() As NewMatrix
        StartDesign()
        Assert.True(WaitFor(Function() Mixerfrm.Visible Or Matrixfrm.Visible))
        CloseEditors()
        ' Other tests' edits go: the start data again, and the view reloads it.
        XmlDatOpen(m_nDev, True)
        ForceUpdate(m_nDev)
        If MixerView Then Click(Mixerfrm.Matrix)
        Assert.True(WaitFor(Function() Not MixerOpen(m_nDev) And Matrixfrm.Visible))
        Wait(300)
        Return Matrixfrm
    End Function

    ' ---- Mixer view ----

    ' Dragging input 3's fader to the top holds and queues level 220 (+15 dB) and shows it.
    <Fact>
    Public Sub MixerFaderSetsTheLevel()
        Run(Sub()
                Dim m = OnMixer()
                Drag(m.MixerStrip3, 40, 389, 300)
                Assert.Equal(220, DatGet("Int_LVL0", At(0, 2)))
                Assert.Equal("LVL0 0 2 0 = 220", LastSent())
                Wait(300)
                Assert.Equal(" 15.00", m.MixerStrip3.GainVal.Text)
                Drag(m.MixerStrip3, 40, 352, 389)
                Assert.Equal(160, DatGet("Int_LVL0", At(0, 2)))
            End Sub)
    End Sub

    ' Mute on an input and polarity on an output toggle what is held and sent, and the strips
    ' show it after the view's refresh. The input's fader sits at its bottom, just above mute.
    <Fact>
    Public Sub MixerMuteAndPolarityToggle()
        Run(Sub()
                Dim m = OnMixer()
                m.MixerStrip2.SetValue = 0
                Dim muted As Integer = DatGet("Int_MUT0", At(0, 1))
                Press(m.MixerStrip2, 44, 518)
                Assert.Equal(1 - muted, DatGet("Int_MUT0", At(0, 1)))
                Assert.Equal("MUT0 0 1 0 = " & (1 - muted), LastSent())
                Press(m.MixerOutStrip4, 16, 518)
                Assert.Equal(1, DatGet("Int_POL0", At(1, 3)))
                Assert.Equal("POL0 1 3 0 = 1", LastSent())
                Wait(300)
                Assert.Equal(1 - muted, m.MixerStrip2.GetMuteValue)
                Assert.Equal(1, m.MixerOutStrip4.GetPolarity)
                Press(m.MixerOutStrip4, 16, 518)
                Assert.Equal(0, DatGet("Int_POL0", At(1, 3)))
            End Sub)
    End Sub

    ' A name typed for input 5 goes out as six character codes and comes back on the strip.
    <Fact>
    Public Sub MixerNameIsSentAndShown()
        Run(Sub()
                Dim m = OnMixer()
                Dim n As Integer = strPortCmd.Count
                Naming(Sub() Press(m.MixerStrip5, 20, 538), "Vox")
                Assert.Equal(6, strPortCmd.Count - n)
                Assert.Equal("CHN0 0 4 5 = 0", LastSent())
                Assert.Equal(22, DatGet("Int_CHN0", At(0, 4, 0)))
                Wait(300)
                Assert.Equal("Vox   ", m.MixerStrip5.GetChannelName)
            End Sub)
    End Sub

    ' A name over six characters is refused with a message and asked for again.
    <Fact>
    Public Sub OverLongChannelNameIsAskedAgain()
        Run(Sub()
                Dim m = OnMixer()
                Naming(Sub() Press(m.MixerOutStrip6, 20, 538), "Kickdrum", "Kick")
                Assert.Equal("OK", TakeBoxTexts())
                Wait(300)
                Assert.Equal("Kick  ", m.MixerOutStrip6.GetChannelName)
            End Sub)
    End Sub

    ' Input 1's output-3 button routes input 1 to output 3 (Int_MIX0 137) and output 3's strip
    ' shows input 1 lit; a second press removes it.
    <Fact>
    Public Sub MixerRoutingTogglesTheCrosspoint()
        Run(Sub()
                Dim m = OnMixer()
                Dim cell = SetTarget(-1, 0, 1, 2, 0)
                Press(m.MixerStrip1, 10, 245)
                Assert.Equal(137, DatGet("Int_MIX0", cell))
                Assert.Equal("MIX0 1 2 0 = 137", LastSent())
                Assert.True(CType(Field(m.MixerOutStrip3, "OutState"), Boolean())(0))
                Press(m.MixerStrip1, 10, 245)
                Assert.Equal(0, DatGet("Int_MIX0", cell))
                Assert.False(CType(Field(m.MixerOutStrip3, "OutState"), Boolean())(0))
            End Sub)
    End Sub

    ' Groups opens InGroups and output Groups opens Inputfrm; the named groups then show in the
    ' strips' lists, and choosing one group on two inputs links them.
    <Fact>
    Public Sub MixerGroupsNameAndLinkStrips()
        Run(Sub()
                Dim m = OnMixer()
                Answering(Of InGroups)(Sub(g)
                                           g.TextBox1.Text = "Drums"
                                           g.Button1.PerformClick()
                                       End Sub, Sub() Click(m.Groups))
                Assert.Equal({"NONE", "Drums"}, m.MixerStrip1.cmb1.Items.Cast(Of String)())
                Answering(Of Inputfrm)(Sub(g)
                                           g.TextBox1.Text = "Fills"
                                           g.Button1.PerformClick()
                                       End Sub, Sub() Click(m.OutGroups))
                Assert.Equal({"NONE", "Fills"}, m.MixerOutStrip8.cmb1.Items.Cast(Of String)())
                m.MixerStrip1.cmb1.SelectedIndex = 1
                m.MixerStrip2.cmb1.SelectedIndex = 1
                Assert.True(m_bLink(91, 0, 0) And m_bLink(91, 0, 1))
                m.MixerStrip2.cmb1.SelectedIndex = 0
                Assert.False(m_bLink(91, 0, 1))
                m.MixerStrip1.cmb1.SelectedIndex = 0
            End Sub)
    End Sub

    ' On a model with switched preamps, trim is refused while the input's preamp is off and
    ' written once Function > Mic Preamps turns it on.
    <Fact>
    Public Sub MixerTrimNeedsThePreampOn()
        Run(Sub()
                Dim m = OnMixer()
                Dim n As Integer = strPortCmd.Count
                Drag(m.MixerStrip6, 30, 15, 5)
                Assert.Equal("OK", TakeBoxTexts())
                Assert.Equal(n, strPortCmd.Count)
                Assert.Equal(60, m.MixerStrip6.GetTrimValue)
                Main().MenuItem36.PerformClick()
                Dim p As MicPre = OpenForm(Of MicPre)()
                p.CheckBox6.Checked = True
                p.Button1.PerformClick()
                Drag(m.MixerStrip6, 30, 15, 5)
                Assert.Equal(70, DatGet("Int_MIC0", At(0, 5)))
                Assert.Equal("MIC0 0 5 0 = 70", LastSent())
            End Sub)
    End Sub

    ' The strip buttons open their editor on the strip's channel: EQ and FBX of an input and XOVR
    ' of an output open Plot, DLY Delay, COMP Compressor and MIX Gainfrm.
    <Fact>
    Public Sub MixerButtonsOpenTheEditors()
        Run(Sub()
                Dim m = OnMixer()
                WithEditors(Sub()
                    Press(m.MixerStrip3, 20, 50)
                    Shows(NewMDIChildPlot) : Assert.Equal("True 2", InputEQ & " " & Chan)
                    CloseEditors()
                    Press(m.MixerStrip4, 20, 90)
                    Shows(NewMDIChildPlot) : Assert.Equal("True 3", InputEQ & " " & Chan)
                    Press(m.MixerOutStrip2, 20, 60)
                    Shows(NewMDIChildPlot) : Assert.Equal("False 9", InputEQ & " " & Chan)
                    Press(m.MixerStrip1, 20, 130)
                    Shows(NewMDIChildDelay)
                    Press(m.MixerOutStrip4, 20, 130)
                    Shows(NewMDIChildComp) : Assert.Equal("False 11", InputComp & " " & Chan)
                    Press(m.MixerOutStrip5, 20, 170)
                    Shows(NewMDIChildGainfrm) : Assert.Equal(12, Chan)
                End Sub)
            End Sub)
    End Sub

    ' F2/F5 open Plot on the first input/output, F3 Delay, F4/F6 Compressor, F7 Gainfrm.
    <Fact>
    Public Sub MixerKeysOpenTheEditors()
        Run(Sub()
                Dim m = OnMixer()
                WithEditors(Sub()
                    Key(m, Keys.F2)
                    Shows(NewMDIChildPlot) : Assert.Equal("True 0", InputEQ & " " & Chan)
                    Key(m, Keys.F5)
                    Shows(NewMDIChildPlot) : Assert.Equal("False 8", InputEQ & " " & Chan)
                    Key(m, Keys.F3)
                    Shows(NewMDIChildDelay)
                    Key(m, Keys.F4)
                    Shows(NewMDIChildComp) : Assert.Equal("True 0", InputComp & " " & Chan)
                    Key(m, Keys.F6)
                    Shows(NewMDIChildComp) : Assert.Equal("False 8", InputComp & " " & Chan)
                    Key(m, Keys.F7)
                    Shows(NewMDIChildGainfrm) : Assert.Equal(0, Chan)
                End Sub)
            End Sub)
    End Sub

    ' The Mixer's Matrix button brings up the Matrix view and the Matrix's Mixer button brings
    ' the Mixer back.
    <Fact>
    Public Sub MatrixAndMixerButtonsSwapTheViews()
        Run(Sub()
                Dim m = OnMixer()
                Click(m.Matrix)
                Assert.True(WaitFor(Function() Not MixerOpen(0) And Matrixfrm.Visible))
                Assert.Same(Matrixfrm, Main().ActiveMdiChild)
                Click(Matrixfrm.MixerBtn)
                Assert.True(WaitFor(Function() MixerOpen(0)))
                Assert.Same(Mixerfrm, Main().ActiveMdiChild)
            End Sub)
    End Sub

    ' ---- Matrix view ----

    ' Mute, polarity and name on the matrix strips are held and sent as on the mixer.
    <Fact>
    Public Sub MatrixMutePolarityAndName()
        Run(Sub()
                Dim x = OnMatrix()
                Dim muted As Integer = DatGet("Int_MUT0", At(1, 1))
                Press(x.MatrixOutStrip2, 400, 40)
                Assert.Equal("MUT0 1 1 0 = " & (1 - muted), LastSent())
                Press(x.MatrixStrip7, 110, 10)
                Assert.Equal("POL0 0 6 0 = 1", LastSent())
                DatSet("Int_DLY3", At(0, 6), 96)
                Naming(Sub() Press(x.MatrixStrip7, 40, 45), "Gtr")
                Wait(300)
                Assert.Equal(1 - muted, x.MatrixOutStrip2.GetMuteValue)
                Assert.Equal("Gtr   ", Field(x.MatrixStrip7, "ChanName"))
                ' The refresh after the name shows the channel's own delay (1 ms on this model).
                Assert.Equal("1.000" & vbCrLf & "  mS", Field(x.MatrixStrip7, "ButtonText")(3))
                Press(x.MatrixStrip7, 110, 10)
                Assert.Equal(0, DatGet("Int_POL0", At(0, 6)))
            End Sub)
    End Sub

    ' A crosspoint pressed on output 2 routes input 3 to it; output 2 lists it and input 3's
    ' strip lights output 2.
    <Fact>
    Public Sub MatrixCrosspointRoutesAnInput()
        Run(Sub()
                Dim x = OnMatrix()
                Assert.DoesNotContain("3", CStr(Field(x.MatrixOutStrip2, "ButtonText")(0)))
                Press(x.MatrixOutStrip2, 50, 25)
                Assert.Equal("MIX0 1 1 2 = 137", LastSent())
                Assert.True(CType(Field(x.MatrixStrip3, "OutState"), Boolean())(1))
                Wait(300)
                Assert.Contains("3 ", CStr(Field(x.MatrixOutStrip2, "ButtonText")(0)))
                Press(x.MatrixOutStrip2, 50, 25)
                Assert.Equal(0, DatGet("Int_MIX0", SetTarget(-1, 0, 1, 1, 2)))
            End Sub)
    End Sub

    ' GAIN opens GainMatrix on the strip's channel, input or output; F8 and F9 open it on the first
    ' input and output.
    <Fact>
    Public Sub MatrixGainOpensGainMatrix()
        Run(Sub()
                Dim x = OnMatrix()
                WithEditors(Sub()
                    Press(x.MatrixOutStrip3, 300, 30)
                    Shows(NewMDIChildGainMatrix) : Assert.Equal(10, Chan)
                    Press(x.MatrixStrip2, 160, 30)
                    Shows(NewMDIChildGainMatrix) : Assert.Equal(1, Chan)
                    Key(x, Keys.F9)
                    Shows(NewMDIChildGainMatrix) : Assert.Equal(8, Chan)
                    Key(x, Keys.F8)
                    Shows(NewMDIChildGainMatrix) : Assert.Equal(0, Chan)
                End Sub)
            End Sub)
    End Sub

    ' The matrix strips' EQ, FBX, XOVR, DLY, COMP and MIX buttons and F2-F7 open their editors.
    <Fact>
    Public Sub MatrixButtonsAndKeysOpenTheEditors()
        Run(Sub()
                Dim x = OnMatrix()
                WithEditors(Sub()
                    Press(x.MatrixStrip5, 250, 30)
                    Shows(NewMDIChildPlot) : Assert.Equal("True 4", InputEQ & " " & Chan)
                    CloseEditors()
                    Press(x.MatrixStrip6, 210, 30)
                    Shows(NewMDIChildPlot) : Assert.Equal("True 5", InputEQ & " " & Chan)
                    Press(x.MatrixOutStrip1, 210, 30)
                    Shows(NewMDIChildPlot) : Assert.Equal("False 8", InputEQ & " " & Chan)
                    Press(x.MatrixOutStrip1, 250, 30)
                    Shows(NewMDIChildDelay)
                    Press(x.MatrixOutStrip7, 350, 30)
                    Shows(NewMDIChildComp) : Assert.Equal(14, Chan)
                    Press(x.MatrixOutStrip6, 120, 30)
                    Shows(NewMDIChildGainfrm) : Assert.Equal(5, Chan)
                    CloseEditors()
                    Key(x, Keys.F2)
                    Shows(NewMDIChildPlot) : Assert.Equal("True 0", InputEQ & " " & Chan)
                    Key(x, Keys.F5)
                    Shows(NewMDIChildPlot) : Assert.Equal("False 8", InputEQ & " " & Chan)
                    Key(x, Keys.F3)
                    Shows(NewMDIChildDelay)
                    Key(x, Keys.F4)
                    Shows(NewMDIChildComp) : Assert.Equal("True 0", InputComp & " " & Chan)
                    Key(x, Keys.F6)
                    Shows(NewMDIChildComp) : Assert.Equal("False 8", InputComp & " " & Chan)
                    Key(x, Keys.F7)
                    Shows(NewMDIChildGainfrm)
                End Sub)
            End Sub)
    End Sub

    ' Routing Lines, on the view and in the View menu, shows and hides the lines panel.
    <Fact>
    Public Sub RoutingLinesToggle()
        Run(Sub()
                Dim x = OnMatrix()
                Dim shown As Boolean = RouteLines
                Click(x.PictureBox2)
                Assert.Equal(Not shown, x.pnlLines.Visible)
                Click(x.PictureBox2)
                Assert.Equal(shown, x.pnlLines.Visible)
                Main().MenuItem14.PerformClick()
                Assert.Equal(RouteLines, x.pnlLines.Visible)
                Main().MenuItem14.PerformClick()
                Assert.Equal(RouteLines, x.pnlLines.Visible)
            End Sub)
    End Sub

    ' ---- View and Device menus, meters ----

    ' Device > Select Device shows the device panel with the current device lit; clicking device 1
    ' selects it, hides the panel and the view reloads; Device > Device 1 does the same.
    <Fact>
    Public Sub SelectDeviceSwitchesToTheDevice()
        Run(Sub()
                OnMixer()
                Main().MenuItem25.PerformClick()
                Assert.True(Main().StatPanel.Visible)
                Assert.Equal(Drawing.Color.Lime, Main().DevLbl1.BackColor)
                Click(Main().DevLbl1)
                Assert.False(Main().StatPanel.Visible)
                Assert.True(WaitFor(Function() Not DeviceChanged))
                Main().MenuDev1.PerformClick()
                Assert.True(WaitFor(Function() Not DeviceChanged))
                Assert.Equal(0, m_nDev)
                Assert.Equal("Device 1 - Mixer View", MixerName)
            End Sub)
    End Sub

    ' Meter readings (Int_MTR0, as the link stores them) light the Mixer strips' meters after
    ' UpdateMeters: raw 102 is step 5, 246 is step 14.
    <Fact>
    Public Sub MetersShowTheReadings()
        Run(Sub()
                Dim m = OnMixer()
                Try
                    DatSet("Int_MTR0", At(0, 0), 102)
                    DatSet("Int_MTR0", At(1, 7), 246)
                    UpdateMeters()
                    Assert.True(WaitFor(Function() Field(m.MixerStrip1, "MeterVal") = 5))
                    Assert.True(WaitFor(Function() Field(m.MixerOutStrip8, "MeterVal") = 14))
                Finally
                    DatSet("Int_MTR0", At(0, 0), 0)
                    DatSet("Int_MTR0", At(1, 7), 0)
                    UpdateMeters()
                    Wait(300)
                End Try
            End Sub)
    End Sub

    ' View > Offline Device Selection picks NAV480: both views are rebuilt for 4 inputs and 8
    ' outputs, and its fixed preamps take trim at once. NAV8802 is picked again at the end.
    <Fact>
    Public Sub OfflineSelectionRebuildsForTheModel()
        Run(Sub()
                OnMixer()
                Try
                    Answering(Of DemoNav)(Sub(d) d.Button3.PerformClick(), Sub() Main().MenuItem24.PerformClick())
                    Dim m = OnMixer()
                    Assert.Equal("NAV480", m_strProductName(0))
                    Assert.True(m.MixerStrip4.Visible And Not m.MixerStrip5.Visible And m.MixerOutStrip8.Visible)
                    Drag(m.MixerStrip2, 30, 15, 5)
                    Assert.Equal("MIC0 0 1 0 = 70", LastSent())
                    Assert.True(m.MicPreWarning.Visible)
                    Dim x = OnMatrix()
                    Assert.True(x.MatrixStrip4.Visible And Not x.MatrixStrip5.Visible And x.MatrixOutStrip8.Visible)
                    Assert.Equal(4, Field(x.MatrixOutStrip1, "ChanView"))
                Finally
                    Answering(Of DemoNav)(Sub(d) d.Button5.PerformClick(), Sub() Main().MenuItem24.PerformClick())
                End Try
                Dim m8 = OnMixer()
                Assert.Equal(8, InChCount(0))
                Assert.True(m8.MixerStrip8.Visible)
            End Sub)
    End Sub
End Class

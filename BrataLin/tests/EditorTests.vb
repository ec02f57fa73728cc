''' <summary>
''' The channel editors, each opened as a user opens it from the program's start: a strip button of
''' the Mixer or Matrix view, the Groups button or a Function menu item.
''' </summary>
Public Class EditorTests

    ' Delay: DLY on input strip 2 and on output strip 3; +, polarity, a typed value and reopening.
    <Fact>
    Public Sub DelayShowsEditsAndQueuesTheChannelsDelay()
        Run(Sub()
                Start()
                DatSet("Int_DLY3", SetTarget(-1, 0, 0, 1, 0), 960)
                Dim d As Delay = OpenDelay(Mixerfrm.MixerStrip2)
                Shows(d.DelayControl2.DelayText, "010.000 mS")
                SendClear()
                Click(d.DelayControl2.plus)
                Assert.Equal(961, DatGet("Int_DLY3", SetTarget(-1, 0, 0, 1, 0)))
                Assert.True(Sent("DLY3", 0, 1, 961))
                Click(d.DelayControl2.PolBtn)
                Assert.Equal(1, DatGet("Int_POL0", SetTarget(-1, 0, 0, 1, 0)))
                Assert.True(Sent("POL0", 0, 1, 1))
                d.Close()
                Assert.False(DelayOpen)

                DatSet("Int_DLY3", SetTarget(-1, 0, 1, 2, 0), 480)
                d = OpenDelay(Mixerfrm.MixerOutStrip3)
                Shows(d.DelayControl11.DelayText, "005.000 mS")
                d.DelayControl11.DelayMeters.Text = "3.46875"
                Key(d.DelayControl11.DelayMeters, ChrW(13))
                Assert.Equal(960, DatGet("Int_DLY3", SetTarget(-1, 0, 1, 2, 0)))
                Assert.Equal("010.000 mS", d.DelayControl11.DelayText.Text)
                d.Close()
            End Sub)
    End Sub

    ' A typed delay past the device's range is stored at the range's top and shown so on the next tick.
    <Fact>
    Public Sub DelayTypedPastTheRangeIsStoredAndShownAtItsTop()
        Run(Sub()
                Start()
                Dim d As Delay = OpenDelay(Mixerfrm.MixerStrip1)
                d.DelayControl1.DelayText.Text = "999"
                Key(d.DelayControl1.DelayText, ChrW(13))
                Assert.Equal(62400, DatGet("Int_DLY3", SetTarget(-1, 0, 0, 0, 0)))
                Shows(d.DelayControl1.DelayText, "650.000 mS")
                d.Close()
            End Sub)
    End Sub

    ' Compressor: COMP on input strip 2, typed threshold and ratio and a release below the range,
    ' closed, then COMP on output 1.
    <Fact>
    Public Sub CompressorOpensOnTheStripsChannelAndQueuesItsEdits()
        Run(Sub()
                Start()
                DatSet("Int_CMX0", SetTarget(-1, 0, 0, 1, 0), 1)
                Dim c As Compressor = OpenComp(Mixerfrm.MixerStrip2)
                Assert.EndsWith("Input 2", c.Text)
                Assert.Equal("2", c.Ratiolbl.Text)
                SendClear()
                c.Threshlbl.Text = "-10"
                Press(c.Threshlbl, Keys.Enter)
                c.Ratiolbl.Text = "4"
                Press(c.Ratiolbl, Keys.Enter)
                Assert.Equal(20, DatGet("Int_CMT0", SetTarget(-1, 0, 0, 1, 0)))
                Assert.True(Sent("CMT0", 0, 1, 20))
                Assert.True(Sent("CMX0", 0, 1, 3))
                Shows(c.Threshlbl, "-10.0")
                Shows(c.Ratiolbl, "4")
                c.Rellbl.Text = "-5"
                Press(c.Rellbl, Keys.Enter)
                Assert.Equal(0, DatGet("Int_CMR0", SetTarget(-1, 0, 0, 1, 0)))
                ' A device report of the release alone shows it with the attack read before.
                UpsyncLoadedCompressor(0) = False
                Assert.True(WaitFor(Function() UpsyncLoadedCompressor(0)))
                Wait(200)
                Dim strRelease As String = c.RelX.Text
                SetUpdate("CMR0")
                Assert.True(WaitFor(Function() (UpdateComp(0) And &H20000) = 0))
                Assert.Equal(strRelease, c.RelX.Text)
                c.Close()
                Assert.False(CompOpen)

                c = OpenComp(Mixerfrm.MixerOutStrip1)
                Assert.EndsWith("Output 1", c.Text)
                Assert.False(c.Button2.Visible)
                c.Close()
            End Sub)
    End Sub

    ' A click on the first output's control button puts it in control, and the gain-reduction
    ' meter follows the CME0 reading of the channel in control.
    <Fact>
    Public Sub CompressorOutputButtonTakesControlAndTheMeterReadsCME0()
        Run(Sub()
                Start()
                Dim c As Compressor = OpenComp(Mixerfrm.MixerOutStrip2)
                Click(c.OV1)
                Click(c.Button17)
                Assert.Equal(8, Chan)
                Assert.EndsWith("Output 1", c.Text)
                Assert.Equal(8, GRChannel)
                DatSet("Int_CME0", SetTarget(-1, 0, 1, 0, 0), 250)
                UpdateCompMeter = True
                Shows(c.GRbox, "5")
                c.Close()
            End Sub)
    End Sub

    ' Gainfrm: MIX on output strip 2 shows that output's inputs, a typed gain and a mute are
    ' queued, the output selector moves to output 4, and Clear All turns its inputs off.
    <Fact>
    Public Sub GainfrmShowsTheOutputsMixAndQueuesItsEdits()
        Run(Sub()
                Start()
                DatSet("Int_MIX0", SetTarget(-1, 0, 1, 1, 2), 120)
                Dim g As Gainfrm = OpenGain(Mixerfrm.MixerOutStrip2)
                Assert.EndsWith("Output 2", g.Text)
                Shows(g.Gain3, "-10.25 dB")
                SendClear()
                g.Gain3.Text = "-6"
                Press(g.Gain3, Keys.Enter)
                Assert.Equal(137, DatGet("Int_MIX0", SetTarget(-1, 0, 1, 1, 2)))
                Assert.True(Sent("MIX0", 1, 1, 137, 2))
                DatSet("Int_MIX0", SetTarget(-1, 0, 1, 1, 4), 100)
                Click(g.mute5)
                Assert.Equal(0, DatGet("Int_MIX0", SetTarget(-1, 0, 1, 1, 4)))
                Shows(g.Gain5, "OFF")

                DatSet("Int_MIX0", SetTarget(-1, 0, 1, 3, 0), 161)
                Click(g.ChanSel4)
                Assert.EndsWith("Output 4", g.Text)
                Assert.Equal("Out 4", g.ChanSel4.Text)
                Shows(g.Gain1, "0.00 dB")
                Click(g.MuteAll)
                Assert.Equal(0, DatGet("Int_MIX0", SetTarget(-1, 0, 1, 3, 0)))
                g.Close()
                Assert.False(GainOpen)
            End Sub)
    End Sub

    ' A gain typed below the scale is stored as OFF, and Enter on that OFF keeps it off.
    <Fact>
    Public Sub GainfrmGainTypedBelowTheScaleTurnsTheInputOff()
        Run(Sub()
                Start()
                DatSet("Int_MIX0", SetTarget(-1, 0, 1, 0, 6), 100)
                Dim g As Gainfrm = OpenGain(Mixerfrm.MixerOutStrip1)
                g.Gain7.Text = "-60"
                Press(g.Gain7, Keys.Enter)
                Assert.Equal(0, DatGet("Int_MIX0", SetTarget(-1, 0, 1, 0, 6)))
                Shows(g.Gain7, "OFF")
                Press(g.Gain7, Keys.Enter)
                Assert.Equal(0, DatGet("Int_MIX0", SetTarget(-1, 0, 1, 0, 6)))
                g.Close()
            End Sub)
    End Sub

    ' GainMatrix from the Matrix view: F8 shows the inputs' levels, a typed gain, a mute and a
    ' polarity are queued, and text with no number keeps the level; F9 reopens it on the outputs,
    ' named as outputs, where a gain typed past +15 dB is stored at the top of the level's range.
    <Fact>
    Public Sub GainMatrixShowsTheSidesLevelsAndQueuesItsEdits()
        Run(Sub()
                Start()
                Click(Mixerfrm.Matrix)
                Try
                    Assert.True(WaitFor(Function() Matrixfrm.Visible))
                    DatSet("Int_LVL0", SetTarget(-1, 0, 0, 4, 0), 120)
                    Dim g As GainMatrix = OpenGainMatrix(Keys.F8)
                    Assert.EndsWith("Input Gain Control", g.Text)
                    Shows(g.Gain5, "-10.00 dB")
                    SendClear()
                    g.Gain5.Text = "-6"
                    Press(g.Gain5, Keys.Enter)
                    Assert.True(Sent("LVL0", 0, 4, 136))
                    g.Gain5.Text = "abc"
                    Press(g.Gain5, Keys.Enter)
                    Assert.Equal(136, DatGet("Int_LVL0", SetTarget(-1, 0, 0, 4, 0)))
                    DatSet("Int_MUT0", SetTarget(-1, 0, 0, 3, 0), 0)
                    Click(g.mute4)
                    Assert.True(Sent("MUT0", 0, 3, 1))
                    DatSet("Int_POL0", SetTarget(-1, 0, 0, 3, 0), 0)
                    Click(g.pol4)
                    Assert.True(Sent("POL0", 0, 3, 1))

                    DatSet("Int_LVL0", SetTarget(-1, 0, 1, 1, 0), 160)
                    g = OpenGainMatrix(Keys.F9)
                    Assert.EndsWith("Output Gain Control", g.Text)
                    Shows(g.Gain2, "0.00 dB")
                    Shows(g.Label2, "Out 2")
                    g.Gain2.Text = "30"
                    Press(g.Gain2, Keys.Enter)
                    Assert.Equal(DatMax("Int_LVL0") - 1, DatGet("Int_LVL0", SetTarget(-1, 0, 1, 1, 0)))
                    g.Close()
                    Assert.False(GainMatrixOpen)
                Finally
                    Click(Matrixfrm.MixerBtn)
                    WaitFor(Function() MixerOpen(m_nDev))
                End Try
            End Sub)
    End Sub

    ' InGroups from the Mixer's Groups button: a name and a delay link for group 1; with inputs 1
    ' and 2 in that group, a delay edit on input 1 is written to input 2 as well.
    <Fact>
    Public Sub InGroupsNameAndDelayLinkTakeEffectOnTheGroupsChannels()
        Run(Sub()
                Start()
                Dim saved As String = m_strLinkName(91)
                Try
                    WhenShown(Of InGroups)(Sub(f)
                                               f.TextBox1.Text = "Vox"
                                               If Not m_bLinkDelay(91) Then Click(f.D1)
                                               f.Close()
                                           End Sub)
                    Click(Mixerfrm.Groups)
                    Assert.Equal("Vox", m_strLinkName(91))
                    Assert.True(m_bLinkDelay(91))
                    Assert.Contains("Vox", Mixerfrm.MixerStrip1.cmb1.Items.Cast(Of Object).Select(Function(o) CStr(o)))
                    Mixerfrm.MixerStrip1.cmb1.SelectedIndex = 1
                    Mixerfrm.MixerStrip2.cmb1.SelectedIndex = 1

                    DatSet("Int_DLY3", SetTarget(-1, 0, 0, 0, 0), 100)
                    Dim d As Delay = OpenDelay(Mixerfrm.MixerStrip1)
                    Shows(d.DelayControl1.DelayText, "001.042 mS")
                    SendClear()
                    Click(d.DelayControl1.plus)
                    Assert.Equal(101, DatGet("Int_DLY3", SetTarget(-1, 0, 0, 1, 0)))
                    Assert.True(Sent("DLY3", 0, 1, 101))
                    d.Close()
                Finally
                    Mixerfrm.MixerStrip1.cmb1.SelectedIndex = 0
                    Mixerfrm.MixerStrip2.cmb1.SelectedIndex = 0
                    m_bLinkDelay(91) = False
                    m_strLinkName(91) = saved
                End Try
            End Sub)
    End Sub

    ' Renaming a group while the next one is named is refused: a message, then the stored name is
    ' shown again, here a name that came with the setup rather than from this dialog.
    <Fact>
    Public Sub InGroupsRefusedRenameShowsTheStoredNameAgain()
        Dim shown As String = Nothing
        m_strLinkName(91) = "Keys"
        m_strLinkName(92) = "Horns"
        Try
            Dim ex = Assert.Throws(Of Exception)(
                Sub() Run(Sub()
                              Start()
                              WhenShown(Of InGroups)(Sub(f)
                                                         f.TextBox1.Text = "Drums"
                                                         shown = f.TextBox1.Text
                                                         f.Close()
                                                     End Sub)
                              Click(Mixerfrm.Groups)
                          End Sub))
            Assert.Contains("Message box", ex.Message)
            Assert.Equal("Keys", shown)
            Assert.Equal("Keys", m_strLinkName(91))
        Finally
            m_strLinkName(91) = ""
            m_strLinkName(92) = ""
            Run(Sub()
                    WhenShown(Of InGroups)(Sub(f) f.Close())
                    Click(Mixerfrm.Groups)
                End Sub)
        End Try
    End Sub

    ' A group name the setup no longer holds (Reset All clears them) is not offered to the strips
    ' after the dialog, though this dialog named it earlier.
    <Fact>
    Public Sub InGroupsOffersOnlyTheNamesTheSetupHolds()
        Run(Sub()
                Start()
                WhenShown(Of InGroups)(Sub(f)
                                           f.TextBox1.Text = "Old"
                                           f.Close()
                                       End Sub)
                Click(Mixerfrm.Groups)
                Assert.Contains("Old", Mixerfrm.MixerStrip1.cmb1.Items.Cast(Of Object).Select(Function(o) CStr(o)))
                m_strLinkName(91) = ""
                WhenShown(Of InGroups)(Sub(f) f.Close())
                Click(Mixerfrm.Groups)
                Assert.DoesNotContain("Old", Mixerfrm.MixerStrip1.cmb1.Items.Cast(Of Object).Select(Function(o) CStr(o)))
            End Sub)
    End Sub

    ' Copy from Function > Copy: gain and delay of input 1 onto input 4, then output 2's mute onto
    ' output 5, each queued; copying with no function chosen is refused.
    <Fact>
    Public Sub CopyWritesTheChosenFunctionsToTheDestinationChannels()
        Dim f As Copy = Nothing
        Dim ex = Assert.Throws(Of Exception)(
            Sub() Run(Sub()
                          Start()
                          DatSet("Int_LVL0", SetTarget(-1, 0, 0, 0, 0), 111)
                          DatSet("Int_DLY3", SetTarget(-1, 0, 0, 0, 0), 333)
                          Main().MenuItem6.PerformClick()
                          f = OpenForm(Of Copy)()
                          Click(f.b1) : Click(f.b17) : Click(f.Gainbtn) : Click(f.Dlybtn)
                          Click(f.b33) : Click(f.b52)
                          SendClear()
                          Click(f.btnCopy)
                      End Sub))
        Assert.Contains("Message box", ex.Message)
        Run(Sub()
                Assert.Equal(111, DatGet("Int_LVL0", SetTarget(-1, 0, 0, 3, 0)))
                Assert.Equal(333, DatGet("Int_DLY3", SetTarget(-1, 0, 0, 3, 0)))
                Assert.True(Sent("LVL0", 0, 3, 111))
                Assert.True(Sent("DLY3", 0, 3, 333))
                f.Close()
            End Sub)

        ex = Assert.Throws(Of Exception)(
            Sub() Run(Sub()
                          DatSet("Int_MUT0", SetTarget(-1, 0, 1, 1, 0), 1)
                          DatSet("Int_MUT0", SetTarget(-1, 0, 1, 4, 0), 0)
                          Main().MenuItem6.PerformClick()
                          f = OpenForm(Of Copy)()
                          Click(f.b1) : Click(f.b26) : Click(f.b33) : Click(f.b61)
                          Click(f.btnCopy)
                      End Sub))
        Assert.Contains("Message box", ex.Message)
        ex = Assert.Throws(Of Exception)(
            Sub() Run(Sub()
                          Click(f.Mutebtn)
                          Click(f.btnCopy)
                      End Sub))
        Assert.Contains("Message box", ex.Message)
        Run(Sub()
                Assert.Equal(1, DatGet("Int_MUT0", SetTarget(-1, 0, 1, 4, 0)))
                f.Close()
            End Sub)
    End Sub

    ' NewLink from Function > Link: two links written to Config on OK and shown again on reopening;
    ' Cancel drops an edit.
    <Fact>
    Public Sub NewLinkWritesTheLinksToConfigAndCancelDropsEdits()
        Run(Sub()
                Start()
                Main().MenuItem5.PerformClick()
                Dim f As NewLink = OpenForm(Of NewLink)()
                Find(f, "textBoxName").Text = "Front"
                Find(f, "comboBoxMod").Text = "LVL0"
                CType(Find(f, "comboBoxDev1"), ComboBox).SelectedIndex = 1
                CType(Find(f, "comboBoxCh1"), ComboBox).SelectedIndex = 2
                CType(Find(f, "comboBoxLink"), ComboBox).SelectedIndex = 1
                Find(f, "textBoxName").Text = "Rear"
                CType(Find(f, "checkBoxEnable"), CheckBox).Checked = True
                Click(Find(f, "OK"))
                f.Close()
                Assert.Equal("Front", Config.GetParamStr("Str_LinkName", 0))
                Assert.Equal(2, Config.GetParamInt("Int_LinkCh1", 0))
                Assert.Equal("Rear", Config.GetParamStr("Str_LinkName", 1))
                Assert.Equal(1, Config.GetParamInt("Int_LinkEnable", 1))

                Main().MenuItem5.PerformClick()
                f = OpenForm(Of NewLink)()
                Assert.Equal("Front", Find(f, "textBoxName").Text)
                Assert.Equal("LVL0", Find(f, "comboBoxMod").Text)
                CType(Find(f, "comboBoxLink"), ComboBox).SelectedIndex = 1
                Assert.Equal("Rear", Find(f, "textBoxName").Text)
                Find(f, "textBoxName").Text = "Side"
                Click(Find(f, "Cancel"))
                Assert.Equal("Rear", Config.GetParamStr("Str_LinkName", 1))
            End Sub)
    End Sub

    ' Preferences: units and a typed temperature; reopened in Fahrenheit it shows the same
    ' temperature; a temperature out of range is refused with the program's message.
    <Fact>
    Public Sub PrefsKeepTheTemperatureAcrossReopeningAndRefuseOutOfRange()
        Run(Sub()
                Start()
                Dim p As Prefs = OpenPrefs()
                Click(p.Button2)
                Assert.Equal(1, m_nUnitDelay)
                Click(p.Button7)
                p.TextBox1.Text = "25"
                Key(p.TextBox1, ChrW(13))
                Click(p.Button6)
                Assert.Equal("77", p.TextBox1.Text)
                Click(p.Button8)
                Assert.False(PreferencesOpen)
                p = OpenPrefs()
                Assert.Equal("77", p.TextBox1.Text)
                Assert.Equal(25.0, CDbl(m_nTemp), 3)
                p.Close()
            End Sub)
        Dim ex = Assert.Throws(Of Exception)(
            Sub() Run(Sub()
                          Dim p As Prefs = OpenPrefs()
                          Click(p.Button7)
                          p.TextBox1.Text = "60"
                          Key(p.TextBox1, ChrW(13))
                          p.Close()
                      End Sub))
        Assert.Contains("Message box", ex.Message)
        ' Refused entries, in Celsius, in Fahrenheit and empty, show the last accepted temperature.
        Run(Sub()
                Dim p As Prefs = OpenPrefs()
                p.TextBox1.Text = "25"
                Key(p.TextBox1, ChrW(13))
                p.TextBox1.Text = "60"
                Key(p.TextBox1, ChrW(13))
                Assert.Equal("25", p.TextBox1.Text)
                Click(p.Button6)
                p.TextBox1.Text = "200"
                Key(p.TextBox1, ChrW(13))
                Assert.Equal("77", p.TextBox1.Text)
                p.TextBox1.Text = ""
                Key(p.TextBox1, ChrW(13))
                Assert.Equal("77", p.TextBox1.Text)
                Assert.Equal(25.0, CDbl(m_nTemp), 3)
                Assert.Equal(3, TakeBoxes())
                Click(p.Button7)
                p.Close()
            End Sub)
    End Sub

    ' Opening the editors the way their buttons do, and driving their controls.
    ' Also lets the program run the timer ticks that windows closed by earlier tests left queued.
    Private Shared Sub Start()
        StartDesign()
        Assert.True(WaitFor(Function() Mixerfrm IsNot Nothing AndAlso Mixerfrm.Visible))
        Wait(200)
    End Sub

    ' Strip buttons, top down: input strips EQ, FBX, DLY, COMP; output strips EQ, XOVR, DLY, COMP, MIX.
    Private Shared Sub StripClick(ByVal strip As Control, ByVal n As Integer)
        Dim y() As Integer = Field(strip, "ButtonLocationY")
        Fire(strip, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, strip.Width \ 2, y(n) + 3, 0))
    End Sub

    Private Shared Function OpenDelay(ByVal strip As Control) As Delay
        StripClick(strip, 2)
        Assert.True(WaitFor(Function() DelayOpen AndAlso NewMDIChildDelay.Visible))
        Return NewMDIChildDelay
    End Function

    Private Shared Function OpenComp(ByVal strip As Control) As Compressor
        StripClick(strip, 3)
        Assert.True(WaitFor(Function() CompOpen AndAlso NewMDIChildComp.Visible))
        Return NewMDIChildComp
    End Function

    Private Shared Function OpenGain(ByVal strip As Control) As Gainfrm
        StripClick(strip, 4)
        Assert.True(WaitFor(Function() GainOpen AndAlso NewMDIChildGainfrm.Visible))
        Return NewMDIChildGainfrm
    End Function

    Private Shared Function OpenGainMatrix(ByVal k As Keys) As GainMatrix
        Press(Matrixfrm, k)
        Assert.True(WaitFor(Function() GainMatrixOpen AndAlso NewMDIChildGainMatrix.Visible))
        Return NewMDIChildGainMatrix
    End Function

    Private Shared Function OpenPrefs() As Prefs
        Main().MenuItem33.PerformClick()
        Return OpenForm(Of Prefs)()
    End Function

    ' Runs the action on a form of type T once it is up, e.g. a dialog the next click shows.
    Private Shared Sub WhenShown(Of T As Form)(ByVal action As Action(Of T))
        Dim tm As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub()
                                Dim f As T = OpenForm(Of T)()
                                If f IsNot Nothing AndAlso f.Visible Then
                                    tm.Stop()
                                    action(f)
                                End If
                            End Sub
        tm.Start()
    End Sub

    ' Waits for the control to show the text, and fails with what it shows instead.
    Private Shared Sub Shows(ByVal c As Control, ByVal text As String)
        WaitFor(Function() c.Text = text, 5000)
        Assert.Equal(text, c.Text)
    End Sub

    Private Shared Sub Key(ByVal c As Control, ByVal ch As Char)
        Fire(c, "OnKeyPress", New KeyPressEventArgs(ch))
    End Sub

    Private Shared Sub Press(ByVal c As Control, ByVal k As Keys)
        Fire(c, "OnKeyDown", New KeyEventArgs(k))
    End Sub

    ' True if one queued record carries this command, side, channel, data (and element).
    Private Shared Function Sent(ByVal cmd As String, ByVal io As Integer, ByVal ch As Integer, ByVal dat As Integer, Optional ByVal aux As Integer = 0) As Boolean
        For i As Integer = 0 To strPortCmd.Count - 1
            If strPortCmd(i) = cmd AndAlso nPortIO(i) = io AndAlso nPortCh(i) = ch AndAlso nPortAux(i) = aux AndAlso nPortDat(i) = dat Then Return True
        Next
        Return False
    End Function
End Class

''' <summary>
''' Drives the program's windows as a user would, checking the shared globals each one writes. Every
''' test runs inside Run after StartDesign, opens a window from its menu item or constructor and
''' presses its buttons with PerformClick, or with raised mouse events for the fader. Bad entries
''' are checked by expecting one message box from TakeBoxes, and good ones by reading back the
''' per-device arrays indexed by m_nDev. Tests that change settings other tests see (baud rate,
''' group and link names, fader level) put them back before returning.
''' </summary>
Public Class FaderTests
    ' Raises the knob's own mouse events, as a drag by the user does.
    Friend Shared Sub Drag(ByVal f As Fader, ByVal nDy As Integer)
        ' Presses at (5,5), moves nDy pixels and releases there, so a negative nDy drags the knob
        ' upward.
        Fire(f.Knob, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Fire(f.Knob, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 5, 5 + nDy, 0))
        Fire(f.Knob, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5 + nDy, 0))
    End Sub

    ' Dragging a gain fader to the top gives +15 dB; the window shows it and the level is queued.
    <Fact>
    Public Sub DraggingAGainFaderSetsAndSendsTheLevel()
        Run(Sub()
                StartDesign()
                ' Offline: nothing takes the queued writes off to a link.
                Main().CommTimer.Enabled = False
                Wait(100)
                Chan = 0
                ' The Tag carries the current device number into the window.
                Dim w As New GainMatrix With {.Tag = m_nDev}
                w.Show()
                ' Empties the command queue so the check on strPortCmd below sees only the drag's
                ' writes.
                SendClear()
                ' Dragging 500 pixels up goes past the track, so the knob stops at the top (Top =
                ' 0).
                Drag(w.Fader3, -500)
                Assert.Equal(0, w.Fader3.Knob.Top)
                Assert.Equal("15.00 dB", w.Gain3.Text)
                ' Fader3 is channel 2, zero-based; its stored level at the top is 220, which the
                ' window shows as 15.00 dB.
                Assert.Equal(220, DatGet("Int_LVL0", SetTarget(-1, m_nDev, 0, 2, 0)))
                Assert.Contains("LVL0", strPortCmd.Cast(Of String))
                ' Setting 0 sends the knob to the bottom of the track (Top = Height -
                ' Knob.Height), undoing the drag.
                w.Fader3.SetValue(0) = 0
                Assert.Equal(w.Fader3.Height - w.Fader3.Knob.Height, w.Fader3.Knob.Top)
                w.Close()
            End Sub)
    End Sub
End Class

Public Class FormTests
    <Fact>
    Public Sub AboutShowsTheVersionAndOpensAgainAfterClosing()
        Run(Sub()
                StartDesign()
                Main().MenuItem34.PerformClick()
                Dim a As About = OpenForm(Of About)()
                Assert.Contains(strVersion, a.Label2.Text)
                Main().MenuItem34.PerformClick()
                ' A second click while About is open brings up no second copy.
                Assert.Equal(1, Application.OpenForms.OfType(Of About).Count)
                a.Button1.PerformClick()
                Assert.False(AboutOpen)
            End Sub)
    End Sub

    <Fact>
    Public Sub ConnectFailedHoldsFormOneWhileOpen()
        Run(Sub()
                StartDesign()
                Forms.ConnectFailed.Show()
                Assert.True(CFOpen)
                Forms.ConnectFailed.Button1.PerformClick()
                Assert.False(CFOpen)
            End Sub)
    End Sub

    <Fact>
    Public Sub BaudRatePicksTheSerialSpeed()
        Run(Sub()
                StartDesign()
                Main().MenuItem43.PerformClick()
                Assert.Equal("115200", Forms.BaudRate.ComboBox1.SelectedItem)
                Forms.BaudRate.ComboBox1.SelectedItem = "38400"
                Forms.BaudRate.Button1.PerformClick()
                Assert.Equal(38400, CommBaudRate)
                ' Restores the 115200 default so later tests start from the same speed.
                CommBaudRate = 115200
            End Sub)
    End Sub

    <Fact>
    Public Sub OutputGroupNamesMustRunFromTheTop()
        Run(Sub()
                StartDesign()
                Dim f As New Inputfrm
                f.Show()
                f.TextBox1.Text = "Zones"
                ' A third group name with the second left blank is refused with one message box.
                f.TextBox3.Text = "Bar"
                f.Button1.PerformClick()
                Assert.Equal(1, TakeBoxes())
                f.TextBox2.Text = "Hall"
                f.Button1.PerformClick()
                Assert.Equal("Hall", GroupName(1))
                ' Group i is also kept as link name 81 + i, so group 2 ("Bar") lands at index 83;
                ' the loop clears all eight.
                Assert.Equal("Bar", m_strLinkName(83))
                For i As Integer = 0 To 7
                    GroupName(i) = "" : m_strLinkName(81 + i) = ""
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub MicPreampsAndDigitalIOKeepTheTickedInputs()
        Run(Sub()
                StartDesign()
                Main().MenuItem36.PerformClick()
                ' Toggling rather than setting makes the check hold whatever the saved state was:
                ' CheckBox3 maps to index 2, and 1 - nWas is the flipped value.
                Forms.MicPre.CheckBox3.Checked = Not Forms.MicPre.CheckBox3.Checked
                Dim nWas As Integer = MicPreVal(m_nDev, 2)
                Forms.MicPre.Button1.PerformClick()
                Assert.Equal(1 - nWas, MicPreVal(m_nDev, 2))
                Main().MenuItem37.PerformClick()
                ' CheckBox8 maps to index 7 of the device's digital I/O values.
                Forms.DigitalIO.CheckBox8.Checked = Not Forms.DigitalIO.CheckBox8.Checked
                nWas = DigitalIOVal(m_nDev, 7)
                Forms.DigitalIO.Button1.PerformClick()
                Assert.Equal(1 - nWas, DigitalIOVal(m_nDev, 7))
            End Sub)
    End Sub

    <Fact>
    Public Sub EthernetSettingsTakeFourBytesAnAddress()
        Run(Sub()
                StartDesign()
                Main().MenuItem38.PerformClick()
                ' 300 does not fit in a byte, so the address is refused.
                Forms.Enet.TextBox1.Text = "10.0.300.1"
                Forms.Enet.Button1.PerformClick()
                Assert.Equal(1, TakeBoxes())
                Forms.Enet.TextBox1.Text = "10.0.3.1"
                Forms.Enet.Button1.PerformClick()
                Assert.Equal(3, EnetSetupVal(m_nDev, 2))
            End Sub)
    End Sub

    <Fact>
    Public Sub WallPanelSetupTakesWholeNumbers()
        Run(Sub()
                StartDesign()
                Main().MenuItem39.PerformClick()
                Forms.WPSetup.TextBox2.Text = "x"
                Forms.WPSetup.Button1.PerformClick()
                Assert.Equal(1, TakeBoxes())
                Forms.WPSetup.TextBox2.Text = "5"
                Forms.WPSetup.Button1.PerformClick()
                Assert.Equal(5, WPSetupVal(m_nDev, 1))
            End Sub)
    End Sub

    <Fact>
    Public Sub SetDeviceNumberStartsAtTheCurrentDevice()
        Run(Sub()
                StartDesign()
                Main().MenuItem40.PerformClick()
                Assert.Equal(m_nDev, Forms.SetDevice.ComboBox1.SelectedIndex)
                Forms.SetDevice.Button2.PerformClick()
            End Sub)
    End Sub

    <Fact>
    Public Sub HelpMenusOpenTheirTexts()
        Run(Sub()
                StartDesign()
                Main().MenuItem41.PerformClick()
                Main().MenuItem42.PerformClick()
                ' And, not AndAlso, evaluates both Visible checks.
                Assert.True(Forms.EnetHelp.Visible And Forms.DevNumHelp.Visible)
                Forms.EnetHelp.Close()
                Forms.DevNumHelp.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub LinkOpensTheLinkEditorAndCancelKeepsNoEdit()
        Run(Sub()
                StartDesign()
                Main().MenuItem5.PerformClick()
                Dim f As NewLink = OpenForm(Of NewLink)()
                ' searchAllChildren finds the name box inside nested containers; after Cancel the
                ' stored link name must not be the typed text.
                f.Controls.Find("textBoxName", True)(0).Text = "Changed"
                f.Cancel.PerformClick()
                Assert.Null(OpenForm(Of NewLink)())
                Assert.NotEqual("Changed", Config.GetParamStr("Str_LinkName", 0))
            End Sub)
    End Sub
End Class

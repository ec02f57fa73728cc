Public Class ChannelStripTests
    ' The channel strip's mute button toggles and reports its state through MuteClick.
    <Fact>
    Public Sub MuteClickReportsTheToggledState()
        Run(Sub()
                Dim strip As New MixerChannel.ChanStripInput
                Dim got As New List(Of Integer)
                AddHandler strip.MuteClick, Sub(nIndex, nVal) got.Add(nVal)
                Dim mute As Control = strip.Controls.Find("MUTE", True)(0)
                Click(mute)
                Click(mute)
                Assert.Equal(New Integer() {1, 0}, got.ToArray())
            End Sub)
    End Sub

    ' NONE stays group 0 whether the host adds its groups before the strip loads, or clears them
    ' first as a host does when it fills the list again.
    <Fact>
    Public Sub GroupsAddedBeforeLoadKeepNoneFirst()
        Run(Sub()
                Dim added As New MixerChannel.ChanStripInput
                added.set_AddGroup("A", Nothing)
                Dim cleared As New MixerChannel.ChanStripInput
                cleared.ClearGroups = Nothing
                cleared.set_AddGroup("A", Nothing)
                Using f As New Form
                    f.Controls.Add(added)
                    f.Controls.Add(cleared)
                    f.Show()
                    For Each strip As Control In f.Controls
                        Dim groups As ComboBox = strip.Controls.Find("Cmb1", True)(0)
                        Assert.Equal(New Object() {"NONE", "A"}, groups.Items.Cast(Of Object).ToArray())
                        Assert.Equal("NONE", groups.Text)
                    Next
                End Using
            End Sub)
    End Sub

    ' A value the host sets after giving the fader its range puts the knob where dragging reads
    ' that value back.
    <Fact>
    Public Sub HostValueInASetRangeReadsBackFromTheKnob()
        Run(Sub()
                Dim strip As New MixerChannel.ChanStripInput
                Dim got As New List(Of Integer)
                AddHandler strip.valuechange, Sub(nIndex, nVal) got.Add(nVal)
                strip.set_min(20, Nothing)
                strip.set_max(120, Nothing)
                strip(70) = Nothing
                Dim knob As Control = strip.Controls.Find("Knob", True)(0)
                Fire(knob, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                Fire(knob, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 5, 5, 0))
                Assert.Equal(New Integer() {70}, got.ToArray())
            End Sub)
    End Sub
End Class

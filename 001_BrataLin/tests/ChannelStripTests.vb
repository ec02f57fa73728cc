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
End Class

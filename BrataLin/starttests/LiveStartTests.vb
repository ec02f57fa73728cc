Imports DeviceStandIn

Public Class LiveStartTests
    ' Welcome > Live with no device answering: Connect goes through ConnectFailed back to
    ' Setup, and the next Connect, with the device up by then, up-syncs and ends the start.
    <Fact>
    Public Sub ARefusedConnectGoesBackToSetupAndTheNextConnectUpSyncs()
        ' The device is created here but not started, so the first Connect, made through Welcome's
        ' Live, gets no answer and leads to ConnectFailed.
        Dim stand As New Device(0)
        Dim seen As New List(Of String)
        Run(Sub()
                ' Each pass acts on whichever window is visible. First pass: Live is clicked,
                ' Setup is seen and Connect fails. Second pass: ConnectFailed is seen, its button
                ' returns to Setup, and Setup is seen again. That gives three entries, and True
                ' ends the answering.
                Start(Function()
                          Dim w As Welcome = OpenForm(Of Welcome)()
                          If w IsNot Nothing AndAlso w.Visible Then Click(w.Live)
                          Dim f As ConnectFailed = OpenForm(Of ConnectFailed)()
                          If f IsNot Nothing AndAlso f.Visible Then
                              seen.Add("ConnectFailed")
                              stand.Start("127.0.0.21", 10001)
                              f.Button1.PerformClick()
                          End If
                          Dim s As Setup = OpenForm(Of Setup)()
                          If s Is Nothing OrElse Not s.Visible Then Return False
                          seen.Add("Setup")
                          s.RadioButton2.Checked = True
                          Address(s, 128, "127.0.0.21")
                          s.Connect.PerformClick()
                          Return seen.Count = 3
                      End Function)
                Assert.Equal({"Setup", "ConnectFailed", "Setup"}, seen.ToArray())
                ' The refused connection leaves exactly one box for TakeBoxes to take.
                Assert.Equal(1, TakeBoxes())
                Assert.True(WaitFor(Function() UpsyncDone(0)))
                ' The product name is filled from the device's replies during the up-sync.
                Assert.Equal("NAV8802", m_strProductName(0))
                Assert.True(Main().MenuItem1.Enabled)
                stand.Stop()
            End Sub)
    End Sub
End Class

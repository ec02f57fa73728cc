Imports DeviceStandIn

''' <summary>
''' Two stand-in devices in this process and a live link to them, made as a user does from the design
''' start: the Mixer's Matrix button, Connection > Setup, Ethernet, the addresses, Connect. Shared by
''' the live tests; when they are done the program goes back to design mode with the Mixer open.
''' </summary>
Public Class LiveLink
    Implements IDisposable
    Public Shared Stand As New Device(0), Stand2 As New Device(1)

    Public Sub New()
        Run(Sub()
                StartDesign()
                Assert.True(WaitFor(Function() Mixerfrm.Visible))
                If Not TCP.ClientIsConnected(0) Then
                    Stand.Start("127.0.0.1", 10001)
                    Stand2.Start("127.0.0.2", 10001)
                End If
                ' The first up-sync opens the view through the password gate; the Matrix avoids the
                ' "Mixer already open" note.
                Click(Mixerfrm.Controls.Find("Matrix", True)(0))
                Assert.True(WaitFor(Function() Matrixfrm.Visible))
                Dim answer As New System.Windows.Forms.Timer With {.Interval = 50}
                AddHandler answer.Tick, Sub()
                                            Dim s As Setup = OpenForm(Of Setup)()
                                            If s Is Nothing OrElse Not s.Visible Then Return
                                            answer.Stop()
                                            s.RadioButton2.Checked = True
                                            Address(s, 128, "127.0.0.1")
                                            Address(s, 124, "127.0.0.2")
                                            If m_bComOnline(1) = 0 Then s.Button2.PerformClick()
                                            s.Connect.PerformClick()
                                        End Sub
                answer.Start()
                Main().MenuItem18.PerformClick()
                m_nDev = 0
                Assert.True(WaitFor(Function() UpsyncDone(0)))
            End Sub)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Run(Sub()
                Main().MenuDev1.PerformClick()
                Click(Matrixfrm.Controls.Find("MixerBtn", True)(0))
                Assert.True(WaitFor(Function() Mixerfrm.Visible And MixerOpen(0)))
                ' Offline again with the start's data: no device answers, nothing queued.
                Stand.Stop()
                Stand2.Stop()
                Main().CommTimer.Enabled = False
                m_bLiveMode = 0
                bConnect = False
                nTxPtr = 0
                XmlDatOpen(0, True)
                XmlDatOpen(1, True)
            End Sub)
    End Sub
End Class

<CollectionDefinition("Live")>
Public Class LiveCollection
    Implements ICollectionFixture(Of LiveLink)
End Class

<Collection("Live")>
Public Class LiveTests
    ' An up-sync through Send and NewNavTimer brings the device's identity and state, and a
    ' write reaches the device's store.
    <Fact>
    Public Sub UpSyncReadsTheDeviceAndAWriteReachesIt()
        Dim stand = LiveLink.Stand
        Run(Sub()
                stand.DevName = Codes("STAGE LEFT", nDevNameLen)
                stand.Password = Codes("AB12", nPasswordLen)
                UpSync(0)
                Assert.True(WaitFor(Function() DatSys(0).GetParamStr("Str_Password", 0) = "AB12"))
                Assert.Equal("STAGE LEFT", Trim(DatSys(0).GetParamStr("Str_DevName", 0)))
                Assert.Equal("NAV8802", m_strProductName(0))
                Assert.Equal(8, InChCount(0))
                Assert.Equal(8, OutChCount(0))
                Send(True, "MUT0", 0, 0, 2, 0, 0, 1)
                Assert.True(WaitFor(Function() stand.Store.ContainsKey("MUT0 "" ") AndAlso stand.Store("MUT0 "" ") = 1))
                Send(True, "MUT0", 0, 0, 2, 0, 0, 0)
                stand.DevName = Codes("", nDevNameLen)
                stand.Password = Codes("", nPasswordLen)
                Assert.True(WaitFor(Function() stand.Store("MUT0 "" ") = 0))
            End Sub)
    End Sub

    ' Device 2 (Select Device, its icon) up-syncs a device with a password: a wrong one keeps LogOn
    ' up, the right one opens the view.
    <Fact>
    Public Sub WrongPasswordKeepsLogOnUpAndTheRightOneOpensTheView()
        Run(Sub()
                LiveLink.Stand2.Password = Codes("CD34", nPasswordLen)
                Main().MenuItem25.PerformClick()
                Click(Main().dev2)
                Assert.True(WaitFor(Function() m_nDev = 1 And UpsyncDone(1) And Trim(DatSys(1).GetParamStr("Str_Password", 0)) = "CD34"))
                Assert.Equal("NAV480", m_strProductName(1))
                Assert.Equal(4, InChCount(1))
                LaunchMain(1)
                Dim l As LogOn = OpenForm(Of LogOn)()
                l.TextBox1.Text = "CD33"
                l.Button1.PerformClick()
                l = OpenForm(Of LogOn)()
                Assert.NotNull(l)
                Assert.False(MatrixOpen(1))
                l.TextBox1.Text = "CD34"
                l.Button1.PerformClick()
                Assert.Null(OpenForm(Of LogOn)())
                Assert.True(MatrixOpen(1))
                ' A built-in master password opens nothing: LogOn asks for the device's own.
                m_strDevPassword(0) = "CD34"
                m_strUserPassword(0) = "MASTER_PASSWORD"
                Main().LaunchScreen()
                l = OpenForm(Of LogOn)()
                Assert.NotNull(l)
                l.TextBox1.Text = "CD34"
                l.Button1.PerformClick()
                m_strDevPassword(0) = Nothing
                TakeBoxes()
                m_strUserPassword(0) = ""
                LiveLink.Stand2.Password = Codes("", nPasswordLen)
                Main().MenuDev1.PerformClick()
            End Sub)
    End Sub

    ' A command the modules file lacks (DLY0; the delay is DLY3) is left out of its frame with the
    ' targets queued for it, so the write after it reaches its own channel; a channel given once
    ' for all of a frame's commands stays with them.
    <Fact>
    Public Sub ACommandTheModulesLackIsLeftOutWithItsTargets()
        Dim stand = LiveLink.Stand
        Dim Level As Func(Of Integer, Integer) = Function(ch) DeviceTests.Stored(stand.Store, DeviceTests.K("LVL0", 0, ch, 0))
        Dim saved As Dictionary(Of String, Integer)
        SyncLock stand
            saved = New Dictionary(Of String, Integer)(stand.Store)
            For ch As Integer = 3 To 6 : stand.Store(DeviceTests.K("LVL0", 0, ch, 0)) = 0 : Next
        End SyncLock
        Dim was As Integer() = Enumerable.Range(3, 4).Select(Function(ch) DatGet("Int_LVL0", SetTarget(-1, 0, 0, ch, 0))).ToArray()
        Try
            Run(Sub()
                    SendClear()
                    SendAdd("LVL0", 0, 0, 3, 0, 0, 100)
                    SendAdd("DLY0", 0, 0, 4, 0, 0, 100)
                    SendAdd("LVL0", 0, 0, 5, 0, 0, 100)
                    Send(True)
                    Assert.True(WaitFor(Function() Level(3) = 100 And Level(5) = 100))
                    Assert.Equal(0, Level(4))
                    DatSet("Int_LVL0", SetTarget(-1, 0, 0, 6, 0), 100)
                    SendClear()
                    strPortCmd.Add("DLY0") : strPortCmd.Add("LVL0")
                    nPortDev.Add(0) : nPortIO.Add(0) : nPortCh.Add(6) : nPortAux.Add(0) : nPortCol.Add(0)
                    Send(True)
                    Assert.True(WaitFor(Function() Level(6) = 100))
                End Sub)
        Finally
            Run(Sub()
                    For ch As Integer = 3 To 6 : DatSet("Int_LVL0", SetTarget(-1, 0, 0, ch, 0), was(ch - 3)) : Next
                End Sub)
            SyncLock stand
                stand.Store = saved
            End SyncLock
        End Try
    End Sub

    ' While the link is idle the program polls the device's meters, and the open view's
    ' strips take the readings.
    <Fact>
    Public Sub MetersFollowTheDevice()
        Run(Sub()
                Main().MenuDev1.PerformClick()
                Assert.True(WaitFor(Function() Matrixfrm.Visible))
                Assert.True(WaitFor(Function() CInt(Field(Matrixfrm.MatrixStrip1, "MeterVal")) > 0 And DatGet("Int_MTR0", SetTarget(-1, 0, 0, 0, 0)) > 22))
            End Sub)
    End Sub

    ' A name as the device keeps it: indexes into the program's character table, padded with spaces.
    Public Shared Function Codes(ByVal s As String, ByVal n As Integer) As Integer()
        Dim a(n - 1) As Integer
        For i As Integer = 0 To Len(s) - 1
            a(i) = InStr(strCharCode, s(i)) - 1
        Next
        Return a
    End Function
End Class

Imports DeviceStandIn

''' <summary>
''' The Program and Function menu jobs against the stand-in device 1, from their menu items.
''' </summary>
<Collection("Live")>
Public Class DeviceTests
    ''' <summary>
    ''' Every test shares this one device, so a value one test leaves in its stores is still there
    ''' in the next; the Collection attribute keeps these tests from running in parallel with each
    ''' other.
    ''' </summary>
    Private stand As Device = LiveLink.Stand

    <Fact>
    Public Sub RecallLoadsTheSlotAndShowsItsName()
        Run(Sub()
                ' Writes to the device's stores are made under the same lock that Stored reads
                ' them under.
                SyncLock stand
                    stand.SlotStore(4)(K("LVL0", 0, 5, 0)) = 200
                    stand.SlotName(4) = LiveTests.Codes("RECALL ME", nProgramNameLen)
                End SyncLock
                ' The new name is up-synced before the menu is clicked, so the recall list is
                ' filled with it; slot 4 is listed one-based as "5: RECALL ME".
                Sync(Function() Trim(DatSys(0).GetParamStr("Str_ProgName", 4)) = "RECALL ME")
                Main().MenuItem16.PerformClick()
                Dim f As ProgRecall = OpenForm(Of ProgRecall)()
                Assert.Equal("5: RECALL ME", Trim(f.Cmb1.Items(4)))
                f.Cmb1.SelectedIndex = 4
                f.Button1.PerformClick()
                ' The wait ends only when the recall's up-sync is done and level 200, stored in
                ' slot 4 at IO 0, channel 5, has reached the program's data.
                Assert.True(WaitFor(Function() UpsyncDone(0) And DatGet("Int_LVL0", SetTarget(-1, 0, 0, 5, 0)) = 200))
                Assert.Equal("Last Load: 5: RECALL ME", Trim(LastLoad))
            End Sub)
    End Sub

    ' A full 12-character name goes out and comes back in the recall list.
    <Fact>
    Public Sub SaveStoresTheSlotUnderItsName()
        Run(Sub()
                Main().MenuItem17.PerformClick()
                Dim f As ProgSave = OpenForm(Of ProgSave)()
                ' Index 5 is slot 5, which LastLoad shows one-based as program 6.
                f.Cmb1.SelectedIndex = 5
                f.TextBox1.Text = "Two Names 12"
                f.Button1.PerformClick()
                Assert.True(WaitFor(Function() Trim(DatSys(0).GetParamStr("Str_ProgName", 5)) = "Two Names 12"))
                ' The device keeps the name as codes of length nProgramNameLen, so a full
                ' 12-character name must come back unchanged.
                Assert.Equal(LiveTests.Codes("Two Names 12", nProgramNameLen), stand.SlotName(5))
                Assert.Equal("Last Load: 6: Two Names 12", LastLoad)
            End Sub)
    End Sub

    ' Slot 1 is the read-only default: a note and nothing sent. An empty name blanks the slot's name.
    <Fact>
    Public Sub SaveRefusesSlotOneAndStoresAnEmptyName()
        Run(Sub()
                stand.SlotName(6) = LiveTests.Codes("OLD", nProgramNameLen)
                Main().MenuItem17.PerformClick()
                Dim f As ProgSave = OpenForm(Of ProgSave)()
                f.Cmb1.SelectedIndex = 0
                ' Slot 0 only brings up a note: one box is answered with OK, and the form stays
                ' open.
                Assert.Equal(1, Answering("OK", "", Sub() f.Button1.PerformClick()))
                Assert.True(f.Visible)
                f.Cmb1.SelectedIndex = 6
                f.TextBox1.Text = ""
                f.Button1.PerformClick()
                ' An empty name leaves slot 6 with codes that sum to zero, and the up-sync must
                ' also finish so that DatSys can be checked.
                Assert.True(WaitFor(Function() stand.SlotName(6).Sum() = 0 And UpsyncDone(0)))
                Assert.Equal("", Trim(DatSys(0).GetParamStr("Str_ProgName", 6)))
            End Sub)
    End Sub

    ' Two files to slots 2 and 3, sent with their names; the list file keeps the names.
    <Fact>
    Public Sub DownloadAllSendsTheFilesToTheirSlots()
        Run(Sub()
                Dim dir As String = IO.Path.Combine(Application.StartupPath, "dump")
                IO.Directory.CreateDirectory(dir)
                ' Both files are copies of the startup settings, so their LVL0 at IO 1, channel 7
                ' is the default 160.
                For Each n In {"Hall", "Club"}
                    IO.File.Copy(IO.Path.Combine(Application.StartupPath, "NStartup_XM2040.ndat"), IO.Path.Combine(dir, n & ".ndat"), True)
                Next
                ' Deleting the list file first means the later open can only read the list saved
                ' by this test.
                IO.File.Delete(IO.Path.Combine(dir, "list.nlt"))
                SyncLock stand
                    ' The live store is set to 5 so that the 160 checked in slot 1 can only have
                    ' come from the downloaded file.
                    stand.Store(K("LVL0", 1, 7, 0)) = 5
                End SyncLock
                Main().MenuItem31.PerformClick()
                Dim f As ProgDump = OpenForm(Of ProgDump)()
                ' Buttons b2 and b3 each open a file dialog, which gets the path. Programs 2 and 3
                ' are device slots 1 and 2.
                Answering("", IO.Path.Combine(dir, "Hall.ndat"), Sub() f.b2.PerformClick())
                Answering("", IO.Path.Combine(dir, "Club.ndat"), Sub() f.b3.PerformClick())
                Answering("Yes", "", Sub() f.btnSend.PerformClick())
                Assert.Equal("Program Download Complete", f.lblProgress.Text)
                Assert.Equal(LiveTests.Codes("Hall", nProgramNameLen), stand.SlotName(1))
                Assert.Equal(LiveTests.Codes("Club", nProgramNameLen), stand.SlotName(2))
                Assert.Equal(160, Stored(stand.SlotStore(1), K("LVL0", 1, 7, 0)))
                ' The list is saved, Button33 is clicked, and the list is opened again; reading
                ' Club as program 2 shows the name came back from list.nlt.
                Answering("", IO.Path.Combine(dir, "list.nlt"), Sub() f.Button32.PerformClick())
                f.Button33.PerformClick()
                Answering("", IO.Path.Combine(dir, "list.nlt"), Sub() f.Button31.PerformClick())
                Assert.Equal("Club", m_strListProgram(2))
                f.Close()
            End Sub)
    End Sub

    ' Each slot is recalled, up-synced and saved as "Program N.ndat" beside the program.
    <Fact>
    Public Sub UploadAllSavesEachSlotAsAFile()
        Run(Sub()
                SyncLock stand
                    ' Slot 8 is saved one-based as "Program 9.ndat", and its level must show up in
                    ' that file's XML.
                    stand.SlotStore(8)(K("LVL0", 0, 6, 0)) = 123
                End SyncLock
                Answering("Yes", "", Sub() Main().MenuItem32.PerformClick())
                ' A cleared ProgramUpload shows the upload job has finished and is not left
                ' half-done.
                Assert.False(ProgramUpload)
                Dim s As String = IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, "Program 9.ndat"))
                Assert.Contains("<Int_LVL0>123</Int_LVL0>", s)
            End Sub)
    End Sub

    ' The defaults of the startup file are sent, ending in Down Sync OK.
    <Fact>
    Public Sub ResetAllSendsTheDefaults()
        Run(Sub()
                SyncLock stand
                    ' The live value is set away from the default, so the wait can only pass once
                    ' the reset has sent 160.
                    stand.Store(K("LVL0", 0, 3, 0)) = 9
                End SyncLock
                Answering("Yes", "", Sub() Main().MenuItem29.PerformClick())
                Assert.True(WaitFor(Function() StatusStr = "Down Sync OK" And Stored(stand.Store, K("LVL0", 0, 3, 0)) = 160))
            End Sub)
    End Sub

    ' The new name reaches the device and is shown after the next up-sync.
    <Fact>
    Public Sub DeviceNameIsSentAndComesBack()
        Run(Sub()
                Main().MenuItem8.PerformClick()
                Dim f As DeviceName = OpenForm(Of DeviceName)()
                f.n1.Text = "Main Hall"
                f.btnClose.PerformClick()
                ' Only the first 9 codes are compared, because "Main Hall" has 9 characters and
                ' the rest is padding.
                Assert.True(WaitFor(Function() stand.DevName.Take(9).SequenceEqual(LiveTests.Codes("Main Hall", 9))))
                ' The shown name is cleared first, so that only the up-sync can bring "Main Hall"
                ' back.
                DatSys(0).SetParamStr("Str_DevName", "", 0)
                Sync(Function() Trim(DatSys(0).GetParamStr("Str_DevName", 0)) = "Main Hall")
                ' The device's name is blanked again, so that later tests start without it.
                stand.DevName = LiveTests.Codes("", nDevNameLen)
            End Sub)
    End Sub

    ' Each online unit's row shows its own firmware version, as its up-sync left it.
    <Fact>
    Public Sub DeviceNameShowsEachUnitsVersion()
        Run(Sub()
                Dim was As String = FirmwareVersion(1)
                ' Unit index 1 is the second row (v2), while v1 keeps unit 0's version. The old
                ' value is put back in Finally even when an assert fails.
                FirmwareVersion(1) = "2.05"
                Try
                    Main().MenuItem8.PerformClick()
                    Dim f As DeviceName = OpenForm(Of DeviceName)()
                    Assert.Equal("Version 1.00", f.v1.Text)
                    Assert.Equal("Version 2.05", f.v2.Text)
                    f.Close()
                Finally
                    FirmwareVersion(1) = was
                End Try
            End Sub)
    End Sub

    ' The locks shown come from the device; a lock and a 2-letter password go out, and the password,
    ' padded with spaces, is what the next log-on compares.
    <Fact>
    Public Sub SecurityShowsTheDevicesLocksAndSendsNewOnes()
        Run(Sub()
                ' The device has lock 3 set while the program's own flag for it is clear, so a
                ' green InFBX can only come from reading the device.
                stand.Locks(3) = 1
                m_bSecurity(0, 3) = False
                Main().MenuItem30.PerformClick()
                Dim f As Security = OpenForm(Of Security)()
                Assert.Equal(Drawing.Color.LightGreen, f.InFBX.BackColor)
                Click(f.InEQ)
                f.TextBox1.Text = "CD"
                f.Button17.PerformClick()
                Assert.True(WaitFor(Function() stand.Locks(2) = 1 And stand.Password.SequenceEqual(LiveTests.Codes("CD", nPasswordLen))))
                Sync(Function() Trim(DatSys(0).GetParamStr("Str_Password", 0)) = "CD")
                ' All 20 locks and the password are cleared on the device, and the up-sync waits
                ' until the program's lock 2 is off too, so later tests start unlocked.
                stand.Locks = New Integer(19) {}
                stand.Password = LiveTests.Codes("", nPasswordLen)
                Sync(Function() Not m_bSecurity(0, 2))
            End Sub)
    End Sub

    ' The form shows the device's globals, and a fader sends its own.
    <Fact>
    Public Sub InputPriorityManagerReadsAndSendsTheGlobals()
        Run(Sub()
                SyncLock stand
                    ' The form reads aux 3 of the device's %DGO value, 10, and shows it as "30
                    ' dB".
                    stand.Store(K("%DGO", 0, 0, 3)) = 10
                End SyncLock
                Main().MenuItem28.PerformClick()
                Dim f As Ducker = OpenForm(Of Ducker)()
                Assert.True(WaitFor(Function() f.TextBox1.Text = "30 dB"))
                FaderTests.Drag(f.Fader2, 40)
                ' Dragging Fader2 must send aux 2, which shows up as a stored value above 0.
                Assert.True(WaitFor(Function() Stored(stand.Store, K("%DGO", 0, 0, 2)) > 0))
                ' A number typed into a box leaves the inputs' levels alone.
                Dim nLevel As Integer = DatGet("Int_LVL0", SetTarget(-1, 0, 0, 1, 0))
                f.TextBox2.Text = "45"
                Fire(f.TextBox2, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                Assert.Equal(nLevel, DatGet("Int_LVL0", SetTarget(-1, 0, 0, 1, 0)))
                f.Button2.PerformClick()
            End Sub)
    End Sub

    <Fact>
    Public Sub MicPreampsReadAndSendTheDevicesValues()
        Run(Sub()
                SyncLock stand
                    ' Aux n maps to CheckBox n+1: aux 7 set to 1 checks CheckBox8, and checking
                    ' CheckBox2 sends 1 to aux 1.
                    stand.Store(K("%MP0", 0, 0, 7)) = 1
                    stand.Store(K("%MP0", 0, 0, 1)) = 0
                End SyncLock
                Main().MenuItem36.PerformClick()
                Dim f As MicPre = OpenForm(Of MicPre)()
                Assert.True(f.CheckBox8.Checked)
                f.CheckBox2.Checked = True
                f.Button1.PerformClick()
                Assert.True(WaitFor(Function() Stored(stand.Store, K("%MP0", 0, 0, 1)) = 1))
            End Sub)
    End Sub

    <Fact>
    Public Sub DigitalIOReadsAndSendsTheDevicesValues()
        Run(Sub()
                SyncLock stand
                    ' Same mapping as the mic preamps: aux 6 to CheckBox7, and CheckBox1 to aux 0.
                    stand.Store(K("%DI0", 0, 0, 6)) = 1
                    stand.Store(K("%DI0", 0, 0, 0)) = 0
                End SyncLock
                Main().MenuItem37.PerformClick()
                Dim f As DigitalIO = OpenForm(Of DigitalIO)()
                Assert.True(f.CheckBox7.Checked)
                f.CheckBox1.Checked = True
                f.Button1.PerformClick()
                Assert.True(WaitFor(Function() Stored(stand.Store, K("%DI0", 0, 0, 0)) = 1))
            End Sub)
    End Sub

    ' A mistyped address is refused with a note and nothing is sent; a good one is sent.
    <Fact>
    Public Sub EthernetSettingsReadAndSendTheDevicesAddress()
        Run(Sub()
                SyncLock stand
                    For i As Integer = 0 To 11
                        stand.Store(K("%EN0", 0, 0, i)) = {10, 0, 0, 9, 255, 0, 0, 0, 10, 0, 0, 1}(i)
                    Next
                End SyncLock
                Main().MenuItem38.PerformClick()
                Dim f As Enet = OpenForm(Of Enet)()
                Assert.Equal("10.0.0.9", f.TextBox1.Text)
                f.TextBox2.Text = "255.300.0.0"
                ' 300 does not fit an address field, so one box is answered and nothing is sent.
                Assert.Equal(1, Answering("OK", "", Sub() f.Button1.PerformClick()))
                f.TextBox2.Text = "255.255.0.0"
                f.Button1.PerformClick()
                Assert.True(WaitFor(Function() Stored(stand.Store, K("%EN0", 0, 0, 5)) = 255))
            End Sub)
    End Sub

    <Fact>
    Public Sub WallPanelSetupReadsAndSendsTheDevicesValues()
        Run(Sub()
                SyncLock stand
                    ' WPSetup's Load reads both values, so 7 shows in TextBox2. Only TextBox1
                    ' changes, so only aux 0 is sent.
                    stand.Store(K("%XP0", 0, 0, 1)) = 7
                End SyncLock
                Main().MenuItem39.PerformClick()
                Dim f As WPSetup = OpenForm(Of WPSetup)()
                Assert.Equal("7", f.TextBox2.Text)
                f.TextBox1.Text = "3"
                f.Button1.PerformClick()
                Assert.True(WaitFor(Function() Stored(stand.Store, K("%XP0", 0, 0, 0)) = 3))
            End Sub)
    End Sub

    <Fact>
    Public Sub SetDeviceNumberSendsTheNumber()
        Run(Sub()
                Main().MenuItem40.PerformClick()
                Dim f As SetDevice = OpenForm(Of SetDevice)()
                Assert.Equal(0, f.ComboBox1.SelectedIndex)
                f.ComboBox1.SelectedIndex = 2
                f.Button1.PerformClick()
                ' The combo box index is sent as it is, so index 2 is stored as 2.
                Assert.True(WaitFor(Function() Stored(stand.Store, K("%nD0", 0, 0, 0)) = 2))
            End Sub)
    End Sub

    ' The stand-in's key of one value, as it keeps them.
    Friend Shared Function K(ByVal strCmd As String, ByVal nIO As Integer, ByVal nCh As Integer, ByVal nAux As Integer) As String
        ' Each number is offset by 32 before it becomes a character, so K("LVL0", 0, 5, 0) is
        ' "LVL0", then ChrW(32), ChrW(37), ChrW(32).
        Return strCmd & ChrW(nIO + 32) & ChrW(nCh + 32) & ChrW(nAux + 32)
    End Function

    Friend Shared Function Stored(ByVal s As Dictionary(Of String, Integer), ByVal strKey As String) As Integer
        SyncLock LiveLink.Stand
            ' A key that was never written reads as -1, so a wait for "= 1" or "> 0" cannot pass
            ' on it.
            Return If(s.ContainsKey(strKey), s(strKey), -1)
        End SyncLock
    End Function

    ' An up-sync of device 1 through the program's own UpSync, until it is done and shows what is
    ' awaited, so that no reply of it is left for the next test.
    Private Shared Sub Sync(ByVal shown As Func(Of Boolean))
        ' The flag is cleared first; otherwise the wait could pass on an up-sync that finished
        ' before this one.
        UpsyncDone(0) = False
        UpSync(0)
        ' AndAlso checks shown only once the up-sync is done.
        Assert.True(WaitFor(Function() UpsyncDone(0) AndAlso shown()))
    End Sub

    ''' <summary>
    ''' Does a step as a user answering its questions: a message box gets the button of this text
    ''' clicked, a file dialog gets this path. Returns how many boxes were answered. Ui's watch
    ''' closes a box it sees first; the step is then asked again.
    ''' </summary>
    Public Shared Function Answering(ByVal strButton As String, ByVal strFile As String, ByVal work As Action) As Integer
        Dim a As New Answers With {.Button = strButton, .File = strFile}
        ' The filter sees messages while work runs, so it can answer windows that work opens and
        ' waits on.
        Application.AddMessageFilter(a)
        Try
            For i As Integer = 1 To 5
                Dim n As Integer = boxes.Count
                work()
                ' The loop stops once the filter has clicked a box, when no new box was recorded,
                ' or when the new box lacks this button. Otherwise that box was closed by another
                ' watch: it is dropped and work runs again, up to 5 times.
                If a.Count > 0 Or boxes.Count = n OrElse Not boxes(n).Contains(strButton) Then Exit For
                boxes.RemoveAt(n)
            Next
        Finally
            Application.RemoveMessageFilter(a)
        End Try
        ' Only message boxes clicked are counted; a file dialog that is answered adds nothing.
        Return a.Count
    End Function

    Private Class Answers
        Implements IMessageFilter
        Public Button, File As String, Count As Integer
        ''' <summary>
        ''' Forms already answered are kept here, so that later messages do not answer them twice.
        ''' </summary>
        Private done As New List(Of Form)

        Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                If Not f.Visible Or done.Contains(f) Then Continue For
                Dim c As List(Of Control) = All(f)
                If f.GetType().Name = "MessageBoxForm" And Button <> "" Then
                    ' Button texts are compared with "&" removed, so a mnemonic such as "&Yes"
                    ' still matches "Yes".
                    Dim b = c.OfType(Of Button).FirstOrDefault(Function(x) x.Text.Replace("&", "") = Button)
                    If b IsNot Nothing Then done.Add(f) : Count += 1 : b.PerformClick()
                ElseIf f.GetType().Name = "DialogForm" And File <> "" Then
                    done.Add(f)
                    ' The last ComboBox that is exactly of that type, not a subclass, gets the
                    ' path; the Open or Save button then confirms it.
                    c.OfType(Of ComboBox).Last(Function(x) x.GetType() Is GetType(ComboBox)).Text = File
                    c.OfType(Of Button).First(Function(x) x.Text = "Open" Or x.Text = "Save").PerformClick()
                End If
            Next
            ' Returning False lets every message go on to its window.
            Return False
        End Function

        Private Shared Function All(ByVal c As Control) As List(Of Control)
            ' Controls are gathered depth-first, each control followed by all of its descendants.
            Dim l As New List(Of Control)
            For Each x As Control In c.Controls
                l.Add(x)
                l.AddRange(All(x))
            Next
            Return l
        End Function
    End Class
End Class

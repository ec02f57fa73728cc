Imports System.IO

''' <summary>
''' Setup files, the data view and its print, the help windows, the browser and File > Exit, each
''' from its menu item in the running program.
''' </summary>
Public Class FileTests
    Private Shared failure As Exception

    ' Files of these tests go to a folder of their own: Mono's dialog reads the files of the folder
    ' it shows, and the shared temp folder holds pipes that block a read.
    Private Shared Function Temp(ByVal strName As String) As String
        Return Path.Combine(Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "bratalin-files")).FullName, strName)
    End Function

    ' Answers the next file dialog as a user does: types the name and presses Open or Save.
    ' Mono's dialog starts where the last one was left, a user setting that may name a folder gone
    ' since, and then stops on a message; the file's folder is set there first.
    Private Shared Sub Answer(ByVal strFile As String)
        GetType(Form).Assembly.GetType("System.Windows.Forms.MWFConfig").GetMethod("SetValue").Invoke(Nothing, New Object() {"FileDialog", "LastFolder", Path.GetDirectoryName(strFile)})
        Dim t As New System.Windows.Forms.Timer With {.Interval = 20}
        AddHandler t.Tick, Sub()
                               Dim f As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.GetType().Name = "DialogForm")
                               If f Is Nothing OrElse Not f.Visible Then Return
                               t.Stop()
                               f.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = strFile
                               f.Controls.OfType(Of Button).First(Function(b) b.Text = "Open" Or b.Text = "Save").PerformClick()
                           End Sub
        t.Start()
    End Sub

    ' Runs work on a timer tick, inside the wait loop of a window the program waits on.
    Private Shared Sub Later(ByVal work As Action)
        Dim t As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               Try
                                   work()
                               Catch ex As Exception
                                   failure = ex
                               End Try
                           End Sub
        t.Start()
    End Sub

    ' Runs work and returns the message boxes it raised ("" for none).
    Private Shared Function Boxes(ByVal work As Action) As String
        Try
            Run(work)
        Catch ex As Exception When ex.InnerException IsNot Nothing AndAlso ex.InnerException.Message.StartsWith("Message box: ")
            Return ex.InnerException.Message.Substring(13)
        End Try
        Return ""
    End Function

    ' Types a value into a box and presses Enter.
    Private Shared Sub Enter(ByVal box As TextBox, ByVal strText As String)
        box.Text = strText
        Fire(box, "OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    Private Shared Sub SetIP(ByVal nDev As Integer, ByVal nLast As Integer)
        m_nComIP(nDev, 0) = 127 : m_nComIP(nDev, 1) = 0 : m_nComIP(nDev, 2) = 0 : m_nComIP(nDev, 3) = nLast
    End Sub

    ' Connection > Setup shows Startup.xst; its Save File and Open Connection Settings File keep and
    ' bring back two setups with other devices and addresses.
    <Fact>
    Public Sub SetupSavesAndOpensTwoConnectionSetups()
        Dim strA As String = Temp("a.xst"), strB As String = Temp("b.xst")
        Dim strWas As String = Temp("was.xst"), strKept As String = Temp("startup.xst")
        Dim s As Setup = Nothing
        Dim seen As New List(Of String)
        File.Delete(strA) : File.Delete(strB)
        Run(Sub()
                StartDesign()
                File.Copy("Startup.xst", strKept, True)
                SaveSetupFile(strWas)
                InitSetup()
                m_nComType = 1
                SetIP(0, 9)
                SaveSetupFile("Startup.xst")
                InitSetup()
                failure = Nothing
                Later(Sub()
                          s = OpenForm(Of Setup)()
                          Try
                              seen.Add(s.RadioButton2.Checked & " " & s.TextBox125.Text)
                              s.TextBox125.Text = "1"
                              Answer(strA)
                              s.SaveFileToolStripMenuItem.PerformClick()
                              Click(s.Button2)
                              s.TextBox124.Text = "127" : s.TextBox121.Text = "2"
                              s.TextBox125.Text = "3"
                              Answer(strB)
                              s.SaveFileToolStripMenuItem.PerformClick()
                              For Each strFile In {strA, strB}
                                  Answer(strFile)
                                  s.OpenConnectionSettingsFileToolStripMenuItem.PerformClick()
                                  seen.Add(s.TextBox125.Text & " " & s.TextBox124.Enabled & " " & s.TextBox121.Text)
                              Next
                          Finally
                              s.Close()
                          End Try
                      End Sub)
                Main().MenuItem18.PerformClick()
                File.Copy(strKept, "Startup.xst", True)
                ReadSetupFile(strWas)
            End Sub)
        If failure IsNot Nothing Then Throw failure
        Assert.Equal({"True 9", "1 False 0", "3 True 2"}, seen.ToArray())
    End Sub

    ' File > Save Setup and Open Setup keep and bring back two setups; New Setup resets the setup
    ' and saves it where the user says, though its folder is a Windows path.
    <Fact>
    Public Sub FileMenuSavesOpensAndResetsSetups()
        Dim strWas As String = Temp("was2.xst"), strNew As String = Temp("new.xst")
        Dim strA As String = Temp("fa.xst"), strB As String = Temp("fb.xst")
        For Each strFile In {strNew, strA, strB}
            File.Delete(strFile)
        Next
        Run(Sub()
                StartDesign()
                SaveSetupFile(strWas)
                InitSetup()
                m_nComType = 1
                SetIP(0, 1)
                Answer(strA) : Main().MenuItem9.PerformClick()
                m_bComOnline(1) = 1
                SetIP(1, 2)
                Answer(strB) : Main().MenuItem9.PerformClick()
                Answer(strA) : Main().MenuItem10.PerformClick()
                Assert.Equal(0, m_bComOnline(1))
                Assert.Equal(1, m_nComIP(0, 3))
                Answer(strB) : Main().MenuItem10.PerformClick()
                Assert.Equal(1, m_bComOnline(1))
                Assert.Equal(2, m_nComIP(1, 3))
            End Sub)
        ' Its question box is closed unanswered here, which goes on as Yes does: only No stops it.
        Assert.Equal("Yes No", Boxes(Sub()
                                         Answer(strNew)
                                         Main().MenuItem11.PerformClick()
                                     End Sub))
        Run(Sub()
                Assert.Equal(0, m_bComOnline(1))
                Assert.Equal(0, m_nComType)
                Assert.StartsWith("Nav___Setup-5.0300", File.ReadAllText(strNew))
                ReadSetupFile(strWas)
            End Sub)
    End Sub

    ' A file that is not a setup file is refused with a message; one of another version is passed
    ' over silently; one cut short keeps what was read before the cut and says so.
    <Fact>
    Public Sub OpenSetupRefusesFilesThatAreNotSetups()
        Dim strWas As String = Temp("was3.xst"), strOld As String = Temp("old.xst"), strCut As String = Temp("cut.xst")
        Run(Sub()
                StartDesign()
                SaveSetupFile(strWas)
                InitSetup()
                m_nComType = 1
                SetIP(1, 5)
                SaveSetupFile(strOld)
                Dim strText As String = File.ReadAllText(strOld)
                File.WriteAllText(strCut, strText.Substring(0, 40))
                File.WriteAllText(strOld, strText.Substring(0, 12) & "4" & strText.Substring(13))
                InitSetup()
            End Sub)
        Assert.Equal("OK", Boxes(Sub()
                                     Answer(Path.Combine(Application.StartupPath, "NStartup.ncfg"))
                                     Main().MenuItem10.PerformClick()
                                 End Sub))
        Assert.Equal("", Boxes(Sub()
                                   Answer(strOld)
                                   Main().MenuItem10.PerformClick()
                                   Assert.Equal(0, m_nComType)
                               End Sub))
        Assert.Equal("OK", Boxes(Sub()
                                     Answer(strCut)
                                     Main().MenuItem10.PerformClick()
                                 End Sub))
        Run(Sub()
                Assert.Equal(1, m_nComType)
                Assert.Equal(5, m_nComIP(1, 3))
                ReadSetupFile(strWas)
            End Sub)
    End Sub

    ' View > Data shows in its grid the gains of input 1 and output 2 as typed in the Mixer (text
    ' with no number typed after them changes nothing), and input 1's release worked out from its
    ' 0.3 mS attack to the tenth.
    <Fact>
    Public Sub ViewDataShowsTwoChangedChannels()
        Run(Sub()
                StartDesign()
                Assert.True(WaitFor(Function() Mixerfrm.Visible))
                Dim gains As TextBox() = {Mixerfrm.MixerStrip1.GainVal, Mixerfrm.MixerOutStrip2.GainVal}
                Enter(gains(0), "-6") : Enter(gains(1), "-3")
                Enter(gains(0), "abc") : Enter(gains(1), "abc")
                Dim comp As ArrayList = SetTarget(-1, 0, 0, 0, 0)
                Dim nAttack As Integer = DatGet("Int_CMA0", comp), nRelease As Integer = DatGet("Int_CMR0", comp)
                DatSet("Int_CMA0", comp, 0) : DatSet("Int_CMR0", comp, 0)
                Main().MenuItem2.PerformClick()
                Dim v As ViewData = OpenForm(Of ViewData)()
                Dim g As DataGridView = v.Controls.OfType(Of DataGridView).First()
                Assert.Equal("Gain", g.Rows(0).Cells(0).Value)
                Assert.Equal("-6.00", g.Rows(0).Cells(1).Value)
                Assert.Equal("-3.00", g.Rows(0).Cells(InChCount(m_nDev) + 2).Value)
                Assert.Equal("0.6mS", g.Rows(5).Cells(1).Value)
                v.MenuItem3.PerformClick()
                Assert.Equal("XOVR Typ Lo", g.Rows(0).Cells(0).Value)
                v.Close()
                DatSet("Int_CMA0", comp, nAttack) : DatSet("Int_CMR0", comp, nRelease)
                Enter(gains(0), "0") : Enter(gains(1), "0")
            End Sub)
    End Sub

    ' Print sends the four sheets to the default printer and leaves the last one's table on the
    ' screen; with no printer the first sheet fails and only its message shows.
    <Fact>
    Public Sub PrintSendsFourSheetsOrSaysWhyNot()
        Dim bPrinter As Boolean = New Drawing.Printing.PrinterSettings().IsValid
        Dim strRow As String = ""
        Dim strBoxes As String = Boxes(Sub()
                                           StartDesign()
                                           Main().MenuItem2.PerformClick()
                                           Dim v As ViewData = OpenForm(Of ViewData)()
                                           Try
                                               v.MenuItem4.PerformClick()
                                               strRow = v.Controls.OfType(Of DataGridView).First().Rows(0).Cells(0).Value
                                           Finally
                                               v.Close()
                                           End Try
                                       End Sub)
        Assert.Equal(If(bPrinter, "", "OK"), strBoxes)
        Assert.Equal(If(bPrinter, "XOVR Typ Lo", "Gain"), strRow)
    End Sub

    ' Help opens About (once while it is open) and the three help windows.
    <Fact>
    Public Sub HelpMenuOpensItsWindows()
        Run(Sub()
                StartDesign()
                Main().MenuItem34.PerformClick()
                Main().MenuItem34.PerformClick()
                Assert.Single(Application.OpenForms.OfType(Of About))
                Click(OpenForm(Of About)().Button1)
                Assert.False(AboutOpen)
                For Each item In {Main().MenuItem26, Main().MenuItem41, Main().MenuItem42}
                    item.PerformClick()
                Next
                Dim helps As Form() = {OpenForm(Of ValueHelp)(), OpenForm(Of EnetHelp)(), OpenForm(Of DevNumHelp)()}
                For Each f In helps
                    Assert.True(f.Visible)
                    f.Close()
                Next
            End Sub)
    End Sub

    ' Help > Op Guide starts the browser with the guide next to the program (a blank one is built
    ' there), Help > FAQ with its address, File > View Data File with the chosen file. A recorder
    ' stands in for the browser.
    <Fact>
    Public Sub BrowserIsStartedWithTheGuideTheFaqAndTheDataFile()
        Dim strDir As String = Directory.CreateDirectory(Temp("browser")).FullName
        Dim strLog As String = Path.Combine(strDir, "log")
        File.Delete(strLog)
        File.WriteAllText(Temp("view.xml"), "<Root/>")
        For Each strExe In {"iexplore.exe", "IExplore.exe"}
            File.WriteAllText(Path.Combine(strDir, strExe), "#!/bin/sh" & vbLf & "echo ""$*"" >> " & strLog & vbLf)
            Process.Start("chmod", "+x " & Path.Combine(strDir, strExe)).WaitForExit()
        Next
        Dim strPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", strDir & ":" & strPath)
        Try
            Run(Sub()
                    StartDesign()
                    Main().MenuItem27.PerformClick()
                    Main().MenuItem44.PerformClick()
                    Answer(Temp("view.xml"))
                    Main().MenuItem22.PerformClick()
                    Assert.True(WaitFor(Function() File.Exists(strLog) AndAlso File.ReadAllLines(strLog).Length = 3, 5000))
                End Sub)
        Finally
            Environment.SetEnvironmentVariable("PATH", strPath)
        End Try
        Dim lines As String() = File.ReadAllLines(strLog)
        Dim strGuide As String = Path.Combine(Application.StartupPath, "Navigator2-Op-Guide-071129WEB.pdf")
        Assert.Contains(strGuide, lines)
        Assert.Contains("http://203.0.113.10/Pro_FAQ_NAV_index.htm", lines)
        Assert.Contains(Temp("view.xml"), lines)
        Assert.StartsWith("%PDF", File.ReadAllText("Navigator2-Op-Guide-071129WEB.pdf"))
    End Sub

    ' File > Exit closes the program; closing saves NStartup.ncfg, the model's .ncad and
    ' Startup.xst. The close is held back here so the other tests keep the program.
    <Fact>
    Public Sub ExitSavesTheStartupFiles()
        Dim t As DateTime = DateTime.Now.AddSeconds(-1)
        Dim hold As FormClosingEventHandler = Sub(sender, e) e.Cancel = True
        Dim strWas As String = Temp("was4.xst"), strKept As String = Temp("startup4.xst")
        Run(Sub()
                StartDesign()
                File.Copy("Startup.xst", strKept, True)
                SaveSetupFile(strWas)
                SetIP(15, 77)
                AddHandler Main().FormClosing, hold
                Try
                    Main().MenuItem35.PerformClick()
                Finally
                    RemoveHandler Main().FormClosing, hold
                End Try
                Assert.True(Main().Visible)
                Assert.True(Mixerfrm.Visible)
                ReadSetupFile("Startup.xst")
                Assert.Equal(77, m_nComIP(15, 3))
                ReadSetupFile(strWas)
                File.Copy(strKept, "Startup.xst", True)
            End Sub)
        Assert.True(File.GetLastWriteTime(Path.Combine(Application.StartupPath, "NStartup.ncfg")) > t)
        Assert.True(File.GetLastWriteTime(Path.Combine(Application.StartupPath, "NStartup_" & Config.GetParamStr("Str_Product") & ".ncad")) > t)
    End Sub
End Class

Public Class DataTests
    ' The XML loaders and savers reach the settings through the shared "Title:Value" model.
    <Fact>
    Public Sub ListValuesKeepTheirEntriesAndReadMissingAsMinusOne()
        Dim d As New cDat
        d.Init(False)
        d.SetParamInt("Int_EQF0", 700, 2)
        Assert.Equal("Int_EQF0:-1,-1,700", d.strParam(0))
        Assert.Equal(3, d.GetParamCount("Int_EQF0"))
        Assert.Equal(700, d.GetParamInt("Int_EQF0", 2))
        Assert.Equal(-1, d.GetParamInt("Int_EQF0", 5))
        Assert.Equal(-1, d.GetParamInt("Int_LVL0"))
        Assert.Equal("EQF0", d.GetParamName("Int_EQF0"))
    End Sub

    ' Names go to the device as one code a character, padded to their length; a character the
    ' code table lacks goes as a space.
    <Fact>
    Public Sub NamesEncodeToTheirFullLength()
        Dim str As String = sys.StrEncode("Rock-n", 8)
        Assert.Equal(8, str.Length)
        Assert.Equal("Rock n", sys.StrDecode(str))
    End Sub
End Class

Public Class SettingsFileTests
    Private Shared Function Target(ByVal nIO As Integer, ByVal nCh As Integer, ByVal nAux As Integer) As ArrayList
        Return SetTarget(-1, 0, nIO, nCh, nAux)
    End Function

    ' File > Save Settings writes the device's values, and Open brings them back; ProgramUpload and
    ' ProgramDump are the program's own ways past the file dialogs.
    <Fact>
    Public Sub SavedSettingsOpenAgainWithTheirValues()
        Run(Sub()
                StartDesign()
                DatSet("Int_LVL0", SetTarget(-1, 0, 0, 2, 0), 100)
                DatSet("Int_EQF0", SetTarget(-1, 0, 1, 0, 1), 700)
                ProgramUpload = True : DumpString = "SavedTest"
                XmlDatSave(0)
                ProgramUpload = False
                DatSet("Int_LVL0", SetTarget(-1, 0, 0, 2, 0), 5)
                DatSet("Int_EQF0", SetTarget(-1, 0, 1, 0, 1), 6)
                ProgramDump = True : FullName = IO.Path.Combine(Application.StartupPath, "SavedTest.ndat")
                Dim bOK As Boolean = XmlDatOpen(0, False)
                ProgramDump = False
                Assert.True(bOK)
                Assert.Equal(100, DatGet("Int_LVL0", Target(0, 2, 0)))
                Assert.Equal(700, DatGet("Int_EQF0", Target(1, 0, 1)))
            End Sub)
    End Sub

    <Fact>
    Public Sub AFileThatIsNotASettingsFileIsRejected()
        Run(Sub()
                StartDesign()
                IO.File.WriteAllText("notes.ndat", "<Root><Format>NConfig</Format><Version>1.00</Version></Root>")
                ProgramDump = True : FullName = "notes.ndat"
                Dim bOK As Boolean = XmlDatOpen(0, False)
                ProgramDump = False
                Assert.False(bOK)
                Assert.Equal(1, TakeBoxes())
            End Sub)
    End Sub

    ' Exit saves the configuration and the layout, and the next start reads them back.
    <Fact>
    Public Sub TheConfigurationSavedOnExitIsReadAtTheNextStart()
        Run(Sub()
                StartDesign()
                Config.SetParamStr("Str_LinkName", "Stage", 3)
                XmlConfigSave(True)
                XmlCADSave(True)
                Config.Init()
                Assert.True(XmlConfigOpen(True))
                Assert.True(XmlCADOpen(True))
                Assert.Equal("Stage", Config.GetParamStr("Str_LinkName", 3))
            End Sub)
    End Sub
End Class

' Saves the application configuration and a device's data as indented XML files, opens a device's
' mixer, matrix or log-on form, and builds the commands sent to a device. Both save routines load
' a fixed Root template into an XmlDocument, add Format and version elements, then copy each
' parameter's title and raw value from Config or DatSys/Dat into child elements before writing
' through an XmlTextWriter. SendAll walks a device's input channels and then its output channels,
' filling the shared nPort* and strPortCmd lists before each Send(True) call, and wraps the whole
' run between two %SD0 messages. The link helpers turn a control ID into a module code, check
' whether a link covers that module, and then write the value to every linked device channel
' through DatSet while LinkChecking is set.
Option Strict On
Option Explicit On
Imports System.Xml

Partial Module Module1

    ''' <summary>
    ''' With bAuto True the file goes straight to NStartup.ncfg in the startup folder with no
    ''' prompt. Otherwise the user picks a .ncfg path, and cancelling the dialog returns before any
    ''' file is created or overwritten.
    ''' </summary>
    Public Sub XmlConfigSave(ByVal bAuto As Boolean)
        Dim f As SaveFileDialog
        Dim n As Integer
        Dim sFile As String
        Dim tmpwrite As XmlTextWriter
        Dim xmlDoc As New XmlDocument
        Dim root As XmlElement
        Dim sTemp As String

        If bAuto = False Then
            f = New SaveFileDialog
            f.Filter = "Configuration files (*.ncfg)|*.ncfg"
            If f.ShowDialog <> DialogResult.OK Then Exit Sub
            sFile = f.FileName
        Else
            sFile = Application.StartupPath & "\\NStartup.ncfg"
        End If

        ' Passing Nothing as the encoding makes the writer emit UTF-8. The file is opened here,
        ' before the document is built, so a chosen path is truncated even if a later step fails.
        tmpwrite = New XmlTextWriter(sFile, Nothing)

        tmpwrite.Formatting = Formatting.Indented
        ' Attributes are written with single quotes, so the template's xmlns:id declaration keeps
        ' the same quoting on output.
        tmpwrite.QuoteChar = CChar("'")

        ' Loading a fixed template gives a root element that already carries the format's
        ' namespace declaration, so only child elements need to be added.
        sTemp = "<Root xmlns:id='NConfig_v1.00'></Root>"
        xmlDoc.Load(New IO.StringReader(sTemp))

        XmlCreateElement(xmlDoc, "Format", "NConfig", xmlDoc.DocumentElement)
        XmlCreateElement(xmlDoc, cSys.strVersion, "1.00", xmlDoc.DocumentElement)
        root = XmlCreateElement(xmlDoc, cSys.strSystem, "", xmlDoc.DocumentElement)
        ' Title and raw value are read at the same index n, so elements appear in parameter-list
        ' order and each element is named by its parameter title.
        For n = 0 To Config.strParam.Count - 1
            XmlCreateElement(xmlDoc, Config.GetParamTitle(n), Config.GetParamRaw(n), root)
        Next n

        ' Saving through the writer applies the indentation and quote settings; Close flushes the
        ' file and releases it.
        xmlDoc.Save(tmpwrite)
        tmpwrite.Close()
    End Sub

    ''' <summary>
    ''' ProgramUpload chooses the target: a save dialog when False, or DumpString plus .ndat in the
    ''' startup folder when True. The result is Root containing Format, version, the device's System
    ''' parameters, and Audio with one element per input channel followed by one per output channel.
    ''' </summary>
    Public Sub XmlDatSave(ByVal nDev As Integer)
        Dim f As SaveFileDialog
        Dim n As Integer, nCh As Integer
        Dim sFile As String
        Dim tmpwrite As XmlTextWriter
        Dim xmlDoc As New XmlDocument
        Dim root As XmlElement, temp As XmlElement, temp_System As XmlElement, temp_Audio As XmlElement
        Dim sTemp As String

        If ProgramUpload = False Then
            f = New SaveFileDialog
            f.Filter = "Data files (*.ndat)|*.ndat"
            If f.ShowDialog <> DialogResult.OK Then Exit Sub
            sFile = f.FileName
            tmpwrite = New XmlTextWriter(sFile, Nothing)
        Else
            sFile = Application.StartupPath & "\\" & DumpString & ".ndat"
            tmpwrite = New XmlTextWriter(sFile, Nothing)
        End If

        tmpwrite.Formatting = Formatting.Indented
        tmpwrite.QuoteChar = CChar("'")

        sTemp = "<Root xmlns:id='NData_v1.00'></Root>"
        xmlDoc.Load(New IO.StringReader(sTemp))

        XmlCreateElement(xmlDoc, "Format", "NData", xmlDoc.DocumentElement)
        XmlCreateElement(xmlDoc, cSys.strVersion, "1.00", xmlDoc.DocumentElement)
        temp_System = XmlCreateElement(xmlDoc, cSys.strSystem, "", xmlDoc.DocumentElement)
        ' Audio is created after System, so in the file it follows the system block, and channel
        ' elements are added under it afterwards.
        temp_Audio = XmlCreateElement(xmlDoc, "Audio", "", xmlDoc.DocumentElement)
        For n = 0 To DatSys(nDev).strParam.Count - 1
            XmlCreateElement(xmlDoc, DatSys(nDev).GetParamTitle(n), DatSys(nDev).GetParamRaw(n), temp_System)
        Next n
        ' The channel counts come from the device's own Int_ChInCount and Int_ChOutCount values,
        ' so those values decide how many channels are written. Element names are 1-based while
        ' Dat indexes are 0-based: with Int_ChInCount 4, Dat(nDev, 0, 0..3) becomes In1..In4 under
        ' the strIn prefix.
        For nCh = 0 To DatSys(nDev).GetParamInt("Int_ChInCount") - 1
            root = XmlCreateElement(xmlDoc, cSys.strIn & sys.NumToStr(nCh + 1), "", temp_Audio)
            For n = 0 To Dat(nDev, 0, nCh).strParam.Count - 1
                XmlCreateElement(xmlDoc, Dat(nDev, 0, nCh).GetParamTitle(n), Dat(nDev, 0, nCh).GetParamRaw(n), root)
            Next n
        Next nCh
        ' The second index of Dat is 1 for outputs, against 0 for inputs above.
        For nCh = 0 To DatSys(nDev).GetParamInt("Int_ChOutCount") - 1
            temp = XmlCreateElement(xmlDoc, cSys.strOut & sys.NumToStr(nCh + 1), "", temp_Audio)
            For n = 0 To Dat(nDev, 1, nCh).strParam.Count - 1
                XmlCreateElement(xmlDoc, Dat(nDev, 1, nCh).GetParamTitle(n), Dat(nDev, 1, nCh).GetParamRaw(n), temp)
            Next n
        Next nCh

        xmlDoc.Save(tmpwrite)
        tmpwrite.Close()
    End Sub

    ''' <summary>
    ''' Lets the user pick any file and passes its path to IExplore.exe for viewing; nothing happens
    ''' if the dialog is cancelled.
    ''' </summary>
    Public Sub XmlFileView()
        Dim f As OpenFileDialog

        f = New OpenFileDialog
        If f.ShowDialog = DialogResult.OK Then Process.Start("IExplore.exe", f.FileName)
    End Sub

    ''' <summary>
    ''' Clears the six upsync-loaded flags for DevNum, then opens the mixer form when MixerView is
    ''' set or the matrix form otherwise. MixerOpen and MatrixOpen stop a second copy from opening
    ''' for the same device. Any runtime error jumps to PasswordErr, which shows its description and
    ''' number.
    ''' </summary>
    Public Sub LaunchMain(ByVal DevNum As Integer)
        Dim strPass As String

        On Error GoTo PasswordErr

        strPass = Trim(DatSys(DevNum).GetParamStr("Str_Password", 0))
        UpsyncLoadedMatrix(DevNum) = False
        UpsyncLoadedMixer(DevNum) = False
        UpsyncLoadedPlot(DevNum) = False
        UpsyncLoadedGain(DevNum) = False
        UpsyncLoadedCompressor(DevNum) = False
        UpsyncLoadedGainMatrix(DevNum) = False
        ' Access is granted when live mode is off or when the first user password matches the
        ' device's Str_Password, both trimmed. VB's Or evaluates both sides, so
        ' m_strUserPassword(0) is read even when live mode is off. Otherwise a LogOn child of
        ' Form1 is shown, tagged with DevNum.
        If m_bLiveMode = 0 Or Trim(m_strUserPassword(0)) = strPass Then
            If MixerView Then
                If MixerOpen(DevNum) = False Then
                    MixerOpen(DevNum) = True
                    Mixerfrm.Tag = m_nDev
                    Mixerfrm.Show()
                    ' Sending the other form to the back before bringing this one to the front
                    ' leaves the form just opened on top.
                    Matrixfrm.SendToBack()
                    Mixerfrm.BringToFront()
                Else
                    MsgBox("The Mixer for " & m_strDevName(DevNum) & " is already open")
                End If
            Else
                If MatrixOpen(DevNum) = False Then
                    MatrixOpen(DevNum) = True
                    Matrixfrm.Tag = m_nDev
                    Matrixfrm.Show()
                    Mixerfrm.SendToBack()
                    Matrixfrm.BringToFront()
                Else
                    MsgBox("The Matrix for " & m_strDevName(DevNum) & " is already open")
                End If
            End If
        Else
            Dim frmLogOn As New LogOn

            frmLogOn.MdiParent = Form1
            frmLogOn.Tag = DevNum
            frmLogOn.Show()
        End If
        Exit Sub
PasswordErr:
        MsgBox("Error in Dev1Click, " & Err.Description + "," & CStr(Err.Number))

    End Sub

    ''' <summary>
    ''' Maps a parameter title to the control ID that starts its module. The literal values 0, 16,
    ''' 32 and 40 match the MUT0, POL0, MIX0 and CMT0 ranges tested in CTLIDtoModule. A title not
    ''' listed returns the Integer default 0, the same as Int_MUT0.
    ''' </summary>
    Public Function GetTitleIndex(ByVal Title As String) As Integer
        Select Case Title
            Case "Int_MUT0"
                Return 0
            Case "Int_LVL0"
                Return CHGNid
            Case "Int_POL0"
                Return 16
            Case "Int_DLY3"
                Return DLYid
            Case "Int_MIX0"
                Return 32
            Case "Int_EQF0"
                Return EFRQid
            Case "Int_EQL0"
                Return ELVLid
            Case "Int_EQB0"
                Return EQBWid
            Case "Int_EQT0"
                Return FTYPid
            Case "Int_XRF0"
                Return XFRQid
            Case "Int_XRT0"
                Return XTYPid
            Case "Int_XRS0"
                Return XSLPid
            Case "Int_CMA0"
                Return ATKid
            Case "Int_CMR0"
                Return RELid
            Case "Int_CMX0"
                Return RATid
            Case "Int_CMT0"
                Return 40
        End Select
    End Function

    ''' <summary>
    ''' Builds the five-slot target layout that GetLinks also reads: slot 1 device, slot 2 IO side,
    ''' slot 3 channel, slot 4 aux, with slot 0 left at -1. DatGet is then asked for the device's
    ''' Int_ChInCount.
    ''' </summary>
    Public Function GetInChCount(ByVal DevNum As Integer) As Integer
        Dim n As Integer
        Dim nTarget As ArrayList = New ArrayList

        For n = 0 To 4
            nTarget.Add(-1)
        Next

        nTarget(1) = DevNum
        nTarget(2) = 0
        nTarget(3) = 0
        nTarget(4) = 0

        Return DatGet("Int_ChInCount", nTarget)
    End Function

    ''' <summary>
    ''' Same target layout as GetInChCount, but reads Int_ChOutCount.
    ''' </summary>
    Public Function GetOutChCount(ByVal DevNum As Integer) As Integer
        Dim n As Integer
        Dim nTarget As ArrayList = New ArrayList

        For n = 0 To 4
            nTarget.Add(-1)
        Next

        nTarget(1) = DevNum
        nTarget(2) = 0
        nTarget(3) = 0
        nTarget(4) = 0

        Return DatGet("Int_ChOutCount", nTarget)
    End Function

    ''' <summary>
    ''' Downloads every channel parameter of a device. With Reset set, XmlDatOpen(nDev, True) runs
    ''' first, and XmlDatOpen(nDev, False) runs when ProgramDump is set. The final argument of the
    ''' bracketing %SD0 messages is 1 before the channel loop and 0 after it.
    ''' </summary>
    Public Sub SendAll(ByVal nDev As Integer, ByVal Reset As Boolean)
        Dim nIO As Integer, nCh As Integer, n As Integer
        Dim nInCount As Integer, nOutCount As Integer, tmpString As String
        Dim nAux As Integer, nSub As Integer

        nInCount = InChCount(nDev)
        nOutCount = OutChCount(nDev)
        ResetAllDone = False
        If Reset = True Then
            XmlDatOpen(nDev, True)
        End If
        If ProgramDump = True Then XmlDatOpen(nDev, False)
        Send(True, "%SD0", nDev, -1, -1, -1, -1, 1)
        WndStatus(nDev, "Down Sync in progress")
        ' One index spans inputs and then outputs. With 8 inputs and 4 outputs, nCh 0-7 gives IO 0
        ' and channels 0-7, while nCh 8-11 gives IO 1 and channels 0-3.
        For nCh = 0 To nInCount + nOutCount - 1
            If nCh < nInCount Then
                nIO = 0
                n = nCh
            Else
                nIO = 1
                n = nCh - nInCount
            End If
            ' The shared port lists are filled here for the argument-free Send(True) below, which
            ' addresses this device, IO side and channel.
            SendClear()
            nPortDev.Add(nDev)
            nPortIO.Add(nIO)
            nPortCh.Add(n)
            nPortAux.Add(0)
            nPortCol.Add(0)
            ' First pass: each unfiltered parameter holding exactly one value is added to
            ' strPortCmd, so all of them go out together in a single Send.
            For nAux = 0 To Dat(nDev, nIO, n).strParam.Count - 1
                tmpString = Dat(nDev, nIO, n).GetParamTitle(nAux)
                If FilterDownSync(tmpString) = False Then
                    If Dat(nDev, nIO, n).GetParamCount(tmpString) = 1 Then strPortCmd.Add(DatInfo.GetModFromTitle(tmpString))
                End If
            Next
            Send(True)
            ' Second pass: each unfiltered parameter gets its own Send. A multi-value parameter
            ' also lists every sub-index after the initial aux 0, so a count of 3 leaves nPortAux
            ' as 0, 0, 1, 2.
            For nAux = 0 To Dat(nDev, nIO, n).strParam.Count - 1
                tmpString = Dat(nDev, nIO, n).GetParamTitle(nAux)
                If FilterDownSync(tmpString) = False Then
                    SendClear()
                    nPortDev.Add(nDev)
                    nPortIO.Add(nIO)
                    nPortCh.Add(n)
                    nPortAux.Add(0)
                    nPortCol.Add(0)
                    If Dat(nDev, nIO, n).GetParamCount(tmpString) > 1 Then
                        strPortCmd.Add(DatInfo.GetModFromTitle(tmpString))
                        For nSub = 0 To Dat(nDev, nIO, n).GetParamCount(tmpString) - 1
                            nPortAux.Add(nSub)
                        Next
                    End If
                    Send(True)
                End If
            Next
        Next
        Send(True, "%SD0", nDev, -1, -1, -1, -1, 0)
        ' Only the matrix and mixer loaded flags are cleared after a download, not the other four
        ' that LaunchMain resets.
        UpsyncLoadedMatrix(nDev) = False
        UpsyncLoadedMixer(nDev) = False
    End Sub

    ''' <summary>
    ''' Each of the following wrappers passes its four-character command code to Send with the
    ''' device in the third argument and the value last; commands with a sub-item carry it as nAux
    ''' in the sixth argument.
    ''' </summary>
    Public Sub SendProgRecall(ByVal nDev As Integer, ByVal nProg As Integer)
        Send(True, "%PR0", nDev, 0, 0, 0, 0, nProg)
    End Sub

    Public Sub SendMicPreamp(ByVal nDev As Integer, ByVal nAux As Integer, ByVal nDat As Integer)
        Send(True, "%MP0", nDev, 0, 0, nAux, 0, nDat)
    End Sub

    Public Sub SendDeviceNum(ByVal nDev As Integer, ByVal nDat As Integer)
        Send(True, "%nD0", nDev, 0, 0, 0, 0, nDat)
    End Sub

    Public Sub SendEnetSetup(ByVal nDev As Integer, ByVal nAux As Integer, ByVal nDat As Integer)
        Send(True, "%EN0", nDev, 0, 0, nAux, 0, nDat)
    End Sub

    Public Sub SendWPSetup(ByVal nDev As Integer, ByVal nAux As Integer, ByVal nDat As Integer)
        Send(True, "%XP0", nDev, 0, 0, nAux, 0, nDat)
    End Sub

    Public Sub SendDigitalIO(ByVal nDev As Integer, ByVal nAux As Integer, ByVal nDat As Integer)
        Send(True, "%DI0", nDev, 0, 0, nAux, 0, nDat)
    End Sub

    ''' <summary>
    ''' Program and device names go out one byte per call, with nAux sent alongside each byte.
    ''' </summary>
    Public Sub SendProgName(ByVal nDev As Integer, ByVal nAux As Integer, ByVal nChar As Byte)
        Send(True, "%PN0", nDev, 0, 0, nAux, 0, nChar)
    End Sub

    Public Sub SendDeviceName(ByVal nDev As Integer, ByVal nAux As Integer, ByVal nChar As Byte)
        Send(True, "%ND0", nDev, 0, 0, nAux, 0, nChar)
    End Sub

    Public Sub SendProgStore(ByVal nDev As Integer, ByVal nProg As Integer)
        Send(True, "%PS0", nDev, 0, 0, 0, 0, nProg)
    End Sub

    Public Sub SendPassword(ByVal nDev As Integer, ByVal nAux As Integer, ByVal nChar As Integer)
        Send(True, "%LP0", nDev, 0, 0, nAux, 0, nChar)
    End Sub

    ''' <summary>
    ''' Lock commands go through SendSecurity rather than Send, with the lock number placed in the
    ''' aux position.
    ''' </summary>
    Public Sub SendLock(ByVal nDev As Integer, ByVal nLock As Integer, ByVal nData As Integer)
        SendSecurity(True, "%LK0", nDev, 0, 0, nLock, 0, nData)
    End Sub

    Public Sub SendProgDownload(ByVal nDev As Integer, ByVal nDat As Integer)
        Send(True, "%PD0", nDev, 0, 0, 0, 0, nDat)
    End Sub

    Public Sub SendProgUpload(ByVal nDev As Integer, ByVal nDat As Integer)
        Send(True, "%PU0", nDev, 0, 0, 0, 0, nDat)
    End Sub

    Public Sub SendDuckerGlobals(ByVal nDev As Integer, ByVal nAux As Integer, ByVal nDat As Integer)
        Send(True, "%DGO", nDev, 0, 0, nAux, 0, nDat)
    End Sub

    ''' <summary>
    ''' Slot 1 of nTarget holds the device, slot 2 the IO side, slot 3 the channel and slot 4 the
    ''' aux. For each named link that contains the source channel and covers the control's module,
    ''' nDat is written to every device 0-15 and channel 0-7 flagged in that link, including the
    ''' source itself. LinkChecking stays True for the whole scan.
    ''' </summary>
    Public Sub GetLinks(ByVal nCtlID As Integer, ByVal nTarget As ArrayList, ByVal nDat As Integer)
        ' These local tables hold 101 entries, so nLinkMax must not exceed 101.
        Dim bLinked(100) As Boolean, n As Integer
        Dim i As Integer, ch As Integer, dev As Integer, nAux As Integer, nIO As Integer
        Dim nOpp As ArrayList, nOutCount As Integer
        Dim tmpString As String, nModArray(100) As Integer
        Dim nArray(100) As String
        Dim strMod(100) As String
        Dim nMin As Integer, nChOff As Integer

        dev = CInt(nTarget.Item(1))
        ch = CInt(nTarget.Item(3))
        nIO = CInt(nTarget.Item(2))
        nAux = CInt(nTarget.Item(4))
        nOpp = New ArrayList
        nOutCount = 10
        nChOff = 0
        ' m_bLink stores outputs after eight input slots, so output channel 2 is checked at index
        ' 10.
        If nIO = 1 Then nChOff = 8
        LinkChecking = True

        For n = 0 To 4
            nOpp.Add(-1)
        Next
        nOpp.Item(4) = 0

        For i = 0 To nLinkMax - 1
            nArray(i) = m_strLinkName(i)
            If nArray(i) <> "" Then
                bLinked(i) = True
                nModArray(i) = Config.GetParamInt("Int_LinkIO", i)
                ' Linked writes stay on the same IO side as the source control.
                nOpp.Item(2) = nIO
                strMod(i) = Config.GetParamStr("Str_LinkMod", i)
                If m_bLink(i, dev, ch + nChOff) = True Then
                    For nn As Integer = 0 To nOutCount - 1
                        tmpString = CTLIDtoModule(nCtlID)
                        If GetLinkModule(tmpString, i) Then
                            nMin = 0
                            For nO As Integer = nMin To 15
                                nOpp.Item(1) = nO
                                For i2 As Integer = 0 To 7
                                    If m_bLink(i, CInt(nOpp(1)), i2 + nChOff) = True Then
                                        nOpp.Item(3) = i2
                                        ' The source's aux value is passed on, so linked channels
                                        ' receive the change on the same sub-item.
                                        nOpp.Item(4) = nAux
                                        DatSet(nCtlID, nOpp, nDat)
                                    End If
                                Next
                            Next
                            Exit For
                        End If
                    Next
                End If
            End If
        Next
        LinkChecking = False
    End Sub

    ''' <summary>
    ''' Returns the link's flag for the module family. The four EQ codes share m_bLinkEQ, the four
    ''' compressor codes share m_bLinkComp, and the three crossover codes share m_bLinkXOver. Any
    ''' other code, including bypass codes and the empty string, returns False.
    ''' </summary>
    Public Function GetLinkModule(ByVal StrMod As String, ByVal nLinkNum As Integer) As Boolean
        Select Case StrMod
            Case "MUT0"
                Return m_bLinkMute(nLinkNum)
            Case "LVL0"
                Return m_bLinkGain(nLinkNum)
            Case "POL0"
                Return m_bLinkPolarity(nLinkNum)
            Case "DLY0"
                Return m_bLinkDelay(nLinkNum)
            Case "EQT0", "EQF0", "EQL0", "EQB0"
                Return m_bLinkEQ(nLinkNum)
            Case "CMT0", "CMA0", "CMR0", "CMX0"
                Return m_bLinkComp(nLinkNum)
            Case "XRT0", "XRF0", "XRS0"
                Return m_bLinkXOver(nLinkNum)
            Case "MIX0"
                Return m_bLinkMix(nLinkNum)
        End Select
    End Function

    ''' <summary>
    ''' Uses the same ordered ranges as the first part of CTLIDtoModule, for example 20 falls
    ''' through to the under-32 test and gives POL0, and reports whether the result equals ModName.
    ''' </summary>
    Public Function ModuleCTLIDCompare(ByVal ModName As String, ByVal CtlID As Integer) As Boolean
        Dim strMod As String

        If CtlID >= 0 And CtlID < 16 Then
            strMod = "MUT0"
        ElseIf CtlID < 32 Then
            strMod = "POL0"
        ElseIf CtlID < 40 Then
            strMod = "MIX0"
        ElseIf CtlID = 40 Then
            strMod = "CMT0"
        ElseIf CtlID = ATKid Then
            strMod = "CMA0"
        ElseIf CtlID = RELid Then
            strMod = "CMR0"
        ElseIf CtlID = RATid Then
            strMod = "CMX0"
        ElseIf CtlID > FTHRid And CtlID < ELVLid Then
            strMod = "EQB0"
        ElseIf CtlID > 57 And CtlID < EFRQid Then
            strMod = "EQL0"
        ElseIf CtlID > 66 And CtlID < FTYPid Then
            strMod = "EQF0"
        ElseIf CtlID > 75 And CtlID < EBYPid Then
            strMod = "EQT0"
        End If

        If strMod = ModName Then Return True

        Return False
    End Function

    ''' <summary>
    ''' Tests run in order and the first match wins, so an ID inside an earlier range never reaches
    ''' the later tests. The layout is mute 0-15, polarity 16-31, mix 32-39, compressor type 40,
    ''' then the named constants. Crossover frequency covers XFRQid up to 127, slope 128-129 plus
    ''' XSLPid, and type 130-131 plus XTYPid. An ID outside every range returns an empty string,
    ''' which GetLinkModule treats as not linked.
    ''' </summary>
    Public Function CTLIDtoModule(ByVal CtlID As Integer) As String

        If CtlID >= 0 And CtlID < 16 Then Return "MUT0"
        If CtlID < 32 Then Return "POL0"
        If CtlID < 40 Then Return "MIX0"
        If CtlID = 40 Then Return "CMT0"
        If CtlID = ATKid Then Return "CMA0"
        If CtlID = RELid Then Return "CMR0"
        If CtlID = RATid Then Return "CMX0"
        If CtlID > FTHRid And CtlID < ELVLid Then Return "EQB0"
        If CtlID > 57 And CtlID < EFRQid Then Return "EQL0"
        If CtlID > 66 And CtlID < FTYPid Then Return "EQF0"
        If CtlID > 75 And CtlID < EBYPid Then Return "EQT0"
        If CtlID = EBYPid Then Return "BPEQ"
        If CtlID = DBYPid Then Return "BPDY"
        If CtlID = CBYPid Then Return "BPCP"
        If CtlID = XBYPid Then Return "BPXR"
        If CtlID > FRSTid And CtlID < DLYid Then Return "LVL0"
        If CtlID > 109 And CtlID < XFRQid Then Return "DLY0"
        If CtlID = XFRQid Or (CtlID > XFRQid And CtlID < 128) Then Return "XRF0"
        If CtlID = XSLPid Or (CtlID >= 128 And CtlID < 130) Then Return "XRS0"
        If CtlID = XTYPid Or (CtlID >= 130 And CtlID < 132) Then Return "XRT0"
        Return ""
    End Function


    ''' <summary>
    ''' Reads link index i, which stays 0 as declared, and returns -1 when that link's
    ''' Int_LinkEnable is zero. Otherwise the link's name, IO, module and eight device/channel
    ''' settings are read into local arrays.
    ''' </summary>
    Public Function GetLinked(ByVal nCtlID As Object) As Integer
        Dim bLinked(100) As Boolean, n As Integer
        Dim i As Integer

        Dim tmpString As String, nModArray(100) As Integer
        Dim nArray(100) As String
        Dim strMod(100) As String
        Dim tmpDev(100, 8) As Integer, tmpCh(100, 8) As Integer

        nArray(i) = Config.GetParamStr("Str_LinkName", i)
        If Config.GetParamInt("Int_LinkEnable", i) <> 0 Then
            bLinked(i) = True
        Else
            Return -1
        End If

        nModArray(i) = Config.GetParamInt("Int_LinkIO", i)
        strMod(i) = Config.GetParamStr("Str_LinkMod", i)
        For n = 0 To 7
            ' Each key is formed by appending n+1 to a prefix cut from the Int_LinkDev1 and
            ' Int_LinkCh1 key names, giving one key per member slot 1 to 8.
            tmpString = sys.SubString("Int_LinkDev1", 0, 11) & Convert.ToString(n + 1)
            tmpDev(i, n) = Config.GetParamInt(tmpString, i)
            tmpString = sys.SubString("Int_LinkCh1", 0, 10) & Convert.ToString(n + 1)
            tmpCh(i, n) = Config.GetParamInt(tmpString, i)
        Next
    End Function


    ''' <summary>
    ''' Appends " (Edited)" to LastLoad only after an upsync has finished for the current device
    ''' m_nDev. InStr returns 0 when the marker is absent, so it is added at most once.
    ''' </summary>
    Public Sub CheckChanges(ByVal dev As Integer)

        If InStr(LastLoad, "Edited") = 0 And UpsyncDone(m_nDev) = True Then LastLoad = LastLoad + " (Edited)"
    End Sub


End Module

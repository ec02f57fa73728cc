' Reads and writes device data values addressed by a five-slot target list (link, device, IO,
' channel, aux), and loads and saves the program's XML files. A control's own target parameters
' are merged with the current target by TargetGetCtl, then DatGet and DatSet index Dat(dev, IO,
' channel) and use module information from Modu for ranges and defaults. DatSet additionally
' queues the change with SendAdd and marks the load as edited. The four XML loaders share one
' streaming pattern: strPath is a stack of open element names, a path match sets a flag, and the
' next text node is stored. Audio entries whose title's module is not found by ModIdx are skipped,
' so Modu should be filled by XmlModulesOpen before data files are read.
Imports Microsoft.Win32
Imports System.IO.Ports
Imports System.Xml
Imports System.Security.Cryptography
Imports System.IO
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Drawing.Printing


Partial Module Module1

    'Runtime
    Public Function TargetGet(ByVal nCtlID As Integer) As ArrayList
        Dim nDev As Integer
        Dim nWndStart As Integer
        Dim nCh As Integer
        Dim nWnd As Integer
        Dim nIO As Integer
        Dim nLink As Integer
        Dim nAux As Integer

        Dim nCtlIDX As Integer
        Dim frmObj As Form

        nWndStart = 0

        ' The returned target is built by SetTarget from CtlBase's own link, device, IO, channel
        ' and aux parameters, not from any control looked up by nCtlID.
        nLink = CtlBase.GetParamInt("Int_TargetLink")
        nDev = CtlBase.GetParamInt(strTargetDev)
        nIO = CtlBase.GetParamInt(strTargetIO)
        nCh = CtlBase.GetParamInt(strTargetCh)
        nAux = CtlBase.GetParamInt(strTargetAux)

        'Compare to child control ID
        For nWnd = 0 To nWndCount - 1
            For nCtlIDX = 0 To nChildCtlID.Count - 1
                If nChildCtlID.Item(nCtlIDX).nID = nCtlID Then
                    nWndStart = nWnd
                    Exit For
                End If
            Next
        Next

        If nWndStart < nWndCount Then
            For nWnd = 0 To Application.OpenForms.Count - 1
                frmObj = Application.OpenForms(nWnd)
                If frmObj.Name = "WndFrame" Then
                End If
            Next
        End If

        Return SetTarget(nLink, nDev, nIO, nCh, nAux)
    End Function
    Public Function GetTitleFromMod(ByVal strMod As String) As String
        ' Every module name except "Str_ProgName" gets the "Int_" prefix, so a module "Gain"
        ' yields the title "Int_Gain". TargetGetLinked compares against this form.
        If strMod = "Str_ProgName" Then
            GetTitleFromMod = "Str_"
        Else
            GetTitleFromMod = "Int_"
        End If
        GetTitleFromMod = GetTitleFromMod & strMod
    End Function
    Public Function DatGet(ByVal nCtlID As Integer, ByVal nTarget As ArrayList) As Integer
        Dim strModule As String

        ' The module name stored on the control decides which Dat title is read, and the control's
        ' target is merged with the caller's target before the lookup.
        strModule = Ctl(nCtlID).GetParamStr("Str_Module")

        Return DatGet(DatInfo.GetTitleFromMod(strModule), TargetGetCtl(nCtlID, nTarget))
    End Function

    Public Function DatGet(ByVal strTitle As String, ByVal nTarget As ArrayList) As Integer
        On Error GoTo EndSub

        Dim nLink As Integer
        Dim nDev As Integer
        Dim nIO As Integer
        Dim nAux As Integer
        Dim nCh As Integer
        Dim strModule As String
        ' The target list is laid out as link, dev, IO, channel, aux (see TargetGetCtl). Dat is
        ' indexed by dev, IO and channel, and aux picks the value within that entry. The link slot
        ' is read but not used.
        nLink = sys.GetArrayInt(nTarget, 0)
        nDev = sys.GetArrayInt(nTarget, 1)
        nIO = sys.GetArrayInt(nTarget, 2)
        nCh = sys.GetArrayInt(nTarget, 3)
        nAux = sys.GetArrayInt(nTarget, 4)
        ' Any negative index returns the sentinel -10000 without touching Dat; valid stored values
        ' are never negative, so callers can tell the two apart.
        If nDev < 0 Or nIO < 0 Or nCh < 0 Or nAux < 0 Then
            Return -10000
        End If

        ' The module name found for this title is needed for the range check and for the fallback
        ' default below.
        strModule = Dat(nDev, nIO, nCh).GetParamName(strTitle)
        DatGet = Dat(nDev, nIO, nCh).GetParamInt(strTitle, nAux)
        ' A stored value is accepted only when 0 <= value < ModDatMax. With a maximum of 100, a
        ' stored 99 is returned, while 100 or -1 is replaced by the module default.
        If DatGet >= 0 Then
            If DatGet < ModDatMax(strModule) Then
                Exit Function
            End If
        End If
        DatGet = ModDatDefault(strModule)

        Exit Function
' On any runtime error a message is shown and the function returns whatever DatGet already held,
' which is 0 if the error came before the first assignment.
EndSub:
        MsgBox("Error in DatGet: " & Err.Number & ", " & Err.Description)
    End Function
    Public Function TargetGetLinked(ByVal strTitle As String, ByVal nTarget As ArrayList) As ArrayList
        Dim nLink As Integer
        Dim nIO As Integer
        Dim nCh As Integer
        Dim nDev As Integer

        ' The link slot picks a link entry in Config; a link outside 0 to nLinkMax - 1 leaves the
        ' target as it is.
        nLink = sys.GetArrayInt(nTarget, 0)
        If nLink < 0 Or nLink >= nLinkMax Then
            Return nTarget
        End If
        ' The link only applies when the requested title belongs to the module configured for that
        ' link.
        If strTitle <> GetTitleFromMod(Config.GetParamStr("Str_LinkMod", nLink)) Then
            Return nTarget
        End If

        ' Config holds the linked device and channel as 1-based numbers and the IO as-is;
        ' Int_LinkDev1 = 2 and Int_LinkCh1 = 3 become device 1 and channel 2.
        nDev = Config.GetParamInt("Int_LinkDev1", nLink) - 1
        nIO = Config.GetParamInt("Int_LinkIO", nLink)
        nCh = Config.GetParamInt("Int_LinkCh1", nLink) - 1

        ' The linked slot must lie within 4 devices, 2 IO sides and 8 channels; otherwise the
        ' original target is returned unchanged.
        If nDev < 0 Or nDev >= 4 Or nIO < 0 Or nIO >= 2 Or nCh < 0 Or nCh >= 8 Then
            Return nTarget
        End If
        ' The passed ArrayList is changed in place and then returned, so the caller's list also
        ' ends up pointing at the linked slot.
        nTarget(1) = nDev
        nTarget(2) = nIO
        nTarget(3) = nCh

        TargetGetLinked = nTarget
    End Function
    Public Function ModDatDefault(ByVal strModule As String) As Integer
        Dim nModIdx As Integer
        ' Returns 0 when ModIdx does not find the module.
        ModDatDefault = 0
        nModIdx = ModIdx(strModule)
        If nModIdx >= 0 Then
            ' The "_96" default is chosen only when the module has a positive Int_Sampling and
            ' Config's Int_SamplingRate is 1; every other case uses Int_DataDefault.
            If Modu(nModIdx).GetParamInt("Int_Sampling") > 0 And Config.GetParamInt("Int_SamplingRate") = 1 Then
                ModDatDefault = Modu(nModIdx).GetParamInt("Int_DataDefault_96")
            Else
                ModDatDefault = Modu(nModIdx).GetParamInt("Int_DataDefault")
            End If
        End If
    End Function
    Public Sub DatSet(ByVal nCtlID As Integer, ByVal nTarget As ArrayList, ByVal nDat As Integer)
        Dim strModule As String
        Dim nTargetTmp As ArrayList
        strModule = Ctl(nCtlID).GetParamStr("Str_Module")

        ' nTargetTmp is another reference to the same ArrayList, not a copy, so the store and
        ' SendAdd below see any changes made to the list before them.
        nTargetTmp = nTarget
        If Not LinkChecking Then
            ' GetLinks is given the control, target and value before the value itself is stored.
            GetLinks(nCtlID, nTarget, nDat)
        End If
        DatSet(DatInfo.GetTitleFromMod(strModule), nTargetTmp, nDat)
        ' Control ID 156 stores the value but skips queuing it with SendAdd, setting NeedToSend
        ' and tagging LastLoad.
        If nCtlID <> 156 Then 'MOD_PROGRAM_DUMP then
            ' Slots 1 to 4 of the target become device, IO, channel and aux. nDat here is the
            ' caller's value; the clamping inside the title overload of DatSet works on its own
            ' ByVal copy.
            SendAdd(strModule, CType(nTargetTmp.Item(1), Integer), CType(nTargetTmp.Item(2), Integer), CType(nTargetTmp.Item(3), Integer), CType(nTargetTmp.Item(4), Integer), 0, nDat)
            NeedToSend = True
            ' InStr returns 0 when "Edited" is absent, so the " (Edited)" tag is appended only
            ' once however many edits follow.
            If InStr(LastLoad, "Edited") = 0 Then
                LastLoad = LastLoad & " (Edited)"
            End If
        End If
        UpdateScreens(nCtlID)
    End Sub
    Public Sub UpdateScreens(ByVal ID As Integer)
        Select Case ID
            Case 0
                ' Or-ing in 2 sets that bit in the current device's UpdateScreen flags and keeps
                ' any bits already set; other IDs change nothing.
                UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 2
        End Select
    End Sub
    Public Sub DatSet(ByVal strTitle As String, ByVal nTarget As ArrayList, ByVal nDat As Integer)
        On Error GoTo EndSub

        Dim nDev As Integer
        Dim nIO As Integer
        Dim nCh As Integer
        Dim nAux As Integer
        Dim nMax As Integer
        nDev = sys.GetArrayInt(nTarget, 1)
        nIO = sys.GetArrayInt(nTarget, 2)
        nCh = sys.GetArrayInt(nTarget, 3)
        nAux = sys.GetArrayInt(nTarget, 4)
        ' A negative device, IO, channel or aux silently skips the store. The link slot is not
        ' read here.
        If nDev < 0 Or nIO < 0 Or nCh < 0 Or nAux < 0 Then
            Exit Sub
        End If

        ' Only titles whose module ModIdx finds are stored.
        If ModIdx(DatInfo.GetModFromTitle(strTitle)) >= 0 Then
            ' The value is clamped to 0 through DatMax - 1 before storing; with DatMax 64, -5
            ' becomes 0 and 70 becomes 63.
            If nDat < 0 Then
                nDat = 0
            End If
            nMax = DatMax(strTitle)
            If nDat >= nMax Then
                nDat = nMax - 1
            End If
            Dat(nDev, nIO, nCh).SetParamInt(strTitle, nDat, nAux)
        End If

        Exit Sub
EndSub:
        MsgBox("Error in DatSet: " & Err.Number & ", " & Err.Description)
    End Sub

    Private Sub WndStatus(ByVal str As String)
        ' Sets the status text and zeroes nTimerStatus.
        StatusStr = str
        nTimerStatus = 0
    End Sub
    Public Sub UpdateValues()
        Dim strPar As String
        Dim nWnd As Integer
        Dim i As Integer
        Dim nLevelNameMin As Integer
        Dim nLevelNameMax As Integer

        strPar = CtlBase.GetParamStr(strID)

        ' The PEQ and GEQ graph windows put nEQCtlNum into the aux slot of the shared nTarget, and
        ' the X graph window puts nXCtlNum there, so later reads address that EQ or X control.
        If strPar = "%WndGraphPEQControls" Or strPar = "%WndGraphGEQControls" Then
            nTarget.Item(4) = nEQCtlNum
        ElseIf strPar = "%WndGraphXControls" Then
            nTarget.Item(4) = nXCtlNum
        End If

        For nWnd = 0 To nWndID - 1
            'Tell Controls To Update
            Dim nDef As Integer
            Dim strTitle As String
            strTitle = CtlBase.DatGetStr(nDef, nTarget, True)
            strTitle = CtlBase.GetParamStr(strName)

        Next
    End Sub
    Public Function TargetGetCtl(ByVal nCtlID As Integer, ByVal nTarget As ArrayList) As ArrayList
        Dim nDev As Integer
        Dim nIO As Integer
        Dim nCh As Integer
        Dim nLink As Integer
        Dim nAux As Integer

        ' A control's own target parameter wins when it is zero or more; a negative value means
        ' "take this slot from the passed target".
        nLink = Ctl(nCtlID).GetParamInt("Int_TargetLink")
        nDev = Ctl(nCtlID).GetParamInt(strTargetDev)
        nIO = Ctl(nCtlID).GetParamInt(strTargetIO)
        nCh = Ctl(nCtlID).GetParamInt(strTargetCh)
        nAux = Ctl(nCtlID).GetParamInt(strTargetAux)

        ' For example, a control with device -1 and channel 2, given a target whose device slot is
        ' 3, resolves to device 3, channel 2.
        If nLink < 0 Then
            nLink = sys.GetArrayInt(nTarget, 0)
        End If
        If nDev < 0 Then
            nDev = sys.GetArrayInt(nTarget, 1)
        End If
        If nIO < 0 Then
            nIO = sys.GetArrayInt(nTarget, 2)
        End If
        If nCh < 0 Then
            nCh = sys.GetArrayInt(nTarget, 3)
        End If
        If nAux < 0 Then
            nAux = sys.GetArrayInt(nTarget, 4)
        End If
        ' SetTarget builds a new list, so the passed target is not modified here.
        TargetGetCtl = SetTarget(nLink, nDev, nIO, nCh, nAux)
    End Function
    Public Function DatGetCount(ByVal strTitle As String, ByVal nTarget As ArrayList) As Integer
        Dim nDev As Integer
        Dim nIO As Integer
        Dim nCh As Integer
        Dim nAux As Integer

        nDev = sys.GetArrayInt(nTarget, 1)
        nIO = sys.GetArrayInt(nTarget, 2)
        nCh = sys.GetArrayInt(nTarget, 3)
        ' Returns 0 when any index is negative. Aux is not needed because the count covers every
        ' entry under the title.
        If nDev < 0 Or nIO < 0 Or nCh < 0 Then Exit Function
        DatGetCount = Dat(nDev, nIO, nCh).GetParamCount(strTitle)
    End Function
    Public Function DatGetCount(ByVal nCtlID As Integer, ByVal nTarget As ArrayList) As Integer
        Dim strModule As String
        strModule = Ctl(nCtlID).GetParamStr("Str_Module")
        ' Uses the same control-to-title and target merging as DatGet.
        Return DatGetCount(DatInfo.GetTitleFromMod(strModule), TargetGetCtl(nCtlID, nTarget))
    End Function

    ' Configure Functions
    'Open configuration file
    Public Function XmlConfigOpen(ByVal bStartup As Boolean) As Boolean
        Dim bReadingData As Boolean
        Dim bFound As Boolean
        Dim bBuf As Boolean
        Dim bBad As Boolean
        Dim bVersion As Boolean
        Dim bCorrectFormat As Boolean
        Dim bCorrectVersion As Boolean
        Dim bSaveData As Boolean
        Dim nIdx As Integer
        Dim a As Integer
        Dim tr As XmlTextReader
        Dim str As String
        Dim strData As String
        Dim strMatch As String
        Dim ofd As OpenFileDialog
        Dim strPath As ArrayList

        Const nElemMax As Integer = 3

        ' nIdx carries the parameter index chosen at an opening element over to the text node that
        ' follows it.
        nIdx = -1
        bFound = False
        bReadingData = False
        bBuf = False
        bVersion = False
        bCorrectFormat = False
        bCorrectVersion = False
        bSaveData = False
        strPath = New ArrayList

        'Get configuration name to open
        If (Not bStartup) Then
            ofd = New OpenFileDialog
            ofd.Filter = "Configuration files (*.ncfg)|*.ncfg"
            ' Cancelling the dialog exits before reading anything and returns False.
            If ofd.ShowDialog() = DialogResult.OK Then
                strData = ofd.FileName
            Else
                Exit Function
            End If
        Else
            strData = Application.StartupPath & "\\NStartup.ncfg"
        End If

        ' Each read below is for the chosen file; a missing file raises inside the Try and is
        ' reported there.
        tr = New XmlTextReader(strData)
        ' With no resolver the reader does not fetch external DTDs or entities.
        tr.XmlResolver = Nothing
        ' Whitespace-only nodes are skipped, so each Text node is real element content.
        tr.WhitespaceHandling = WhitespaceHandling.None
        Try
            Do While tr.Read()
                If tr.NodeType = XmlNodeType.Element Then
                    bFound = True
                    strPath.Add(tr.Name)
                ElseIf tr.NodeType = XmlNodeType.Text Then
                    strMatch = tr.Value
                    ' bBuf was set when the element just opened matched the format folder; its
                    ' text must be "NConfig".
                    If bBuf Then
                        If strMatch = "NConfig" Then
                            bCorrectFormat = True
                        End If
                        bBuf = False
                    End If
                    ' The version element's text must be exactly "1.00".
                    If bVersion Then
                        If strMatch = "1.00" Then
                            bCorrectVersion = True
                        End If
                        bVersion = False
                    End If
                    If bSaveData Then
                        ' The text goes into the Config parameter whose index was found when its
                        ' element opened.
                        Config.SetParamRaw(nIdx, strMatch)
                        bSaveData = False
                    End If
                ElseIf tr.NodeType = XmlNodeType.EndElement Then
                    ' Closing an element pops strPath and clears bSaveData, so an element with no
                    ' text cannot pass its flag to later text.
                    bFound = False
                    bSaveData = False
                    strPath.RemoveAt(strPath.Count - 1)
                End If
                ' bFound is only True right after an opening tag, so the path checks act once per
                ' element rather than on its text or closing.
                If strPath.Count = 2 And bFound Then
                    If XmlFolderMatch(strPath, sys.strXmlFolderFormat, 2) Then
                        bBuf = True
                    End If
                End If

                If strPath.Count = 2 Then
                    If bFound Then
                        If XmlFolderMatch(strPath, sys.strXmlFolderVersion, 2) Then
                            bVersion = True
                        End If
                    End If
                ElseIf strPath.Count = 3 Then
                    If bFound Then
                        ' Third-level elements under the system folder are looked up by name as
                        ' Config parameters; unknown names are ignored, unlike the module and data
                        ' loaders, which add them.
                        If XmlFolderMatch(strPath, sys.strXmlFolderSys, 2) Then
                            nIdx = Config.GetParamIdx(CType(strPath.Item(2), String))
                            If nIdx >= 0 Then
                                bSaveData = True
                            End If
                        End If
                    End If
                End If
            Loop
        Catch e As Exception
            ' Any reader exception, such as a missing file or malformed XML, shows a message and
            ' returns False; Finally still closes the reader.
            MessageBox.Show("Configuration File Error", strUsrError)
            XmlConfigOpen = False
            Exit Function
        Finally
            If tr IsNot Nothing Then
                tr.Close()
            End If
        End Try

        ' Both the format and the version text must have been seen, otherwise a message is shown
        ' and False is returned.
        If Not (bCorrectFormat And bCorrectVersion) Then
            MessageBox.Show("Configuration File Error!", strUsrError)
        End If

        XmlConfigOpen = bCorrectFormat And bCorrectVersion
    End Function
    Public Function XmlFolderMatch(ByVal strMatch1 As ArrayList, ByVal strMatch2() As String, ByVal nLevel As Integer) As Boolean
        ' Compares the first nLevel names of both lists and returns False when either is shorter.
        ' The path {"A","B","C"} matches the folder {"A","B"} at level 2 but not at level 3.
        If strMatch1.Count >= nLevel And strMatch2.Length >= nLevel Then
            For a As Integer = 0 To nLevel - 1
                If strMatch2(a) <> strMatch1.Item(a) Then
                    Return False
                End If
            Next
            Return True
        End If
        Return False
    End Function
    'Open modules file
    Public Function XmlModulesOpen() As Boolean
        Dim bReadingData As Boolean
        Dim bFound As Boolean
        Dim bBuf As Boolean
        Dim bVersion As Boolean
        Dim bCorrectFormat As Boolean
        Dim bCorrectVersion As Boolean
        Dim bSaveData As Boolean
        Dim nIdx As Integer
        Dim tr As XmlTextReader
        Dim str As String
        Dim strData As String
        Dim strMatch As String
        Dim strPath As ArrayList

        Const nElemMax As Integer = 3

        nIdx = -1
        bFound = False
        bReadingData = False
        bBuf = False
        bVersion = False
        bCorrectFormat = False
        bCorrectVersion = False
        bSaveData = False
        ' nModCount is reset to 0 so the module list is rebuilt from the file.
        nModCount = 0
        strPath = New ArrayList

        ' The modules file is always the fixed startup file; there is no dialog.
        strData = Application.StartupPath & "\\NStartup.nmod"
        tr = New XmlTextReader(strData)
        tr.XmlResolver = Nothing
        tr.WhitespaceHandling = WhitespaceHandling.None
        Try
            Do While tr.Read()
                If tr.NodeType = XmlNodeType.Element Then
                    bFound = True
                    strPath.Add(tr.Name)
                ElseIf tr.NodeType = XmlNodeType.Text Then
                    strMatch = tr.Value
                    If bBuf Then
                        If strMatch = "NModules" Then
                            bCorrectFormat = True
                        End If
                        bBuf = False
                    End If
                    If bVersion Then
                        If strMatch = "1.00" Then
                            bCorrectVersion = True
                        End If
                        bVersion = False
                    End If
                    If bSaveData Then
                        ' The text goes to the module created most recently by ModNew.
                        If nIdx >= 0 Then
                            Modu(nModCount - 1).SetParamRaw(nIdx, strMatch)
                        End If
                        bSaveData = False
                    End If
                ElseIf tr.NodeType = XmlNodeType.EndElement Then
                    bFound = False
                    bSaveData = False
                    strPath.RemoveAt(strPath.Count - 1)
                End If
                If strPath.Count = 2 Then
                    If bFound Then
                        If XmlFolderMatch(strPath, sys.strXmlFolderFormat, 2) Then
                            bBuf = True
                        End If
                    End If
                End If

                If strPath.Count = 2 Then
                    If bFound Then
                        If XmlFolderMatch(strPath, sys.strXmlFolderVersion, 2) Then
                            bVersion = True
                        End If
                    End If
                End If

                If strPath.Count = 2 Then
                    If bFound Then
                        If XmlFolderMatch(strPath, sys.strXmlFolderModule, 2) Then
                            ' Each second-level element matching the module folder calls ModNew,
                            ' and the parameters that follow are stored in Modu(nModCount - 1).
                            ModNew()
                        End If
                    End If
                ElseIf strPath.Count = 3 Then
                    If bFound Then
                        If XmlFolderMatch(strPath, sys.strXmlFolderModule, 2) Then
                            nIdx = Modu(nModCount - 1).GetParamIdx(CType(strPath.Item(2), String))
                            If nIdx < 0 Then
                                ' A parameter name the module does not yet have is appended as
                                ' "name:", so every child element in the file is kept.
                                Modu(nModCount - 1).strParam.Add(strPath.Item(2) + ":")
                                nIdx = Modu(nModCount - 1).strParam.Count - 1
                            End If
                            bSaveData = True
                        End If
                    End If
                End If
            Loop
        Catch e As Exception
            MessageBox.Show("Module File Error", strUsrError)
            XmlModulesOpen = False
            Exit Function
        Finally
            If tr IsNot Nothing Then
                tr.Close()
            End If
        End Try
        If Not (bCorrectFormat And bCorrectVersion) Then
            MessageBox.Show("Modules File Error!", strUsrError)
        End If
        XmlModulesOpen = bCorrectFormat And bCorrectVersion
    End Function
    'Open data file
    Public Function XmlDatOpen(ByVal nDev As Integer, ByVal bStartup As Boolean) As Boolean
        Dim bReadingData As Boolean
        Dim bFound As Boolean
        Dim bBuf As Boolean
        Dim bVersion As Boolean
        Dim bCorrectFormat As Boolean
        Dim bCorrectVersion As Boolean
        Dim bSaveData As Boolean
        Dim bSysData As Boolean
        Dim bAudioData As Boolean

        Dim nIdx As Integer
        Dim a As Integer
        Dim nIO As Integer
        Dim nCh As Integer
        Dim tr As XmlTextReader
        Dim str As String
        Dim strData As String
        Dim strMatch As String
        Dim ofd As OpenFileDialog
        Dim strPath As ArrayList

        Const nElemMax As Integer = 3

        nIdx = -1
        bFound = False
        bReadingData = False
        bBuf = False
        bVersion = False
        bCorrectFormat = False
        bCorrectVersion = False
        bSaveData = False
        bSysData = False
        bAudioData = False

        strPath = New ArrayList
        nIO = 0
        nCh = 0

        bSysData = False
        bAudioData = False

        'Get configuration name to open
        If Not bStartup And Not ProgramDump Then
            ofd = New OpenFileDialog
            ofd.Filter = "Data files (*.ndat)|*.ndat"
            If ofd.ShowDialog() = DialogResult.OK Then
                strData = ofd.FileName
                ' Only a file picked in the dialog is recorded in LastFile.
                LastFile = strData
            Else
                'Exit file open
                Exit Function
            End If
        ElseIf (bStartup And Not ProgramDump) Then
            ' For a Str_Product of "X" this opens NStartup_X.ndat in the startup folder.
            strData = Application.StartupPath & "\\NStartup_" & Config.GetParamStr("Str_Product") & ".ndat"
        ElseIf (ProgramDump = True) Then
            strData = FullName
        End If


        tr = New XmlTextReader(strData)
        tr.XmlResolver = Nothing
        tr.WhitespaceHandling = WhitespaceHandling.None
        Try
            Do While tr.Read()
                If tr.NodeType = XmlNodeType.Element Then
                    bFound = True
                    strPath.Add(tr.Name)
                ElseIf tr.NodeType = XmlNodeType.Text Then
                    strMatch = tr.Value
                    If bBuf Then
                        If strMatch = "NData" Then
                            bCorrectFormat = True
                        End If
                        bBuf = False
                    End If
                    If bVersion Then
                        If strMatch = "1.00" Then
                            bCorrectVersion = True
                        End If
                        bVersion = False
                    End If

                    If bSysData Then
                        ' System entries go to DatSys for the device being loaded.
                        DatSys(nDev).SetParamRaw(nIdx, strMatch)
                        bSysData = False
                    End If
                    If bAudioData Then
                        ' nIO and nCh keep the values set when this entry's fourth-level element
                        ' opened.
                        Dat(nDev, nIO, nCh).SetParamRaw(nIdx, strMatch)
                        bAudioData = False
                    End If
                ElseIf tr.NodeType = XmlNodeType.EndElement Then
                    bFound = False
                    bSysData = False
                    bAudioData = False
                    strPath.RemoveAt(strPath.Count - 1)
                End If
                If strPath.Count = 2 Then
                    If bFound Then
                        If XmlFolderMatch(strPath, sys.strXmlFolderFormat, 2) Then
                            bBuf = True
                        End If
                    End If
                End If

                If strPath.Count = 2 Then
                    If bFound Then
                        If XmlFolderMatch(strPath, sys.strXmlFolderVersion, 2) Then
                            bVersion = True
                        End If
                    End If
                ElseIf strPath.Count = 3 Then
                    If bFound Then
                        If XmlFolderMatch(strPath, sys.strXmlFolderSys, 2) Then
                            nIdx = DatSys(nDev).GetParamIdx(CType(strPath.Item(2), String))
                            If nIdx < 0 Then
                                ' Unknown system parameter names are added as "name:" entries so
                                ' they are kept.
                                DatSys(nDev).strParam.Add(strPath.Item(2) + ":")
                                nIdx = DatSys(nDev).strParam.Count - 1
                            End If
                            bSysData = True
                        End If
                    End If
                ElseIf strPath.Count = 4 Then
                    If bFound Then
                        If XmlFolderMatch(strPath, sys.strXmlFolderAudio, 2) Then
                            ' A third-level name starting with cSys.strIn (two characters) is an
                            ' input channel, and the rest is a 1-based channel number; a name made
                            ' of strIn and "3" gives IO 0 and channel 2. The length check requires
                            ' at least one character after the prefix.
                            If CType(strPath.Item(2), String).Length >= 3 And sys.SubString(CType(strPath.Item(2), String), 0, 2) = cSys.strIn Then
                                nIO = 0
                                nCh = sys.StrToInt32(sys.SubString(CType(strPath.Item(2), String), 2, -1)) - 1
                                ' The fourth-level name is the parameter title; it is stored only
                                ' when its module is found by ModIdx.
                                If ModIdx(DatInfo.GetModFromTitle(CType(strPath.Item(3), String))) >= 0 Then
                                    nIdx = Dat(nDev, nIO, nCh).GetParamIdx(CType(strPath.Item(3), String))
                                    If nIdx < 0 Then
                                        Dat(nDev, nIO, nCh).strParam.Add(strPath.Item(3) + ":")
                                        nIdx = Dat(nDev, nIO, nCh).strParam.Count - 1
                                    End If
                                    bAudioData = True
                                End If
                            End If
                            ' Output channels use the three-character cSys.strOut prefix and IO 1,
                            ' with the channel numbered the same 1-based way.
                            If CType(strPath.Item(2), String).Length >= 4 And sys.SubString(CType(strPath.Item(2), String), 0, 3) = cSys.strOut Then
                                nIO = 1
                                nCh = sys.StrToInt32(sys.SubString(CType(strPath.Item(2), String), 3, -1)) - 1
                                If ModIdx(DatInfo.GetModFromTitle(CType(strPath.Item(3), String))) >= 0 Then
                                    nIdx = Dat(nDev, nIO, nCh).GetParamIdx(CType(strPath.Item(3), String))
                                    If nIdx < 0 Then
                                        Dat(nDev, nIO, nCh).strParam.Add(strPath.Item(3) + ":")
                                        nIdx = Dat(nDev, nIO, nCh).strParam.Count - 1
                                    End If
                                    bAudioData = True
                                End If
                            End If

                        End If
                    End If
                End If
            Loop

        Catch e As Exception
            MessageBox.Show("Data File Error", strUsrError)
            XmlDatOpen = False
            Exit Function
        Finally
            If tr IsNot Nothing Then
                tr.Close()
            End If
        End Try
        If Not (bCorrectFormat And bCorrectVersion) Then
            MessageBox.Show("Data File Error", strUsrError)
        End If
        XmlDatOpen = bCorrectFormat And bCorrectVersion
    End Function
    'Open CAD file
    Public Function XmlCADOpen(ByVal bStartup As Boolean) As Boolean
        Dim bReadingData As Boolean
        Dim bFound As Boolean
        Dim bBuf As Boolean
        Dim bBad As Boolean
        Dim bVersion As Boolean
        Dim bCorrectFormat As Boolean
        Dim bCorrectVersion As Boolean
        Dim bSaveData As Boolean
        Dim bCtlData As Boolean
        Dim nIdx As Integer
        Dim tr As XmlTextReader
        Dim str As String
        Dim strData As String
        Dim strMatch As String
        Dim ofd As OpenFileDialog
        Dim strPath As ArrayList

        Const nElemMax As Integer = 3

        nIdx = -1
        bFound = False
        bReadingData = False
        bBuf = False
        bVersion = False
        bCorrectFormat = False
        bCorrectVersion = False
        bSaveData = False
        bCtlData = False
        strPath = New ArrayList
        ' Window and control counts are reset so the design is rebuilt from the file.
        nWndCount = 0
        nCtlCount = 0

        'Get configuration name to open
        If (Not bStartup) Then
            ofd = New OpenFileDialog
            ofd.Filter = "CAD Design files (*.ncad)|*.ncad"
            If ofd.ShowDialog() = DialogResult.OK Then
                strData = ofd.FileName
            Else
                Exit Function
            End If
        Else
            ' At startup the design file is named after Config's Str_Product, as for data files.
            strData = Application.StartupPath & "\\NStartup_" & Config.GetParamStr("Str_Product") & ".ncad"
        End If

        ' Window slots 0 to nWndMax - 1 (0 to 19) are reset before reading. Wnd must
        ' therefore hold at least 20 entries.
        For a As Integer = 0 To nWndMax - 1
            Wnd(a).Init(a)
        Next


        tr = New XmlTextReader(strData)
        tr.XmlResolver = Nothing
        tr.WhitespaceHandling = WhitespaceHandling.None
        Try
            Do While tr.Read()
                If tr.NodeType = XmlNodeType.Element Then
                    bFound = True
                    strPath.Add(tr.Name)
                ElseIf tr.NodeType = XmlNodeType.Text Then
                    strMatch = tr.Value
                    If bBuf Then
                        If strMatch = "NCAD" Then
                            bCorrectFormat = True
                        End If
                        bBuf = False
                    End If
                    If bVersion Then
                        If strMatch = "1.00" Then
                            bCorrectVersion = True
                        End If
                        bVersion = False
                    End If
                    If bSaveData Then
                        If nIdx >= 0 Then
                            ' Window parameters go to the window most recently created by WndNew.
                            Wnd(nWndCount - 1).SetParamRaw(nIdx, strMatch)
                        End If
                        bSaveData = False
                    End If
                    If bCtlData Then
                        bCtlData = False
                    End If
                ElseIf tr.NodeType = XmlNodeType.EndElement Then
                    bFound = False
                    bSaveData = False
                    bCtlData = False
                    strPath.RemoveAt(strPath.Count - 1)
                End If

                'Section used to save formatting information
                If strPath.Count = 2 Then
                    If bFound Then
                        If XmlFolderMatch(strPath, sys.strXmlFolderFormat, 2) Then
                            bBuf = True
                        End If
                    End If
                End If

                If strPath.Count = 2 Then
                    If bFound Then
                        If XmlFolderMatch(strPath, sys.strXmlFolderVersion, 2) Then
                            bVersion = True
                        End If
                    End If
                ElseIf strPath.Count = 3 Then
                    If bFound Then
                        ' A third-level element matching the first three names of the window
                        ' folder starts a new window through WndNew.
                        If XmlFolderMatch(strPath, sys.strXmlFolderWindow, 3) Then
                            WndNew()
                        End If
                    End If
                ElseIf strPath.Count = 5 Then
                    If bFound Then
                        If XmlFolderMatch(strPath, sys.strXmlFolderWindowOwn, 4) Then
                            ' Fifth-level elements under a window's own folder are looked up by
                            ' name; unknown names are ignored.
                            nIdx = Wnd(nWndCount - 1).GetParamIdx(CType(strPath.Item(4), String))
                            If nIdx >= 0 Then
                                bSaveData = True
                            End If
                        End If
                        If XmlFolderMatch(strPath, sys.strXmlFolderWindowChild, 4) Then
                        End If
                    End If
                ElseIf strPath.Count = 6 Then
                    If bFound Then
                        If XmlFolderMatch(strPath, sys.strXmlFolderWindowChild, 4) Then
                            If nIdx >= 0 Then
                                bCtlData = True
                            End If
                        End If
                    End If
                End If
            Loop

            For a As Integer = 0 To nWndCount - 1
            Next

        Catch e As Exception
            MessageBox.Show("CAD Design File Error", strUsrError)
            XmlCADOpen = False
            Exit Function
        Finally
            If tr IsNot Nothing Then
                tr.Close()
            End If
        End Try
        If Not (bCorrectFormat And bCorrectVersion) Then
            MessageBox.Show("CAD Design File Error!", strUsrError)
        End If
        XmlCADOpen = bCorrectFormat And bCorrectVersion
    End Function
    'Save CAD file
    Public Sub XmlCADSave(ByVal bAuto As Boolean)
        Dim nCh As Integer
        Dim nCtl As Integer
        Dim nPar As Integer
        Dim strData As String
        Dim strTitle As String
        Dim strVal As String
        Dim sw As XmlTextWriter
        Dim doc As XmlDocument
        Dim root As XmlElement
        Dim elem As XmlElement
        Dim elemControls As XmlElement
        Dim elemWindows As XmlElement
        Dim elemWnd As XmlElement
        Dim elemWndOwn As XmlElement
        Dim elemWndChild As XmlElement
        Dim strXML As String
        Dim sfd As SaveFileDialog
        Dim c As Control
        Dim nWnd As Integer

        'Get data file name to save
        If (Not bAuto) Then
            ' Without bAuto the user picks the file, and cancelling exits without writing
            ' anything.
            sfd = New SaveFileDialog
            sfd.Filter = "CAD Design files (*.ncad)|*.ncad"
            If sfd.ShowDialog = DialogResult.OK Then
                strData = sfd.FileName
            Else
                Exit Sub
            End If
        Else
            ' Auto-save overwrites the product-named startup design that XmlCADOpen reads at
            ' startup.
            strData = Application.StartupPath & "\\NStartup_" & Config.GetParamStr("Str_Product") & ".ncad"
        End If

        'Setup file to save
        sw = New XmlTextWriter(strData, Nothing)
        sw.Formatting = Formatting.Indented
        ' Attributes are written with single quotes, matching the quoting in the root string
        ' below.
        sw.QuoteChar = "'"c

        'Save XML file of configuration data
        strXML = "<Root xmlns:id='NCAD_v1.00'></Root>"
        doc = New XmlDocument()
        doc.Load(New StringReader(strXML))
        root = doc.DocumentElement

        ' The format and version texts are exactly what XmlCADOpen checks for ("NCAD" and "1.00").
        elem = XmlCreateElement(doc, "Format", "NCAD", root)
        elem = XmlCreateElement(doc, cSys.strVersion, "1.00", root)

        ' The layout is Root/Own and Root/Child/Window/{Own, Child}. Every control goes under the
        ' single window's Child element, and the window's Own element stays empty.
        elemWindows = XmlCreateElement(doc, "Own", "", root)
        elemControls = XmlCreateElement(doc, "Child", "", root)

        elemWnd = XmlCreateElement(doc, "Window", "", elemControls)
        elemWndOwn = XmlCreateElement(doc, "Own", "", elemWnd)
        elemWndChild = XmlCreateElement(doc, "Child", "", elemWnd)

        nWnd = 0

        'Save control information
        For nCtl = 0 To nCtlCount - 1
            ' Each control becomes an element named by its type, with one child element per
            ' parameter holding that parameter's raw value.
            elem = XmlCreateElement(doc, Ctl(nCtl).strType, "", elemWndChild)
            For nPar = 0 To Ctl(nCtl).strParam.Count - 1
                'Get title
                strTitle = Ctl(nCtl).GetParamTitle(nPar)
                ' An empty title would make CreateElement throw, so empty titles are written as
                ' "Blank"; empty values are also written as "Blank".
                If strTitle = "" Then strTitle = "Blank"

                'Get data
                strVal = Ctl(nCtl).GetParamRaw(nPar)
                If strVal = "" Then strVal = "Blank"

                'Save title:data
                XmlCreateElement(doc, strTitle, strVal, elem)
            Next
        Next

        'Save file
        doc.Save(sw)
        sw.Close()
    End Sub
    Public Function XmlCreateElement(ByVal doc As XmlDocument, ByVal strElem As String, ByVal strValue As String, ByVal parent As XmlElement) As XmlElement
        'Create a new element and store a value
        Dim elem As XmlElement
        ' The element is attached to its parent before its text is set. InnerText escapes special
        ' characters. The element is returned so callers can nest further elements under it.
        elem = doc.CreateElement(strElem)
        parent.AppendChild(elem)
        elem.InnerText = strValue
        Return elem
    End Function
End Module

' Turns command codes received for the current device into bit flags that tell screens what to
' redraw, and holds naming, string and number helpers plus the system constants used across the
' program. SetUpdate ORs one bit per command into UpdateScreen for device m_nDev, and also into
' UpdateComp for the compressor codes. It usually calls CheckChanges, then copies the result into
' UpdatePlot. UpdateName and GetChannelName build display names from device data, falling back to
' numbered defaults when stored names are blank. The nested cSys class carries protocol, file and
' XML constants, and XML element paths that its constructor builds. It also has paired converters:
' StrEncode/StrDecode for the 63-symbol character table, and ConvNumToAscStr/ConvAscToNum for
' base-96 printable digits.
Partial Module Module1

#Region "Write which features need updating"
    ''' <summary>
    ''' Bits are only set here, never cleared, so flags from several commands pile up in
    ''' UpdateScreen(m_nDev) until other code clears them. Each recognised code maps to one
    ''' power-of-two bit. A code not listed changes no flag but still reaches the UpdatePlot copy at
    ''' the end.
    ''' </summary>
    Public Sub SetUpdate(ByVal cmd As String)
        ' %PR0 is tested in its own If, so after the LastLoad text is built it runs through the
        ' ElseIf chain without a match and only the final UpdatePlot copy happens.
        If cmd = "%PR0" Then
            UpsyncDone(m_nDev) = False
            ' LastLoadRX 0 means the built-in default. Any other value is shown 1-based with the
            ' stored name at that index, so LastLoadRX 2 gives "Last Load: 3: " followed by
            ' Str_ProgName entry 2.
            If LastLoadRX = 0 Then
                LastLoad = "Last Load: 1: System Default"
            Else
                LastLoad = "Last Load: " & CStr(LastLoadRX + 1) & ": " & DatSys(m_nDev).GetParamStr("Str_ProgName", LastLoadRX)
            End If
        End If
        If cmd = "MUT0" Then
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 2L
            CheckChanges(m_nDev)
        ElseIf cmd = "LVL0" Then
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 8L
            CheckChanges(m_nDev)
        ElseIf cmd = "POL0" Then
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 32L
            CheckChanges(m_nDev)
        ElseIf cmd = "DLY0" Or cmd = "DLY1" Or cmd = "DLY2" Or cmd = "DLY3" Then
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 64L
            CheckChanges(m_nDev)
        ElseIf cmd = "EQT0" Then
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 128L
            CheckChanges(m_nDev)
        ElseIf cmd = "EQL0" Then
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 256L
            CheckChanges(m_nDev)
        ElseIf cmd = "EQB0" Then
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 512L
            CheckChanges(m_nDev)
        ElseIf cmd = "EQF0" Then
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 1024L
            CheckChanges(m_nDev)
        ElseIf cmd = "XRT0" Then
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 8192L
            CheckChanges(m_nDev)
        ElseIf cmd = "XRF0" Then
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 4096L
            CheckChanges(m_nDev)
        ElseIf cmd = "XRS0" Then
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 16384L
            CheckChanges(m_nDev)
        ElseIf cmd = "CMT0" Then
            ' CMT0, CMA0, CMR0 and CMX0 set the same bit in UpdateComp as in UpdateScreen, bits 15
            ' to 18 (32768 to 262144).
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 32768L
            UpdateComp(m_nDev) = UpdateComp(m_nDev) Or 32768L
            CheckChanges(m_nDev)
        ElseIf cmd = "CMA0" Then
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 65536L
            UpdateComp(m_nDev) = UpdateComp(m_nDev) Or 65536L
            CheckChanges(m_nDev)
        ElseIf cmd = "CMR0" Then
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 131072L
            UpdateComp(m_nDev) = UpdateComp(m_nDev) Or 131072L
            CheckChanges(m_nDev)
        ElseIf cmd = "CMX0" Then
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 262144L
            UpdateComp(m_nDev) = UpdateComp(m_nDev) Or 262144L
            CheckChanges(m_nDev)
        ElseIf cmd = "BPDY" Then
            'Bypass Level, Delay, Polarity
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 68719476736L
            CheckChanges(m_nDev)
        ElseIf cmd = "BPEQ" Then
            'Bypass EQ
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 34359738368L
            CheckChanges(m_nDev)
        ElseIf cmd = "BPCP" Then
            ' The bypass bits sit at 2^35 (EQ), 2^36 (level, delay, polarity), 2^37 (compressor,
            ' also set in UpdateComp) and 2^38 (BPXR). All of them are beyond 32 bits, so they
            ' need Long literals and 64-bit flag storage.
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 137438953472L
            UpdateComp(m_nDev) = UpdateComp(m_nDev) Or 137438953472L
            CheckChanges(m_nDev)
        ElseIf cmd = "BPXR" Then
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 274877906944L
            CheckChanges(m_nDev)
        ElseIf cmd = "MIX0" Then
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 2048L
            CheckChanges(m_nDev)
        ElseIf cmd = "CHN0" Then
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 524288L
            CheckChanges(m_nDev)
        ElseIf cmd = "FTYP" Then
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 4194304L
            CheckChanges(m_nDev)
        ElseIf cmd = "FLVL" Then
            ' FLVL, FFRQ and FBNW, and further down FSET and MIC0, set their bit without calling
            ' CheckChanges. Every other flagging branch calls it after the OR.
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 8388608L
        ElseIf cmd = "FFRQ" Then
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 16777216L
        ElseIf cmd = "FBNW" Then
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 33554432L
        ElseIf cmd = "FLCK" Then
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 536870912L
            CheckChanges(m_nDev)
        ElseIf cmd = "FBYP" Then
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 1073741824L
            CheckChanges(m_nDev)
        ElseIf cmd = "FMDP" Then
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 8589934592L
            CheckChanges(m_nDev)
        ElseIf cmd = "FWID" Then
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 17179869184L
            CheckChanges(m_nDev)
        ElseIf cmd = "FSEN" Then
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 134217728L
            CheckChanges(m_nDev)
        ElseIf cmd = "FPER" Then
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 268435456L
            CheckChanges(m_nDev)
        ElseIf cmd = "FTHS" Then
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 67108864L
            CheckChanges(m_nDev)
        ElseIf cmd = "FSET" Then
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 2147483648L
        ElseIf cmd = "MIC0" Then
            UpdateScreen(m_nDev) = UpdateScreen(m_nDev) Or 549755813888L
        ElseIf cmd = "%DGO" Then
            DuckerReceived = True
        End If
        ' UpdatePlot is overwritten, not ORed. Any plot bit that is not also in UpdateScreen is
        ' therefore lost on every call, including calls with an unrecognised code.
        UpdatePlot(m_nDev) = UpdateScreen(m_nDev)
    End Sub
#End Region


    ''' <summary>
    ''' Disabling the timer inside its own Tick handler makes it one-shot: DlyOver is raised once
    ''' each time other code enables the timer.
    ''' </summary>
    Private Sub DlyTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DlyTimer.Tick
        DlyOver = True
        DlyTimer.Enabled = False
    End Sub

    ''' <summary>
    ''' Matches exactly four parameter names, compared case-sensitively; any other name, including
    ''' empty text, gives False.
    ''' </summary>
    Private Function FilterDownSync(ByVal str As String) As Boolean
        If str = "Int_FRST" Or str = "Int_FSET" Or str = "Int_MTR0" Or str = "Int_CME0" Then
            Return True
        Else
            Return False
        End If
    End Function

#Region "Names"
    ''' <summary>
    ''' Builds a 1-based device label: m_nDev 0 with a stored name "Stage" gives "Device 1: Stage -
    ''' Matrix View" and "Device 1: Stage - Mixer View".
    ''' </summary>
    Public Sub UpdateName()
        Dim strName As String = "Device " & CStr(m_nDev + 1)
        ' The blank test uses a trimmed copy, but the untrimmed name is appended, so spaces around
        ' the stored name stay in the label.
        If Trim(DatSys(m_nDev).GetParamStr("Str_DevName", 0)) <> "" Then
            strName = strName & ": " & DatSys(m_nDev).GetParamStr("Str_DevName", 0)
        End If
        MatrixName = strName & " - Matrix View"
        MixerName = strName & " - Mixer View"
    End Sub

    Public Function GetChannelName(ByVal Chan As Integer) As String
        Dim i As Integer
        Dim aPos As ArrayList = New ArrayList
        Dim strName As String
        Dim Cchr(6) As Byte
        ' Five slots start at -1. Slots 1 to 4 are filled below with device, input/output side,
        ' channel and character index, at positions equal to nTargetDev through nTargetAux; slot 0
        ' stays -1.
        For i = 0 To 4
            aPos.Add(-1)
        Next i
        aPos(1) = m_nDev
        ' Channels 0 to 7 are inputs on side 0 and channels from 8 up are outputs on side 1, so
        ' Chan 10 reads output channel 2.
        If Chan < 8 Then
            aPos(2) = 0
            aPos(3) = Chan
        Else
            aPos(2) = 1
            aPos(3) = Chan - 8
        End If
        aPos(4) = 0
        strName = "Int_CHN0"
        Dim nRet As Integer = DatGet(strName, aPos)
        GetChannelName = ""
        ' Each stored character is a 0-based index into strCharCode. Adding 1 turns it into the
        ' 1-based start that Mid needs, so a stored 1 gives "A" and a stored 0 gives a space.
        For i = 0 To DatGetCount(strName, aPos) - 1
            aPos(4) = i
            Cchr(i) = CByte(DatGet(strName, aPos) + 1)
            GetChannelName = GetChannelName & Mid(strCharCode, Cchr(i), 1)
        Next i
        ' An all-space name falls back to a default: Chan 3 becomes "In 4", and Chan 10 becomes
        ' "Out 3" because 10 Mod 8 + 1 = 3.
        If Trim(GetChannelName) = "" Then
            If Chan < 8 Then
                GetChannelName = "In " & CStr(Chan + 1)
            Else
                GetChannelName = "Out " & CStr(Chan Mod 8 + 1)
            End If
        End If
    End Function

#End Region

    ''' <summary>
    ''' True when the text starts with a number that Val reads, e.g. "-6 dB" or ".5"; False for
    ''' "OFF", empty text or letters, which Val reads as 0.
    ''' </summary>
    Public Function StartsWithNumber(ByVal strText As String) As Boolean
        ' The pattern allows leading white space, an optional sign, an optional point, then
        ' requires a digit. "+3" and "-.5" match, but "- 3" does not, because nothing may stand
        ' between the sign and the number.
        Return System.Text.RegularExpressions.Regex.IsMatch(strText, "^\s*[-+]?\.?\d")
    End Function

    ''' <summary>
    ''' Adds no members to EventArgs, so a handler learns only that the event was raised.
    ''' </summary>
    Public Class SerialErrorReceivedEventArgs
        Inherits EventArgs
    End Class

    Partial Public Class cSys

#Region "System Defaults"

#Region "String Constants"

        Public Const strAppVersion As String = "1.00"
        Public Const strApp As String = "XConsole"
        Public Const strProduct As String = "XM2040"

        '******************
        'String Constants 
        '******************
        Public Const bCAD As Boolean = True

        Public Const nLinkMax As Integer = 100
        Public Const nLinkGrpMax As Integer = 8
        Public Const nPasswordLen As Integer = 8

        'Max Document Counts
        Public Const nModMax As Integer = 100
        Public Const nWndMax As Integer = 20
        Public Const nCtlMax As Integer = 1000
        Public Const nCtlMaxPerWnd As Integer = 100

        'Error
        Public Const nError As Integer = -10000

        'Comm Port Max Count
        Public Const nCommPortMax As Integer = 16
        Public Const nPortBufferCount As Integer = 20000

        'Port Header
        Public Const nPortStartHeader As Integer = 1
        Public Const nPortEndHeader As Integer = 2
        Public Const nPortCmdHeader As Integer = 3
        Public Const nPortTargetDevHeader As Integer = 8
        Public Const nPortTargetIOHeader As Integer = 9
        Public Const nPortTargetChHeader As Integer = 10
        Public Const nPortTargetAuxHeader As Integer = 11
        Public Const nPortTargetColHeader As Integer = 12
        Public Const nPortDatHeader As Integer = 16
        Public Const nPortProcHeader As Integer = 31

        'String Command Header 
        'Universal
        Public Const strPortSyncPoll As String = "%SP0"
        Public Const strPortSyncDown As String = "%SD0"
        Public Const strPortSyncUp As String = "%SU0"

        Public Const strPortLockPassword As String = "%LP0"
        Public Const strPortLockKey As String = "%LK0"

        'Device
        Public Const strPortChInNum As String = "%nI0"
        Public Const strPortChOutNum As String = "%nO0"
        Public Const strPortProductName As String = "%NP0"
        Public Const strPortVersion As String = "%NV0"
        Public Const strPortDevName As String = "%ND0"
        Public Const strPortSamplingRate As String = "%SR0"
        Public Const strPortDevNum As String = "%nD0"

        Public Const strPortProgName As String = "%PN0"
        Public Const strPortProgRecall As String = "%PR0"
        Public Const strPortProgStore As String = "%PS0"
        Public Const strPortProgDownload As String = "%PD0"
        Public Const strPortProgUpload As String = "%PU0"

        'XMixer Device specific
        Public Const strDigitalIO As String = "%DI0"
        Public Const strMicPreamp As String = "%MP0"
        Public Const strDeviceNum As String = "%nD0"
        Public Const strEnetSetup As String = "%EN0"
        Public Const strDuckerGlobals As String = "%DGO"

        'Window Procedures
        Public Const strWPSetup As String = "%XP0"

        Public Const strTrue As String = "True"
        Public Const strFalse As String = "False"

        Public Const strWndStartup As String = "%WndStartup"
        Public Const strWndDev As String = "%WndDev"

        Public Const strWndGraphPEQ As String = "%WndGraphPEQ"
        Public Const strWndGraphGEQ As String = "%WndGraphGEQ"

        Public Const strWndGraphPEQControls As String = "%WndGraphPEQControls"
        Public Const strWndGraphGEQControls As String = "%WndGraphGEQControls"
        Public Const strWndGraphXControls As String = "%WndGraphXControls"

        Public Const strWndComp As String = "%WndComp"
        Public Const strWndCompControls As String = "%WndCompControls"

        Public Const strWndLimit As String = "%WndLimit"
        Public Const strWndLimitControls As String = "%WndLimitControls"

        Public Const strProcReset As String = "%P_RESET"

        Public Const strProcFileOpen As String = "%P_FILEOPEN"
        Public Const strProcFileSave As String = "%P_FILESAVE"
        Public Const strProcFileView As String = "%P_FILEVIEW"

        Public Const strProcProgRecall As String = "%P_PROGRECALL"
        Public Const strProcProgStore As String = "%P_PROGSTORE"
        Public Const strProcDownload As String = "%P_DOWNLOAD"
        Public Const strProcUpload As String = "%P_UPLOAD"

        Public Const strProcDevice As String = "%P_DEVICE"
        Public Const strProcSecurity As String = "%P_SECURITY"

        'Window Massage 
        Public Const strProcTargetEQAux As String = "%P_TARGETEQAUX"
        Public Const strProcTargetXAux As String = "%P_TARGETXAUX"

        Public Const strProcPEQReset As String = "%P_PEQRESET"
        Public Const strProcGEQReset As String = "%P_GEQRESET"
        Public Const strProcXReset As String = "%P_XVRRESET"

        '****************
        'Comm Constants
        '****************
        Public Const nTargetLink As Integer = 0
        Public Const nTargetDev As Integer = 1
        Public Const nTargetIO As Integer = 2
        Public Const nTargetCh As Integer = 3
        Public Const nTargetAux As Integer = 4

        ''' <summary>
        ''' nTargetLink to nTargetAux take the values 0 to 4, and nTargetCount is their number, 5,
        ''' matching the five-slot position list GetChannelName builds.
        ''' </summary>
        Public Const nTargetCount As Integer = 5

        Public Const nCommControlNone As Integer = 0
        Public Const nCommControlRead As Integer = 1
        Public Const nCommControlAll As Integer = 2

        '***********
        'Key String
        '***********
        Public Const strNone As String = "None"
        Public Const strMeter As String = "Meter"
        Public Const strMute As String = "Mute"
        Public Const strLevel As String = "Level"
        Public Const strDelay As String = "Delay"
        Public Const strPolarity As String = "Polarity"
        Public Const strEQ As String = "EQ"
        Public Const strType As String = "Type"
        Public Const strFreq As String = "Freq"
        Public Const strBand As String = "Band"
        Public Const strMix As String = "Mix"
        Public Const strXOver As String = "XOver"
        Public Const strSlope As String = "Slope"
        Public Const strCompressor As String = "Compressor"
        Public Const strThreshold As String = "Threshold"
        Public Const strAttack As String = "Attack"
        Public Const strRelease As String = "Release"
        Public Const strRatio As String = "Ratio"

        '***************
        'File Extension
        '***************
        Public Const strXConfigExt As String = "ncfg"
        Public Const strXDataExt As String = "ndat"
        Public Const strXCADExt As String = "ncad"
        Public Const strXModuleExt As String = "nmod"

        '************
        'File Folder
        '************
        Public Const strXStartup As String = "NStartup"
        Public Const strXData As String = "NData"
        Public Const strXCAD As String = "NCAD"
        Public Const strXModules As String = "NModules"
        Public Const strXConfig As String = "NConfig"

        '*****
        'XML
        '*****
        Public Const strRoot As String = "Root"
        Public Const strFormat As String = "Format"
        Public Const strVersion As String = "Version"
        Public Const strSys As String = "System"
        Public Const strOwn As String = "Own"
        Public Const strWindow As String = "Window"
        Public Const strChild As String = "Child"
        Public Const strModule As String = "Module"
        ''' <summary>
        ''' Holds the same text as strSys, so either constant names the same XML element.
        ''' </summary>
        Public Const strSystem As String = "System"
        Public Const strAudio As String = "Audio"
        Public Const strIn As String = "In"
        Public Const strOut As String = "Out"

        ''' <summary>
        ''' These path arrays stay Nothing until the constructor runs. Each one lists element names
        ''' from the root down; for example, strXmlFolderAudioIn is Root, Audio, In.
        ''' </summary>
        Public strXmlFolderFormat() As String
        Public strXmlFolderVersion() As String
        Public strXmlFolderSys() As String
        Public strXmlFolderAudio() As String
        Public strXmlFolderAudioIn() As String
        Public strXmlFolderAudioOut() As String
        Public strXmlFolderWindow() As String
        Public strXmlFolderWindowOwn() As String
        Public strXmlFolderWindowChild() As String
        Public strXmlFolderModule() As String

        ' The element paths that the XML loaders match, as the savers write them.
        Public Sub New()
            strXmlFolderFormat = New String() {strRoot, strFormat}
            strXmlFolderVersion = New String() {strRoot, strVersion}
            strXmlFolderSys = New String() {strRoot, strSys}
            strXmlFolderAudio = New String() {strRoot, strAudio}
            strXmlFolderAudioIn = New String() {strRoot, strAudio, strIn}
            strXmlFolderAudioOut = New String() {strRoot, strAudio, strOut}
            ' The window paths go through Child before Window, and the child-window path ends in a
            ' second Child, giving Root/Child/Window/Child.
            strXmlFolderWindow = New String() {strRoot, strChild, strWindow}
            strXmlFolderWindowOwn = New String() {strRoot, strChild, strWindow, strOwn}
            strXmlFolderWindowChild = New String() {strRoot, strChild, strWindow, strChild}
            strXmlFolderModule = New String() {strRoot, strModule}
        End Sub

        '**********
        'Compiling
        '**********
        Public Const nDevMax As Integer = 4
        ''' <summary>
        ''' GetChannelName splits inputs from outputs at a literal 8, the same value as nChMax.
        ''' </summary>
        Public Const nChMax As Integer = 8
        Public Const nEQBandMax As Integer = 8

        '***************
        'System Define
        '***************

        'Parameter Count Define
        Public Const nProgNameLen As Integer = 12
        Public Const nSecurityLevel As Integer = 4

        'Equalizer Type
        Public Const nEQTypeParam As Integer = 0
        Public Const nEQTypeLo As Integer = 1
        Public Const nEQTypeHi As Integer = 2
        Public Const nEQTypeAP1 As Integer = 3
        Public Const nEQTypeAP2 As Integer = 4

        'Freq Range
        Public Const nFreqMin As Integer = 20
        Public Const nFreqMax As Integer = 30000
#End Region

#Region "String Encode"
        ''' <summary>
        ''' Holds 63 symbols with a space at index 0. StrEncode stores index + 1, StrDecode and
        ''' GetChannelName read symbols back through 1-based Mid, and CharDecode indexes the table
        ''' 0-based.
        ''' </summary>
        Private Const strCharCode As String _
         = " ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789abcdefghijklmnopqrstuvwxyz"

        ''' <summary>
        ''' Has the same letters and digits as strCharCode but without the leading space, so each
        ''' symbol's position here is one lower than there.
        ''' </summary>
        Private Const strCharPasswordDecode As String _
        = "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789abcdefghijklmnopqrstuvwxyz"

        Private strCharPasswordEncode() As String

        Private Const strCharPasswordEncodeNull As String _
        = "!@#$%^()"

#End Region

        ''' <summary>
        ''' A form counts as present only when both Created and IsHandleCreated are True; a form
        ''' whose window handle does not exist reads as absent.
        ''' </summary>
        Public Function IsExist(ByVal form As Form) As Boolean
            If form.Created = True AndAlso form.IsHandleCreated = True Then
                Return True
            Else
                Return False
            End If
        End Function


        ''' <summary>
        ''' The rectangle is clamped by fRect first, so the fill and the 3D border cover the same
        ''' area of at least 10 by 10 pixels.
        ''' </summary>
        Public Sub FillRectangle(ByVal g As Graphics, ByVal rect As Rectangle, ByVal color As Color, ByVal style As Border3DStyle)
            rect = fRect(rect)
            Dim cBrush As SolidBrush = New SolidBrush(color)
            g.FillRectangle(cBrush, rect)
            ControlPaint.DrawBorder3D(g, rect, style)
        End Sub

#Region "String-Integer-Char-Convert"
        ''' <summary>
        ''' Only width and height grow, to 10; the top-left corner stays where it is, so a
        ''' 4-pixel-wide rectangle is extended to the right.
        ''' </summary>
        Public Function fRect(ByVal rect As Rectangle) As Rectangle
            ' Windows bug, cannot draw rectangle smaller than 10 pix    
            If rect.Width < 10 Then rect.Width = 10
            If rect.Height < 10 Then rect.Height = 10
            Return rect
        End Function

        ''' <summary>
        ''' ("ABCDE", 1, 2) gives "BC", ("ABCDE", 4, 2) gives "" because the range overruns, and a
        ''' zero or negative length returns everything from nStart. When the range ends exactly at
        ''' the last character, the Else branch returns the same text.
        ''' </summary>
        Public Function SubString(ByVal str As String, ByVal nStart As Integer, ByVal nLength As Integer) As String
            If (nStart + nLength) > str.Length Then
                Return ""
            ElseIf nLength > 0 AndAlso (str.Length > (nStart + nLength)) Then
                Return str.Substring(nStart, nLength)
            Else

                Return str.Substring(nStart)
            End If
        End Function

        Public Function NumToStr(ByVal nNum As Integer) As String
            Return System.Convert.ToString(nNum)
        End Function


        ''' <summary>
        ''' Zeros are padded on before cutting, so more decimals than the 15 written are still
        ''' available: 20 decimals keep 15 real digits plus 5 padded zeros.
        ''' </summary>
        Public Function NumToStr(ByVal nNum As Double, ByVal nDecimal As Integer) As String
            Dim j As Integer
            Dim i As Integer
            Dim str As String
            ' Fixed-point with a "." in every culture, so no exponent or comma reaches the cut below.
            str = nNum.ToString("F15", System.Globalization.CultureInfo.InvariantCulture)
            i = str.IndexOf(".")
            ' With no decimals the fraction is dropped, not rounded: 2.9 gives "2" and -2.9 gives
            ' "-2".
            If nDecimal = 0 Then
                If i >= 0 Then
                    str = str.Substring(0, i)
                End If
            Else
                ' A leading point gets a 0 in front and a missing point is appended; both steps
                ' keep i at the point's index for the cut below.
                If i = 0 Then
                    i = 1
                    str = str.Insert(0, "0")
                End If
                If i < 0 Then
                    i = str.Length
                    str = str.Insert(str.Length, ".")
                End If
                For j = 0 To nDecimal - 1
                    str = str.Insert(str.Length, "0")
                Next
                ' Truncates rather than rounds. Examples: 3.14159 with 2 decimals gives "3.14",
                ' and 5 gives "5.00".
                str = str.Substring(0, i + nDecimal + 1)
            End If
            Return str
        End Function

        ''' <summary>
        ''' Reads an optional leading minus, then digits, stopping at the first other character.
        ''' "-12ab3" gives -12, "+5" gives 0 because only "-" counts as a sign, and empty text gives
        ''' 0.
        ''' </summary>
        Public Function StrToInt32(ByVal str As String) As Integer
            Dim chars() As Char = str.ToCharArray
            Dim bNegative As Boolean = False
            Dim i As Integer
            Dim nNum As Integer = 0
            For i = 0 To str.Length - 1
                If i = 0 And chars(0) = "-" Then
                    bNegative = True
                ElseIf chars(i) >= "0" And chars(i) <= "9" Then
                    nNum *= 10
                    ' Val of a digit character returns its value and CDbl("0") is 0, so this line
                    ' adds the digit.
                    nNum += (Val(chars(i)) - CDbl("0"))
                Else
                    ' Setting i to the length ends the For loop, so any later digits are ignored.
                    i = str.Length
                End If
            Next
            If bNegative = True Then
                nNum *= -1
            End If
            Return nNum
        End Function

        ''' <summary>
        ''' Collects all digits as one whole number and divides by 10 for each digit after the first
        ''' point: "3.25x" gives 325 / 100 = 3.25. A second point is not treated as an end, so
        ''' "1.2.3" gives 123 / 100 = 1.23.
        ''' </summary>
        Public Function StrToDouble(ByVal str As String) As Double
            Dim chars() As Char = str.ToCharArray
            Dim bNegative As Boolean = False
            Dim bDecimal As Boolean = False
            Dim i As Integer
            Dim nDen As Integer = 1
            Dim dbNum As Double = 0
            For i = 0 To str.Length - 1
                If i = 0 And chars(0) = "-" Then
                    bNegative = True
                ElseIf chars(i) >= "0" And chars(i) <= "9" Then
                    dbNum *= 10
                    dbNum += (Val(chars(i)) - CDbl("0"))
                    If bDecimal = True Then
                        nDen *= 10
                    End If
                ElseIf chars(i) = "." Then
                    bDecimal = True
                Else
                    i = str.Length
                End If
            Next
            dbNum /= nDen
            If bNegative = True Then
                dbNum *= -1
            End If
            Return dbNum
        End Function

        ''' <summary>
        ''' Writes each character's code as two uppercase hex digits, separated by commas and
        ''' enclosed in angle brackets: "AB" gives "&lt;41,42&gt;" and empty text gives "&lt;&gt;".
        ''' </summary>
        Public Function StrReadable(ByVal str As String) As String
            Dim i As Integer
            Dim nBig As Integer
            StrReadable = "<"
            For i = 0 To str.Length - 1
                nBig = Asc(str.Chars(i)) \ 16 + Asc("0")
                If nBig > Asc("9") Then
                    ' Moves the values 10 to 15 from the characters after "9" onto "A" to "F": 48
                    ' + 10 = 58, and 58 - 57 + 65 - 1 = 65, which is "A".
                    nBig = nBig - Asc("9") + Asc("A") - 1
                End If
                StrReadable &= Chr(nBig)

                nBig = Asc(str.Chars(i)) Mod 16 + Asc("0")
                If nBig > Asc("9") Then
                    nBig = nBig - Asc("9") + Asc("A") - 1
                End If
                StrReadable &= Chr(nBig)

                If i < (str.Length - 1) Then
                    StrReadable += ","
                End If
            Next
            StrReadable += ">"
        End Function

        ''' <summary>
        ''' Replaces the character at nPos with symbol nDat of strCharCode by inserting it and then
        ''' cutting out the character it pushed right. "ABC" with nPos 1 and nDat 26 gives "AZC"; a
        ''' position at or past the end leaves the text unchanged.
        ''' </summary>
        Public Function StrSetCharEncode(ByVal strDat As String, ByVal nDat As Integer, ByVal nPos As Integer) As String
            Dim strOrg As String = ""
            strOrg += CharDecode(nDat)
            If nPos < strDat.Length Then
                strDat = strDat.Insert(nPos, strOrg)
                strDat = strDat.Substring(0, nPos + 1) & strDat.Substring(nPos + 2)
            End If
            Return strDat
        End Function

        ''' <summary>
        ''' Returns -1 for an index at or beyond Count, so a caller cannot tell a stored -1 from a
        ''' missing entry.
        ''' </summary>
        Public Function GetArrayInt(ByVal nTarget As ArrayList, ByVal nID As Integer) As Integer
            If nID < nTarget.Count Then
                Return nTarget.Item(nID)
            End If
            Return -1
        End Function

        ''' <summary>
        ''' Builds a new list with the same items in the same order, so later adds or removes on
        ''' either list do not change the other.
        ''' </summary>
        Public Function CopyArray(ByVal arraySource As ArrayList) As ArrayList
            Dim arrayNew As ArrayList = New ArrayList
            Dim i As Integer
            For i = 0 To arraySource.Count - 1
                arrayNew.Add(arraySource.Item(i))
            Next i
            Return arrayNew
        End Function

        ''' <summary>
        ''' Writes nNum as four base-96 places, each as the character with code digit + 32, then
        ''' drops leading spaces (zero places): 100 = 1 * 96 + 4 gives "!$". Zero keeps a single
        ''' space, so the result is never empty.
        ''' </summary>
        Public Function ConvNumToAscStr(ByVal nNum As Integer) As String
            Dim i As Integer
            Dim nByte As Byte
            Dim nDivent As Integer
            Dim str As String = ""
            For i = 3 To 0 Step -1
                ' 96 ^ i is a Double stored into an Integer; the highest place value is 96 ^ 3 =
                ' 884736.
                nDivent = 96 ^ i
                If i = 0 Then
                    nByte = nNum
                ElseIf nNum >= nDivent Then
                    nByte = nNum \ nDivent
                    nNum -= nByte * nDivent
                Else
                    nByte = 0
                End If
                str += Chr(nByte + 32)
            Next i
            For i = 0 To str.Length - 1
                If str.Chars(i) <> " " Then
                    Exit For
                End If
            Next i
            ' SubString with length -1 returns the rest of the text from i; if all four characters
            ' were spaces, i is 4 and the rest is empty.
            str = SubString(str, i, -1)
            If str = "" Then
                str = " "
            End If
            Return str
        End Function

        ''' <summary>
        ''' nDigit counts places from the right, with 0 as the units place. For 100 ("!$"), digit 0
        ''' gives 36, digit 1 gives 33, and any higher digit gives 32, the code of a zero place.
        ''' </summary>
        Public Function ConvNumToAsc(ByVal nNum As Integer, ByVal nDigit As Integer) As Byte
            Dim str As String = ConvNumToAscStr(nNum)
            If nDigit < str.Length Then
                Return Asc(str.Chars(str.Length - nDigit - 1))
            End If
            Return 32
        End Function

        ''' <summary>
        ''' Reverses ConvNumToAscStr for a fixed number of bytes, most significant first: bytes 33
        ''' and 36 give 1 * 96 + 4 = 100.
        ''' </summary>
        Public Function ConvAscToNum(ByVal nBuf() As Byte, ByVal nIdx As Integer, ByVal nDigits As Integer) As Integer
            ' Any runtime error, such as an index past the end of the buffer, jumps to L0 and
            ' returns nError (-10000).
            On Error GoTo L0
            Dim nNum As Integer = 0
            Dim i As Integer
            For i = 0 To nDigits - 1
                nNum *= 96
                nNum += (nBuf(nIdx + i) - 32)
            Next i
            Return nNum
L0:
            Return nError
        End Function

        ''' <summary>
        ''' Unlike the byte version, a position past the end of the list is read as 0 but still
        ''' shifts the total by 96. Reading 2 digits from a one-item list holding 33 gives 96.
        ''' </summary>
        Public Function ConvAscToNum(ByVal nArray As ArrayList, ByVal nIdx As Integer, ByVal nDigits As Integer) As Integer
            Dim nNum As Integer = 0
            Dim i As Integer
            For i = 0 To nDigits - 1
                nNum *= 96
                If nIdx + i < nArray.Count Then
                    nNum += (nArray.Item(nIdx + i) - 32)
                End If
            Next i
            Return nNum
        End Function

        ''' <summary>
        ''' Output is exactly nLen characters, and extra input is dropped. Each input character
        ''' becomes Chr of its strCharCode index + 1; characters not in the table and missing
        ''' positions become Chr(1), the code of a space. "AB" with nLen 3 gives Chr(2), Chr(3),
        ''' Chr(1).
        ''' </summary>
        Public Function StrEncode(ByVal str As String, ByVal nLen As Integer) As String
            Dim i As Integer
            Dim j As Integer
            StrEncode = ""
            For i = 0 To nLen - 1
                If i < str.Length Then
                    For j = 0 To strCharCode.Length - 1
                        If str(i) = strCharCode(j) Then
                            StrEncode = StrEncode & Chr(j + 1)
                            ' Setting j past the last index ends the search at the first match.
                            j = strCharCode.Length + 1
                        ElseIf j = strCharCode.Length - 1 Then
                            StrEncode += Chr(1)
                        End If
                    Next j
                Else
                    StrEncode += Chr(1)
                End If
            Next i
        End Function

        ''' <summary>
        ''' Indexes 0-based, unlike StrEncode's codes: 0 is a space, 1 is "A", and any value outside
        ''' 0 to 62 returns a space.
        ''' </summary>
        Public Function CharDecode(ByVal nNum As Integer) As Char
            If nNum >= 0 And nNum < strCharCode.Length Then
                Return strCharCode.Chars(nNum)
            Else
                Return " "
            End If
        End Function

        ''' <summary>
        ''' Reverses StrEncode and drops trailing spaces: Chr(2), Chr(3), Chr(1) decodes to "AB "
        ''' and is then cut to "AB". Characters with codes above 63 are skipped.
        ''' </summary>
        Public Function StrDecode(ByVal str As String) As String
            Dim i As Integer
            StrDecode = ""
            For i = 1 To Len(str)
                If Asc(Mid(str, i, 1)) - 1 < Len(strCharCode) Then
                    StrDecode = StrDecode & Mid(strCharCode, Asc(Mid(str, i, 1)), 1)
                End If
            Next i
            ' Walks back from the end, shortening the text one space at a time until it meets a
            ' non-space; a result made only of spaces ends empty.
            For i = Len(StrDecode) To 1 Step -1
                If Mid(StrDecode, i, 1) <> " " Then
                    Exit For
                Else
                    StrDecode = Mid(StrDecode, 1, i - 1)
                End If
            Next i
        End Function
#End Region

#End Region

    End Class

End Module

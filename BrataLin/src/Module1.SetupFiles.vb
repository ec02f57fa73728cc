' Reads and writes a fixed-layout setup file of port, address and link settings, resets those
' settings to defaults, builds and saves per-device data images, saves and loads a 30-entry
' program list, and computes filter responses in dB. ReadSetupFile checks a 12-character header,
' then walks one pointer through a fixed sequence of hex-digit fields. If the setup file is
' missing, it can call InitSetup and SaveSetupFile first, then read back the file just written.
' SaveFile fills a shared buffer through FileWriteByte, positioned by m_nFilePtr, then streams
' m_nFile to disk. GetFBXdB and GetEQdb read stored parameters through DatRd or DatGet and
' evaluate a second-order magnitude expression.
Option Strict Off
Option Explicit On

Imports System.IO.Ports
Imports System.IO

Partial Module Module1

    'Dat file and Feedback variables (current settings)
    ' setup file variables... entire file except the eramname and rampaltt

    Public Sub ReadSetupFile(ByVal Fname As String)
        ' Any runtime error jumps to the handler, which only shows a message box, including
        ' indexing past the end of a file that is too short. Settings already assigned before the
        ' error stay changed.
        On Error GoTo ErrorHandler
        Dim nTemp As Integer
        Dim nCh As Integer
        Dim nDev As Integer
        Dim strTemp As String
        Dim nPtr As Integer
        Dim Reader As StreamReader
        Dim nFileData(30000) As Char
        Dim strData(10) As Char
        Dim nNum As Integer
        Dim strDate As String

        'Populate the list vars if a file is available
        If System.IO.File.Exists(Fname) = False Then
            'no setup file then ask to init and store
            nTemp = MsgBox("There is no setup file available. Would you like to create a new one?", MsgBoxStyle.YesNo, "Navigator")
            ' MsgBox returns 6 for Yes. Defaults are then written to disk, and execution falls
            ' through to read that new file back.
            If nTemp = 6 Then
                InitSetup()
                SaveSetupFile(Fname)
            Else
                'nothing to do here as no setup file
                Exit Sub
            End If
        End If

        'clean nav file array
        For nTemp = 0 To 29999
            nFileData(nTemp) = Chr(0)
        Next nTemp

        'read the setup file first
        Reader = New StreamReader(Fname)
        ' ReadToEnd replaces the cleared array with a new one whose length is the file's length.
        ' Every later index must therefore fall inside the file, or the handler runs.
        nFileData = Reader.ReadToEnd.ToCharArray()
        Reader.Close()

        'validate and pick up the setup vars
        nPtr = 0
        strTemp = ""
        ' The first 12 characters must spell the header exactly. A file shorter than 12 characters
        ' raises an error instead of failing the comparison.
        For nTemp = 0 To 11
            strTemp = strTemp & nFileData(nTemp)
        Next nTemp
        If (strTemp <> "Nav___Setup-") Then
            MsgBox("Error reading setup file")
            Exit Sub
        End If
        'ok check version
        nPtr = 12
        ' Character 12 holds the version, and only '5' is parsed. Any other version exits without
        ' error and leaves every setting untouched. Characters 13 to 15 are skipped.
        If nFileData(nPtr) = "5" Then
            nPtr = 16 'past the empty ones
            ' Passing "0" as the high digit makes HexToNum decode a single hex character, so
            ' single-character fields hold 0 to 15. Two-character fields supply both digits.
            m_bLiveMode = CInt(HexToNum("0", nFileData(nPtr)))
            nPtr = nPtr + 1
            m_nComType = CInt(HexToNum("0", nFileData(nPtr)))
            nPtr = nPtr + 1
            'added IP now
            For nDev = 0 To 15
                ' Each of the 16 device records is 11 characters: 2 for the port, 1 for online,
                ' then 4 pairs for the address. Starting at 18, the block ends at 18 + 16 × 11 =
                ' 194.
                m_nComPort(nDev) = CInt(HexToNum(nFileData(nPtr), nFileData(nPtr + 1)))
                nPtr = nPtr + 2
                m_bComOnline(nDev) = CInt(HexToNum("0", nFileData(nPtr)))
                nPtr = nPtr + 1
                For nCh = 0 To 3
                    m_nComIP(nDev, nCh) = CInt(HexToNum(nFileData(nPtr), nFileData(nPtr + 1)))
                    nPtr = nPtr + 2
                Next nCh
            Next nDev

            'link variables
            For nDev = 0 To 99
                'kludge to correct dumb entries
                m_strLinkName(nDev) = ""
                ' Each of the 100 link records is 296 characters: a 32-character name, 8 flag
                ' characters, then 256 matrix characters. The records span 194 to 29794, and four
                ' unit characters follow. The name keeps any padding characters exactly as read.
                For nCh = 0 To 31
                    m_strLinkName(nDev) = m_strLinkName(nDev) & nFileData(nPtr)
                    nPtr = nPtr + 1
                Next nCh
                ' CBool turns any nonzero hex digit into True, so '1' through 'F' all set the
                ' flag.
                m_bLinkMute(nDev) = CBool(HexToNum("0", nFileData(nPtr)))
                nPtr = nPtr + 1
                m_bLinkGain(nDev) = CBool(HexToNum("0", nFileData(nPtr)))
                nPtr = nPtr + 1
                m_bLinkPolarity(nDev) = CBool(HexToNum("0", nFileData(nPtr)))
                nPtr = nPtr + 1
                m_bLinkEQ(nDev) = CBool(HexToNum("0", nFileData(nPtr)))
                nPtr = nPtr + 1
                m_bLinkDelay(nDev) = CBool(HexToNum("0", nFileData(nPtr)))
                nPtr = nPtr + 1
                m_bLinkMix(nDev) = CBool(HexToNum("0", nFileData(nPtr)))
                nPtr = nPtr + 1
                m_bLinkXOver(nDev) = CBool(HexToNum("0", nFileData(nPtr)))
                nPtr = nPtr + 1
                m_bLinkComp(nDev) = CBool(HexToNum("0", nFileData(nPtr)))
                nPtr = nPtr + 1
                For nTemp = 0 To 15
                    For nCh = 0 To 15
                        ' The 16 × 16 matrix is stored row by row. The outer index comes first, so
                        ' the character at offset r × 16 + c fills element (r, c).
                        m_bLink(nDev, nTemp, nCh) = CBool(HexToNum("0", nFileData(nPtr)))
                        nPtr = nPtr + 1
                    Next nCh
                Next nTemp
            Next nDev
            m_nUnitDelay = CInt(HexToNum("0", nFileData(nPtr)))
            nPtr = nPtr + 1
            m_nUnitTemp = CInt(HexToNum("0", nFileData(nPtr)))
            nPtr = nPtr + 1
            m_nUnitBW = CInt(HexToNum("0", nFileData(nPtr)))
            nPtr = nPtr + 1
            m_nTemp = CSng(HexToNum("0", nFileData(nPtr)))
            m_nTemp = 22.222
            nPtr = nPtr + 1

        End If
        Exit Sub
ErrorHandler:
        MsgBox("Error in ReadSetupFile, " & Err.Description & "," & CStr(Err.Number))
    End Sub

    ''' <summary>
    ''' Resets every setup variable to zero or False, except the unit fields, the temperature and
    ''' device 0's online flag.
    ''' </summary>
    Public Sub InitSetup()
        'force checks to make settings good
        On Error GoTo ErrorHandler
        Dim nDev As Integer, nCh As Integer, nTemp As Integer
        m_bLiveMode = 0
        m_nComType = 0
        For nDev = 0 To 15
            m_nComPort(nDev) = 0
            m_bComOnline(nDev) = 0 'default to valid
            For nTemp = 0 To 3
                m_nComIP(nDev, nTemp) = 0
            Next nTemp
        Next nDev

        For nDev = 0 To 99
            m_strLinkName(nDev) = ""
            m_bLinkMute(nDev) = False
            m_bLinkGain(nDev) = False
            m_bLinkPolarity(nDev) = False
            m_bLinkEQ(nDev) = False
            m_bLinkDelay(nDev) = False
            m_bLinkMix(nDev) = False
            m_bLinkXOver(nDev) = False
            m_bLinkComp(nDev) = False
            For nCh = 0 To 15
                For nTemp = 0 To 15
                    m_bLink(nDev, nCh, nTemp) = False
                Next nTemp
            Next nCh
        Next nDev
        m_nUnitDelay = 0
        m_nUnitTemp = 1
        m_nUnitBW = 1
        m_nTemp = 22.2222
        ' This must come after the device loop, which has just set every online flag to 0. The net
        ' effect is that device 0 alone starts online.
        m_bComOnline(0) = 1
        Exit Sub
ErrorHandler:
        MsgBox("Error in InitSetup, " & Err.Description & "," & CStr(Err.Number))
    End Sub

    ''' <summary>
    ''' Builds the image for the module-level m_nDev; the nDev parameter is not read. If the product
    ''' version does not start with '5', only the cleared area and the header are filled before the
    ''' buffer is saved.
    ''' </summary>
    Public Sub SaveFile(ByVal Fname As String, ByVal nDev As Integer)
        On Error GoTo ErrorHandler
        Dim nBand As Integer, nEQ As Integer, nSw As Integer, nFBX As Integer, nCh As Integer, nTemp As Integer

        ' m_nFilePtr is the position the following FileWriteByte calls start from. It is reset to
        ' 0 before the clearing pass, again before the header, and set to 3584 for the mute block.
        m_nFilePtr = 0
        For nCh = 0 To 2047
            FileWriteByte(m_nDev, 0)
        Next nCh
        m_nFilePtr = 0
        nFBX = 0
        'save pages to proper byte order
        Dim strTemp As String = "Nav___Data-"
        ' StrEncode forms the header to a length of 12. The version string follows immediately,
        ' one character code per byte.
        Dim strOut As String = StrEncode(strTemp, 12)
        For nCh = 0 To Len(strOut) - 1
            FileWriteByte(m_nDev, Asc(Mid(strOut, nCh + 1, 1)))
        Next
        For nCh = 0 To Len(strVersion) - 1
            FileWriteByte(m_nDev, Asc(Mid(strVersion, nCh + 1, 1)))
        Next

        'this next lot uses direct access so dont need to worry about handler bypass
        If Mid(m_strProductVer(m_nDev), 1, 1) = "5" Then
            'array of 16 channels (one rack) per unit
            'channel information
            For nCh = 0 To 15
                FileWriteByte(m_nDev, m_nDatLevel(m_nDev, nCh)) '0
                FileWriteByte(m_nDev, m_nDatPolarity(m_nDev, nCh)) '1
                ' 16-bit values are written high part first. For example, a delay of 700 gives 700
                ' \ 256 = 2, and the next call passes the whole value for the low part.
                FileWriteByte(m_nDev, CInt(m_nDatDelay(m_nDev, nCh) \ 256)) '2
                FileWriteByte(m_nDev, m_nDatDelay(m_nDev, nCh)) '3
                For nEQ = 0 To 7
                    FileWriteByte(m_nDev, m_nDatEQLevel(m_nDev, nCh, nEQ)) '4
                    FileWriteByte(m_nDev, CInt(m_nDatEQFreq(m_nDev, nCh, nEQ) \ 256)) '5
                    FileWriteByte(m_nDev, m_nDatEQFreq(m_nDev, nCh, nEQ)) '6
                    FileWriteByte(m_nDev, m_nDatEQBW(m_nDev, nCh, nEQ)) '7
                    FileWriteByte(m_nDev, m_nDatEQType(m_nDev, nCh, nEQ)) '8
                Next nEQ
                FileWriteByte(m_nDev, m_nDatCompThresh(m_nDev, nCh))   '12
                FileWriteByte(m_nDev, m_nDatCompAttack(m_nDev, nCh))   '13
                FileWriteByte(m_nDev, m_nDatCompRelease(m_nDev, nCh))   '14
                FileWriteByte(m_nDev, m_nDatCompRatio(m_nDev, nCh))   '15
                For nEQ = 0 To 5
                    ' Only the first 6 characters of the name, encoded to nChNameLen, are stored,
                    ' each as its character code minus 1. Each channel record is therefore 4 + 8 ×
                    ' 5 + 4 + 6 = 54 bytes.
                    FileWriteByte(m_nDev, Asc(Mid(StrEncode(m_strDatChName(m_nDev, nCh), nChNameLen), nEQ + 1, 1)) - 1)   '16 to 21
                Next nEQ
            Next nCh

            'feedback information
            For nCh = 0 To 7
                For nFBX = 0 To 7
                    ' Each feedback record is 8 × 5 filter bytes, then 7 settings, then the bypass
                    ' flags for channel nCh. That totals 57 bytes for each of the 8 channels.
                    FileWriteByte(m_nDev, m_nDatFBXLevel(m_nDev, nCh, nFBX))  '76
                    FileWriteByte(m_nDev, CInt(m_nDatFBXFreq(m_nDev, nCh, nFBX) \ 256))  '77
                    FileWriteByte(m_nDev, m_nDatFBXFreq(m_nDev, nCh, nFBX))  '78
                    FileWriteByte(m_nDev, m_nDatFBXBW(m_nDev, nCh, nFBX))  '79
                    FileWriteByte(m_nDev, m_nDatFBXType(m_nDev, nCh, nFBX)) '80
                Next nFBX
                FileWriteByte(m_nDev, m_nDatFBXLock(m_nDev, nCh)) '121
                FileWriteByte(m_nDev, m_nDatBypFBX(m_nDev, nCh)) '122
                FileWriteByte(m_nDev, m_nDatFBXDepth(m_nDev, nCh)) '124
                FileWriteByte(m_nDev, m_nDatFBXWidth(m_nDev, nCh)) '165
                FileWriteByte(m_nDev, m_nDatFBXSense(m_nDev, nCh))  '213
                FileWriteByte(m_nDev, m_nDatFBXPersist(m_nDev, nCh)) '214
                FileWriteByte(m_nDev, m_nDatFBXThresh(m_nDev, nCh)) '215
                FileWriteByte(m_nDev, m_nDatBypDelay(m_nDev, nCh))
                For nEQ = 0 To 7
                    FileWriteByte(m_nDev, m_nDatBypEQ(m_nDev, nCh, nEQ))
                Next nEQ
                FileWriteByte(m_nDev, m_nDatBypComp(m_nDev, nCh))
            Next nCh

            'matrix
            For nCh = 0 To 7
                For nEQ = 0 To 7
                    ' Each of the 8 matrix records holds 8 source levels, two crossover sides of 4
                    ' bytes each, and the delay, EQ and compressor bypasses of channel nCh + 8. It
                    ' ends with two crossover bypass bytes, 28 bytes in all.
                    FileWriteByte(m_nDev, m_nDatSource(m_nDev, nCh, nEQ))
                Next nEQ
                For nSw = 0 To 1
                    FileWriteByte(m_nDev, m_nDatXType(m_nDev, nCh, nSw))
                    FileWriteByte(m_nDev, CInt(m_nDatXFreq(m_nDev, nCh, nSw) \ 256))
                    FileWriteByte(m_nDev, m_nDatXFreq(m_nDev, nCh, nSw))
                    FileWriteByte(m_nDev, m_nDatXSlope(m_nDev, nCh, nSw))
                Next nSw
                FileWriteByte(m_nDev, m_nDatBypDelay(m_nDev, nCh + 8))
                For nEQ = 0 To 7
                    FileWriteByte(m_nDev, m_nDatBypEQ(m_nDev, nCh + 8, nEQ))
                Next nEQ
                FileWriteByte(m_nDev, m_nDatBypComp(m_nDev, nCh + 8))
                For nSw = 0 To 1
                    FileWriteByte(m_nDev, m_nDatBypXOver(m_nDev, nCh, nSw))
                Next nSw
            Next nCh
            Dim db As Double
            ' Mutes go to a fixed offset, not straight after the matrix. Their position therefore
            ' does not depend on the length of the blocks before them.
            m_nFilePtr = 3584
            For nCh = 0 To 15
                FileWriteByte(m_nDev, m_nDatMute(m_nDev, nCh)) '3585
            Next nCh

        End If


        Dim objWriter As New System.IO.StreamWriter(Fname)
        ' The whole 30000-entry buffer for m_nDev is written through a text writer, not only the
        ' entries set above.
        For nTemp = 0 To 29999
            objWriter.Write(m_nFile(m_nDev, nTemp))
        Next nTemp
        objWriter.Close()
        Exit Sub
ErrorHandler:
        MsgBox("Error in SaveFile, " & Err.Description & "," & CStr(Err.Number))
    End Sub

    ''' <summary>
    ''' Gives device nDev a fresh set of values. Channels 0 to 7 are named as inputs and 8 to 15 as
    ''' outputs, the same split ChOffset uses. All channels start muted, and all feedback channels
    ''' start locked and bypassed.
    ''' </summary>
    Public Sub PCFileNew(ByVal nDev As Integer)
        'send with the system being off
        On Error GoTo ErrorHandler
        Dim i As Integer, j As Integer
        'now set up sensible values for a new feedback dat file
        m_strFileName(nDev) = ""
        m_strDatChName(nDev, 0) = "In 1"
        m_strDatChName(nDev, 1) = "In 2"
        m_strDatChName(nDev, 2) = "In 3"
        m_strDatChName(nDev, 3) = "In 4"
        m_strDatChName(nDev, 4) = "In 5"
        m_strDatChName(nDev, 5) = "In 6"
        m_strDatChName(nDev, 6) = "In 7"
        m_strDatChName(nDev, 7) = "In 8"
        m_strDatChName(nDev, 8) = "Out 1"
        m_strDatChName(nDev, 9) = "Out 2"
        m_strDatChName(nDev, 10) = "Out 3"
        m_strDatChName(nDev, 11) = "Out 4"
        m_strDatChName(nDev, 12) = "Out 5"
        m_strDatChName(nDev, 13) = "Out 6"
        m_strDatChName(nDev, 14) = "Out 7"
        m_strDatChName(nDev, 15) = "Out 8"
        For i = 0 To 15
            m_nDatMute(nDev, i) = 1
            m_nDatLevel(nDev, i) = nDatLevelNull
            m_nDatPolarity(nDev, i) = 0
            m_nDatBypDelay(nDev, i) = 0
            m_nDatDelay(nDev, i) = 0
            For j = 0 To 7
                m_nDatBypEQ(nDev, i, j) = 0
                m_nDatEQType(nDev, i, j) = 0
                m_nDatEQLevel(nDev, i, j) = nDatEQLevelNull
                m_nDatEQFreq(nDev, i, j) = nDatFreqNull
                m_nDatEQBW(nDev, i, j) = nDatEQBWNull
            Next j
            m_nDatCompThresh(nDev, i) = nDatThreshNull
            m_nDatCompAttack(nDev, i) = nDatAttackNull
            m_nDatCompRelease(nDev, i) = nDatReleaseNull
            m_nDatCompRatio(nDev, i) = 0
            m_nDatBypComp(nDev, i) = 0
        Next i
        For i = 0 To 7
            For j = 0 To 7
                m_nDatSource(nDev, i, j) = 0
            Next j
            ' The condition holds for every i in this loop. Each output therefore gets only its
            ' matching input, at the level DatMaxs reports for item 10.
            If i < 8 Then m_nDatSource(nDev, i, i) = DatMaxs(10, nDev, 0, 0)
            For j = 0 To 1
                m_nDatBypXOver(nDev, i, j) = 0
                m_nDatXType(nDev, i, j) = 0
                m_nDatXFreq(nDev, i, j) = nDatFreqNull
                m_nDatXSlope(nDev, i, j) = nDatXSlopeNull
            Next j
        Next i
        For i = 0 To 7
            For j = 0 To 7
                ' Feedback filters 0 to 5 start as type 0 and filters 6 and 7 as type 1. The sent
                ' type is seeded with the same value.
                If j < 6 Then m_nDatFBXType(nDev, i, j) = 0 Else m_nDatFBXType(nDev, i, j) = 1
                m_nDatFBXLevel(nDev, i, j) = nDatFBXLevelMax
                m_nDatFBXFreq(nDev, i, j) = 0
                m_nDatFBXBW(nDev, i, j) = nDatFBXBWNull
                m_nDatFBXTypeSent(nDev, i, j) = m_nDatFBXType(nDev, i, j)
                m_bFBXSetup(nDev, i) = False
            Next j
            m_nDatFBXWidth(nDev, i) = nDatFBXWidthNull
            m_nDatFBXDepth(nDev, i) = nDatFBXDepthNull
            m_nDatFBXThresh(nDev, i) = nDatFBXThreshNull
            m_nDatFBXSense(nDev, i) = nDatFBXSenseNull
            m_nDatFBXPersist(nDev, i) = nDatFBXPersistNull
            m_nDatFBXLock(nDev, i) = 1
            m_nDatBypFBX(nDev, i) = 1
        Next i

        Exit Sub
ErrorHandler:
        MsgBox("Error in PCFileNew, " & Err.Description & "," & CStr(Err.Number))
    End Sub

    ''' <summary>
    ''' Numbers 1 to 4 map to the four ports, and anything else returns Nothing, so callers must
    ''' check for Nothing before use.
    ''' </summary>
    Public Function GetComHandle(ByVal Num As Integer)
        'returns a handle
        On Error GoTo ErrorHandler
        Select Case Num
            Case 1
                Return Comm1
            Case 2
                Return Comm2
            Case 3
                Return Comm3
            Case 4
                Return Comm4

                'okay for 4 comms

            Case Else
                Return Nothing
        End Select
ErrorHandler:
        MsgBox("Error in GetComHandle, " & Err.Description & "," & CStr(Err.Number))
    End Function

    Public Sub ForceUpdate(ByVal nDev As Integer)
        'force an update
        On Error GoTo ErrorHandler
        ' Clears all seven loaded flags for nDev, so each section is marked as not yet loaded for
        ' that device.
        UpsyncLoadedMatrix(nDev) = False
        UpsyncLoadedMixer(nDev) = False
        UpsyncLoadedPlot(nDev) = False
        UpsyncLoadedGain(nDev) = False
        UpsyncLoadedDelay(nDev) = False
        UpsyncLoadedCompressor(nDev) = False
        UpsyncLoadedGainMatrix(nDev) = False

        Exit Sub
ErrorHandler:
        MsgBox("Error in ForceUpdate, " & Err.Description & "," & CStr(Err.Number))
    End Sub

    Public Sub SaveListFile(ByVal Fname As String)
        On Error GoTo ErrorHandler
        'save list file
        Dim objWriter As New System.IO.StreamWriter(Fname)
        Dim nTemp As Integer, nTemp2 As Integer, strTemp2 As String
        Dim nCnt As Integer, nData As Integer, strTemp As String

        strTemp = ""
        For nTemp = 0 To 359
            objWriter.Write(strTemp)
        Next nTemp
        ' Each of the 30 names is padded with spaces or cut to exactly 12 characters, so the list
        ' section is fixed-width. For example, "Show" gains 8 spaces, and a Nothing entry has
        ' length 0 and becomes 12 spaces.
        For nTemp = 0 To 29
            strTemp = m_strListProgram(nTemp)
            nCnt = Len(strTemp)
            If nCnt < 12 Then
                For nTemp2 = nCnt To 11
                    strTemp = strTemp & " "
                Next nTemp2
            End If
            If nCnt > 12 Then
                strTemp = Mid(strTemp, 1, 12)
            End If
            objWriter.Write(strTemp)
        Next nTemp
        objWriter.Close()

        Exit Sub
ErrorHandler:
        MsgBox("Error in SaveListFile, " & Err.Description & "," & CStr(Err.Number))
    End Sub

    Public Sub OpenListFile(ByVal Fname As String)
        'open the list file
        On Error GoTo ErrorHandler
        Dim Reader As StreamReader
        Dim nTemp As Integer
        Dim strData() As Char
        Dim nNum As Integer
        Dim nCnt As Integer, strTemp As String
        Dim strDate As String

        Reader = New StreamReader(Fname)
        strData = Reader.ReadToEnd.ToCharArray()
        Reader.Close()
        nCnt = 1
        For nTemp = 0 To 29
            ' Mid is 1-based, so slices start at 1, 13, 25 and so on. A short file yields shorter
            ' or empty slices without an error.
            strTemp = Mid(New String(strData), nCnt, 12)
            nCnt = nCnt + 12
            m_strListProgram(nTemp) = Trim(strTemp)
            If m_strListProgram(nTemp) = "" Then
                ' Blank slots become Nothing. SaveListFile writes those back as 12 spaces, so
                ' empty entries survive a save and reload.
                m_strListProgram(nTemp) = Nothing
            End If
        Next nTemp
        'all done
        Exit Sub
ErrorHandler:
        MsgBox("Error in OpenListFile, " & Err.Description & "," & CStr(Err.Number))
    End Sub

    Public Function ChOffset(ByVal nCh As Integer) As Integer
        On Error GoTo ErrorHandler
        ' Channels below 8 give offset 0, and everything else, 8 to 15 included, gives 8. Negative
        ' numbers also give 0.
        If nCh < 8 Then Return 0
        Return 8
ErrorHandler:
        MsgBox("Error in ChOffset, " & Err.Description & "," & CStr(Err.Number))
    End Function

    ''' <summary>
    ''' Reads item 25 as the centre frequency, 26 as the bandwidth and 24 as the level, all for the
    ''' module-level m_nDev. It returns the filter's gain in dB at nFreq.
    ''' </summary>
    Public Function GetFBXdB(ByVal nCh As Integer, ByVal nFBX As Integer, ByVal nFreq As Double) As Double
        On Error GoTo ErrorHandler
        Dim fDB As Double
        Dim xKreso As Double
        Dim xK As Double
        Dim xKk As Double
        Dim xAv As Double
        Dim A As Double
        Dim MF2 As Double
        Dim MF As Double
        Dim xWidth As Double

        xKreso = DatRd(25, m_nDev, nCh, nFBX)
        'make sure its ok

        xK = 2 ^ ((DatRd(26, m_nDev, nCh, nFBX) + 1) / 200)
        xK = xK / ((2 ^ ((DatRd(26, m_nDev, nCh, nFBX) + 1) / 100)) - 1)
        xKk = xK ^ 2
        ' The level is in dB relative to nDatFBXLevelMax and is converted to linear amplitude. At
        ' the maximum, xAv is exactly 1, and the early return gives a flat 0 dB.
        xAv = 10 ^ ((DatRd(24, m_nDev, nCh, nFBX) - nDatFBXLevelMax) / 20) '(approx 1.5db)

        If xAv = 1 Then
            Return 0 'a-ok
        End If

        fDB = 0
        MF2 = ((nFreq / xKreso) ^ 2)
        If xAv > 1 Then
            A = xAv - 1
        Else
            A = (1 / xAv) - 1
        End If
        ' MF2 is the squared frequency ratio. At the centre frequency MF2 = 1, the fraction
        ' reduces to A, and the result is 20·log10(xAv). For example, xAv = 2 gives 6.02 dB. Cuts
        ' use 1/xAv − 1 and negate the result, so a cut mirrors the matching boost.
        fDB = 20 * Math.Log10(1 + (A * MF2 / (xKk * ((1 - MF2) ^ 2) + MF2)))
        If xAv < 1 Then fDB = fDB * -1

        Return fDB
ErrorHandler:
        MsgBox("Error in GetFBXdB, " & Err.Description & "," & CStr(Err.Number))
    End Function

    Public Function GetEQdb(ByVal nCh As Integer, ByVal nEQ As Integer, ByVal nFreq As Double) As Double
        On Error GoTo ErrorHandler

        Dim fDB As Double
        Dim xK As Double
        Dim MF As Double
        Dim MG As Double
        Dim omega As Double
        Dim xAv As Double
        Dim n As Integer
        Dim nType As Integer
        Dim xKreso As Double
        Dim xW As Double
        Dim xWphi As Double
        Dim xGain As Double
        Dim xBW As Double
        Dim xLevel As Double
        Dim alpha As Double
        Dim alphaK2 As Double
        Dim arg As ArrayList
        Dim strData As String


        'get the eq type
        arg = New ArrayList
        'fill array (Ch, Out ,Eq)
        For n = 0 To 4
            arg.Add(-1)
        Next
        ' Slot 0 stays −1. Slot 2 selects inputs (0) or outputs (1), and slot 3 is the channel
        ' within that side. For example, nCh 10 gives side 1, channel 2.
        arg.Item(1) = m_nDev
        If nCh < 8 Then
            arg.Item(2) = 0
            arg.Item(3) = nCh
        Else
            arg.Item(2) = 1
            arg.Item(3) = nCh - 8
        End If
        arg.Item(4) = nEQ

        strData = "Int_EQT0"
        nType = DatGet(strData, arg)
        strData = "Int_EQF0"
        xKreso = DatGet(strData, arg) + 20 'make sure its right frequency
        strData = "Int_EQB0"
        xBW = DatGet(strData, arg)
        strData = "Int_EQL0"
        xLevel = DatGet(strData, arg)
        If nType = 0 Then
            alpha = 2 ^ ((xBW + 1) / 200)
            alpha = alpha / (2 ^ ((xBW + 1) / 100) - 1)
            alphaK2 = alpha ^ 2
            ' The level is stored in quarter-dB steps from nDatEQLevelNull. For example, 24 steps
            ' above null is 6 dB, giving xAv ≈ 1.995.
            xAv = 10 ^ ((xLevel - nDatEQLevelNull) / 4 / 20)
        Else
            'use shelf
            If DatRd(8, m_nDev, nCh, nEQ) Then
                ' A nonzero DatRd item 8 selects the larger shelf shape constant.
                alphaK2 = 0.2025 '(0.22m)
            Else
                alphaK2 = 0.09 '(0.3125m)
            End If
            ' The shelf formula reaches xAv squared at its plateau, so the exponent uses 40
            ' instead of 20. For example, 24 steps gives xAv ≈ 1.413 and a 6.02 dB plateau.
            xAv = 10 ^ ((xLevel - nDatEQLevelNull) / 4 / 40)
        End If

        ' A flat level skips the formulas, so a band at null contributes exactly 0 dB.
        If xAv = 1 Then
            Return 0 'a-ok
        End If

        fDB = 0
        xW = (nFreq / xKreso) ^ 2
        If nType = 0 Then
            If xAv > 1 Then
                xGain = xAv - 1
            Else
                xGain = (1 / xAv) - 1
            End If
            ' Same peaking expression as GetFBXdB, with alphaK2 as the squared Q.
            fDB = 20 * Math.Log10(1 + (xGain * xW / (alphaK2 * ((1 - xW) ^ 2) + xW)))
            If xAv < 1 Then fDB = fDB * -1
        Else
            'peq or res Shelf
            xWphi = xW ^ 2
            xGain = xAv ^ 2
            If nType = 1 Then
                ' Type 1 tends to xAv² as the frequency ratio goes to 0 and to 1 as it grows, so
                ' it lifts or cuts the low end. The other branch swaps those limits and shapes the
                ' high end instead.
                fDB = xAv * (xAv * xWphi + ((xAv / alphaK2 - xGain - 1) * xW + xAv))
                fDB = fDB / (xGain * xWphi + (xAv / alphaK2 - 2 * xGain) * xW + 1)
            Else
                fDB = xAv * (xAv * xWphi + ((xAv / alphaK2 - xGain - 1) * xW + xAv))
                fDB = fDB / (xWphi + (xAv / alphaK2 - 2 * xGain) * xW + xGain)
            End If
            fDB = 20 * Math.Log10(fDB)
        End If
        Return fDB
ErrorHandler:
        MsgBox("Error in GetEQdb, " & Err.Description & "," & CStr(Err.Number))
    End Function
End Module

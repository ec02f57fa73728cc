' Packs per-device settings into a buffer of hex characters for a unit, and saves the program's
' setup to a file. DownloadFileRead and DownSyncFileWrite fill m_nFile through FileWriteByte.
' FileWriteByte writes each value as two hex characters at the shared m_nFilePtr and then advances
' it, so the order of the writes alone fixes every field offset. DownloadFileRead loads up to 30
' listed program files one after another and lays each out in its own nPortBufferNum-character
' block. DownSyncFileWrite lays out the current settings once, picks the layout from the product
' version string, then calls SyncSent. SaveSetupFile builds its own character array and writes it
' out with a StreamWriter.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Net.Sockets
Imports System.ComponentModel

Partial Module Module1
	
	' initialize external variables

    '### Mic pre-amp stuff ##################################################################

	' document data stuff
	
	'### com port stuff ##################################################################

	'### system stuff ##################################################################

	'### system stuff ##################################################################

	' setup stuff

    Public Function DownloadFileRead(ByVal m_nDev As Integer) As Boolean
        ' Only units whose version string starts with "5" get any data; for any other version
        ' nothing is written and the function still returns True. The result is False only when an
        ' error reaches DbgErr, because the function value is then never assigned.
        On Error GoTo DbgErr
        Dim n, n1, nDat, nProg As Integer
        Dim i As Integer
        Dim strT As String
        Dim sFile As String

        ' DATA FILE #######################################################################

        If Mid(m_strProductVer(m_nDev), 1, 1) = "5" Then
            ' Each slot takes its settings from the listed .xdt file in the application folder.
            ' When the slot is empty or the file is missing, OnNewDocument resets all 16 devices
            ' instead, so a gap in the list still yields a full default block.
            For nProg = 0 To 29
                If m_strListProgram(nProg) <> "" Then
                    sFile = My.Application.Info.DirectoryPath & "\" & Trim(m_strListProgram(nProg)) & ".xdt"
                    If System.IO.File.Exists(sFile) Then
                        OpenFile(sFile, m_nDev)
                    Else
                        OnNewDocument()
                    End If
                Else
                    OnNewDocument()
                End If
                ' m_nFilePtr counts hex characters, two per byte, so slot nProg starts at
                ' character nProg * nPortBufferNum; for example, slot 2 starts at 2 *
                ' nPortBufferNum.
                m_nFilePtr = (nProg * (nPortBufferNum))

                ' write out
                For i = 0 To 15
                    FileWriteByte(m_nDev, m_nDatLevel(m_nDev, i))
                    FileWriteByte(m_nDev, m_nDatPolarity(m_nDev, i))
                    ' Two-byte values go high byte first (integer division by 256), then the call
                    ' with the full value for the low byte.
                    FileWriteByte(m_nDev, m_nDatDelay(m_nDev, i) \ 256)
                    FileWriteByte(m_nDev, m_nDatDelay(m_nDev, i))
                    For n = 0 To 7
                        FileWriteByte(m_nDev, m_nDatEQLevel(m_nDev, i, n))
                        FileWriteByte(m_nDev, m_nDatEQFreq(m_nDev, i, n) \ 256)
                        FileWriteByte(m_nDev, m_nDatEQFreq(m_nDev, i, n))
                        FileWriteByte(m_nDev, m_nDatEQBW(m_nDev, i, n))
                        FileWriteByte(m_nDev, m_nDatEQType(m_nDev, i, n))
                    Next n
                    FileWriteByte(m_nDev, m_nDatCompThresh(m_nDev, i))
                    FileWriteByte(m_nDev, m_nDatCompAttack(m_nDev, i))
                    FileWriteByte(m_nDev, m_nDatCompRelease(m_nDev, i))
                    FileWriteByte(m_nDev, m_nDatCompRatio(m_nDev, i))
                    For n = 0 To 5
                        ' Each name byte is the character code minus one of one of the first six
                        ' characters of StrEncode's result.
                        FileWriteByte(m_nDev, (Asc(Mid(StrEncode(m_strDatChName(m_nDev, i), nChNameLen), n + 1, 1)) - 1))
                    Next n
                Next i
                ' Each of the 8 entries takes 57 bytes: 40 for the band data, 7 settings, then
                ' bypass delay, 8 bypass EQ flags and bypass compressor for index i. The bypass
                ' fields for indices 8 to 15 follow in the next group.
                For i = 0 To 7
                    For n = 0 To 7
                        FileWriteByte(m_nDev, m_nDatFBXLevel(m_nDev, i, n))
                        FileWriteByte(m_nDev, m_nDatFBXFreq(m_nDev, i, n) \ 256)
                        FileWriteByte(m_nDev, m_nDatFBXFreq(m_nDev, i, n))
                        FileWriteByte(m_nDev, m_nDatFBXBW(m_nDev, i, n))
                        FileWriteByte(m_nDev, m_nDatFBXType(m_nDev, i, n))
                    Next n
                    FileWriteByte(m_nDev, m_nDatFBXLock(m_nDev, i))
                    FileWriteByte(m_nDev, m_nDatBypFBX(m_nDev, i))
                    FileWriteByte(m_nDev, m_nDatFBXDepth(m_nDev, i))
                    FileWriteByte(m_nDev, m_nDatFBXWidth(m_nDev, i))
                    FileWriteByte(m_nDev, m_nDatFBXSense(m_nDev, i))
                    FileWriteByte(m_nDev, m_nDatFBXPersist(m_nDev, i))
                    FileWriteByte(m_nDev, m_nDatFBXThresh(m_nDev, i))
                    FileWriteByte(m_nDev, m_nDatBypDelay(m_nDev, i))
                    For n = 0 To 7
                        FileWriteByte(m_nDev, m_nDatBypEQ(m_nDev, i, n))
                    Next n
                    FileWriteByte(m_nDev, m_nDatBypComp(m_nDev, i))
                Next i
                ' Each of the 8 entries here takes 28 bytes: 8 source bytes, two crossover sets of
                ' 4 bytes, and the bypass fields at index i + 8, so the two groups together cover
                ' all 16 bypass entries.
                For i = 0 To 7
                    For n = 0 To 7
                        FileWriteByte(m_nDev, m_nDatSource(m_nDev, i, n))
                    Next n
                    For n = 0 To 1
                        FileWriteByte(m_nDev, m_nDatXType(m_nDev, i, n))
                        FileWriteByte(m_nDev, m_nDatXFreq(m_nDev, i, n) \ 256)
                        FileWriteByte(m_nDev, m_nDatXFreq(m_nDev, i, n))
                        FileWriteByte(m_nDev, m_nDatXSlope(m_nDev, i, n))
                    Next n
                    FileWriteByte(m_nDev, m_nDatBypDelay(m_nDev, i + 8))
                    For n = 0 To 7
                        FileWriteByte(m_nDev, m_nDatBypEQ(m_nDev, i + 8, n))
                    Next n
                    FileWriteByte(m_nDev, m_nDatBypComp(m_nDev, i + 8))
                    For n = 0 To 1
                        FileWriteByte(m_nDev, m_nDatBypXOver(m_nDev, i, n))
                    Next n
                Next i

                ' Fills with zeros until the pointer is 510 characters short of the block end.
                ' That tail holds 16 mute bytes (32 characters) and 12 name bytes (24 characters);
                ' the loop further down fills the rest with 255.
                Do While (m_nFilePtr < (((nProg + 1) * (nPortBufferNum)) - 512 + 2))
                    FileWriteByte(m_nDev, 0)
                Loop
                For i = 0 To 15
                    FileWriteByte(m_nDev, m_nDatMute(m_nDev, i))
                Next i

                ' write name
                ' strip out path name
                n1 = 1
                ' n1 is where the next backslash search starts.
                nDat = 0
                strT = m_strListProgram(nProg)
                ' Leaves nDat at the position of the last backslash (0 without one) so that only the
                ' text after it is written as the name.
                Do While InStr(n1, strT, "\") > 0
                    nDat = InStr(n1, strT, "\")
                    n1 = nDat + 1
                Loop
                strT = Mid(strT, nDat + 1)
                ' The program name is stored in 12 bytes, encoded the same way as the channel
                ' names.
                For n = 0 To 11
                    FileWriteByte(m_nDev, (Asc(Mid(StrEncode(strT, nProgramNameLen), n + 1, 1)) - 1))
                Next n

                ' Pads with 255 up to the next multiple of nPortBufferNum so the next slot starts
                ' on its block boundary.
                Do While ((m_nFilePtr Mod (nPortBufferNum)) <> 0)
                    FileWriteByte(m_nDev, 255)
                Loop
            Next nProg
        End If
        DownloadFileRead = True
        Exit Function

        '---------------------------------------------------------------------------------
        '### Control ######################################################################
DbgErr: MsgBox("Error in DownloadFileRead, " & Err.Description & "," & CStr(Err.Number))
    End Function
	
	''' <summary>
	''' Serializes the current settings of one device into m_nFile, using the layout picked by the
	''' product version, then hands over to SyncSent. DatLimit runs first, on the same device,
	''' before any value is read.
	''' </summary>
	Public Sub DownSyncFileWrite(ByVal m_nDev As Integer)
		On Error GoTo DbgErr
		Dim i, n As Integer
        Dim bNew As Boolean = False

        DatLimit(m_nDev)

        ' Clears 2048 bytes (4096 characters) to zero. Fields a layout skips, such as the bypass
        ' data below version 5.2 or the gap before the version-5 mute block, then read as zero
        ' rather than stale data.
        m_nFilePtr = 0
		For i = 0 To 2047
			FileWriteByte(m_nDev, 0)
		Next i
		
		m_nFilePtr = 0
        ' The version-4 layout is packed with no gaps. It has 50-byte channels (no compressor),
        ' then 8 output entries of 16 bytes with no bypass fields, then 16 mute bytes and one
        ' trailing zero, 945 bytes in all.
        If Mid(m_strProductVer(m_nDev), 1, 1) = "4" Then
            For i = 0 To 15
                FileWriteByte(m_nDev, m_nDatLevel(m_nDev, i))
                FileWriteByte(m_nDev, m_nDatPolarity(m_nDev, i))
                FileWriteByte(m_nDev, m_nDatDelay(m_nDev, i) \ 256)
                FileWriteByte(m_nDev, m_nDatDelay(m_nDev, i))
                For n = 0 To 7
                    FileWriteByte(m_nDev, m_nDatEQLevel(m_nDev, i, n))
                    FileWriteByte(m_nDev, m_nDatEQFreq(m_nDev, i, n) \ 256)
                    FileWriteByte(m_nDev, m_nDatEQFreq(m_nDev, i, n))
                    FileWriteByte(m_nDev, m_nDatEQBW(m_nDev, i, n))
                    FileWriteByte(m_nDev, m_nDatEQType(m_nDev, i, n))
                Next
                For n = 0 To 5
                    FileWriteByte(m_nDev, (Asc(Mid(StrEncode(m_strDatChName(m_nDev, i), nChNameLen), n + 1, 1)) - 1))
                Next
            Next
            For i = 0 To 7
                For n = 0 To 7
                    FileWriteByte(m_nDev, m_nDatSource(m_nDev, i, n))
                Next
                For n = 0 To 1
                    FileWriteByte(m_nDev, m_nDatXType(m_nDev, i, n))
                    FileWriteByte(m_nDev, m_nDatXFreq(m_nDev, i, n) \ 256)
                    FileWriteByte(m_nDev, m_nDatXFreq(m_nDev, i, n))
                    FileWriteByte(m_nDev, m_nDatXSlope(m_nDev, i, n))
                Next
            Next
            For i = 0 To 15
                FileWriteByte(m_nDev, m_nDatMute(m_nDev, i))
            Next
            FileWriteByte(m_nDev, 0)
        End If
		' The numeric value of the whole string decides the choice: "5.2" or "5.3" give True,
		' while "5.1" and "5.10" (Val gives 5.1) give False.
		If Val(m_strProductVer(m_nDev)) >= 5.2 Then bNew = True
        ' The version-5 layout follows the same field order as one slot of DownloadFileRead, but
        ' the bypass fields are written only when bNew is set. Without them every later field
        ' moves earlier; each output entry, for example, shrinks from 28 to 16 bytes.
        If Mid(m_strProductVer(m_nDev), 1, 1) = "5" Then
            For i = 0 To 15
                FileWriteByte(m_nDev, m_nDatLevel(m_nDev, i))
                FileWriteByte(m_nDev, m_nDatPolarity(m_nDev, i))
                FileWriteByte(m_nDev, m_nDatDelay(m_nDev, i) \ 256)
                FileWriteByte(m_nDev, m_nDatDelay(m_nDev, i))
                For n = 0 To 7
                    FileWriteByte(m_nDev, m_nDatEQLevel(m_nDev, i, n))
                    FileWriteByte(m_nDev, m_nDatEQFreq(m_nDev, i, n) \ 256)
                    FileWriteByte(m_nDev, m_nDatEQFreq(m_nDev, i, n))
                    FileWriteByte(m_nDev, m_nDatEQBW(m_nDev, i, n))
                    FileWriteByte(m_nDev, m_nDatEQType(m_nDev, i, n))
                Next n
                FileWriteByte(m_nDev, m_nDatCompThresh(m_nDev, i))
                FileWriteByte(m_nDev, m_nDatCompAttack(m_nDev, i))
                FileWriteByte(m_nDev, m_nDatCompRelease(m_nDev, i))
                FileWriteByte(m_nDev, m_nDatCompRatio(m_nDev, i))
                For n = 0 To 5
                    FileWriteByte(m_nDev, (Asc(Mid(StrEncode(m_strDatChName(m_nDev, i), nChNameLen), n + 1, 1)) - 1))
                Next n
            Next i
            For i = 0 To 7
                For n = 0 To 7
                    FileWriteByte(m_nDev, m_nDatFBXLevel(m_nDev, i, n))
                    FileWriteByte(m_nDev, m_nDatFBXFreq(m_nDev, i, n) \ 256)
                    FileWriteByte(m_nDev, m_nDatFBXFreq(m_nDev, i, n))
                    FileWriteByte(m_nDev, m_nDatFBXBW(m_nDev, i, n))
                    FileWriteByte(m_nDev, m_nDatFBXType(m_nDev, i, n))
                Next n
                FileWriteByte(m_nDev, m_nDatFBXLock(m_nDev, i))
                FileWriteByte(m_nDev, m_nDatBypFBX(m_nDev, i))
                FileWriteByte(m_nDev, m_nDatFBXDepth(m_nDev, i))
                FileWriteByte(m_nDev, m_nDatFBXWidth(m_nDev, i))
                FileWriteByte(m_nDev, m_nDatFBXSense(m_nDev, i))
                FileWriteByte(m_nDev, m_nDatFBXPersist(m_nDev, i))
                FileWriteByte(m_nDev, m_nDatFBXThresh(m_nDev, i))
                If bNew Then
                    FileWriteByte(m_nDev, m_nDatBypDelay(m_nDev, i))
                    For n = 0 To 7
                        FileWriteByte(m_nDev, m_nDatBypEQ(m_nDev, i, n))
                    Next n
                    FileWriteByte(m_nDev, m_nDatBypComp(m_nDev, i))
                End If
            Next i
            For i = 0 To 7
                For n = 0 To 7
                    FileWriteByte(m_nDev, m_nDatSource(m_nDev, i, n))
                Next n
                For n = 0 To 1
                    FileWriteByte(m_nDev, m_nDatXType(m_nDev, i, n))
                    FileWriteByte(m_nDev, m_nDatXFreq(m_nDev, i, n) \ 256)
                    FileWriteByte(m_nDev, m_nDatXFreq(m_nDev, i, n))
                    FileWriteByte(m_nDev, m_nDatXSlope(m_nDev, i, n))
                Next n
                If bNew Then
                    FileWriteByte(m_nDev, m_nDatBypDelay(m_nDev, i + 8))
                    For n = 0 To 7
                        FileWriteByte(m_nDev, m_nDatBypEQ(m_nDev, i + 8, n))
                    Next n
                    FileWriteByte(m_nDev, m_nDatBypComp(m_nDev, i + 8))
                    For n = 0 To 1
                        FileWriteByte(m_nDev, m_nDatBypXOver(m_nDev, i, n))
                    Next n
                End If
            Next i
            ' The mute block always starts at character 3584 (byte 1792), whatever bNew is. That
            ' is inside the zeroed region, so any gap before it stays zero.
            m_nFilePtr = 3584
            For i = 0 To 15
                FileWriteByte(m_nDev, m_nDatMute(m_nDev, i))
            Next i
        End If

        ' This runs for every version, even one that matches neither branch, in which case the
        ' buffer holds only the zeros written above.
        SyncSent(m_nDev)

		Exit Sub
		
		'### Control ##########################################################################
DbgErr: MsgBox("Error in DownSyncFileWrite, " & Err.Description & "," & CStr(Err.Number))
	End Sub
	
	''' <summary>
	''' Stores one value as two hex characters, NumToHex digit 1 then digit 0, at m_nFilePtr and
	''' m_nFilePtr + 1 in row nDev, then advances the pointer by 2. The pointer is module-wide and
	''' is never reset here, so callers must set it before their first write.
	''' </summary>
	Public Sub FileWriteByte(ByVal nDev As Integer, ByVal nDat As Integer)
		
		On Error GoTo DbgErr

        m_nFile(nDev, m_nFilePtr) = NumToHex(nDat, 1)
        m_nFile(nDev, m_nFilePtr + 1) = NumToHex(nDat, 0)
        m_nFilePtr = (m_nFilePtr + 2)
		
		Exit Sub
DbgErr: 
		MsgBox("Error in FileWriteByte, " & Err.Description & "," & CStr(Err.Number))
	End Sub
	
	''' <summary>
	''' Resets every one of the 16 devices, not just one. Each gets the file name "New", program
	''' number "0" and a PCFileNew call.
	''' </summary>
	Public Sub OnNewDocument()
		On Error GoTo DbgErr
		Dim i As Integer
		For i = 0 To 15
            m_strFileName(i) = "New"
			m_nDevProgNum(i) = CStr(0)
			Call PCFileNew(i)
		Next i
		
		Exit Sub
DbgErr: 
		MsgBox("Error in OnNewDocument, " & Err.Description & "," & CStr(Err.Number))
	End Sub
	
	Public Sub OnOpenDocument(ByVal name As String)
		
	End Sub
	
	''' <summary>
	''' A negative or omitted nDev falls back to the module's current device m_nDev; the other
	''' accessors below use the same rule.
	''' </summary>
	Function ChInNumRd(Optional ByVal nDev As Integer = -1) As Integer
		
		On Error GoTo DbgErr
		
		If nDev < 0 Then nDev = m_nDev
		ChInNumRd = m_nChInNum(nDev)
		
		Exit Function
DbgErr: 
		MsgBox("Error in ChInNumRd, " & Err.Description & "," & CStr(Err.Number))
		
	End Function
	
	Function ChOutNumRd(Optional ByVal nDev As Integer = -1) As Integer
		
		On Error GoTo DbgErr
		
		If nDev < 0 Then nDev = m_nDev
		ChOutNumRd = m_nChOutNum(nDev)
		
		Exit Function
DbgErr: 
		MsgBox("Error in ChOutNumRd, " & Err.Description & "," & CStr(Err.Number))
		
	End Function
	
	Function ChInOutNumRd(Optional ByVal nDev As Integer = -1) As Integer
		
		On Error GoTo DbgErr
		
		If nDev < 0 Then nDev = m_nDev
		' The result is the input count plus the output count of the same device.
		ChInOutNumRd = m_nChInNum(nDev) + m_nChOutNum(nDev)
		
		Exit Function
DbgErr: 
		MsgBox("Error in ChInOutNumRd, " & Err.Description & "," & CStr(Err.Number))
		
	End Function
	
	Sub ChInNumWr(ByVal nDat As Integer, Optional ByVal nDev As Integer = -1)
		On Error GoTo DbgErr
		
		If nDev < 0 Then nDev = m_nDev
		m_nChInNum(nDev) = nDat
		
		Exit Sub
DbgErr: 
		MsgBox("Error in ChInNumWr, " & Err.Description & "," & CStr(Err.Number))
	End Sub
	
	Sub ChOutNumWr(ByVal nDat As Integer, Optional ByVal nDev As Integer = -1)
		On Error GoTo DbgErr
		
		If nDev < 0 Then nDev = m_nDev
		m_nChOutNum(nDev) = nDat
		
		Exit Sub
DbgErr: 
		MsgBox("Error in ChOutNumWr, " & Err.Description & "," & CStr(Err.Number))
	End Sub
	
	''' <summary>
	''' When the client for dev is not connected, the data is dropped without any message.
	''' </summary>
	Public Sub SendEnet(ByVal dev As Integer, ByVal data As String)
		On Error GoTo DbgErr
		
		If TCP.ClientIsConnected(dev) = False Then
			Exit Sub
		End If
		TCP.AsynchronousClient.Send(dev, data)
		
		Exit Sub
		
DbgErr: 
		MsgBox("Error in SendEnet, " & Err.Description & "," & CStr(Err.Number))
	End Sub
	
	''' <summary>
	''' Builds the setup image as a run of characters and writes it to Fname. Flags and small
	''' settings take one hex digit each, port numbers and IP octets take two, and link names use
	''' fixed 32-character fields.
	''' </summary>
	Public Sub SaveSetupFile(ByVal Fname As String)
		On Error GoTo DbgErr

        Dim n, m, i As Integer
        Dim strT, strE As String

        ' The pointer is incremented before each store, so index 0 stays unused and only indices 1
        ' to m_nPtr are written. The fixed part takes 194 characters plus the length of
        ' strVersion, and each link adds 296, so about 100 links fit in the 30001-element buffer.
        Dim m_nStr(30000) As Char
        For n = 0 To 29999
            m_nStr(n) = ControlChars.NullChar
        Next

        Dim m_nPtr As Integer = 0

        Dim m_strName As String = "Nav___Setup-"
        For n = 0 To Len(m_strName) - 1
            m_nPtr = m_nPtr + 1
            m_nStr(m_nPtr) = Mid(m_strName, n + 1, 1)
        Next
        For n = 0 To Len(strVersion) - 1
            m_nPtr = m_nPtr + 1
            m_nStr(m_nPtr) = Mid(strVersion, n + 1, 1)
        Next

        m_nPtr = m_nPtr + 1
        m_nStr(m_nPtr) = NumToHex(m_bLiveMode, 0)
        m_nPtr = m_nPtr + 1
        m_nStr(m_nPtr) = NumToHex(m_nComType, 0)
        ' Each of the 16 devices adds 11 characters: a two-digit port, an online flag and four
        ' two-digit IP octets.
        For n = 0 To 15
            m_nPtr = m_nPtr + 1
            m_nStr(m_nPtr) = NumToHex(m_nComPort(n), 1)
            m_nPtr = m_nPtr + 1
            m_nStr(m_nPtr) = NumToHex(m_nComPort(n), 0)
            m_nPtr = m_nPtr + 1
            m_nStr(m_nPtr) = NumToHex(m_bComOnline(n), 0)

            ' Since 1 - i runs 1 then 0, each octet is stored with digit 1 first, the same order
            ' FileWriteByte uses.
            For m = 0 To 3
                For i = 0 To 1
                    m_nPtr = m_nPtr + 1
                    m_nStr(m_nPtr) = NumToHex(m_nComIP(n, m), 1 - i)
                Next i
            Next m
        Next n

        For n = 0 To nLinkMax - 1

            ' Truncating changes m_strLinkName itself, so the name held in memory is shortened
            ' too. Shorter names are padded with nulls to exactly 32, which keeps every link
            ' record at 296 characters.
            If Len(m_strLinkName(n)) > 32 Then
                m_strLinkName(n) = Mid(m_strLinkName(n), 1, 32)
            End If

            For m = 0 To Len(m_strLinkName(n)) - 1
                m_nPtr = m_nPtr + 1
                m_nStr(m_nPtr) = Mid(m_strLinkName(n), m + 1, 1)
            Next m

            If Len(m_strLinkName(n)) < 32 Then
                For m = 0 To (31 - Len(m_strLinkName(n)))
                    m_nPtr = m_nPtr + 1
                    m_nStr(m_nPtr) = ControlChars.NullChar
                Next m
            End If

            ' Convert.ToInt32 maps True to 1 and False to 0, so each flag becomes the digit "1" or
            ' "0".
            m_nPtr = m_nPtr + 1
            m_nStr(m_nPtr) = NumToHex(Convert.ToInt32(m_bLinkMute(n)), 0)
            m_nPtr = m_nPtr + 1
            m_nStr(m_nPtr) = NumToHex(Convert.ToInt32(m_bLinkGain(n)), 0)
            m_nPtr = m_nPtr + 1
            m_nStr(m_nPtr) = NumToHex(Convert.ToInt32(m_bLinkPolarity(n)), 0)
            m_nPtr = m_nPtr + 1
            m_nStr(m_nPtr) = NumToHex(Convert.ToInt32(m_bLinkEQ(n)), 0)
            m_nPtr = m_nPtr + 1
            m_nStr(m_nPtr) = NumToHex(Convert.ToInt32(m_bLinkDelay(n)), 0)
            m_nPtr = m_nPtr + 1
            m_nStr(m_nPtr) = NumToHex(Convert.ToInt32(m_bLinkMix(n)), 0)
            m_nPtr = m_nPtr + 1
            m_nStr(m_nPtr) = NumToHex(Convert.ToInt32(m_bLinkXOver(n)), 0)
            m_nPtr = m_nPtr + 1
            m_nStr(m_nPtr) = NumToHex(Convert.ToInt32(m_bLinkComp(n)), 0)

            ' The 16 by 16 flag grid is written row by row, with m as the outer index, taking 256
            ' characters.
            For m = 0 To 15
                For i = 0 To 15
                    m_nPtr = m_nPtr + 1
                    m_nStr(m_nPtr) = NumToHex(Convert.ToInt32(m_bLink(n, m, i)), 0)
                Next i
            Next m
        Next n

        m_nPtr = m_nPtr + 1
        m_nStr(m_nPtr) = NumToHex(m_nUnitDelay, 0)
        m_nPtr = m_nPtr + 1
        m_nStr(m_nPtr) = NumToHex(m_nUnitTemp, 0)
        m_nPtr = m_nPtr + 1
        m_nStr(m_nPtr) = NumToHex(m_nUnitBW, 0)
        m_nPtr = m_nPtr + 1
        m_nStr(m_nPtr) = NumToHex(m_nTemp, 0)

        ' StreamWriter uses its default UTF-8 encoding, so the null padding comes out as zero
        ' bytes.
        Dim sWriter As New StreamWriter(Fname)
        For n = 1 To m_nPtr
            sWriter.Write(m_nStr(n))
        Next
        sWriter.Close()

        Exit Sub
        '##############################################################
DbgErr: If Err.Number <> 5 Then
            MsgBox("Error in SaveSetupFile, " & Err.Description & "," & CStr(Err.Number))
        Else
            strT = My.Application.Info.DirectoryPath
            strE = "Error Saving Setup.xst file." & vbCrLf & vbCrLf & "You need to change the access priveleges for your '" & strT & "' directory " & _
                   "so that you have permission to write files" & vbCrLf & vbCrLf & "To do this:" & vbCrLf & "1. Open Windows File Explorer and open the '" & strT & "' " & _
                   "folder " & vbCrLf & "2. Right-click on the 'Valviza Navigator' folder and select Properties" & vbCrLf & "3. Uncheck the Read-Only box if it is checked" & _
                   vbCrLf & "4. Click on the Security tab" & vbCrLf & "5. Select your username in the box" & vbCrLf & "6. Check the Full Control box under Allow" & _
                   vbCrLf & "7. Click the Apply button"
            MsgBox(strE, , "Valviza Navigator")
        End If

    End Sub
End Module

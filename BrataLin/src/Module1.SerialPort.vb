' Opens up to sixteen serial ports, builds and sends framed control strings to devices over serial
' or Ethernet, gathers incoming serial bytes into a shared receive buffer, and loads a device
' settings file into the per-device data arrays. Sends and port setup depend on the module-wide
' m_bLiveMode and m_nComType flags. An m_nComType of 0 selects the serial port objects, and any
' other value selects SendEnet. Device masks are turned into zero-based indices, while port
' handles are fetched one-based. InitPort must open the ports before the send routines write to
' them.
Option Strict Off
Option Explicit On
Imports System.IO.Ports


Partial Module Module1
    ''' <summary>
    ''' Guards nRx and nRxPtr, since the DataReceived handler of each serial port runs on a thread
    ''' of its own and two ports can deliver data at once.
    ''' </summary>
    Private ReadOnly RxLock As New Object()

    ''' <summary>
    ''' Returns 0 on success and 1 if any step raised, in which case ports opened before the failure
    ''' stay open. Outside live serial mode it touches no port, yet still sets PortInitDone and
    ''' returns 0.
    ''' </summary>
    Public Function InitPort() As Integer
        Dim i As Integer, nIndex As Integer, s As String
        Dim sBaud As String
        Dim sPort As String, sInput As String : Dim tmpComErr As Integer
        Dim j As Integer, nAddr As Integer
        On Error GoTo DumpError

        Dim Buf(1024) As Char

        If m_bLiveMode = 1 And m_nComType = 0 Then
            m_nTransfer(m_nDev) = 0


            ' Slot j is one-based for the port handle but zero-based for m_bComOnline and
            ' m_nComPort, so slot 1 uses entry 0.
            For j = 1 To 16
                If m_bComOnline(j - 1) = 1 Then

                    ' An already open port is reported as unavailable rather than reopened, so a
                    ' second call shows one message per online port.
                    If GetComHandle(j).isOpen = False Then

                        GetComHandle(j).portname = "Com" & CStr(m_nComPort(j - 1))
                        GetComHandle(j).baudrate = CommBaudRate
                        GetComHandle(j).stopbits = 2
                        GetComHandle(j).databits = 8
                        ' Matches the 200000-character scratch array in the DataReceived handler.
                        GetComHandle(j).readbuffersize = 200000
                        GetComHandle(j).writebuffersize = 16384
                        GetComHandle(j).Open()
                        GetComHandle(j).discardinbuffer()

                        bPortSerial = True
                        bConnect = True


                    Else
                        MsgBox("The selected comm port is not available")

                    End If

                End If

            Next j


        End If

        PortInitDone = True
        InitPort = 0
        Exit Function

DumpError:
        MsgBox("The Selected Com port is not available: " & Err.Description)
        InitPort = 1

    End Function
  

    ''' <summary>
    ''' dev is zero-based, so dev 0 reads the pending output count of handle 1.
    ''' </summary>
    Public Function OutBufCount(ByVal dev As Integer) As Integer


        OutBufCount = GetComHandle(dev + 1).BytesToWrite

    End Function

    ''' <summary>
    ''' Each field after sCMD follows its own marker byte and is offset by 32, and the length is
    ''' offset by 16. The CalcCS checksum and a closing &amp;H2 are then appended.
    ''' </summary>
    Public Sub SendControlNew(ByVal sCMD As String, ByVal nDevNum As Integer, ByVal nCHN As Integer, ByVal nAUX As Integer, ByVal nCOL As Integer, ByVal nDATALEN As Integer, ByVal nDat0 As Integer, ByVal nIO As Integer, Optional ByVal nDat1 As Integer = 0, Optional ByVal nDat2 As Integer = 0, Optional ByVal nDat3 As Integer = 0)
        Dim i As Integer, nMask As Integer, s As String, nCS As Integer
        Dim n As Integer, nTemp As Integer

        On Error GoTo DumpError
        If m_bLiveMode = 0 Then Exit Sub

        n = nDevNum
        ' Turns a single-bit device mask into its bit index. For example, nDevNum 4 matches 2^2,
        ' which gives n 2 and handle 3. A value that is not a power of two is kept unchanged, and
        ' the frame still carries the original nDevNum.
        For i = 0 To 16
            nTemp = 2 ^ i
            If n = nTemp Then n = i
        Next i


        If (m_nComType = 0) Then
            If GetComHandle(n + 1).IsOpen = False Then Exit Sub
        Else
            If ClientIsConnected(n) = 0 Then Exit Sub
        End If

        nCS = 0 ' Initialize checksum
        s = Chr(&H1)
        s = s & "W"
        s = s & Chr(&H7F)
        s = s & Chr(&H3)
        s = s & sCMD
        s = s & Chr(&H8)
        s = s & Chr(nDevNum + 32)
        s = s & Chr(&H9)
        s = s & Chr(nIO + 32)
        s = s & Chr(&HA)
        s = s & Chr(nCHN + 32)
        s = s & Chr(&HB)
        s = s & Chr(nAUX + 32)
        s = s & Chr(&HC)
        s = s & Chr(nCOL + 32)
        s = s & Chr(nDATALEN + 16)
        s = s & Chr(nDat0 + 32)
        s = s & Chr(&H1F)

        ' The checksum covers everything from the leading &H1 through the &H1F marker.
        nCS = CalcCS(s)

        s = s & Chr(nCS)
        s = s & Chr(&H2)

        If (m_nComType = 0) Then
            GetComHandle(n + 1).Write(s)
        Else
            SendEnet(n, s)

        End If

        ' A nonzero numeric command triggers ForceUpdate. A non-numeric sCMD makes CDbl raise,
        ' which reaches DumpError after the frame has already been sent.
        If CDbl(sCMD) <> 0 Then
            ForceUpdate(n)
        End If
        Exit Sub

DumpError:
        MsgBox("Error in SendControl, " & Err.Number & ", " & Err.Description)

    End Sub

    ''' <summary>
    ''' The mask keeps the result in 0..127, even when the offset removal goes negative, so CByte
    ''' cannot overflow.
    ''' </summary>
    Public Function CalcCS(ByVal str As String) As Byte
        Dim i As Integer, nChr As Integer, nCS As Integer
        Dim nLen As Integer

        nCS = 0
        nLen = Len(str)
        For i = 1 To nLen
            nCS = nCS + Asc(Mid(str, i, 1))
        Next i

        ' Removes 32 for every character past the first two, undoing the +32 field offsets before
        ' masking with &H7F.
        nCS = nCS - (Asc(" ") * (Len(str) - 2))

        ' Example: a 20-character string summing to 1000 gives 1000 - 32*18 = 424, and 424 And
        ' &H7F = 40.
        nCS = nCS And &H7F
        CalcCS = CByte(nCS)
    End Function

    ''' <summary>
    ''' Count is the last index, not a length, so bytes 0 through Count are summed. The low byte is
    ''' then taken modulo 96, giving 0..95. For example, a sum of 496 keeps 240, and 240 Mod 96 is
    ''' 48.
    ''' </summary>
    Public Function CalcCSb(ByVal Bytes() As Byte, ByVal Count As Integer) As Byte
        Dim i As Integer, nChr As Integer, nCS As Integer
        Dim nLen As Integer

        nCS = 0
        For i = 0 To Count
            nCS = nCS + Bytes(i)
        Next i

        nCS = nCS And &HFF
        nCS = nCS Mod (&H60)
        CalcCSb = CByte(nCS)
    End Function

    ''' <summary>
    ''' Uses the same inclusive sum as CalcCSb but keeps only the low byte, giving 0..255. For
    ''' example, 496 yields 240.
    ''' </summary>
    Public Function CalcCSbRX(ByVal Bytes() As Byte, ByVal Count As Integer) As Byte
        Dim i As Integer, nChr As Integer, nCS As Integer
        Dim nLen As Integer

        nCS = 0
        For i = 0 To Count
            nCS = nCS + Bytes(i)
        Next i

        nCS = nCS And &HFF
        CalcCSbRX = CByte(nCS)
    End Function

    ''' <summary>
    ''' Builds a frame from start byte &amp;H11, then fields written through NumToHex from the
    ''' highest position down, then a checksum and end byte &amp;H12. Device, ID and nDat0 each use
    ''' four positions, and the other fields use two.
    ''' </summary>
    Public Sub SendControl(ByVal nControl As Integer, ByVal nDevNum As Integer, ByVal nID As Integer, ByVal nSubID As Integer, ByVal nDat0 As Integer, Optional ByVal nDat1 As Integer = 0, Optional ByVal nDat2 As Integer = 0, Optional ByVal nDat3 As Integer = 0)
        Dim i As Integer, nMask As Integer, s As String, nCS As Integer
        Dim n As Integer, nTemp As Integer

        On Error GoTo DumpError
        If m_bLiveMode = 0 Then Exit Sub

        n = nDevNum
        For i = 0 To 16
            nTemp = 2 ^ i
            If n = nTemp Then n = i
        Next i

        If (m_nComType = 0) Then
            If GetComHandle(n + 1).IsOpen = False Then Exit Sub
        Else
            If ClientIsConnected(n) = 0 Then Exit Sub
        End If

        ' Routing above already used the caller's value, so from here the frame always carries
        ' device 1.
        nDevNum = 1
        nCS = 0 ' Initialize checksum
        s = Chr(&H11)
        s = s & NumToHex(nDevNum, 3)
        s = s & NumToHex(nDevNum, 2)
        s = s & NumToHex(nDevNum, 1)
        s = s & NumToHex(nDevNum, 0)
        s = s & NumToHex(nControl, 1)
        s = s & NumToHex(nControl, 0)
        s = s & NumToHex(nID, 3)
        s = s & NumToHex(nID, 2)
        s = s & NumToHex(nID, 1)
        s = s & NumToHex(nID, 0)
        s = s & NumToHex(nSubID, 1)
        s = s & NumToHex(nSubID, 0)
        s = s & NumToHex(nDat0, 3)
        s = s & NumToHex(nDat0, 2)
        s = s & NumToHex(nDat0, 1)
        s = s & NumToHex(nDat0, 0)
        s = s & NumToHex(nDat1, 1)
        s = s & NumToHex(nDat1, 0)
        s = s & NumToHex(nDat2, 1)
        s = s & NumToHex(nDat2, 0)
        s = s & NumToHex(nDat3, 1)
        s = s & NumToHex(nDat3, 0)

        ' Unlike CalcCS, this is the raw sum of every character code from &H11 through nDat3, with
        ' no offset correction or mask, passed to NumToHex at positions 1 and 0.
        For i = 1 To Len(s)
            nMask = Asc(Mid(s, i, 1))
            nCS = nCS + nMask
        Next i

        s = s & NumToHex(nCS, 1)
        s = s & NumToHex(nCS, 0)
        s = s & Chr(&H12)

        If (m_nComType = 0) Then
            GetComHandle(n + 1).Write(s)
        Else
            SendEnet(n, s)
        End If

        ' Only a nonzero nID triggers ForceUpdate.
        If nID <> 0 Then
            ForceUpdate(n)
        End If
        Exit Sub


DumpError:
        MsgBox("Error in SendControl, " & Err.Number & ", " & Err.Description)
    End Sub

    Public Sub Tx(ByVal str As String)
        Dim i As Integer

        On Error GoTo DumpError

        Exit Sub

DumpError:
        MsgBox("Error in Tx, " & Err.Description & "," & Err.Number)


    End Sub

    Public Sub RxClr()
        Dim i As Integer

        On Error GoTo DumpError

        Exit Sub

DumpError:
        MsgBox("Error in RxClr, " & Err.Description & "," & Err.Number)

    End Sub

    ''' <summary>
    ''' nDev is zero-based. The serial path writes without an IsOpen check, so a closed port raises
    ''' into DumpError. The Ethernet path returns quietly when the client is not connected.
    ''' </summary>
    Public Sub SendString(ByVal nDev As Integer, ByVal ToSend As String)
        Dim tempstr As String


        On Error GoTo DumpError
        If (m_bLiveMode = 0) Then Exit Sub

        If (m_nComType = 0) Then
            GetComHandle(nDev + 1).write(ToSend)
        Else
            If (ClientIsConnected(nDev) = 0) Then Exit Sub
            SendEnet(nDev, ToSend)
        End If

        Exit Sub
DumpError:
        MsgBox("Error in SendString, " & Err.Description & "," & Err.Number)
    End Sub

    ''' <summary>
    ''' Sends %SU0 to device nDev through Send with the remaining arguments set to -1, then shows
    ''' the status panel. ReadEnetSetup runs only when the serial transport is selected, and the
    ''' status text goes to the window of m_nDev.
    ''' </summary>
    Public Sub UpSync(ByVal nDev As Integer)

        If (m_nComType = 0) Then
            Call ReadEnetSetup(nDev)
        End If


        Call Send(False, "%SU0", nDev, -1, -1, -1, -1, -1)
        WndStatus(m_nDev, "Up Sync in progress")
        Form1.StatPanel.Visible = True
    End Sub

    ' Counts the receive events.
    Private nRxEventCount As Integer

    ''' <summary>
    ''' Serves the DataReceived event of all four ports. When ComCheck is set, it returns before
    ''' reading, so the bytes stay queued in the port. Otherwise it reads exactly the reported
    ''' available bytes and appends their character codes to nRx at nRxPtr.
    ''' </summary>
    Public Sub Comm1_OnComm(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles Comm1.DataReceived, Comm2.DataReceived, Comm3.DataReceived, Comm4.DataReceived
        Dim ID As Integer, Cmd As String, nIndex As Integer, s As String
        Dim nVolBar As Integer, i As Integer


        Dim BufferStr As String
        Dim Buff(200000) As Char
        Dim encoding As New System.Text.ASCIIEncoding()
        Dim BytesRead As Integer

        If ComCheck = True Then Exit Sub
        On Error GoTo DumpError

        nRxEventCount = nRxEventCount + 1

        ' The sender is matched against handles 1 to 4 by reference. Any other sender leaves
        ' BytesRead at 0, so nothing is appended.
        If sender Is GetComHandle(1) Then
            BytesRead = Comm1.BytesToRead
            Comm1.Read(Buff, 0, BytesRead)



        ElseIf sender Is GetComHandle(2) Then
            BytesRead = Comm2.BytesToRead
            Comm2.Read(Buff, 0, BytesRead)

        ElseIf sender Is GetComHandle(3) Then
            BytesRead = Comm3.BytesToRead
            Comm3.Read(Buff, 0, BytesRead)

        ElseIf sender Is GetComHandle(4) Then
            BytesRead = Comm4.BytesToRead
            Comm4.Read(Buff, 0, BytesRead)

        End If

        For i = 1 To BytesRead


            BufferStr += Buff(i - 1).ToString
        Next


        ' Writing the slots and advancing the pointer share one lock, so two ports cannot fill the
        ' same slots. For example, with nRxPtr at 10 and 5 bytes read, slots 10 to 14 are filled
        ' and nRxPtr becomes 15.
        SyncLock RxLock
            For i = 0 To BytesRead - 1
                nRx(i + nRxPtr) = AscW(Buff(i))
            Next


            nRxPtr = nRxPtr + BytesRead
        End SyncLock


        Exit Sub


DumpError:
        MsgBox("Error in Comm1_OnComm, " & Err.Description & "," & Err.Number)


    End Sub

    ''' <summary>
    ''' Only Comm1's error event is handled here, so errors on the other ports show no message.
    ''' </summary>
    Sub CommError1(ByVal sender As Object, ByVal e As System.IO.Ports.SerialErrorReceivedEventArgs) Handles Comm1.ErrorReceived
        MsgBox("Com1 Error: " & e.EventType.ToString)
    End Sub

    ''' <summary>
    ''' nType 4 loads the download file and reports strUsrFileListError if that fails. nType 2
    ''' writes the down-sync file.
    ''' </summary>
    Public Sub Transfer(ByVal nDev As Integer, ByVal nType As Integer)

        On Error GoTo DumpError
        If nType = 4 Then
            If Not DownloadFileRead(nDev) Then

                MessageBox.Show(strUsrFileListError)
            End If
        End If

        If nType = 2 Then
            DownSyncFileWrite(nDev)
        End If

        ' &HFFFFFFFF is the Integer -1, so a device already marked -1 keeps that mark whatever
        ' nType is.
        If m_nTransfer(nDev) <> &HFFFFFFFF Then m_nTransfer(nDev) = nType

        Exit Sub

DumpError:
        MsgBox("Error in Transfer, " & Err.Description & "," & Err.Number)

    End Sub

    ''' <summary>
    ''' Loads a file into row nDev of m_nFile, then decodes it into the m_nDat arrays in a fixed
    ''' read order. The decoding calls pass m_nDev, so they use the newly loaded row only when nDev
    ''' equals m_nDev.
    ''' </summary>
    Public Sub OpenFile(ByVal Fname As String, ByVal nDev As Integer)
        Dim s As String, i As Integer, nUseFile As Integer, nIndex As Integer

        On Error GoTo DumpError

        Dim TR As System.IO.StreamReader
        Dim Buff(30000) As Char
        Dim LCV As Integer, j As Integer


        TR = New IO.StreamReader(Fname)


        ' ReadToEnd replaces the preallocated array with one sized to the file's text.
        Buff = CType(TR.ReadToEnd(), Char())

        TR.Close()

        ' Exactly 30000 characters are copied. A shorter file raises an index error here and lands
        ' in DumpError before any decoding.
        For LCV = 0 To 29999

            m_nFile(nDev, LCV) = Buff(LCV)

        Next LCV


        m_nFilePtr = 0

        ' The result of these 12 reads is discarded when s is reassigned on the next statement.
        For i = 0 To 11

            s = s & Mid(strCharCode, FileReadByte(m_nDev), 1)

        Next i

        s = "Nav___Data-"

        For i = 0 To Len(strVersion) - 1

            s = s & Mid(strCharCode, FileReadByte(m_nDev), 1)

        Next i

        ' Settings are decoded only when the product version begins with 5.
        If Mid(m_strProductVer(m_nDev), 1, 1) = "5" Then

            For nIndex = 0 To nChInOutMax - 1

                m_nDatLevel(m_nDev, nIndex) = FileReadByte(m_nDev)
                m_nDatPolarity(m_nDev, nIndex) = FileReadByte(m_nDev)
                ' Sixteen-bit values come as two reads, high first. For example, 3 then 232 gives
                ' 3*256+232 = 1000. The same scheme applies to every Freq value below.
                m_nDatDelay(m_nDev, nIndex) = (FileReadByte(m_nDev) * 256) + FileReadByte(m_nDev)

                For i = 0 To 7

                    m_nDatEQLevel(m_nDev, nIndex, i) = FileReadByte(m_nDev)
                    m_nDatEQFreq(m_nDev, nIndex, i) = FileReadByte(m_nDev) * 256 + FileReadByte(m_nDev)
                    m_nDatEQBW(m_nDev, nIndex, i) = FileReadByte(m_nDev)
                    m_nDatEQType(m_nDev, nIndex, i) = FileReadByte(m_nDev)

                Next i

                m_nDatCompThresh(m_nDev, nIndex) = FileReadByte(m_nDev)
                m_nDatCompAttack(m_nDev, nIndex) = FileReadByte(m_nDev)
                m_nDatCompRelease(m_nDev, nIndex) = FileReadByte(m_nDev)
                m_nDatCompRatio(m_nDev, nIndex) = FileReadByte(m_nDev)

                m_strDatChName(m_nDev, nIndex) = ""
                For i = 0 To 5

                    ' Name characters index strCharCode with +1, so a stored 0 maps to its first
                    ' character, whereas the header reads use no +1.
                    m_strDatChName(m_nDev, nIndex) = m_strDatChName(m_nDev, nIndex) & Mid(strCharCode, FileReadByte(m_nDev) + 1, 1)

                Next i

            Next nIndex

            For nIndex = 0 To 7
                For i = 0 To 7

                    m_nDatFBXLevel(m_nDev, nIndex, i) = FileReadByte(m_nDev)
                    m_nDatFBXFreq(m_nDev, nIndex, i) = FileReadByte(m_nDev) * 256 + FileReadByte(m_nDev)
                    m_nDatFBXBW(m_nDev, nIndex, i) = FileReadByte(m_nDev)
                    m_nDatFBXType(m_nDev, nIndex, i) = FileReadByte(m_nDev)

                Next i

                m_nDatFBXLock(m_nDev, nIndex) = FileReadByte(m_nDev)
                m_nDatBypFBX(m_nDev, nIndex) = FileReadByte(m_nDev)
                m_nDatFBXDepth(m_nDev, nIndex) = FileReadByte(m_nDev)
                m_nDatFBXWidth(m_nDev, nIndex) = FileReadByte(m_nDev)
                m_nDatFBXSense(m_nDev, nIndex) = FileReadByte(m_nDev)
                m_nDatFBXPersist(m_nDev, nIndex) = FileReadByte(m_nDev)
                m_nDatFBXThresh(m_nDev, nIndex) = FileReadByte(m_nDev)
                m_nDatBypDelay(m_nDev, nIndex) = FileReadByte(m_nDev)

                For i = 0 To 7

                    m_nDatBypEQ(m_nDev, nIndex, i) = FileReadByte(m_nDev)

                Next i

                m_nDatBypComp(m_nDev, nIndex) = FileReadByte(m_nDev)

            Next nIndex

            ' The bypass settings here fill slots nIndex+8, after the eight slots written by the
            ' previous loop.
            For nIndex = 0 To 7
                For j = 0 To 7

                    m_nDatSource(m_nDev, nIndex, j) = FileReadByte(m_nDev)

                Next j

                For i = 0 To 1

                    m_nDatXType(m_nDev, nIndex, i) = FileReadByte(m_nDev)
                    m_nDatXFreq(m_nDev, nIndex, i) = FileReadByte(m_nDev) * 256 + FileReadByte(m_nDev)
                    m_nDatXSlope(m_nDev, nIndex, i) = FileReadByte(m_nDev)

                Next i

                m_nDatBypDelay(m_nDev, nIndex + 8) = FileReadByte(m_nDev)

                For i = 0 To 7

                    m_nDatBypEQ(m_nDev, nIndex + 8, i) = FileReadByte(m_nDev)

                Next i

                m_nDatBypComp(m_nDev, nIndex + 8) = FileReadByte(m_nDev)

                For i = 0 To 1

                    m_nDatBypXOver(m_nDev, nIndex, i) = FileReadByte(m_nDev)

                Next i

            Next nIndex

            ' Mute values are read from the fixed position 3584, however many reads came before.
            m_nFilePtr = 3584
            For nIndex = 0 To nChInOutMax - 1

                m_nDatMute(m_nDev, nIndex) = FileReadByte(m_nDev)

            Next nIndex
        End If

        Exit Sub


DumpError:
        MsgBox("Error in OpenFile, " & Err.Description & "," & Err.Number)

    End Sub

End Module

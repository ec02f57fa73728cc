Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports VB = Microsoft.VisualBasic
Imports System.Net.Sockets
Partial Module Module1

    ''' <summary>
    ''' Runs one polling pass of the link. On Ethernet it opens or polls the TCP client and returns
    ''' early while the socket is down. It then starts an up sync once per device and counts the
    ''' connection timeout. When the link is idle or timed out, it sends the first whole packet
    ''' queued in nTx. Otherwise it queues meter reads every few passes. Last, it parses the first
    ''' whole packet in nRx into device state and removes it from the buffer.
    ''' </summary>
    Public Sub NewNavTimer()
        Dim nRxGoodPkt As Boolean
        ' Static, so it keeps its value across passes: LaunchMain runs only for the first %SU0
        ' completion seen while ProgramUpload is False.
        Static LaunchOnce As Boolean
        ' Static count of passes spent waiting for a meter reply before ResetAllDone; an MTR0
        ' reply resets it to 0.
        Static nComClkCtr As Integer
        Dim i As Integer
        Dim j As Integer
        Dim nStartByte As Integer

        ' Despite the name, this becomes True only when a packet was transmitted in this pass; it
        ' decides whether nMeterCtr restarts or advances.
        nRxGoodPkt = False

        If bPortSerial = False Then
            ' The connect attempt is made once per device: EnetTry flips to 1 and EnetTrying to
            ' True, so later passes take the ElseIf branch and only poll for received data. DoOnce
            ' is cleared so the up sync below runs again for the new connection.
            If (m_nComType = 1 And EnetTry(m_nDev) = 0 And EnetTrying = False) Then

                EnetTry(m_nDev) = 1
                EnetTrying = True

                'get the connection open
                DoOnce(m_nDev) = False
                ' The connect is asynchronous; whether it succeeded is only seen on later passes
                ' through the handle's Connected flag.
                TCP.AsynchronousClient.StartClient(m_nDev)
            ElseIf (m_nComType = 1 And EnetTry(m_nDev) = 1 And TCP.ClientIsConnected(m_nDev)) Then
                'see if you have data to recieve from the device
                TCP.AsynchronousClient.Receive(m_nDev)
            End If

            'see if port is open
            If TCP.GetClientHandle(m_nDev).Connected = False Then
                ' Nothing below runs while the socket is down, so the connect timeout, the
                ' transmit timer and the parser are all frozen; nTimerSocketRetry just cycles
                ' 0..500.
                bConnect = False
                If (nTimerSocketRetry < 500) Then
                    nTimerSocketRetry = nTimerSocketRetry + 1
                Else
                    nTimerSocketRetry = 0
                End If
                Exit Sub
            Else
                bConnect = True
            End If
        End If


        ' In serial mode bConnect is not set in this method, so its value from elsewhere decides
        ' whether the pass continues.
        If bConnect = False Then

            WndStatus(m_nDev, strUsrOffline)
            Exit Sub

        End If

        ' Keeps m_nDev usable as an array index for DoOnce, UpsyncDone and m_strRxDev below.
        If m_nDev < 0 Then
            m_nDev = 0
        End If

        ' DoOnce makes the up sync request happen once per device per connection, and ComCheck
        ' True suppresses it. In serial mode it also waits until port m_nDev + 1 is open; COM
        ' handles are numbered from 1 while devices start at 0.
        If DoOnce(m_nDev) = False And ComCheck = False Then
            If bPortSerial And GetComHandle(m_nDev + 1).isopen = True Then

                UpsyncDone(m_nDev) = False
                UpSync(m_nDev)
                DoOnce(m_nDev) = True

            ElseIf bPortSerial = False Then
                'serial or ethernet communication?

                UpsyncDone(m_nDev) = False
                UpSync(m_nDev)
                DoOnce(m_nDev) = True

            End If
        End If

        ' ConnectStatus stays 0 until a packet starting with nPortStartHeader is parsed, which
        ' sets it to 1. Once ConnectTimeout passes 500 without that, the comm timer is disabled
        ' and the status becomes 2, so polling stops until something re-enables it.
        If ConnectStatus = 0 Then

            'increment connection timeout check
            ConnectTimeout = ConnectTimeout + 1

            If ConnectTimeout > 500 Then

                'couldn't connect do cleanup and stop polling
                Form1.CommTimer.Enabled = False

                'load new device string
                StatusStr = strUsrOffline

                'show device error display

                ConnectStatus = 2
            End If
        End If

        ' Flushes a command that was built in the shared strPortCmd/nPort* lists but not yet sent.
        If NeedToSend Then
            NeedToSend = False
            Send(True)

        End If

        ' nTimerCtr saturates at 500 and is zeroed each time a packet is transmitted. Reaching 500
        ' both forces a send attempt below and raises the link error.
        If nTimerCtr < 500 Then nTimerCtr = nTimerCtr + 1

        ' The status text is refreshed only once every 2001 passes, when the counter wraps from
        ' 2000 to 0.
        If nTimerStatus < 2000 Then
            nTimerStatus = nTimerStatus + 1
        Else
            nTimerStatus = 0
            If bCommError = False And UpsyncDone(m_nDev) And ResetAllDone Then
                WndStatus(m_nDev, "Link OK")
            ElseIf bCommError = False And UpsyncDone(m_nDev) = False Then
                WndStatus(m_nDev, "Up Sync in progress")
            End If
        End If

        ' Only one packet is in flight at a time. bCommActive goes False after a send and True
        ' after a received packet is processed (end of the parser), so sending waits for a reply
        ' unless 500 passes elapse first.
        If bCommActive Or nTimerCtr >= 500 Then
            ' Before ResetAllDone, and while no meter reply has come in, sending is held for 10
            ' passes (nComClkCtr 0..9). Only an MTR0 reply resets nComClkCtr, so after the first
            ' hold it stays at 10 and no longer delays sends.
            If ResetAllDone = False And GotMeter = False And nComClkCtr < 10 Then
                nComClkCtr = nComClkCtr + 1
            Else
                If nComClkCtr > 9 And ResetAllDone = False And GotMeter = False Then
                End If
                GotMeter = False
                Dim nSentBytes As Integer
                'find the beginning of the first packet of data
                nSentBytes = 0
                ' Packets in nTx end at nPortEndHeader, so bytes 0..i are the oldest packet and
                ' nStartByte is its length. For example, if the end header is at index 7, 8 bytes
                ' go out, the rest move down by 8, and nTxPtr drops by 8.
                For i = 0 To nTxPtr - 1
                    If nTx(i) = nPortEndHeader Then
                        nStartByte = i + 1

                        ' PortTx always sends from index 0, which is why the sent packet has to be
                        ' the first one in the buffer.
                        PortTx(nStartByte) 'send command

                        'blink the transmit light
                        Form1.Label6.BackColor = Color.Red

                        nSentBytes += nStartByte
                        'move junk data out of the buffer
                        For j = 0 To nTxPtr - nStartByte - 1
                            nTx(j) = nTx(j + nStartByte)
                        Next j
                        nTxPtr -= nStartByte

                        'set com transmit busy flag
                        bCommActive = False 'wait for response

                        ' Records that a packet went out, which keeps the meter polling below from
                        ' adding more traffic in this pass.
                        nRxGoodPkt = True

                        'reset com timeout ctr
                        nTimerCtr = 0

                        If ResetAllDone Then Exit For
                        Exit For
                    End If
                Next i
            End If

            ' Meter reads are queued only after four passes in a row with nothing sent (nMeterCtr
            ' 0→1→2→3, then reset), and only once the up sync and reset are both done.
            If nRxGoodPkt Then
                nMeterCtr = 0
            Else
                If nMeterCtr <= 2 Then
                    nMeterCtr = nMeterCtr + 1
                Else
                    nMeterCtr = 0
                    If UpsyncDone(m_nDev) And ResetAllDone Then
                        If CompOpen Then
                            ' ReadCompMeter sends with bWrite False before ReadMeter sends with
                            ' True; each builds and sends its own packet.
                            ReadCompMeter(m_nDev)
                            ReadMeter(m_nDev)
                        Else
                            ReadMeter(m_nDev)
                        End If
                    End If
                End If
            End If

            ' The link error is cleared by the parser as soon as any packet containing an end
            ' header is received.
            If nTimerCtr >= 500 Then
                bCommError = True
                WndStatus("Link Error")
                Dim Mtr As Integer
                Dim nMtrCtr As Integer
                For Mtr = 0 To 1
                    For nMtrCtr = 0 To 7
                    Next nMtrCtr
                Next Mtr
                ' UpdateMeters only raises the redraw flags for the meter displays.
                UpdateMeters()

            End If
        End If
        Dim strResp, strRx As String
        strRx = "MTR0"
        Dim bPortBusy As Boolean
        Dim nReplyIO, nReplyCh, nAux, nVol, nMute, nBy As Integer
        Dim nRxStart As Integer

        ' Only the first complete packet (up to the first nPortEndHeader) is parsed per pass; any
        ' later packets wait for following passes.
        If nRxPtr > 0 Then 'process data in receive buffer

            'check incoming serial buffer
            nRxStart = nStartByte
            Dim aryTarget As ArrayList
            strResp = ""

            nReplyIO = nReplyCh = nAux = nMute = nVol = 0

            For i = 0 To nRxPtr - 1
                If (nRx(i) = nPortEndHeader) Then
                    ' Any received packet ends a link error. The message depends on whether the
                    ' down sync has completed.
                    If bCommError Then
                        bCommError = False
                        If ResetAllDone Then
                            WndStatus("Link OK")
                        Else
                            WndStatus("Down Sync In Progress")
                        End If
                    End If

                    'found the beginning of the packet
                    nStartByte = i + 1

                    'handle multiple startbytes for now
                    If nRx(0) = nPortStartHeader Then
                        'block below proc valid reply from unit
                        ConnectStatus = 1

                        Dim nCSbRX As Byte
                        nCSbRX = 0
                        ' Packet layout as read here: start header at 0, device digit at 2, tokens
                        ' from 3, checksum byte just before the end header, and the end header
                        ' last. The locally computed checksum is converted to its ASCII form
                        ' before being compared with the received byte.
                        nCSbRX = CalcCSbRX(nRx, nStartByte - 3)
                        'convert to ascii
                        Dim nCSbRXAsc As Byte
                        nCSbRXAsc = sys.ConvNumToAsc(nCSbRX, 0)

                        Dim nRxCSb As Byte
                        nRxCSb = nRx(nStartByte - 2)
                        If nCSbRXAsc <> nRxCSb Then
                        End If

                        If nCSbRXAsc = nRxCSb Then
                            'good packet

                            Dim tmpdev As Integer
                            ' tmpdev comes from the packet itself and is used to index the
                            ' per-device arrays, so each write below checks it with IndexInRange
                            ' first.
                            tmpdev = sys.ConvAscToNum(nRx, 2, 1)

                            Dim s As Integer = 3
                            Dim sCmd As String
                            Dim aryCmd() As Byte
                            sCmd = ""

                            ' Each byte read here is a token, and its value decides how many of
                            ' the following bytes belong to it. A command token sets strResp,
                            ' target tokens set IO/channel/aux/col, a data token sets nVol, the
                            ' nPortProcHeader token applies nVol to the state for strResp, and
                            ' token 2 completes the command.
                            Do While (s < nStartByte)


                                Dim cmdTokenVal As Integer
                                cmdTokenVal = nRx(s)
                                s = s + 1

                                ' A command token encodes the name length: token - nPortCmdHeader
                                ' + 4, so nPortCmdHeader itself means a 4-character name such as
                                ' MTR0.
                                If (cmdTokenVal >= nPortCmdHeader And cmdTokenVal < nPortTargetDevHeader) Then

                                    Dim nCmdLen As Integer
                                    nCmdLen = (cmdTokenVal - nPortCmdHeader) + 4

                                    ' Stops parsing rather than reading past the end of nRx when
                                    ' the packet is truncated.
                                    If s + nCmdLen - 1 > UBound(nRx) Then Exit Do
                                    strResp = "" 'clear it out so it won't hang around as in ACON!
                                    For j = 0 To nCmdLen - 1
                                        strResp = strResp & [Chr](nRx(s))
                                        s = s + 1
                                    Next j
                                    Form1.Label6.BackColor = Color.Green

                                    If strResp = "%NP0" Then
                                        strResp = strResp
                                    End If
                                    ' Setting GotMeter releases the send hold at the top of the
                                    ' method.
                                    If strResp = "MTR0" Then
                                        GotMeter = True
                                        nComClkCtr = 0
                                    End If
                                    If strResp = "%DGO" Then
                                        strResp = strResp
                                    End If



                                ElseIf (cmdTokenVal >= nPortTargetIOHeader And cmdTokenVal <= nPortTargetColHeader And s > UBound(nRx)) Then
                                    ' A target token that is the last byte of the buffer has no
                                    ' value byte after it, so parsing ends.
                                    Exit Do
                                ElseIf (cmdTokenVal = nPortTargetIOHeader) Then
                                    ' Target values are single ASCII digits converted by
                                    ' ConvAscToNum. The col target is kept in nMute.
                                    nReplyIO = sys.ConvAscToNum(nRx, s, 1)
                                    s = s + 1
                                ElseIf (cmdTokenVal = nPortTargetChHeader) Then
                                    nReplyCh = sys.ConvAscToNum(nRx, s, 1)
                                    s = s + 1

                                ElseIf (cmdTokenVal = nPortTargetAuxHeader) Then
                                    nAux = sys.ConvAscToNum(nRx, s, 1)
                                    s = s + 1

                                ElseIf (cmdTokenVal = nPortTargetColHeader) Then
                                    nMute = sys.ConvAscToNum(nRx, s, 1)
                                    s = s + 1

                                ElseIf (cmdTokenVal >= nPortDatHeader And cmdTokenVal < nPortProcHeader) Then 'VOL, show as Int
                                    Dim nDataLen As Integer
                                    nDataLen = cmdTokenVal - nPortDatHeader + 1
                                    If s + nDataLen - 1 > UBound(nRx) Then Exit Do
                                    nVol = sys.ConvAscToNum(nRx, s, nDataLen)
                                    s = s + nDataLen

                                    If strResp = "%PR0" Then
                                        LastLoadRX = nVol

                                    End If
                                ElseIf (cmdTokenVal = nPortProcHeader) Then 'VOL, show as Str
                                    ' String registers are filled one character per reply: the
                                    ' decoded character is inserted at position nAux and the old
                                    ' character after it is removed, so the length never changes.
                                    ' For example, "ABCD" with nAux 1 and "x" becomes "AxBCD",
                                    ' then "AxCD". Positions outside the current length are
                                    ' ignored, so the register must already have its full length.
                                    If (strResp = "%PN0") Then
                                        If nAux >= 0 AndAlso nAux < Len(strProgNameReg) Then
                                            strProgNameReg = strProgNameReg.Insert(nAux, Convert.ToString(sys.CharDecode(nVol)))
                                            strProgNameReg = strProgNameReg.Remove(nAux + 1, 1)
                                        End If
                                    ElseIf (strResp = "%ND0") Then
                                        If nAux >= 0 AndAlso nAux < Len(strDevNameReg) Then
                                            strDevNameReg = strDevNameReg.Insert(nAux, Convert.ToString(sys.CharDecode(nVol)))
                                            strDevNameReg = strDevNameReg.Remove(nAux + 1, 1)
                                        End If
                                    ElseIf (strResp = "%LP0") Then
                                        If nAux >= 0 AndAlso nAux < Len(strPWReg) Then
                                            strPWReg = strPWReg.Insert(nAux, Convert.ToString(sys.CharDecode(nVol)))
                                            strPWReg = strPWReg.Remove(nAux + 1, 1)
                                        End If
                                    Else
                                        ' The input and output channel counts are kept in two
                                        ' arrays, and ReadMeter and ReadCompMeter read
                                        ' InChCount/OutChCount.
                                        If (strResp = "%nI0") Then
                                            If IndexInRange(InChCount, 0, tmpdev) AndAlso IndexInRange(m_nChInNum, 0, tmpdev) Then
                                                InChCount(tmpdev) = nVol
                                                m_nChInNum(tmpdev) = nVol
                                            End If
                                        ElseIf (strResp = "%nO0") Then
                                            If IndexInRange(OutChCount, 0, tmpdev) AndAlso IndexInRange(m_nChOutNum, 0, tmpdev) Then
                                                OutChCount(tmpdev) = nVol
                                                m_nChOutNum(tmpdev) = nVol
                                            End If
                                        ElseIf (strResp = "%NV0" Or strResp = "%NP0") Then
                                            ' Each reply appends one character. The text is stored
                                            ' when the command's end token (2) arrives.
                                            sCmd = sCmd + Chr(nVol)


                                        ElseIf (strResp = "%PS0") Then
                                            ProgStoreAck = True

                                        ElseIf (strResp = "%PR0") Then
                                            ProgRecallAck = True

                                        ElseIf (strResp = "%LK0") Then

                                            'vol ctr
                                            If IndexInRange(m_bSecurity, 0, tmpdev) AndAlso IndexInRange(m_bSecurity, 1, nAux) Then
                                                ' Any nonzero value sets the lock flag, and 0 clears
                                                ' it.
                                                If nVol = 0 Then
                                                    m_bSecurity(tmpdev, nAux) = False
                                                Else
                                                    m_bSecurity(tmpdev, nAux) = True
                                                End If
                                            End If

                                        ElseIf (strResp = "%MP0") Then
                                            If IndexInRange(MicPreVal, 0, tmpdev) AndAlso IndexInRange(MicPreVal, 1, nAux) Then MicPreVal(tmpdev, nAux) = nVol

                                        ElseIf (strResp = "%DI0") Then

                                            If IndexInRange(DigitalIOVal, 0, tmpdev) AndAlso IndexInRange(DigitalIOVal, 1, nAux) Then DigitalIOVal(tmpdev, nAux) = nVol
                                        ElseIf (strResp = "%EN0") Then

                                            ' Maps a negative byte value into 0..255; for example,
                                            ' -1 becomes 255.
                                            If nVol < 0 Then
                                                nVol = 256 + nVol
                                            End If
                                            If IndexInRange(EnetSetupVal, 0, tmpdev) AndAlso IndexInRange(EnetSetupVal, 1, nAux) Then EnetSetupVal(tmpdev, nAux) = nVol
                                        ElseIf (strResp = "%XP0") Then

                                            If IndexInRange(WPSetupVal, 0, tmpdev) AndAlso IndexInRange(WPSetupVal, 1, nAux) Then WPSetupVal(tmpdev, nAux) = nVol
                                        ElseIf (strResp = "%DGO") Then

                                            If IndexInRange(DuckerGlobals, 0, tmpdev) AndAlso IndexInRange(DuckerGlobals, 1, nAux) Then DuckerGlobals(tmpdev, nAux) = nVol

                                        Else

                                            ' Any command not handled above is stored generically:
                                            ' its module name is mapped to a parameter title, and
                                            ' the target is built as the SetTarget list with link
                                            ' -1.
                                            DatSet(DatInfo.GetTitleFromMod(strResp), SetTarget(-1, tmpdev, nReplyIO, nReplyCh, nAux), nVol)
                                        End If

                                        ' Runs only for the non-string branches above; meter
                                        ' replies do not trigger SetUpdate.
                                        If strResp <> "MTR0" And strResp <> "CME0" Then
                                            SetUpdate(strResp)
                                        End If

                                    End If

                                ElseIf (cmdTokenVal = 2) Then
                                    'end of command
                                    If strResp = DatInfo.GetModFromTitle("Int_MTR0") Then
                                        ' Token 2 marks a completed command, so the actions here
                                        ' run once per command rather than once per value.
                                        UpdateMeters()
                                    ElseIf strResp = DatInfo.GetModFromTitle("Int_CME0") Then
                                        UpdateCompMeter = True
                                    ElseIf strResp = "%PS0" Then
                                        WndStatus("Prog Store OK")

                                    ElseIf strResp = "%SD0" Then
                                        WndStatus("Down Sync OK")
                                        DownsyncAck = True
                                        ResetAllDone = True
                                    ElseIf strResp = "%PR0" Then
                                        WndStatus("Prog Recall OK")
                                        ' After a program recall the device's values have changed,
                                        ' so a new up sync is started for the device that replied.
                                        If IndexInRange(UpsyncDone, 0, tmpdev) Then
                                            UpsyncDone(tmpdev) = False
                                            UpSync(tmpdev)
                                        End If

                                    ElseIf strResp = "%NV0" Then
                                        If IndexInRange(FirmwareVersion, 0, tmpdev) Then FirmwareVersion(tmpdev) = sCmd
                                    ElseIf strResp = "%NP0" Then
                                        If IndexInRange(m_strProductName, 0, tmpdev) Then m_strProductName(tmpdev) = sCmd

                                    ElseIf strResp = "%SU0" Then

                                        ' The %SU0 completion ends an up sync. During
                                        ' ProgramUpload only UpsyncAck is raised, and none of the
                                        ' window refresh below runs.
                                        If ProgramUpload = False Then
                                            If (LaunchOnce = False) Then
                                                LaunchOnce = True
                                                LaunchMain(tmpdev)
                                            End If


                                            WndStatus("Up Sync OK")

                                            UpdateValues()

                                            DeviceChanged = True
                                            ForceUpdate(tmpdev)
                                            LoadMenus = True
                                            ' Marks the currently selected device, m_nDev, as
                                            ' synced. This flag gates the meter polling and the
                                            ' "Link OK" status.
                                            UpsyncDone(m_nDev) = True
                                            Form1.StatPanel.Visible = False
                                        Else
                                            UpsyncAck = True
                                        End If
                                    ElseIf (strResp = "%LP0") Then
                                        ' The string registers are committed to DatSys only at
                                        ' command end, after every character has arrived.
                                        If IndexInRange(DatSys, 0, tmpdev) Then DatSys(tmpdev).SetParamStr("Str_Password", strPWReg, nReplyCh)
                                    ElseIf (strResp = "%LK0" And nAux = 17) Then
                                        Gotsecurity = True

                                    ElseIf (strResp = "%ND0") Then

                                        If IndexInRange(DatSys, 0, tmpdev) Then DatSys(tmpdev).SetParamStr("Str_DevName", strDevNameReg, nReplyCh)

                                    ElseIf (strResp = "%PN0") Then

                                        If IndexInRange(DatSys, 0, tmpdev) Then DatSys(tmpdev).SetParamStr("Str_ProgName", strProgNameReg, nReplyCh)


                                    ElseIf (strResp = "%SR0") Then 'sampling rate response

                                        Config.SetParamInt("Int_SamplingRate", nVol)

                                    End If

                                    ' During an up sync the status box alternates between Lime and
                                    ' DarkOliveGreen on each completed command, which makes it
                                    ' blink. Afterwards it stays Lime.
                                    If UpsyncDone(m_nDev) = False Then
                                        If Form1.Stattxt.BackColor = Color.Lime Then
                                            Form1.Stattxt.BackColor = Color.DarkOliveGreen
                                        Else
                                            Form1.Stattxt.BackColor = Color.Lime
                                        End If
                                    Else
                                        Form1.Stattxt.BackColor = Color.Lime
                                    End If
                                End If
                            Loop
                        End If
                    End If

                    ' Removes the parsed packet: the remaining bytes move down by its length and
                    ' the vacated tail is zeroed. For example, with nRxPtr 20 and an 8-byte
                    ' packet, bytes 8..19 move to 0..11 and 12..19 become 0.
                    If nRxPtr > 0 Then
                        'move receive buffer data down to beginning of buffer
                        nRxPtr = nRxPtr - nStartByte
                        For j = 0 To nRxPtr - 1
                            nRx(j) = nRx(j + nStartByte)
                        Next j
                        'zero out bytes starting end of remaining data
                        'until end of buffer
                        For j = 0 To nStartByte - 1
                            nRx(nRxPtr + j) = 0
                        Next j
                    End If

                    If m_nDev < 0 Then
                        m_nDev = 0
                    End If
                    m_strRxDev(m_nDev) = ""
                    ' Lets the next pass transmit again, and Exit For keeps this pass to a single
                    ' packet.
                    bCommActive = True
                    Exit For
                End If
            Next i
        End If

        ' Asks the TCP client for more data, so the next pass finds new bytes to parse.
        If m_nComType = 1 And EnetTry(m_nDev) = 1 And TCP.ClientIsConnected(m_nDev) Then
            TCP.AsynchronousClient.Receive(m_nDev)
        End If

    End Sub

    ''' <summary>
    ''' The reply fills strPWReg character by character and is committed as Str_Password when the
    ''' command ends.
    ''' </summary>
    Public Sub ReadPassword(ByVal nDev As Object)

        Send(False, "%LP0", nDev, 0, 0, 0, 0, 0)

    End Sub
    ''' <summary>
    ''' SendAdd queues aux 0 and the loop adds aux 1..17, so one packet asks for all 18 lock flags.
    ''' </summary>
    Public Sub ReadLock(ByVal nDev As Object)
        SendClear()
        SendAdd("%LK0", nDev, 0, 0, 0, 0, 0)
        Dim i As Integer
        For i = 1 To 17
            nPortAux.Add(i)
        Next i
        Send(False)

    End Sub

    Public Sub ReadDeviceName(ByVal nDev As Object)

        Send(False, "%ND0", nDev, 0, 0, 0, 0, 0)

    End Sub

    ''' <summary>
    ''' Each aux index is sent as its own single-command packet, here 5 of them. The other Read
    ''' helpers do the same with 9, 12, 8 and 2 indexes.
    ''' </summary>
    Public Sub ReadDuckerGlobals(ByVal nDev As Object)
        For i As Integer = 0 To 4
            Send(False, "%DGO", nDev, 0, 0, i, 0, 0)
        Next
    End Sub

    Public Sub ReadMicPreamp(ByVal nDev As Object)
        For i As Integer = 0 To 8
            Send(False, "%MP0", nDev, 0, 0, i, 0, 0)
        Next
    End Sub

    Public Sub ReadEnetSetup(ByVal nDev As Object)

        For i As Integer = 0 To 11
            Send(False, "%EN0", nDev, 0, 0, i, 0, 0)
        Next

    End Sub
    Public Sub ReadDigitalIO(ByVal nDev As Object)
        For i As Integer = 0 To 7
            Send(False, "%DI0", nDev, 0, 0, i, 0, 0)
        Next
    End Sub
    Public Sub ReadWPSetup(ByVal nDev As Object)
        For i As Integer = 0 To 1
            Send(False, "%XP0", nDev, 0, 0, i, 0, 0)
        Next
    End Sub

    ''' <summary>
    ''' Lets the comm timer parse the replies to a read for one second, keeping the windows
    ''' running meanwhile. The settings windows call it after their Read.
    ''' </summary>
    Public Sub WaitForReplies()
        ' The loop blocks the caller for about a second. Application.DoEvents lets timer ticks and
        ' window events run meanwhile, so other handlers can run inside this wait.
        Dim t As Date = Now.AddSeconds(1)
        Do While Now < t
            Application.DoEvents()
        Loop
    End Sub
    ''' <summary>
    ''' Builds a single MTR0 packet for the device and sends it with bWrite True. The reply's
    ''' completion raises the meter redraw flags.
    ''' </summary>
    Public Sub ReadMeter(ByVal nDev As Integer)

        Dim i As Integer
        Dim nChIO As Integer 'input or output channel (IO) 0 = input, 1= output
        Dim nIO As Integer
        Dim nCh As Integer 'input or output channel (ch) 0, 1, 2, etc.
        Dim nAux As Integer 'just used to address DUCK0 for now
        Dim nInChCount As Integer
        Dim nOutChCount As Integer

        'get channel count for selected device
        nInChCount = InChCount(nDev)
        nOutChCount = OutChCount(nDev)

        SendClear()

        'Int Meter pretty much replaces %MTR0
        strPortCmd.Add(DatInfo.GetModFromTitle("Int_MTR0"))
        ' IO and channel are not added, so the packet carries only the device, aux 0 and col 0.
        nPortDev.Add(nDev)
        nPortAux.Add(0)
        nPortCol.Add(0)

        Send(True)

    End Sub

    ''' <summary>
    ''' Asks for the comp meter of the channel selected in GRChannel; its completion sets
    ''' UpdateCompMeter.
    ''' </summary>
    Public Sub ReadCompMeter(ByVal nDev As Integer)

        Dim i As Integer
        Dim nChIO As Integer 'input or output channel (IO) 0 = input, 1= output
        Dim nAux As Integer 'just used to address DUCK0 for now
        Dim nInChCount As Integer
        Dim nOutChCount As Integer

        Dim nIO As Integer
        Dim nCh As Integer
        'get channel count for selected device
        nInChCount = InChCount(nDev)
        nOutChCount = OutChCount(nDev)

        SendClear()

        strPortCmd.Add(DatInfo.GetModFromTitle("Int_CME0"))
        nPortDev.Add(nDev)
        nPortAux.Add(0)
        nPortCol.Add(0)

        ' GRChannel 0..7 addresses inputs and 8 and above address outputs. For example, GRChannel
        ' 10 gives IO 1, channel 2.
        If (GRChannel < 8) Then
            nIO = 0
            nCh = GRChannel
        Else
            nIO = 1
            nCh = GRChannel - 8
        End If
        nPortIO.Add(nIO)
        nPortCh.Add(nCh)

        Send(False)

    End Sub

    ''' <summary>
    ''' Sends whatever has been gathered in the shared strPortCmd/nPort* lists, then clears them.
    ''' Callers must therefore finish building one command before calling it.
    ''' </summary>
    Public Sub Send(ByVal bWrite As Boolean)

        Send(bWrite, strPortCmd, nPortDev, nPortIO, nPortCh, nPortAux, nPortCol, nPortDat)

        SendClear()

    End Sub

    ''' <summary>
    ''' Clears the lists first, so values left over from an unfinished build are not sent with this
    ''' command.
    ''' </summary>
    Public Sub Send(ByVal bWrite As Boolean, ByVal strCmd As String, ByVal nDev As Integer, ByVal nIO As Integer, ByVal nCh As Integer, ByVal nAux As Integer, ByVal nCol As Integer, ByVal nDat As Integer)

        SendClear()

        SendAdd(strCmd, nDev, nIO, nCh, nAux, nCol, nDat)

        Send(bWrite)

    End Sub

    ''' <summary>
    ''' Sends the lock flags of the selected device m_nDev, whatever nDev says. The first entry
    ''' carries flag 0 with aux 0 (i is still 0 there), and each later entry carries flag i as 1 or
    ''' 0. The nDat and nAux arguments are not used as passed.
    ''' </summary>
    Public Sub SendSecurity(ByVal bWrite As Boolean, ByVal strCmd As String, ByVal nDev As Integer, ByVal nIO As Integer, ByVal nCh As Integer, ByVal nAux As Integer, ByVal nCol As Integer, ByVal nDat As Integer)


        SendClear()
        Dim i As Integer
        If (m_bSecurity(m_nDev, 0) = True) Then
            nDat = 1
        Else
            nDat = 0
        End If
        SendAdd(strCmd, nDev, nIO, nCh, i, nCol, nDat)

        'Send Security Lock states
        For i = 1 To SECURITY_BTN_MUTE
            If (m_bSecurity(m_nDev, i) = True) Then
                nDat = 1
            Else
                nDat = 0
            End If

            ' The empty command and device -1 are skipped by SendAdd, so each extra entry adds
            ' only IO 0, channel 0, aux i, col 0 and the flag.
            SendAdd("", -1, 0, 0, i, 0, nDat)
        Next i
        Send(bWrite)

    End Sub

    ''' <summary>
    ''' Copies element by element into a new list, so changing the new list leaves the source list
    ''' as it was. Elements that are references still point to the same objects.
    ''' </summary>
    Public Function CopyArray(ByVal arraySource As ArrayList) As ArrayList

        'create new array list
        Dim aryTarget As New ArrayList

        For i As Integer = 0 To arraySource.Count - 1

            'add items in source array to target list
            aryTarget.Add(arraySource(i))

        Next

        Return aryTarget

    End Function

    ''' <summary>
    ''' Queues a packet into nTx but merges it with a queued one that has the same shape. If a
    ''' queued packet of the same size matches in every byte outside its data fields, it is
    ''' overwritten in place, so only the latest value is sent. While bConnect is False, nothing is
    ''' queued and the packet is dropped.
    ''' </summary>
    Public Sub TxAdd(ByVal nTxBuf() As Byte, ByVal nSize As Integer)
        Dim i As Integer 'counter, source pointer
        Dim j As Integer 'counter
        Dim nStartByte As Integer 'beginning of command packet
        Dim bActive As Boolean
        Dim strTmp As String
        Dim bPasses As Boolean
        Dim nByte As Integer
        nStartByte = 0
        ' Comparison starts active. A byte in nPortDatHeader..nPortProcHeader switches it off, so
        ' the data token and its value bytes are not compared. Any other byte below 32 switches it
        ' back on.
        bActive = True

        If bConnect = False Then
            Exit Sub
        End If

        ' nStartByte follows the most recent start header, so each end header is matched against
        ' the packet that began there.
        For i = 0 To nTxPtr - 1
            If nTx(i) = nPortStartHeader Then
                nStartByte = i
            End If

            'find end of command
            If nTx(i) = nPortEndHeader Then
                ' The new packet must match the queued one in length. Packets whose fifth byte is
                ' "%" are never merged and always queue separately.
                If i - nStartByte + 1 = nSize And [Chr](nTx(nStartByte + 4)) <> "%" Then
                    'its the same size
                    bPasses = True
                    For j = 0 To nSize - 1
                        nByte = nTxBuf(j)
                        If nByte < 32 And nByte <> nPortDatHeader Then
                            bActive = True
                        End If

                        If nByte >= nPortDatHeader And nByte <= nPortProcHeader Then
                            bActive = False
                        End If

                        If bActive And nTxBuf(j) <> nTx(nStartByte + j) Then
                            bPasses = False
                        End If

                    Next j
                    ' Only one existing packet is replaced; the method returns without appending.
                    If bPasses Then
                        'its an offspring, don't queue it up
                        For j = 0 To nSize - 1
                            nTx(nStartByte + j) = nTxBuf(j)
                        Next j
                        Return
                    End If
                End If

            End If
        Next i

        'its a unique command, put it at the end of the output buffer
        For i = 0 To nSize - 1
            ' Appends at nTxPtr, and NewNavTimer later sends from the front of the buffer in
            ' order.
            nTx(nTxPtr) = nTxBuf(i)
            nTxPtr = nTxPtr + 1
        Next i

    End Sub

    ''' <summary>
    ''' An empty command or a negative value is not added, so callers can append only some fields to
    ''' the command being built, as SendSecurity does.
    ''' </summary>
    Public Sub SendAdd(ByVal strCmd As String, ByVal nDev As Integer, ByVal nIO As Integer, ByVal nCh As Integer, ByVal nAux As Integer, ByVal nCol As Integer, ByVal nDat As Integer)

        If strCmd <> "" Then
            strPortCmd.Add(strCmd)
        End If
        If nDev >= 0 Then nPortDev.Add(nDev)
        If nIO >= 0 Then nPortIO.Add(nIO)
        If nCh >= 0 Then nPortCh.Add(nCh)
        If nAux >= 0 Then nPortAux.Add(nAux)
        If nCol >= 0 Then nPortCol.Add(nCol)
        If nDat >= 0 Then nPortDat.Add(nDat)

    End Sub

    ''' <summary>
    ''' Sends the first nCount bytes of nTx. The device is the byte after nPortTargetDevHeader minus
    ''' 32, so a byte of 33 gives device 1; with no such header it stays 0. Serial uses COM handle
    ''' nDev + 1, and Ethernet converts the bytes to a string for SendEnet.
    ''' </summary>
    Public Sub PortTx(ByVal nCount As Integer)

        Dim nDev, i As Integer
        Dim strTx As String

        Try

            For i = 0 To nCount - 1

                If nTx(i) = nPortTargetDevHeader Then

                    nDev = nTx(i + 1) - 32
                    Exit For

                End If

            Next i

            If bPortSerial Then

                If nTx(1) = 36 And nTx(4) = 37 And nTx(5) = 68 And nTx(6) = 71 Then

                ElseIf nTx(1) = 37 And nTx(4) = 37 And nTx(5) = 68 And nTx(6) = 71 Then

                ElseIf nTx(4) = 77 And nTx(5) = 85 And nTx(6) = 84 Then

                End If


                GetComHandle(nDev + 1).Write(nTx, 0, nCount)
            Else
                'add to ethernet buffer & send as string

                For i = 0 To nCount - 1
                    strTx = strTx & Chr(nTx(i))
                Next i

                SendEnet(nDev, strTx)

            End If
        Catch
            ' Any failure while sending reports "Link Error", and also marks the link offline when
            ' the device's port is closed.
            If GetComHandle(nDev + 1).isopen = False Then
                StatusStr = strUsrOffline
            End If
            WndStatus("Link Error")
        End Try

    End Sub

    Public Function PortRxCount() As Integer
        If bPortSerial Then
            ' Serial mode always reads from COM handle 1, whichever device is selected.
            PortRxCount = GetComHandle(1).BytesToRead
        Else

            PortRxCount = portSocket.Available
        End If
    End Function

    ''' <summary>
    ''' Appends nCount received bytes to nRx starting at nRxPtr. Serial data goes through a char
    ''' buffer and AscW, while Ethernet data goes straight into nRx through Socket.Receive.
    ''' </summary>
    Public Sub PortRx(ByVal nRxPtr As Integer, ByVal nCount As Integer)
        Dim y As Integer
        Dim strDisplay As String
        strDisplay = ""
        Dim i As Integer
        Dim nValue As Byte

        Dim arrbyteLarge(200000) As Char

        If bPortSerial Then

            GetComHandle(1).Read(arrbyteLarge, 0, nCount)
            For i = 1 To nCount
                strDisplay = strDisplay & arrbyteLarge(i - 1).ToString()
            Next i


            For i = 0 To nCount - 1
                nRx(i + nRxPtr) = AscW(arrbyteLarge(i))
            Next i

            nRxPtr = nRxPtr + nCount

        Else
            'get from ethernet

            portSocket.Receive(nRx, nRxPtr, nCount, System.Net.Sockets.SocketFlags.None)

        End If
    End Sub

    ''' <summary>
    ''' Raises flags only; the meter displays are redrawn wherever these flags are read.
    ''' </summary>
    Public Sub UpdateMeters()
        UpdateMatMtrs = True
        UpdateMixMtrs = True

    End Sub
    ''' <summary>
    ''' Keeps the message both per device and as the single current status.
    ''' </summary>
    Public Sub WndStatus(ByVal nDev As Integer, ByVal str As String)
        strStatus(nDev) = str
        StatusStr = str
    End Sub
    ''' <summary>
    ''' Same steps as the eight-argument Send: clear, add one command, send.
    ''' </summary>
    Public Sub SendOne(ByVal bWrite As Boolean, ByVal strCmd As String, ByVal nDev As Integer, ByVal nIO As Integer, ByVal nCh As Integer, ByVal nAux As Integer, ByVal nCol As Integer, ByVal nDat As Integer)

        SendClear()

        SendAdd(strCmd, nDev, nIO, nCh, nAux, nCol, nDat)

        Send(bWrite)

    End Sub

    ''' <summary>
    ''' The module name comes from Config's Str_Module, and the target list from TargetGet. Indexes
    ''' 1..4 are device, IO, channel and aux, matching the order SetTarget uses.
    ''' </summary>
    Public Sub SendInt(ByVal nCtlID As Integer)

        SendClear()

        strPortCmd.Add(Config.GetParamStr("Str_Module", 0))
        Dim aryTarget As ArrayList
        aryTarget = TargetGet(nCtlID)

        nPortDev.Add(aryTarget(1))
        nPortIO.Add(aryTarget(2))
        nPortCh.Add(aryTarget(3))
        nPortAux.Add(aryTarget(4))
        nPortCol.Add(0)

        Send(True)

    End Sub

    ''' <summary>
    ''' The list order is fixed (0 link, 1 device, 2 IO, 3 channel, 4 aux), and SendInt and DatSet
    ''' read it by position.
    ''' </summary>
    Public Function SetTarget(ByVal nLink As Integer, ByVal nDev As Integer, ByVal nIO As Integer, ByVal nCh As Integer, ByVal nAux As Integer) As ArrayList

        Dim aryResp As New ArrayList

        aryResp.Add(nLink)
        aryResp.Add(nDev)
        aryResp.Add(nIO)
        aryResp.Add(nCh)
        aryResp.Add(nAux)

        Return aryResp

    End Function

    Private Function IndexInRange(ByVal ary As Array, ByVal nDim As Integer, ByVal nIdx As Integer) As Boolean
        ' AndAlso short-circuits, so a Nothing array gives False before any bound is read. For a
        ' (4, 18) array, dimension 1 accepts indexes 0..18.
        Return ary IsNot Nothing AndAlso nIdx >= ary.GetLowerBound(nDim) AndAlso nIdx <= ary.GetUpperBound(nDim)
    End Function

End Module

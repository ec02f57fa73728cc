' Builds and queues command frames for devices, and holds the helpers that frame code and the rest
' of the program use. Send filters a batch of module command names, then takes values from the
' parallel target lists record by record. It writes each number as base-96 printable characters
' through ConvNumToAscStr and ConvNumToAsc, ends the frame with a checksum and passes it to TxAdd.
' ConvAscToNum reads the same digit encoding back. GetEQdbOLD computes one EQ band's dB response
' at a frequency from stored parameters, and the other routines cover channel counts, link flags
' and showing the mixer form.
Imports System.Math

Partial Module Module1

    ''' <summary>
    ''' Returns the gain in dB of band nEQ on channel nCh of the current device at frequency nFreq.
    ''' Type 0 is a symmetric peak, type 1 a low shelf, and any other type a high shelf.
    ''' </summary>
    Public Function GetEQdbOLD(ByVal nCh As Integer, ByVal nEQ As Integer, ByVal nFreq As Double) As Double
        On Error GoTo ErrorHandler

        Dim Wsqrd As Double
        Dim OmegaNorm, OmegaNormsq, OmegaRef, A_lin, A_lin2 As Double
        Dim tmpVal As Double
        Dim nEQType As Integer

        nEQType = DatRd(5, m_nDev, nCh, nEQ)

        OmegaRef = DatRd(7, m_nDev, nCh, nEQ) + 20  'EQ freq. range in module goes from 20 Hz

        '''''''''''''''''''''''''''''''''''''''''''''''''''
        'Biquad Bypass when not active
        If (nEQType = 0) Then

            '[EQ Level - 120] / [4 * 20]
            ' = ([EQLevel -120]/4) dB
            ' = (EQLevel/4) - 30 dB
            '    Where EQLevel is in dB
            A_lin = 2 ^ ((DatRd(8, m_nDev, nCh, nEQ) + 1) / 200)   'EQ bandwidth range
            ' With N = (setting + 1) / 100, A_lin becomes 2^(N/2) / (2^N - 1), so a wider
            ' bandwidth gives a smaller value, and its square sets the peak's width term below.
            A_lin = A_lin / (2 ^ ((DatRd(8, m_nDev, nCh, nEQ) + 1) / 100) - 1)

            Wsqrd = A_lin ^ 2  '<- i don't like "w^2"

            ' Each level step is a quarter dB. A level 24 steps above nDatEQLevelNull gives
            ' 10^(6/20), about 2.0, which is +6 dB at the centre.
            A_lin = 10 ^ ((DatRd(6, m_nDev, nCh, nEQ) - nDatEQLevelNull) / 4 / 20)

        Else
            ' Any nonzero value of this setting picks the steeper of two fixed shelf slopes (0.45
            ' squared rather than 0.3 squared).
            If (DatRd(8, m_nDev, nCh, nEQ)) Then
                Wsqrd = 0.2025
            Else
                Wsqrd = 0.09
            End If

            ' Dividing by 40 instead of 20 makes A_lin the square root of the shelf gain, and the
            ' shelf formulas square it back.
            A_lin = 10 ^ ((DatRd(6, m_nDev, nCh, nEQ) - nDatEQLevelNull) / 4 / 40)

        End If

        ' A level at the null point is flat, so 0 dB is returned for every frequency without
        ' evaluating the curves.
        If (A_lin = 1) Then
            GetEQdbOLD = 0
            Exit Function
        End If

        GetEQdbOLD = 0

        ' OmegaNorm is the squared frequency ratio, so at f = fref it is exactly 1.
        OmegaNorm = (nFreq / OmegaRef) ^ 2

        If (nEQType = 0) Then
            If (A_lin > 1) Then
                tmpVal = A_lin - 1
            Else
                ' A cut uses the reciprocal gain so it mirrors a boost of the same size. At f =
                ' fref the fraction reduces to tmpVal, giving the full 20*log10(A) (for example -6
                ' dB for A = 0.5 after the sign flip).
                tmpVal = (1 / A_lin) - 1
            End If

            GetEQdbOLD = 20 * Log10(1 + ((tmpVal * OmegaNorm) / (Wsqrd * (1 - OmegaNorm) ^ 2 + OmegaNorm)))

            'invert for Bass Cut / Boost
            If (A_lin < 1) Then
                GetEQdbOLD = -GetEQdbOLD
            End If

        Else
            OmegaNormsq = OmegaNorm ^ 2
            A_lin2 = A_lin ^ 2

            If (nEQType = 1) Then  'Alternative Lowshelf filter
                ' At OmegaNorm = 0 this is A^2 / 1, the full shelf gain, and as OmegaNorm grows it
                ' tends to A^2*w^4 / (A^2*w^4), i.e. 0 dB.
                GetEQdbOLD = A_lin * (A_lin * OmegaNormsq + (((A_lin / Wsqrd) - A_lin2 - 1) * OmegaNorm + A_lin))
                GetEQdbOLD = GetEQdbOLD / (A_lin2 * OmegaNormsq + ((A_lin / Wsqrd) - 2 * A_lin2) * OmegaNorm + 1)
            Else  'Alternative Highshelf filter
                GetEQdbOLD = A_lin * (A_lin * OmegaNormsq + (((A_lin / Wsqrd) - A_lin2 - 1) * OmegaNorm + A_lin))
                ' The mirror of the low shelf: A^2 / A^2 (0 dB) at low frequency, tending to A^2
                ' (full gain) at high frequency.
                GetEQdbOLD = GetEQdbOLD / (OmegaNormsq + ((A_lin / Wsqrd) - 2 * A_lin2) * OmegaNorm + A_lin2)
            End If

            GetEQdbOLD = 20 * Log10(GetEQdbOLD)

        End If

        Exit Function
ErrorHandler:
        MsgBox("Error in GetEQdb, " & Err.Description & "," & CStr(Err.Number))
    End Function

    ''' <summary>
    ''' Channel indices below 8 count as inputs and the rest as outputs, and a negative device
    ''' number means the current device m_nDev.
    ''' </summary>
    Public Function ChMax(ByVal nDev As Integer, ByVal nCh As Integer) As Integer
        On Error GoTo ErrorHandler
        If (nDev < 0) Then nDev = m_nDev
        If (nCh < 8) Then
            Return m_nChInNum(nDev)
        Else
            Return m_nChOutNum(nDev)
        End If
        Exit Function
ErrorHandler:
        MsgBox("Error in ChMax, " & Err.Description & "," & CStr(Err.Number))
    End Function

    Public Sub InitDemoMode()
        On Error GoTo ErrorHandler
        m_nChInNum(0) = 8
        m_nChOutNum(0) = 8
        Exit Sub
ErrorHandler:
        MsgBox("Error in InitDemoMode, " & Err.Description & "," & CStr(Err.Number))
    End Sub

    Public Sub AddLink(ByVal dev As Integer, ByVal LinkNum As Integer, ByVal Cha As Integer, ByVal ChB As Integer, ByVal Fn As Integer)
        On Error GoTo ErrorHandler
        ' Link numbers are stored from slot 80 upward in the first index of m_bLink.
        LinkNum = 80 + LinkNum
        m_bLink(LinkNum, dev, Cha) = True
        m_bLink(LinkNum, dev, ChB) = True
        Exit Sub
ErrorHandler:
        MsgBox("Error in AddLink, " & Err.Description & "," & CStr(Err.Number))
    End Sub

    Public Sub RemoveLink(ByVal dev As Integer, ByVal LinkNum As Integer, ByVal Ch As Integer)
        On Error GoTo ErrorHandler
        LinkNum = 80 + LinkNum
        m_bLink(LinkNum, dev, Ch) = False
        Exit Sub
ErrorHandler:
        MsgBox("Error in RemoveLink, " & Err.Description & "," & CStr(Err.Number))
    End Sub

    Public Sub SwitchToMixer()
        ' The mixer form becomes an MDI child of Form1, and its Tag records which device it shows.
        Mixerfrm.MdiParent = My.Forms.Form1
        Mixerfrm.Tag = m_nDev
        Mixerfrm.Show()
        Matrixfrm.SendToBack()
        Mixerfrm.BringToFront()
    End Sub

    ''' <summary>
    ''' Reads nDigits base-96 digits, most significant first, each stored as its character code
    ''' minus 32. Bytes 33 and 34 give 1*96 + 2 = 98. Positions past the list end still shift the
    ''' value and count as digit 0.
    ''' </summary>
    Public Function ConvAscToNum(ByVal nArray As ArrayList, ByVal nIdx As Integer, ByVal nDigits As Integer) As Integer
        Dim nValue As Integer, i As Integer
        nValue = 0

        For i = 0 To nDigits - 1
            nValue = nValue * 96
            If (nIdx + i) < nArray.Count Then
                nValue = nValue + (nArray(nIdx + i) - 32)
            End If
        Next
        ConvAscToNum = nValue
    End Function

    ''' <summary>
    ''' Returns the character code of digit nDigit counted from the right of ConvNumToAscStr's text,
    ''' or 32 (digit 0) beyond its length. For 98, digit 0 gives 34, digit 1 gives 33 and digit 2
    ''' gives 32.
    ''' </summary>
    Public Function ConvNumToAsc(ByVal nNum As Integer, ByVal nDigit As Integer) As Byte
        Dim StrTemp As String
        StrTemp = ConvNumToAscStr(nNum)

        If (nDigit < StrTemp.Length) Then
            ConvNumToAsc = AscW(StrTemp(StrTemp.Length - nDigit - 1))
        Else
            ConvNumToAsc = 32
        End If
    End Function

    ''' <summary>
    ''' Same decoding as the list version, but with no bounds check, so nIdx + nDigits must not
    ''' exceed the buffer length.
    ''' </summary>
    Public Function ConvAscToNum(ByVal nBuf() As Byte, ByVal nIdx As Integer, ByVal nDigits As Integer) As Integer
        Dim nValue As Integer, i As Integer
        nValue = 0

        For i = 0 To nDigits - 1
            nValue = nValue * 96
            nValue = nValue + (nBuf(nIdx + i) - 32)
        Next
        ConvAscToNum = nValue
    End Function

    Public Function ConvNumToAscStr(ByVal nNum As Integer) As String
        Dim nIdx As Integer, nVal As Byte, nTrunk As Integer, nTemp As Integer
        Dim strRes As String
        strRes = ""

        ' Splits nNum into four base-96 digits from 96^3 down, so values from 0 to 96^4 - 1 fit,
        ' and adds 32 to each to keep it printable.
        For nIdx = 3 To 0 Step -1
            nTrunk = 96 ^ nIdx
            'the original sourcecode to 'unzip' the Byte value starts from the most-right Byte
            If (nIdx = 0) Then nVal = nNum And &HFF Else If (nNum >= nTrunk) Then nTemp = nNum \ nTrunk : nVal = nTemp And &HFF : nNum = nNum - (nVal * nTrunk) Else nVal = 0
            strRes = strRes & Chr(nVal + 32)
        Next nIdx

        ' Leading digit-0 characters are dropped. 98 becomes "  !" & Chr(34) and then two
        ' characters, and 0 becomes " ".
        For nIdx = 0 To strRes.Length - 1
            If (strRes(nIdx) <> " ") Then Exit For
        Next nIdx

        strRes = SubString(strRes, nIdx)
        If (strRes = "") Then strRes = " "
        ConvNumToAscStr = strRes
    End Function

    ''' <summary>
    ''' With the default nLength of -1 this returns the tail from nStart. A positive length returns
    ''' that slice, or "" when the slice would run past the end.
    ''' </summary>
    Public Function SubString(ByVal str As String, ByVal nStart As Integer, Optional ByVal nLength As Integer = -1) As String
        If ((nStart + nLength) > str.Length) Then
            SubString = ""
        ElseIf ((nLength > 0) AndAlso (str.Length > (nStart + nLength))) Then
            SubString = str.Substring(nStart, nLength)
        Else
            SubString = str.Substring(nStart)
        End If
    End Function

    Public Sub Send(ByVal bWrite As Boolean, ByVal strCmd As ArrayList, ByVal nTargetDev As ArrayList, ByVal nTargetIO As ArrayList, ByVal nTargetCh As ArrayList, ByVal nTargetAux As ArrayList, ByVal nTargetCol As ArrayList, ByVal nTargetDat As ArrayList)
        Dim bFlg As Boolean, i As Integer, nPtr As Integer, nModIdx As Integer
        Dim nDevSCB As Integer, nCSb As Byte, nTemp As Integer
        Dim nRes(1024) As Byte, nDev As Integer, nIO As Integer, nCh As Integer, nCol As Integer, nAux As Integer
        Dim strTemp, strModName, strTxt As String

        nPtr = 0
        nModIdx = 0
        nDev = 0
        nIO = 0
        nCh = 0
        nAux = 0
        nCol = 0
        strModName = ""

        ' The For bound is read only once, so the exit check at the bottom is what stops the loop
        ' after removals shrink strCmd. Names starting with "%" skip the module lookup and are
        ' always kept.
        For i = 0 To strCmd.Count - 1
            bFlg = True
            If (strCmd(i) <> "") Then
                If (Mid(strCmd(i)(0), 1, 1) <> "%") Then
                    nModIdx = ModIdx(strCmd(i))
                    If (nModIdx < 0) Then
                        bFlg = False
                    Else
                        If (strCmd(i) = "None") Then bFlg = False
                        ' A module whose Int_CommControl parameter is below 1 has its commands
                        ' dropped from the batch.
                        If (Modu(nModIdx).GetParamInt("Int_CommControl") < 1) Then bFlg = False
                    End If
                End If
            Else
                bFlg = False
            End If

            ' Stepping i back makes the entry that slid into slot i get checked too.
            ' A target list that holds one entry per command loses the dropped command's entry; a
            ' shorter one is carried over to the later records and keeps its entries.
            If (Not bFlg) Then
                For Each nList As ArrayList In {nTargetDev, nTargetIO, nTargetCh, nTargetAux, nTargetCol, nTargetDat}
                    If (nList.Count = strCmd.Count) Then nList.RemoveAt(i)
                Next
                strCmd.RemoveAt(i)
                i = i - 1
            End If
            If (i + 1 >= strCmd.Count) OrElse (strCmd.Count = 0) Then Exit For
        Next

        ' A batch whose commands were all filtered out sends no frame.
        If (strCmd.Count <= 0) Then Exit Sub

        ' Frame layout: 1, then &H25 for write or &H24 for read, then &H7F, then records each
        ' ending in 31, then a checksum byte and 2.
        nPtr = 0
        nRes(nPtr) = nPortStartHeader
        nPtr = nPtr + 1
        If (bWrite) Then
            nRes(nPtr) = &H25
            nPtr = nPtr + 1
        Else
            nRes(nPtr) = &H24
            nPtr = nPtr + 1
        End If
        nRes(nPtr) = &H7F
        nPtr = nPtr + 1
        ' Records are built by consuming the front of every list, so the caller's lists end up
        ' emptied. When a target list runs out, later records omit that field, but nDev, nIO and
        ' the others keep their last values for the lookup below. nTargetDat alone does not keep
        ' the loop going.
        While (strCmd.Count > 0) Or (nTargetDev.Count > 0) Or (nTargetIO.Count > 0) Or (nTargetCh.Count > 0) Or (nTargetAux.Count > 0) Or (nTargetCol.Count > 0)
            strTemp = ""
            If (strCmd.Count > 0) Then
                strModName = strCmd(0)
                ' Only the first four characters of a name are sent. A shorter name is blanked,
                ' and its record has no command field.
                If (strModName.Length >= 4) Then
                    nRes(nPtr) = nPortCmdHeader
                    nPtr = nPtr + 1
                    For i = 0 To 3
                        nRes(nPtr) = AscW(strModName(i))
                        nPtr = nPtr + 1
                    Next i
                Else
                    strModName = ""
                End If
                strCmd.RemoveAt(0)
                strTemp = "Sent: nCMD: " + strModName
            End If
            If (nTargetDev.Count > 0) Then
                nRes(nPtr) = nPortTargetDevHeader
                nPtr = nPtr + 1
                nDev = nTargetDev(0)
                ' Only the lowest base-96 digit is sent, so target numbers above 95 lose their
                ' upper digits.
                nRes(nPtr) = ConvNumToAsc(nDev, 0)
                nPtr = nPtr + 1
                nTargetDev.RemoveAt(0)
                strTemp = strTemp & ", TargetDev:" + CStr(nDev)
            End If
            If (nTargetIO.Count > 0) Then
                nRes(nPtr) = nPortTargetIOHeader
                nPtr = nPtr + 1
                nIO = nTargetIO(0)
                nRes(nPtr) = ConvNumToAsc(nIO, 0)
                nPtr = nPtr + 1
                nTargetIO.RemoveAt(0)
                strTemp = strTemp & ", IO:" + CStr(nIO)
            End If
            If (nTargetCh.Count > 0) Then
                nRes(nPtr) = nPortTargetChHeader
                nPtr = nPtr + 1
                nCh = nTargetCh(0)
                nRes(nPtr) = ConvNumToAsc(nCh, 0)
                nPtr = nPtr + 1
                nTargetCh.RemoveAt(0)
                strTemp = strTemp & ", TargetCh:" + CStr(nCh)
            End If
            If (nTargetAux.Count > 0) Then
                nRes(nPtr) = nPortTargetAuxHeader
                nPtr = nPtr + 1
                nAux = nTargetAux(0)
                nRes(nPtr) = ConvNumToAsc(nAux, 0)
                nPtr = nPtr + 1
                nTargetAux.RemoveAt(0)
                strTemp = strTemp & ", TargetAux:" + CStr(nAux)
            End If
            If (nTargetCol.Count > 0) Then
                nRes(nPtr) = nPortTargetColHeader
                nPtr = nPtr + 1
                nCol = nTargetCol(0)
                nRes(nPtr) = ConvNumToAsc(nCol, 0)
                nPtr = nPtr + 1
                nTargetCol.RemoveAt(0)
                strTemp = strTemp & ", TargetCol:" + CStr(nCol)
            End If
            If (bWrite) Then
                If (nTargetDat.Count > 0) Then
                    strTxt = ConvNumToAscStr(nTargetDat(0))
                    strTemp = strTemp & ", DATA:" & nTargetDat(0)
                    ' The data header carries the digit count: a 2-character value such as 98 uses
                    ' nPortDatHeader + 1.
                    nRes(nPtr) = (nPortDatHeader + strTxt.Length - 1)
                    nPtr = nPtr + 1
                    For i = 0 To strTxt.Length - 1
                        nRes(nPtr) = AscW(strTxt(i))
                        nPtr = nPtr + 1
                    Next
                    nTargetDat.RemoveAt(0)
                Else
                    ' A write without explicit data sends the stored value for this module and
                    ' target, and omits the field if DatGet returns a negative value.
                    nModIdx = ModIdx(strModName)
                    If (nModIdx >= 0) Then
                        nTemp = DatGet(DatInfo.GetTitleFromMod(strModName), SetTarget(-1, nDev, nIO, nCh, nAux))
                        If (nTemp >= 0) Then
                            strTxt = ConvNumToAscStr(nTemp)
                            nRes(nPtr) = (nPortDatHeader + strTxt.Length - 1)
                            nPtr = nPtr + 1
                            For i = 0 To strTxt.Length - 1
                                nRes(nPtr) = AscW(strTxt(i))
                                nPtr = nPtr + 1
                            Next
                            strTemp = strTemp & ", AltData:" & strTxt
                        End If
                    End If
                End If
            End If
            nRes(nPtr) = nPortProcHeader
            nPtr = nPtr + 1
            strTemp = strTemp + " END"
        End While
        nDevSCB = 0
        ' The checksum covers every byte written so far and is folded into the printable 32 to 127
        ' range, like the digits.
        nCSb = CalcCSb(nRes, nPtr)
        nRes(nPtr) = (nCSb Mod 96 + 32)
        nPtr = nPtr + 1
        nRes(nPtr) = nPortEndHeader
        nPtr = nPtr + 1

        ' The frame occupies nPtr bytes of a 1025-byte buffer, so a batch must fit in that space.
        TxAdd(nRes, nPtr)
    End Sub

    ''' <summary>
    ''' Empties the shared command and target lists so the next batch starts with no leftover
    ''' entries.
    ''' </summary>
    Public Sub SendClear()
        strPortCmd.Clear()
        nPortDev.Clear()
        nPortIO.Clear()
        nPortCh.Clear()
        nPortAux.Clear()
        nPortCol.Clear()
        nPortDat.Clear()
    End Sub

End Module

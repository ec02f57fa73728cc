Partial Module Module1


    'session related functions

Public Function ScanToSendControl(ByVal m_ndev As Integer) As Boolean
    ' Any runtime error jumps to the handler, which shows a message box and returns False, because
    ' the return value is only assigned at the end. Sent copies updated before the error stay
    ' updated, so those values are not sent again on the next pass. Changes not yet scanned are
    ' picked up on the next call.
    On Error GoTo ErrHandler
    Dim bTrig As Boolean
    Dim ndev, nChan, i, nFlagIndex, Ch, nOut As Integer
    ' bTrig becomes the return value and stays False when no changed value is found in this pass.
    bTrig = False
    ' ndev is also sent as a one-bit mask (2 ^ ndev) in every command, so the same bit-range limit
    ' applies to it.
    ndev = m_ndev 'specifies the matrix to program.
    ' The per-channel parameters are scanned for every channel first. The matrix, crossover and
    ' FBX sections below only cover indices 0 to 7.
    For nChan = 0 To nChInOutMax - 1
        If (m_nDatMuteSent(ndev, nChan) <> m_nDatMute(ndev, nChan)) Then 'This destination's mute flag changed; program it!
            ' The sent copy is updated before SendControl is called. If the send raises an error,
            ' the value still counts as sent and will not be retried.
            m_nDatMuteSent(ndev, nChan) = m_nDatMute(ndev, nChan)
            'And now look for other destinations with this same mute flag that must be sent to the matrix at the same time. (very common)
            nFlagIndex = 2 ^ nChan
            ' Bit n of nFlagIndex selects channel n. Only later channels are scanned, because
            ' earlier ones were already brought in line when the outer loop reached them. A later
            ' channel with a different pending value is skipped here and gets its own command when
            ' the outer loop reaches it. Example: channels 0, 2 and 5 all change to the same
            ' value, giving one command with mask 1 + 4 + 32 = 37. 2 ^ n is a Double, so with one
            ' bit per channel the index must stay at or below 30 for the mask to fit an Integer
            ' without overflow.
            For i = nChan + 1 To nChInOutMax - 1
                If ((m_nDatMuteSent(ndev, i) <> m_nDatMute(ndev, i)) And (m_nDatMute(ndev, nChan) = m_nDatMute(ndev, i))) Then
                    nFlagIndex = nFlagIndex Or 2 ^ i
                    m_nDatMuteSent(ndev, i) = m_nDatMute(ndev, i)
                End If
            Next i
            'Now program this destination's mute status to all appropriate destinations
            SendControl(1, 2 ^ ndev, nFlagIndex, 0, m_nDatMute(ndev, nChan), 0, 0, 0)
            bTrig = True
        End If

        If (m_nDatLevelSent(ndev, nChan) <> m_nDatLevel(ndev, nChan)) Then 'This destination's VCA value changed; program it!
            m_nDatLevelSent(ndev, nChan) = m_nDatLevel(ndev, nChan)
            'And now look for other destinations with this same value that must be sent to the matrix at the same time. (very common)
            nFlagIndex = 2 ^ nChan
            For i = nChan + 1 To nChInOutMax - 1
                If ((m_nDatLevelSent(ndev, i) <> m_nDatLevel(ndev, i)) And (m_nDatLevel(ndev, nChan) = m_nDatLevel(ndev, i))) Then
                    nFlagIndex = nFlagIndex Or 2 ^ i
                    m_nDatLevelSent(ndev, i) = m_nDatLevel(ndev, i)
                End If
            Next i
            'Now program this destination's volume level to all appropriate destinations
            SendControl(2, 2 ^ ndev, nFlagIndex, 0, m_nDatLevel(ndev, nChan), 0, 0, 0)
            bTrig = True
        End If

        If (m_nDatPolaritySent(ndev, nChan) <> m_nDatPolarity(ndev, nChan)) Then 'This destination's POLARITY value changed; program it!
            m_nDatPolaritySent(ndev, nChan) = m_nDatPolarity(ndev, nChan)
            'And now look for other destinations with this same value that must be sent to the matrix at the same time. (very common)
            nFlagIndex = 2 ^ nChan
            For i = nChan + 1 To nChInOutMax - 1
                If ((m_nDatPolaritySent(ndev, i) <> m_nDatPolarity(ndev, i)) And (m_nDatPolarity(ndev, nChan) = m_nDatPolarity(ndev, i))) Then
                    nFlagIndex = nFlagIndex Or 2 ^ i
                    m_nDatPolaritySent(ndev, i) = m_nDatPolarity(ndev, i)
                End If
            Next i
            'Now program this destination's polarity to all appropriate destinations
            SendControl(3, 2 ^ ndev, nFlagIndex, 0, m_nDatPolarity(ndev, nChan), 0, 0, 0)
            bTrig = True
        End If

        If (m_nDatDelaySent(ndev, nChan) <> m_nDatDelay(ndev, nChan)) Then 'This destination's delay value changed; program it!
            m_nDatDelaySent(ndev, nChan) = m_nDatDelay(ndev, nChan)
            'And now look for other destinations with this same value that must be sent to the matrix at the same time. (very common)
            nFlagIndex = 2 ^ nChan
            For i = nChan + 1 To nChInOutMax - 1
                If ((m_nDatDelaySent(ndev, i) <> m_nDatDelay(ndev, i)) And (m_nDatDelay(ndev, nChan) = m_nDatDelay(ndev, i))) Then
                    nFlagIndex = nFlagIndex Or 2 ^ i
                    m_nDatDelaySent(ndev, i) = m_nDatDelay(ndev, i)
                End If
            Next i
            'Now program this destination's delay to all appropriate destinations
            SendControl(4, 2 ^ ndev, nFlagIndex, 0, m_nDatDelay(ndev, nChan), 0, 0, 0)
            bTrig = True
        End If

        If (m_nDatBypDelaySent(ndev, nChan) <> m_nDatBypDelay(ndev, nChan)) Then 'This destination's delay bypass value changed; program it!
            m_nDatBypDelaySent(ndev, nChan) = m_nDatBypDelay(ndev, nChan)
            'And now look for other destinations with this same value that must be sent to the matrix at the same time. (very common)
            nFlagIndex = 2 ^ nChan
            For i = nChan + 1 To nChInOutMax - 1
                If ((m_nDatBypDelaySent(ndev, i) <> m_nDatBypDelay(ndev, i)) And (m_nDatBypDelay(ndev, nChan) = m_nDatBypDelay(ndev, i))) Then
                    nFlagIndex = nFlagIndex Or 2 ^ i
                    m_nDatBypDelaySent(ndev, i) = m_nDatBypDelay(ndev, i)
                End If
            Next i
            'Now program this destination's delay bypass to all appropriate destinations
            SendControl(18, 2 ^ ndev, nFlagIndex, 0, m_nDatBypDelay(ndev, nChan), 0, 0, 0)
            bTrig = True
        End If

        ' Each channel has eight EQ bands. Here i is the band and Ch the channel, unlike the
        ' blocks above, where i is the other channel. A change to any of a band's four values
        ' resends all four together in one command.
        For i = 0 To 7
            If (m_nDatEQFreqSent(ndev, nChan, i) <> m_nDatEQFreq(ndev, nChan, i)) Or (m_nDatEQLevelSent(ndev, nChan, i) <> m_nDatEQLevel(ndev, nChan, i)) Or (m_nDatEQBWSent(ndev, nChan, i) <> m_nDatEQBW(ndev, nChan, i)) Or (m_nDatEQTypeSent(ndev, nChan, i) <> m_nDatEQType(ndev, nChan, i)) Then
                'This destination's EQ params changed; program it!
                m_nDatEQFreqSent(ndev, nChan, i) = m_nDatEQFreq(ndev, nChan, i)
                m_nDatEQLevelSent(ndev, nChan, i) = m_nDatEQLevel(ndev, nChan, i)
                m_nDatEQBWSent(ndev, nChan, i) = m_nDatEQBW(ndev, nChan, i)
                m_nDatEQTypeSent(ndev, nChan, i) = m_nDatEQType(ndev, nChan, i)
                'And now look for other destinations with this same value that must be sent to the matrix at the same time. (very common)
                nFlagIndex = 2 ^ nChan
                For Ch = nChan + 1 To nChInOutMax - 1
                    If ((m_nDatEQFreqSent(ndev, Ch, i) <> m_nDatEQFreq(ndev, Ch, i)) Or (m_nDatEQLevelSent(ndev, Ch, i) <> m_nDatEQLevel(ndev, Ch, i)) Or _
                        (m_nDatEQBWSent(ndev, Ch, i) <> m_nDatEQBW(ndev, Ch, i)) Or (m_nDatEQTypeSent(ndev, Ch, i) <> m_nDatEQType(ndev, Ch, i))) And _
                       (m_nDatEQFreq(ndev, nChan, i) = m_nDatEQFreq(ndev, Ch, i)) And (m_nDatEQLevel(ndev, nChan, i) = m_nDatEQLevel(ndev, Ch, i)) And _
                       (m_nDatEQBW(ndev, nChan, i) = m_nDatEQBW(ndev, Ch, i)) And (m_nDatEQType(ndev, nChan, i) = m_nDatEQType(ndev, Ch, i)) Then
                        nFlagIndex = nFlagIndex Or (2 ^ Ch)
                        ' A channel joins this band's command only when one of its EQ values is
                        ' pending and all four match the lead channel's values. The single command carries only
                        ' the lead's frequency, level, width and type. Those four values are
                        ' therefore copied into each joined channel before being marked sent, so
                        ' the current values, the sent copies and what the device receives all
                        ' agree. Example: the lead band is at frequency F and level L, and channel
                        ' 5 has a pending frequency F but level M. Channel 5 does not join, and gets
                        ' its own command when the outer loop reaches it.
                        m_nDatEQFreq(ndev, Ch, i) = m_nDatEQFreq(ndev, nChan, i)
                        m_nDatEQLevel(ndev, Ch, i) = m_nDatEQLevel(ndev, nChan, i)
                        m_nDatEQBW(ndev, Ch, i) = m_nDatEQBW(ndev, nChan, i)
                        m_nDatEQType(ndev, Ch, i) = m_nDatEQType(ndev, nChan, i)
                        m_nDatEQFreqSent(ndev, Ch, i) = m_nDatEQFreq(ndev, Ch, i)
                        m_nDatEQLevelSent(ndev, Ch, i) = m_nDatEQLevel(ndev, Ch, i)
                        m_nDatEQBWSent(ndev, Ch, i) = m_nDatEQBW(ndev, Ch, i)
                        m_nDatEQTypeSent(ndev, Ch, i) = m_nDatEQType(ndev, Ch, i)
                    End If
                Next Ch
                ' Now program this destination's EQ params to all appropriate destinations
                If m_nDatBypEQ(ndev, nChan, i) Then
                    ' While the lead channel's band is bypassed, nDatEQLevelNull replaces the
                    ' level for every channel in the mask. The stored level is left untouched.
                    ' Only the lead's bypass flag decides this, not the flags of the joined
                    ' channels.
                    SendControl(5, 2 ^ ndev, nFlagIndex, i, m_nDatEQFreq(ndev, nChan, i), nDatEQLevelNull, m_nDatEQBW(ndev, nChan, i), m_nDatEQType(ndev, nChan, i)) 'EQ Bypassed
                Else
                    SendControl(5, 2 ^ ndev, nFlagIndex, i, m_nDatEQFreq(ndev, nChan, i), m_nDatEQLevel(ndev, nChan, i), m_nDatEQBW(ndev, nChan, i), m_nDatEQType(ndev, nChan, i))
                End If
                bTrig = True
            End If
            ' The EQ bypass flag has its own command and is checked after the band values in the
            ' same pass. It is grouped per band, on the flag alone.
            If (m_nDatBypEQSent(ndev, nChan, i) <> m_nDatBypEQ(ndev, nChan, i)) Then 'This destination's EQ bypass value changed; program it!
                m_nDatBypEQSent(ndev, nChan, i) = m_nDatBypEQ(ndev, nChan, i)
                'And now look for other destinations with this same value that must be sent to the matrix at the same time. (very common)
                nFlagIndex = 2 ^ nChan
                For Ch = nChan + 1 To nChInOutMax - 1
                    ' A joined channel's flag equals the lead's by the first test, so writing the
                    ' lead's value into its sent copy is the same as writing its own.
                    If (m_nDatBypEQ(ndev, nChan, i) = m_nDatBypEQ(ndev, Ch, i)) And (m_nDatBypEQ(ndev, Ch, i) <> m_nDatBypEQSent(ndev, Ch, i)) Then
                        nFlagIndex = nFlagIndex Or (2 ^ Ch)
                        m_nDatBypEQSent(ndev, Ch, i) = m_nDatBypEQ(ndev, nChan, i)
                    End If
                Next Ch
                'Now program this destination's EQ bypass flag to all appropriate destinations
                SendControl(19, 2 ^ ndev, nFlagIndex, i, m_nDatBypEQ(ndev, nChan, i), 0, 0, 0)
            End If
        Next i
        ' The name comparison is made on the stored strings before encoding, so only a change in
        ' the stored name triggers a resend.
        If m_strDatChNameSent(ndev, nChan) <> m_strDatChName(ndev, nChan) Then
            'This destination's name changed; program it!
            m_strDatChNameSent(ndev, nChan) = m_strDatChName(ndev, nChan)
            ' A name is sent one character per command, six commands in all, to this channel alone
            ' (mask 2 ^ nChan). Names are never grouped, and the character position goes in the
            ' fourth argument.
            For i = 0 To 5
                'Subtract 1 because our command tables are zero-based but VB strings are 1-based.
                SendControl(9, 2 ^ ndev, 2 ^ nChan, i, Asc(Mid(StrEncode(m_strDatChName(ndev, nChan), nChNameLen), i + 1, 1)) - 1, 0, 0, 0)
            Next i
            bTrig = True
        End If

        If (m_nDatCompThreshSent(ndev, nChan) <> m_nDatCompThresh(ndev, nChan)) Then 'This destination's COMP THRESH value changed; program it!
            m_nDatCompThreshSent(ndev, nChan) = m_nDatCompThresh(ndev, nChan)
            'And now look for other destinations with this same value that must be sent to the matrix at the same time. (very common)
            nFlagIndex = 2 ^ nChan
            For i = nChan + 1 To nChInOutMax - 1
                If ((m_nDatCompThreshSent(ndev, i) <> m_nDatCompThresh(ndev, i)) And (m_nDatCompThresh(ndev, nChan) = m_nDatCompThresh(ndev, i))) Then
                    nFlagIndex = nFlagIndex Or 2 ^ i
                    m_nDatCompThreshSent(ndev, i) = m_nDatCompThresh(ndev, i)
                End If
            Next i
            'Now program this destination's COMP THRESH value to all appropriate destinations
            SendControl(14, 2 ^ ndev, nFlagIndex, 0, m_nDatCompThresh(ndev, nChan), 0, 0, 0)
            bTrig = True
        End If

        If (m_nDatCompAttackSent(ndev, nChan) <> m_nDatCompAttack(ndev, nChan)) Then 'This destination's COMP ATTACK value changed; program it!
            m_nDatCompAttackSent(ndev, nChan) = m_nDatCompAttack(ndev, nChan)
            'And now look for other destinations with this same value that must be sent to the matrix at the same time. (very common)
            nFlagIndex = 2 ^ nChan
            For i = nChan + 1 To nChInOutMax - 1
                If ((m_nDatCompAttackSent(ndev, i) <> m_nDatCompAttack(ndev, i)) And (m_nDatCompAttack(ndev, nChan) = m_nDatCompAttack(ndev, i))) Then
                    nFlagIndex = nFlagIndex Or 2 ^ i
                    m_nDatCompAttackSent(ndev, i) = m_nDatCompAttack(ndev, i)
                End If
            Next i
            'Now program this destination's COMP ATTACK value to all appropriate destinations
            SendControl(15, 2 ^ ndev, nFlagIndex, 0, m_nDatCompAttack(ndev, nChan), 0, 0, 0)
            bTrig = True
        End If

        If (m_nDatCompReleaseSent(ndev, nChan) <> m_nDatCompRelease(ndev, nChan)) Then 'This destination's COMP RELEASE value changed; program it!
            m_nDatCompReleaseSent(ndev, nChan) = m_nDatCompRelease(ndev, nChan)
            'And now look for other destinations with this same value that must be sent to the matrix at the same time. (very common)
            nFlagIndex = 2 ^ nChan
            For i = nChan + 1 To nChInOutMax - 1
                If ((m_nDatCompReleaseSent(ndev, i) <> m_nDatCompRelease(ndev, i)) And (m_nDatCompRelease(ndev, nChan) = m_nDatCompRelease(ndev, i))) Then
                    nFlagIndex = nFlagIndex Or 2 ^ i
                    m_nDatCompReleaseSent(ndev, i) = m_nDatCompRelease(ndev, i)
                End If
            Next i
            'Now program this destination's COMP RELEASE value to all appropriate destinations
            SendControl(16, 2 ^ ndev, nFlagIndex, 0, m_nDatCompRelease(ndev, nChan), 0, 0, 0)
            bTrig = True
        End If

        If (m_nDatCompRatioSent(ndev, nChan) <> m_nDatCompRatio(ndev, nChan)) Then 'This destination's COMP RATIO value changed; program it!
            m_nDatCompRatioSent(ndev, nChan) = m_nDatCompRatio(ndev, nChan)
            'And now look for other destinations with this same value that must be sent to the matrix at the same time. (very common)
            nFlagIndex = 2 ^ nChan
            For i = nChan + 1 To nChInOutMax - 1
                If ((m_nDatCompRatioSent(ndev, i) <> m_nDatCompRatio(ndev, i)) And (m_nDatCompRatio(ndev, nChan) = m_nDatCompRatio(ndev, i))) Then
                    nFlagIndex = nFlagIndex Or 2 ^ i
                    m_nDatCompRatioSent(ndev, i) = m_nDatCompRatio(ndev, i)
                End If
            Next i
            'Now program this destination's COMP RATIO value to all appropriate destinations
            SendControl(17, 2 ^ ndev, nFlagIndex, 0, m_nDatCompRatio(ndev, nChan), 0, 0, 0)
            bTrig = True
        End If

        If (m_nDatBypCompSent(ndev, nChan) <> m_nDatBypComp(ndev, nChan)) Then 'This destination's COMP BYPASS value changed; program it!
            m_nDatBypCompSent(ndev, nChan) = m_nDatBypComp(ndev, nChan)
            'And now look for other destinations with this same value that must be sent to the matrix at the same time. (very common)
            nFlagIndex = 2 ^ nChan
            For i = nChan + 1 To nChInOutMax - 1
                If ((m_nDatBypCompSent(ndev, i) <> m_nDatBypComp(ndev, i)) And (m_nDatBypComp(ndev, nChan) = m_nDatBypComp(ndev, i))) Then
                    nFlagIndex = nFlagIndex Or 2 ^ i
                    m_nDatBypCompSent(ndev, i) = m_nDatBypComp(ndev, i)
                End If
            Next i
            'Now program this destination's COMP BYPASS value to all appropriate destinations
            SendControl(20, 2 ^ ndev, nFlagIndex, 0, m_nDatBypComp(ndev, nChan), 0, 0, 0)
            bTrig = True
        End If

    Next nChan

    '==========================================================================================
    'TRANSMISSION OF MATRIX MIXER AUDIO PARAMETERS
    '=========================================================================================
    'Always transmit the matrix mixer audio parameters AFTER the I/O channel audio parameters.
    '=========================================================================================

    For nChan = 0 To 7
        ' i is the source slot (0 to 7) and nOut a later output. Outputs share a command only when
        ' the same slot changed to the same value.
        For i = 0 To 7
            If (m_nDatSourceSent(ndev, nChan, i) <> m_nDatSource(ndev, nChan, i)) Then 'This destination's SOURCE value changed; program it!
                m_nDatSourceSent(ndev, nChan, i) = m_nDatSource(ndev, nChan, i)
                'And now look for other destinations with this same value that must be sent to the matrix at the same time. (very common)
                nFlagIndex = 2 ^ nChan
                For nOut = nChan + 1 To 7
                    If ((m_nDatSourceSent(ndev, nOut, i) <> m_nDatSource(ndev, nOut, i)) And (m_nDatSource(ndev, nChan, i) = m_nDatSource(ndev, nOut, i))) Then
                        nFlagIndex = nFlagIndex Or 2 ^ nOut
                        m_nDatSourceSent(ndev, nOut, i) = m_nDatSource(ndev, nOut, i)
                    End If
                Next nOut
                'Now program this destination's SOURCE value to all appropriate destinations
                SendControl(10, 2 ^ ndev, nFlagIndex, i, m_nDatSource(ndev, nChan, i), 0, 0, 0)
                bTrig = True
            End If
        Next i

        ' Each output has two crossover points (i = 0 and 1). Each point has separate frequency,
        ' type, slope and bypass commands, grouped per point.
        For i = 0 To 1
            If (m_nDatXFreqSent(ndev, nChan, i) <> m_nDatXFreq(ndev, nChan, i)) Then 'This destination's x-pen FREQ value changed; program it!
                m_nDatXFreqSent(ndev, nChan, i) = m_nDatXFreq(ndev, nChan, i)
                'And now look for other destinations with this same value that must be sent to the matrix at the same time. (very common)
                nFlagIndex = 2 ^ nChan
                For nOut = nChan + 1 To 7
                    If ((m_nDatXFreqSent(ndev, nOut, i) <> m_nDatXFreq(ndev, nOut, i)) And (m_nDatXFreq(ndev, nChan, i) = m_nDatXFreq(ndev, nOut, i))) Then
                        nFlagIndex = nFlagIndex Or 2 ^ nOut
                        m_nDatXFreqSent(ndev, nOut, i) = m_nDatXFreq(ndev, nOut, i)
                    End If
                Next nOut
                'Now program this destination's x-pen FREQ value to all appropriate destinations
                SendControl(11, 2 ^ ndev, nFlagIndex, i, m_nDatXFreq(ndev, nChan, i), 0, 0, 0)
                bTrig = True
            End If

            If (m_nDatXTypeSent(ndev, nChan, i) <> m_nDatXType(ndev, nChan, i)) Then 'This destination's x-pen OVERTYPE value changed; program it!
                m_nDatXTypeSent(ndev, nChan, i) = m_nDatXType(ndev, nChan, i)
                'And now look for other destinations with this same value that must be sent to the matrix at the same time. (very common)
                nFlagIndex = 2 ^ nChan
                For nOut = nChan + 1 To 7
                    ' Any later output whose crossover bypass flag is still pending joins this
                    ' type command when its own type matches the lead's, and its type is marked sent. The
                    ' bypass flag for that band is sent further down in the same pass, so for a
                    ' given band the type command always goes out before the bypass command.
                    If ((m_nDatBypXOver(ndev, nOut, i) <> m_nDatBypXOverSent(ndev, nOut, i)) Or (m_nDatXTypeSent(ndev, nOut, i) <> m_nDatXType(ndev, nOut, i))) And (m_nDatXType(ndev, nChan, i) = m_nDatXType(ndev, nOut, i)) Then
                        nFlagIndex = nFlagIndex Or 2 ^ nOut
                        m_nDatXTypeSent(ndev, nOut, i) = m_nDatXType(ndev, nOut, i)
                    End If
                Next nOut
                'Now program this destination's x-pen OVERTYPE value to all appropriate destinations
                If (m_nDatBypXOver(ndev, nChan, i) <> 0) Then
                    'Falls here only if the x-pen is BYPASSED; send a null type so it is not re-enabled.
                    SendControl(12, 2 ^ ndev, nFlagIndex, i, 0, 0, 0, 0)
                Else
                    'BYPASS FLAG was OFF; send the actual type.
                    SendControl(12, 2 ^ ndev, nFlagIndex, i, m_nDatXType(ndev, nChan, i), 0, 0, 0)
                End If
                bTrig = True
            End If

            If (m_nDatXSlopeSent(ndev, nChan, i) <> m_nDatXSlope(ndev, nChan, i)) Then 'This destination's x-pen SLOPE value changed; program it!
                m_nDatXSlopeSent(ndev, nChan, i) = m_nDatXSlope(ndev, nChan, i)
                'And now look for other destinations with this same value that must be sent to the matrix at the same time. (very common)
                nFlagIndex = 2 ^ nChan
                For nOut = nChan + 1 To 7
                    If (m_nDatXSlopeSent(ndev, nOut, i) <> m_nDatXSlope(ndev, nOut, i)) And (m_nDatXSlope(ndev, nChan, i) = m_nDatXSlope(ndev, nOut, i)) Then
                        nFlagIndex = nFlagIndex Or 2 ^ nOut
                        m_nDatXSlopeSent(ndev, nOut, i) = m_nDatXSlope(ndev, nOut, i)
                    End If
                Next nOut
                'Now program this destination's x-pen SLOPE value to all appropriate destinations
                SendControl(13, 2 ^ ndev, nFlagIndex, i, m_nDatXSlope(ndev, nChan, i), 0, 0, 0)
                bTrig = True
            End If

            ' Grouping here uses the bypass flag alone, per crossover point. The type command
            ' above has already marked the type of any output with a pending flag and the lead's type as sent.
            If (m_nDatBypXOverSent(ndev, nChan, i) <> m_nDatBypXOver(ndev, nChan, i)) Then 'This destination's x-pen bypass value changed; program it!
                m_nDatBypXOverSent(ndev, nChan, i) = m_nDatBypXOver(ndev, nChan, i)
                'And now look for other destinations with this same value that must be sent to the matrix at the same time. (very common)
                nFlagIndex = 2 ^ nChan
                For nOut = nChan + 1 To 7
                    If (m_nDatBypXOver(ndev, nChan, i) = m_nDatBypXOver(ndev, nOut, i)) And (m_nDatBypXOver(ndev, nOut, i) <> m_nDatBypXOverSent(ndev, nOut, i)) Then
                        nFlagIndex = nFlagIndex Or 2 ^ nOut
                        m_nDatBypXOverSent(ndev, nOut, i) = m_nDatBypXOver(ndev, nChan, i)
                    End If
                Next nOut
                'Now program this destination's x-pen bypass flag to all appropriate destinations
                SendControl(21, 2 ^ ndev, nFlagIndex, i, m_nDatBypXOver(ndev, nChan, i), 0, 0, 0)
            End If

        Next i
        
    Next nChan

    '==========================================================================================
    'TRANSMISSION OF OUTPUT FBX PARAMETERS
    '==========================================================================================

    For nChan = 0 To 7

        ' Each output has eight FBX type entries, grouped per entry index. The FBX values below
        ' this loop are one per output.
        For i = 0 To 7
            If (m_nDatFBXTypeSent(ndev, nChan, i) <> m_nDatFBXType(ndev, nChan, i)) Then 'This destination's DYN TYPE value changed; program it!
                m_nDatFBXTypeSent(ndev, nChan, i) = m_nDatFBXType(ndev, nChan, i)
                'And now look for other destinations with this same value that must be sent to the matrix at the same time. (very common)
                nFlagIndex = 2 ^ nChan
                For nOut = nChan + 1 To 7
                    If (m_nDatFBXTypeSent(ndev, nOut, i) <> m_nDatFBXType(ndev, nOut, i)) And (m_nDatFBXType(ndev, nChan, i) = m_nDatFBXType(ndev, nOut, i)) Then
                        nFlagIndex = nFlagIndex Or 2 ^ nOut
                        m_nDatFBXTypeSent(ndev, nOut, i) = m_nDatFBXType(ndev, nOut, i)
                    End If
                Next nOut
                'Now program this destination's DYN TYPE value to all appropriate destinations
                SendControl(193, 2 ^ ndev, nFlagIndex, i, m_nDatFBXType(ndev, nChan, i), 0, 0, 0)
                bTrig = True
            End If
        Next i

        ' Every FBX block follows the same pattern: the lead output plus any later output with the
        ' same pending value share one command.
        If (m_nDatFBXThreshSent(ndev, nChan) <> m_nDatFBXThresh(ndev, nChan)) Then 'This destination's DYN THRESH value changed; program it!
            m_nDatFBXThreshSent(ndev, nChan) = m_nDatFBXThresh(ndev, nChan)
            'And now look for other destinations with this same value that must be sent to the matrix at the same time. (very common)
            nFlagIndex = 2 ^ nChan
            For nOut = nChan + 1 To 7
                If (m_nDatFBXThreshSent(ndev, nOut) <> m_nDatFBXThresh(ndev, nOut)) And (m_nDatFBXThresh(ndev, nChan) = m_nDatFBXThresh(ndev, nOut)) Then
                    nFlagIndex = nFlagIndex Or 2 ^ nOut
                    m_nDatFBXThreshSent(ndev, nOut) = m_nDatFBXThresh(ndev, nOut)
                End If
            Next nOut
            'Now program this destination's DYN THRESH value to all appropriate destinations
            SendControl(203, 2 ^ ndev, nFlagIndex, 0, m_nDatFBXThresh(ndev, nChan), 0, 0, 0)
            bTrig = True
        End If

        If (m_nDatFBXSenseSent(ndev, nChan) <> m_nDatFBXSense(ndev, nChan)) Then 'This destination's DYN SENSE value changed; program it!
            m_nDatFBXSenseSent(ndev, nChan) = m_nDatFBXSense(ndev, nChan)
            'And now look for other destinations with this same value that must be sent to the matrix at the same time. (very common)
            nFlagIndex = 2 ^ nChan
            For nOut = nChan + 1 To 7
                If (m_nDatFBXSenseSent(ndev, nOut) <> m_nDatFBXSense(ndev, nOut)) And (m_nDatFBXSense(ndev, nChan) = m_nDatFBXSense(ndev, nOut)) Then
                    nFlagIndex = nFlagIndex Or 2 ^ nOut
                    m_nDatFBXSenseSent(ndev, nOut) = m_nDatFBXSense(ndev, nOut)
                End If
            Next nOut
            'Now program this destination's DYN SENSE value to all appropriate destinations
            SendControl(201, 2 ^ ndev, nFlagIndex, 0, m_nDatFBXSense(ndev, nChan), 0, 0, 0)
            bTrig = True
        End If

        If (m_nDatFBXPersistSent(ndev, nChan) <> m_nDatFBXPersist(ndev, nChan)) Then 'This destination's DYN PERSIST value changed; program it!
            m_nDatFBXPersistSent(ndev, nChan) = m_nDatFBXPersist(ndev, nChan)
            'And now look for other destinations with this same value that must be sent to the matrix at the same time. (very common)
            nFlagIndex = 2 ^ nChan
            For nOut = nChan + 1 To 7
                If (m_nDatFBXPersistSent(ndev, nOut) <> m_nDatFBXPersist(ndev, nOut)) And (m_nDatFBXPersist(ndev, nChan) = m_nDatFBXPersist(ndev, nOut)) Then
                    nFlagIndex = nFlagIndex Or 2 ^ nOut
                    m_nDatFBXPersistSent(ndev, nOut) = m_nDatFBXPersist(ndev, nOut)
                End If
            Next nOut
            'Now program this destination's DYN PERSIST value to all appropriate destinations
            SendControl(202, 2 ^ ndev, nFlagIndex, 0, m_nDatFBXPersist(ndev, nChan), 0, 0, 0)
            bTrig = True
        End If

        If (m_nDatFBXWidthSent(ndev, nChan) <> m_nDatFBXWidth(ndev, nChan)) Then 'This destination's DYN WIDTH value changed; program it!
            m_nDatFBXWidthSent(ndev, nChan) = m_nDatFBXWidth(ndev, nChan)
            'And now look for other destinations with this same value that must be sent to the matrix at the same time. (very common)
            nFlagIndex = 2 ^ nChan
            For nOut = nChan + 1 To 7
                If (m_nDatFBXWidthSent(ndev, nOut) <> m_nDatFBXWidth(ndev, nOut)) And (m_nDatFBXWidth(ndev, nChan) = m_nDatFBXWidth(ndev, nOut)) Then
                    nFlagIndex = nFlagIndex Or 2 ^ nOut
                    m_nDatFBXWidthSent(ndev, nOut) = m_nDatFBXWidth(ndev, nOut)
                End If
            Next nOut
            'Now program this destination's DYN WIDTH value to all appropriate destinations
            SendControl(200, 2 ^ ndev, nFlagIndex, 0, m_nDatFBXWidth(ndev, nChan), 0, 0, 0)
            bTrig = True
        End If

        If (m_nDatFBXDepthSent(ndev, nChan) <> m_nDatFBXDepth(ndev, nChan)) Then 'This destination's DYN DEPTH value changed; program it!
            m_nDatFBXDepthSent(ndev, nChan) = m_nDatFBXDepth(ndev, nChan)
            'And now look for other destinations with this same value that must be sent to the matrix at the same time. (very common)
            nFlagIndex = 2 ^ nChan
            For nOut = nChan + 1 To 7
                If (m_nDatFBXDepthSent(ndev, nOut) <> m_nDatFBXDepth(ndev, nOut)) And (m_nDatFBXDepth(ndev, nChan) = m_nDatFBXDepth(ndev, nOut)) Then
                    nFlagIndex = nFlagIndex Or 2 ^ nOut
                    m_nDatFBXDepthSent(ndev, nOut) = m_nDatFBXDepth(ndev, nOut)
                End If
            Next nOut
            'Now program this destination's DYN DEPTH value to all appropriate destinations
            SendControl(199, 2 ^ ndev, nFlagIndex, 0, m_nDatFBXDepth(ndev, nChan), 0, 0, 0)
            bTrig = True
        End If

        If (m_nDatFBXLockSent(ndev, nChan) <> m_nDatFBXLock(ndev, nChan)) Then 'This destination's DYN LOCK value changed; program it!
            m_nDatFBXLockSent(ndev, nChan) = m_nDatFBXLock(ndev, nChan)
            'And now look for other destinations with this same value that must be sent to the matrix at the same time. (very common)
            nFlagIndex = 2 ^ nChan
            For nOut = nChan + 1 To 7
                If (m_nDatFBXLockSent(ndev, nOut) <> m_nDatFBXLock(ndev, nOut)) And (m_nDatFBXLock(ndev, nChan) = m_nDatFBXLock(ndev, nOut)) Then
                    nFlagIndex = nFlagIndex Or 2 ^ nOut
                    m_nDatFBXLockSent(ndev, nOut) = m_nDatFBXLock(ndev, nOut)
                End If
            Next nOut
            'Now program this destination's DYN LOCK value to all appropriate destinations
            SendControl(197, 2 ^ ndev, nFlagIndex, 0, m_nDatFBXLock(ndev, nChan), 0, 0, 0)
            bTrig = True
        End If

        'If this DESTINATION's FBXBYPASS CHANGES:
        If (m_nDatBypFBXSent(ndev, nChan) <> m_nDatBypFBX(ndev, nChan)) Then 'This destination's DYN BYPFLAG value changed; program it!
            m_nDatBypFBXSent(ndev, nChan) = m_nDatBypFBX(ndev, nChan)
            'And now look for other destinations with this same value that must be sent to the matrix at the same time. (very common)
            nFlagIndex = 2 ^ nChan
            For nOut = nChan + 1 To 7
                If (m_nDatBypFBXSent(ndev, nOut) <> m_nDatBypFBX(ndev, nOut)) And (m_nDatBypFBX(ndev, nChan) = m_nDatBypFBX(ndev, nOut)) Then
                    nFlagIndex = nFlagIndex Or 2 ^ nOut
                    m_nDatBypFBXSent(ndev, nOut) = m_nDatBypFBX(ndev, nOut)
                End If
            Next nOut
            'Now program this destination's DYN BYPFLAG value to all appropriate destinations
            SendControl(198, 2 ^ ndev, nFlagIndex, 0, m_nDatBypFBX(ndev, nChan), 0, 0, 0)
            bTrig = True
        End If

        ' CInt(True) is -1 in VB, so the setup command carries -1, not 1. When the flag turns off,
        ' the sent copy is still updated and bTrig is still set, but no command goes out.
        If (m_bFBXSetupSent(ndev, nChan) <> m_bFBXSetup(ndev, nChan)) Then 'This destination's DYN SETUP FLAG value changed; program it!
            m_bFBXSetupSent(ndev, nChan) = m_bFBXSetup(ndev, nChan)
            'And now look for other destinations with this same value that must be sent to the matrix at the same time. (very common)
            nFlagIndex = 2 ^ nChan
            For nOut = nChan + 1 To 7
                If (m_bFBXSetupSent(ndev, nOut) <> m_bFBXSetup(ndev, nOut)) And (m_bFBXSetup(ndev, nChan) = m_bFBXSetup(ndev, nOut)) Then
                    nFlagIndex = nFlagIndex Or 2 ^ nOut
                    m_bFBXSetupSent(ndev, nOut) = m_bFBXSetup(ndev, nOut)
                End If
            Next nOut
            'The setup command is only sent when the setup flag is ON.
            If m_bFBXSetup(ndev, nChan) Then SendControl(204, 2 ^ ndev, nFlagIndex, 0, CInt(m_bFBXSetup(ndev, nChan)), 0, 0, 0)
            bTrig = True
        End If

        ' A change from True to False sends nothing. Only a change to True produces a reset
        ' command.
        If (m_bFBXRstDynSent(ndev, nChan) <> m_bFBXRstDyn(ndev, nChan)) Then 'This destination's DYNRESET FLAG value changed; program it!
            m_bFBXRstDynSent(ndev, nChan) = m_bFBXRstDyn(ndev, nChan)
            'And now look for other destinations with this same value that must be sent to the matrix at the same time. (very common)
            nFlagIndex = 2 ^ nChan
            For nOut = nChan + 1 To 7
                If (m_bFBXRstDynSent(ndev, nOut) <> m_bFBXRstDyn(ndev, nOut)) And (m_bFBXRstDyn(ndev, nChan) = m_bFBXRstDyn(ndev, nOut)) Then
                    nFlagIndex = nFlagIndex Or 2 ^ nOut
                    m_bFBXRstDynSent(ndev, nOut) = m_bFBXRstDyn(ndev, nOut)
                End If
            Next nOut
            'The reset command is only sent when the reset flag is set; the flag is then cleared again.
            If m_bFBXRstDyn(ndev, nChan) Then
                ' As with setup, CInt(True) makes the value argument -1.
                SendControl(206, 2 ^ ndev, nFlagIndex, 0, CInt(m_bFBXRstDyn(ndev, nChan)), 0, 0, 0)
                ' Clearing both the flag and its sent copy on every output in the command makes the reset
                ' one-shot. The next pass sees no change and sends nothing, and setting the flag
                ' again later counts as a new change.
                m_bFBXRstDyn(ndev, nChan) = False
                m_bFBXRstDynSent(ndev, nChan) = False
                For nOut = nChan + 1 To 7
                    If (nFlagIndex And (2 ^ nOut)) <> 0 Then
                        m_bFBXRstDyn(ndev, nOut) = False
                        m_bFBXRstDynSent(ndev, nOut) = False
                    End If
                Next nOut
            End If
            bTrig = True
        End If

    Next nChan

    '==========================================================================================
    'END OF ROUND ROBIN FOR OUTPUT
    '==========================================================================================

    ScanToSendControl = bTrig

    ' Exit Function keeps the normal path from running into the handler and showing the error box.
    Exit Function
ErrHandler:
    ' The message gives the error description and number. The function then returns False, since
    ' its result was never assigned.
    MsgBox("Error in ScanToSendControl, " & Err.Description & "," & Err.Number)
    Exit Function

End Function

End Module

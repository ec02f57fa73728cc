' Keeps the per-device, per-channel parameter store and clamps values on the way in and out.
' DatWr5 writes one parameter to every device/channel that IsLinked ties to the target, bounding
' the value by fixed maxima or by DatMaxs. DatRd and DatRdStr read single values back, with DatRd
' applying the same bounds and a floor of zero. ProductStr and DatMaxs choose per-device limits,
' and DatMaxs asks DatRd for the stored crossover type. Each routine catches runtime errors with a
' message box.
Option Strict Off
Option Explicit On

Partial Module Module1

	''' <summary>
	''' Writes one parameter to the target channel and to every channel linked to it. The value
	''' arrives as a string, and CDbl raises an error for non-numeric text, which jumps to the
	''' handler. A negative nDev means the current device m_nDev.
	''' </summary>
	Sub DatWr5(ByVal nID As Integer, ByVal nDat As String, ByVal nDev As Integer, ByVal nCh As Integer, Optional ByVal nSubCh As Integer = 0)
		On Error GoTo ErrHand
		
		
		' Negative values are floored to zero before any target is written, so "-3" is stored as
		' 0.
		If CDbl(nDat) < 0 Then nDat = CStr(0)
		If nDev < 0 Then nDev = m_nDev

		' Tries every device i and channel j, and IsLinked picks which ones get written. The
		' target itself always passes because IsLinked returns True for an identical device and
		' channel.
		Dim i, j As Integer
		For i = 0 To nDevMax - 1
			For j = 0 To nChInOutMax - 1
				If IsLinked(nID, nDev, nCh, i, j) Then
					If nID = 1 Then
						' Clamping changes nDat itself, so later targets in the loop receive the
						' already-clamped value. CInt rounds to nearest with halves to even, so
						' "2.5" becomes 2.
						If CDbl(nDat) > nDatMuteMax Then nDat = CStr(nDatMuteMax)
						m_nDatMute(i, j) = CInt(nDat)
					End If
					If nID = 2 Then
						If CDbl(nDat) > nDatLevelMax Then nDat = CStr(nDatLevelMax)
						m_nDatLevel(i, j) = CInt(nDat)
					ElseIf nID = 3 Then 
						If CDbl(nDat) > nDatPolarityMax Then nDat = CStr(nDatPolarityMax)
						m_nDatPolarity(i, j) = CInt(nDat)
					ElseIf nID = 4 Then 
						' The limit comes from the requesting device nDev, not from the linked
						' device i.
						If CDbl(nDat) > DatMaxs(4, nDev) Then nDat = CStr(DatMaxs(4, nDev))
						m_nDatDelay(i, j) = CInt(nDat)
					ElseIf nID = 5 Then 
						If CDbl(nDat) > nDatEQTypeMax Then nDat = CStr(nDatEQTypeMax)
						m_nDatEQType(i, j, nSubCh) = CInt(nDat)
					ElseIf nID = 6 Then 
						If CDbl(nDat) > nDatEQLevelMax Then nDat = CStr(nDatEQLevelMax)
						m_nDatEQLevel(i, j, nSubCh) = CInt(nDat)
					ElseIf nID = 7 Then 
						If CDbl(nDat) > nDatFreqMax Then nDat = CStr(nDatFreqMax)
						m_nDatEQFreq(i, j, nSubCh) = CInt(nDat)
					ElseIf nID = 8 Then 
						If CDbl(nDat) > nDatEQBWMax Then nDat = CStr(nDatEQBWMax)
						m_nDatEQBW(i, j, nSubCh) = CInt(nDat)
					ElseIf nID = 14 Then 
						If CDbl(nDat) > nDatThreshMax Then nDat = CStr(nDatThreshMax)
						m_nDatCompThresh(i, j) = CInt(nDat)
					ElseIf nID = 15 Then 
						If CDbl(nDat) > nDatAttackMax Then nDat = CStr(nDatAttackMax)
						m_nDatCompAttack(i, j) = CInt(nDat)
					ElseIf nID = 16 Then 
						If CDbl(nDat) > nDatReleaseMax Then nDat = CStr(nDatReleaseMax)
						m_nDatCompRelease(i, j) = CInt(nDat)
					ElseIf nID = 17 Then 
						If CDbl(nDat) > nDatRatioMax Then nDat = CStr(nDatRatioMax)
						m_nDatCompRatio(i, j) = CInt(nDat)
					ElseIf nID = 19 Then 
						If CDbl(nDat) > 1 Then nDat = "1"
						m_nDatBypEQ(i, j, nSubCh) = CInt(nDat)
					ElseIf nID = 18 Then 
						If CDbl(nDat) > 1 Then nDat = "1"
						m_nDatBypDelay(i, j) = CInt(nDat)
					ElseIf nID = 20 Then 
						If CDbl(nDat) > 1 Then nDat = "1"
						m_nDatBypComp(i, j) = CInt(nDat)
					ElseIf nID = 23 Then 
						If CDbl(nDat) > nDatFBXTypeMax Then nDat = CStr(nDatFBXTypeMax)
						m_nDatFBXType(i, j, nSubCh) = CInt(nDat)
					ElseIf nID = 24 Then 
						If CDbl(nDat) > nDatFBXLevelMax Then nDat = CStr(nDatFBXLevelMax)
						m_nDatFBXLevel(i, j, nSubCh) = CInt(nDat)
					ElseIf nID = 25 Then 
						If CDbl(nDat) > nDatFreqMax Then nDat = CStr(nDatFreqMax)
						m_nDatFBXFreq(i, j, nSubCh) = CInt(nDat)
					ElseIf nID = 26 Then 
						If CDbl(nDat) > nDatFBXBWMax Then nDat = CStr(nDatFBXBWMax)
						m_nDatFBXBW(i, j, nSubCh) = CInt(nDat)
					ElseIf nID = 27 Then 
						If CDbl(nDat) > 1 Then nDat = "1"
						m_nDatBypFBX(i, j) = CInt(nDat)
					ElseIf nID = 28 Then 
						If CDbl(nDat) > nDatFBXThreshMax Then nDat = CStr(nDatFBXThreshMax)
						m_nDatFBXThresh(i, j) = CInt(nDat)
					ElseIf nID = 29 Then 
						If CDbl(nDat) > nDatFBXSenseMax Then nDat = CStr(nDatFBXSenseMax)
						m_nDatFBXSense(i, j) = CInt(nDat)
					ElseIf nID = 30 Then 
						If CDbl(nDat) > nDatFBXPersistMax Then nDat = CStr(nDatFBXPersistMax)
						m_nDatFBXPersist(i, j) = CInt(nDat)
					ElseIf nID = 32 Then 
						If CDbl(nDat) > nDatFBXDepthMax Then nDat = CStr(nDatFBXDepthMax)
						m_nDatFBXDepth(i, j) = CInt(nDat)
					ElseIf nID = 33 Then 
						If CDbl(nDat) > nDatFBXWidthMax Then nDat = CStr(nDatFBXWidthMax)
						m_nDatFBXWidth(i, j) = CInt(nDat)
					ElseIf nID = 31 Then 
						If CDbl(nDat) > 1 Then nDat = "1"
						m_nDatFBXLock(i, j) = CInt(nDat)
					ElseIf (j >= 8) Then 
						' Mix source is written only where j equals the target channel, so a link
						' can carry it to the same channel number on other devices, but not to
						' other channels.
						If (nID = 10) And (j = nCh) Then 
							If CDbl(nDat) > DatMaxs(10, nDev) Then nDat = CStr(DatMaxs(10, nDev))
							m_nDatSource(i, j - 8, nSubCh) = CInt(nDat)
						ElseIf nID = 11 Then 
							If CDbl(nDat) > DatMaxs(11, nDev) Then nDat = CStr(DatMaxs(11, nDev))
							m_nDatXType(i, j - 8, nSubCh) = CInt(nDat)
						ElseIf nID = 12 Then 
							If CDbl(nDat) > nDatFreqMax Then nDat = CStr(nDatFreqMax)
							m_nDatXFreq(i, j - 8, nSubCh) = CInt(nDat)
						ElseIf nID = 13 Then 
							If CDbl(nDat) > DatMaxs(13, nDev, nCh, nSubCh) Then nDat = CStr(DatMaxs(13, nDev, nCh, nSubCh))
							' When the requesting channel's crossover type is XTYPE_LR, the low
							' bit of the slope is forced on, so 4 becomes 5. DatRd applies the
							' same rule when reading.
							If DatRd(11, nDev, nCh, nSubCh) = XTYPE.XTYPE_LR Then nDat = CStr(CLng(nDat) Or 1)
							m_nDatXSlope(i, j - 8, nSubCh) = CInt(nDat)
						ElseIf nID = 21 Then 
							If CDbl(nDat) > 1 Then nDat = "1"
							m_nDatBypXOver(i, j - 8, nSubCh) = CInt(nDat)
							
						End If
					End If
				End If
			Next j
		Next i
		
		' Any runtime error, such as an index out of range or non-numeric text, stops the loops.
		' Writes made before the error stay in place.
		Exit Sub
ErrHand: 
		MsgBox("Error in DatWr5, " & Err.Description & "," & CStr(Err.Number))
	End Sub
	
	''' <summary>
	''' Decides whether a write to channel A should also go to channel B. The same device and
	''' channel always match. Channels on opposite sides of 8 never match. Otherwise both must
	''' belong to one named link group whose flag covers the parameter's category.
	''' </summary>
	Function IsLinked(ByVal nID As Integer, ByVal nDevA As Integer, ByVal nChA As Integer, ByVal nDevB As Integer, ByVal nChB As Integer) As Boolean
		On Error GoTo ErrHand
		Dim i As Integer
		If nDevA = nDevB And nChA = nChB Then
			IsLinked = True
			Exit Function
		End If
		' Channels below 8 and channels 8 and above are never linked to each other.
		If (nChA < 8 And nChB >= 8) Or (nChA >= 8 And nChB < 8) Then
			IsLinked = False
			Exit Function
		End If		
		
		' Scans link slots 0 to 100 and skips slots with an empty name. Appending "" makes a
		' Nothing name count as empty.
		For i = 0 To 100
			If m_strLinkName(i) & "" <> "" Then
				If ((m_bLink(i, nDevA, nChA) And m_bLink(i, nDevB, nChB))) Then
					' Maps parameter IDs to link categories. Mute is 1, gain 2, polarity 3, EQ 5-8
					' and 19, delay 4 and 18, mix 10, crossover 11-13 and 21, and compressor 14-17
					' and 20. IDs not listed here, such as 23-33, are never propagated, so they
					' reach only the exact target channel.
					If ((nID = 1) And (m_bLinkMute(i) = True)) Or ((nID = 2) And (m_bLinkGain(i) = True)) Or ((nID = 3) And (m_bLinkPolarity(i) = True)) Or (((nID = 5) Or (nID = 6) Or (nID = 7) Or (nID = 8) Or (nID = 19)) And (m_bLinkEQ(i) = True)) Or (((nID = 4) Or (nID = 18)) And (m_bLinkDelay(i) = True)) Or ((nID = 10) And (m_bLinkMix(i) = True)) Or (((nID = 11) Or (nID = 12) Or (nID = 13) Or (nID = 21)) And (m_bLinkXOver(i) = True)) Or (((nID = 14) Or (nID = 15) Or (nID = 16) Or (nID = 17) Or (nID = 20)) And (m_bLinkComp(i) = True)) Then
						IsLinked = True
						Exit Function
					End If
				End If
			End If
		Next i
		IsLinked = False
		
		Exit Function
ErrHand: 
		MsgBox("Error in IsLinked, " & Err.Description & "," & CStr(Err.Number))
		' On error the return value keeps its default of False, so a failure counts as not linked.
		Exit Function
	End Function
	
	''' <summary>
	''' Returns per-device upper limits for delay (4), mix source (10), crossover type (11) and
	''' crossover slope (13). Any other ID leaves the result at 0.
	''' </summary>
	Function DatMaxs(ByVal nID As Integer, ByVal nDev As Integer, Optional ByVal nCh As Integer = 0, Optional ByVal nSubCh As Integer = 0) As Integer
		On Error GoTo ErrHand
		If nID = 4 Then 
			If ProductStr(nDev) = "XMP" Or Mid(m_strProductName(nDev), 3, 1) = "DCP" Then
				DatMaxs = nDatShortDelayMax
			Else 
				DatMaxs = nDatDelayMax
			End If
		ElseIf nID = 10 Then 
			DatMaxs = nDatSourceMax
		ElseIf nID = 11 Then 
			If ProductStr(nDev) = "DHP" Then
				DatMaxs = nDatDHPXTypeMax
			Else
				DatMaxs = nDatXTypeMax
			End If
		ElseIf nID = 13 Then 
			' The slope limit depends on the crossover type read back through DatRd. DatRd's own
			' ID 11 branch calls DatMaxs only with ID 11, so the calls do not recurse further.
			If ProductStr(nDev) = "DHP" And DatRd(11, nDev, nCh, nSubCh) = XTYPE.XTYPE_FIR Then
				DatMaxs = nDatFIRXSlopeMax
			Else 
				DatMaxs = nDatXSlopeMax
			End If
		End If
		Exit Function
ErrHand: 
		MsgBox("Error in DatMaxs, " & Err.Description & "," & CStr(Err.Number))
		Exit Function
	End Function
	
	''' <summary>
	''' Returns the third character of the device's product name. A negative nDev selects the
	''' current device m_nDev.
	''' </summary>
	Function ProductStr(ByVal nDev As Integer) As String
		On Error GoTo ErrHand
		If nDev < 0 Then nDev = m_nDev
		ProductStr = Mid(m_strProductName(nDev), 3, 1)
		Exit Function
ErrHand: 
		MsgBox("Error in ProductStr, " & Err.Description & "," & CStr(Err.Number))
		Exit Function
	End Function
	
	''' <summary>
	''' Reads one stored parameter, clamped to its maximum and floored at zero. Unknown IDs return
	''' 0. With no As clause the result is an Object holding an Integer, and on error it is left as
	''' Nothing. Peak (ID 0) and the bypass and lock flags are returned without an upper clamp.
	''' </summary>
	Function DatRd(ByVal nID As Integer, ByVal nDev As Integer, ByVal nCh As Integer, Optional ByVal nSubCh As Integer = 0)
		On Error GoTo ErrHand
		Dim nVal As Integer = 0
		
		If nDev < 0 Then nDev = m_nDev

		If nID = 0 Then 
			nVal = m_nDatPeak(nDev, nCh)
		ElseIf nID = 1 Then 
			nVal = m_nDatMute(nDev, nCh)
			If nVal > nDatMuteMax Then nVal = nDatMuteMax
		ElseIf nID = 2 Then 
			nVal = m_nDatLevel(nDev, nCh)
			If nVal > nDatLevelMax Then nVal = nDatLevelMax
		ElseIf nID = 3 Then 
			nVal = m_nDatPolarity(nDev, nCh)
			If nVal > nDatPolarityMax Then nVal = nDatPolarityMax
		ElseIf nID = 4 Then 
			nVal = m_nDatDelay(nDev, nCh)
			If nVal > DatMaxs(4, nDev) Then nVal = DatMaxs(4, nDev)
		ElseIf nID = 5 Then 
			nVal = m_nDatEQType(nDev, nCh, nSubCh)
			If nVal > nDatEQTypeMax Then nVal = nDatEQTypeMax
		ElseIf nID = 6 Then 
			nVal = m_nDatEQLevel(nDev, nCh, nSubCh)
			If nVal > nDatEQLevelMax Then nVal = nDatEQLevelMax
		ElseIf nID = 7 Then 
			nVal = m_nDatEQFreq(nDev, nCh, nSubCh)
			If nVal > nDatFreqMax Then nVal = nDatFreqMax
		ElseIf nID = 8 Then 
			nVal = m_nDatEQBW(nDev, nCh, nSubCh)
			If nVal > nDatEQBWMax Then nVal = nDatEQBWMax
			' When the EQ type is non-zero, bandwidth is reported as either 0 or its maximum. For
			' example, a stored 3 with type 2 reads as nDatEQBWMax.
			If m_nDatEQType(nDev, nCh, nSubCh) <> 0 Then
				If nVal <> 0 Then
					nVal = nDatEQBWMax
				Else
					nVal = 0
				End If
			End If
		ElseIf nID = 14 Then 
			nVal = m_nDatCompThresh(nDev, nCh)
			If nVal > nDatThreshMax Then nVal = nDatThreshMax
		ElseIf nID = 15 Then 
			nVal = m_nDatCompAttack(nDev, nCh)
			If nVal > nDatAttackMax Then nVal = nDatAttackMax
		ElseIf nID = 16 Then 
			nVal = m_nDatCompRelease(nDev, nCh)
			If nVal > nDatReleaseMax Then nVal = nDatReleaseMax
		ElseIf nID = 17 Then 
			nVal = m_nDatCompRatio(nDev, nCh)
			If nVal > nDatRatioMax Then nVal = nDatRatioMax
		ElseIf nID = 19 Then 
			nVal = m_nDatBypEQ(nDev, nCh, nSubCh)
		ElseIf nID = 18 Then 
			nVal = m_nDatBypDelay(nDev, nCh)
		ElseIf nID = 20 Then 
			nVal = m_nDatBypComp(nDev, nCh)
		ElseIf nID = 23 Then 
			nVal = m_nDatFBXType(nDev, nCh, nSubCh)
			If nVal > nDatFBXTypeMax Then nVal = nDatFBXTypeMax
		ElseIf nID = 24 Then 
			nVal = m_nDatFBXLevel(nDev, nCh, nSubCh)
			If nVal > nDatFBXLevelMax Then nVal = nDatFBXLevelMax
		ElseIf nID = 25 Then 
			nVal = m_nDatFBXFreq(nDev, nCh, nSubCh)
			If nVal > nDatFreqMax Then nVal = nDatFreqMax
		ElseIf nID = 26 Then 
			nVal = m_nDatFBXBW(nDev, nCh, nSubCh)
			If nVal > nDatFBXBWMax Then nVal = nDatFBXBWMax
		ElseIf nID = 27 Then 
			nVal = m_nDatBypFBX(nDev, nCh)
		ElseIf nID = 28 Then 
			nVal = m_nDatFBXThresh(nDev, nCh)
			If nVal > nDatFBXThreshMax Then nVal = nDatFBXThreshMax
		ElseIf nID = 29 Then 
			nVal = m_nDatFBXSense(nDev, nCh)
			If nVal > nDatFBXSenseMax Then nVal = nDatFBXSenseMax
		ElseIf nID = 30 Then 
			nVal = m_nDatFBXPersist(nDev, nCh)
			If nVal > nDatFBXPersistMax Then nVal = nDatFBXPersistMax
		ElseIf nID = 32 Then 
			nVal = m_nDatFBXDepth(nDev, nCh)
			If nVal > nDatFBXDepthMax Then nVal = nDatFBXDepthMax
		ElseIf nID = 33 Then 
			nVal = m_nDatFBXWidth(nDev, nCh)
			If nVal > nDatFBXWidthMax Then nVal = nDatFBXWidthMax
		ElseIf nID = 31 Then 
			nVal = m_nDatFBXLock(nDev, nCh)
		End If
		
		' The first chain used the raw channel number. Source and crossover arrays start at
		' channel 8, so 9 maps to slot 1 here, while a channel below 8 is used unchanged.
		If nCh >= 8 Then nCh = nCh - 8
		
		If nID = 10 Then 
			nVal = m_nDatSource(nDev, nCh, nSubCh)
			If nVal > DatMaxs(10, nDev) Then nVal = DatMaxs(10, nDev)
		ElseIf nID = 11 Then 
			nVal = m_nDatXType(nDev, nCh, nSubCh)
			If nVal > DatMaxs(11, nDev) Then nVal = DatMaxs(11, nDev)
		ElseIf nID = 12 Then 
			nVal = m_nDatXFreq(nDev, nCh, nSubCh)
			If nVal > nDatFreqMax Then nVal = nDatFreqMax
		ElseIf nID = 13 Then 
			nVal = m_nDatXSlope(nDev, nCh, nSubCh)
			If nVal > DatMaxs(13, nDev, nCh, nSubCh) Then nVal = DatMaxs(13, nDev, nCh, nSubCh)
			If m_nDatXType(nDev, nCh, nSubCh) = XTYPE.XTYPE_LR Then nVal = nVal Or 1
		ElseIf nID = 21 Then 
			nVal = m_nDatBypXOver(nDev, nCh, nSubCh)
		End If
		' This floor also covers peak and any stored negative value.
		If nVal < 0 Then nVal = 0
		
		DatRd = nVal
		Exit Function
ErrHand: 
		MsgBox("Error in DatRd, " & Err.Description & "," & CStr(Err.Number))
		Exit Function
	End Function
	
	''' <summary>
	''' Returns the channel name for ID 9. Any other ID returns an empty string, and a negative nDev
	''' means the current device.
	''' </summary>
	Function DatRdStr(ByVal nID As Integer, ByVal nDev As Integer, ByVal nCh As Integer)
		On Error GoTo ErrHand
		Dim strVal As String = ""
		
		If nDev < 0 Then nDev = m_nDev

		If nID = 9 Then 
			strVal = m_strDatChName(nDev, nCh)
		End If
		
		DatRdStr = strVal
		Exit Function
ErrHand: 
		MsgBox("Error in DatRdStr, " & Err.Description & "," & CStr(Err.Number))
		Exit Function
	End Function
End Module

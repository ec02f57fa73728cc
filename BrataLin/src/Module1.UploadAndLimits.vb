' Keeps a device's DSP parameter arrays in range and moves them between the device upload buffer,
' saved program files and the "Sent" twin arrays. DatLimit clamps the working parameters into
' their allowed ranges, and SyncSent copies the working arrays into their Sent twins.
' UploadFileWrite decodes each program from the upload buffer into the working arrays, saves each
' one to disk, then calls SyncSent. RxControl consumes an expected reply from a device's receive
' buffer, and StrEncode maps text to the character codes used for stored names. Each routine
' reports errors in a message box instead of raising them.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module Module1
	
	''' <summary>
	''' Clamps each working parameter of one device into 0..max in place; values already in range
	''' are untouched, so calling it twice changes nothing more.
	''' </summary>
	Public Sub DatLimit(ByVal nDev As Integer)
		Dim i As Integer
		Dim j As Integer
		Dim k As Integer
		
		On Error GoTo errDatLimit
		
		' A negative device number selects the current device held in m_nDev.
		If nDev < 0 Then
			nDev = m_nDev
		End If
		
		' Channel-indexed arrays are checked for indexes 0 to 16, and their EQ bands for indexes 0
		' to 8.
		For i = 0 To 16
			For j = VB.Len(m_strDatChName(nDev, i)) - 1 To 0 Step -1
				If VB.Mid(m_strDatChName(nDev, i), j + 1, 1) <> " " Then Exit For
			Next j
			
			'mute
			If m_nDatMute(nDev, i) > nDatMuteMax Then
				m_nDatMute(nDev, i) = nDatMuteMax
			ElseIf m_nDatMute(nDev, i) < 0 Then 
				m_nDatMute(nDev, i) = 0
			End If
			
			'level
			If m_nDatLevel(nDev, i) > nDatLevelMax Then
				m_nDatLevel(nDev, i) = nDatLevelMax
			ElseIf m_nDatLevel(nDev, i) < 0 Then 
				m_nDatLevel(nDev, i) = 0
			End If
			
			'polarity
			If m_nDatPolarity(nDev, i) > nDatPolarityMax Then
				m_nDatPolarity(nDev, i) = nDatPolarityMax
			ElseIf m_nDatPolarity(nDev, i) < 0 Then 
				m_nDatPolarity(nDev, i) = 0
			End If
			
			'delay
			If m_nDatDelay(nDev, i) > DatMaxs(4, nDev, 0, 0) Then
				m_nDatDelay(nDev, i) = DatMaxs(4, nDev, 0, 0)
			ElseIf m_nDatDelay(nDev, i) < 0 Then 
				m_nDatDelay(nDev, i) = 0
			End If
			
			For j = 0 To 8
				'EQ type
				If m_nDatEQType(nDev, i, j) > nDatEQTypeMax Then
					m_nDatEQType(nDev, i, j) = nDatEQTypeMax
				ElseIf m_nDatEQType(nDev, i, j) < 0 Then 
					m_nDatEQType(nDev, i, j) = 0
				End If
				
				'EQ level
				If m_nDatEQLevel(nDev, i, j) > nDatEQLevelMax Then
					m_nDatEQLevel(nDev, i, j) = nDatEQLevelMax
				ElseIf m_nDatEQLevel(nDev, i, j) < 0 Then 
					m_nDatEQLevel(nDev, i, j) = 0
				End If
				
				'EQ freq
				If m_nDatEQFreq(nDev, i, j) > nDatFreqMax Then
					m_nDatEQFreq(nDev, i, j) = nDatFreqMax
				ElseIf m_nDatEQFreq(nDev, i, j) < 0 Then 
					m_nDatEQFreq(nDev, i, j) = 0
				End If
				
				'EQ BW
				If m_nDatEQType(nDev, i, j) = 0 Then
					k = nDatEQBWMax
				Else
					k = 1
				End If
				If m_nDatEQBW(nDev, i, j) > k Then
					m_nDatEQBW(nDev, i, j) = k
				ElseIf m_nDatEQBW(nDev, i, j) < 0 Then 
					m_nDatEQBW(nDev, i, j) = 0
				End If
			Next j
			
			'comp thresh
			If m_nDatCompThresh(nDev, i) > nDatThreshMax Then
				m_nDatCompThresh(nDev, i) = nDatThreshMax
			ElseIf m_nDatCompThresh(nDev, i) < 0 Then 
				m_nDatCompThresh(nDev, i) = 0
			End If
			
			'comp attack
			If m_nDatCompAttack(nDev, i) > nDatAttackMax Then
				m_nDatCompAttack(nDev, i) = nDatAttackMax
			ElseIf m_nDatCompAttack(nDev, i) < 0 Then 
				m_nDatCompAttack(nDev, i) = 0
			End If
			
			'comp release
			If m_nDatCompRelease(nDev, i) > nDatReleaseMax Then
				m_nDatCompRelease(nDev, i) = nDatReleaseMax
			ElseIf m_nDatCompRelease(nDev, i) < 0 Then 
				m_nDatCompRelease(nDev, i) = 0
			End If
			
			'comp ratio
			If m_nDatCompRatio(nDev, i) > nDatRatioMax Then
				m_nDatCompRatio(nDev, i) = nDatRatioMax
			ElseIf m_nDatCompRatio(nDev, i) < 0 Then 
				m_nDatCompRatio(nDev, i) = 0
			End If
		Next i
		
		' Routing and crossover arrays use indexes 0 to 8, with crossover points 0 to 2 each.
		For i = 0 To 8
			For j = 0 To 8
				'source
				If m_nDatSource(nDev, i, j) > DatMaxs(10, nDev, 0, 0) Then
					m_nDatSource(nDev, i, j) = DatMaxs(10, nDev, 0, 0)
				ElseIf m_nDatSource(nDev, i, j) < 0 Then 
					m_nDatSource(nDev, i, j) = 0
				End If
			Next j
			
			For j = 0 To 2
				'xover type
				If m_nDatXType(nDev, i, j) > DatMaxs(11, nDev, 0, 0) Then
					m_nDatXType(nDev, i, j) = DatMaxs(11, nDev, 0, 0)
				ElseIf m_nDatXType(nDev, i, j) < 0 Then 
					m_nDatXType(nDev, i, j) = 0
				End If
				
				'xover freq
				If m_nDatXFreq(nDev, i, j) > nDatFreqMax Then
					m_nDatXFreq(nDev, i, j) = nDatFreqMax
				ElseIf m_nDatXFreq(nDev, i, j) < 0 Then 
					m_nDatXFreq(nDev, i, j) = 0
				End If
				
				'xover slope
				If m_nDatXSlope(nDev, i, j) > DatMaxs(13, nDev, i, j) Then
					m_nDatXSlope(nDev, i, j) = DatMaxs(13, nDev, i, j)
				ElseIf m_nDatXSlope(nDev, i, j) < 0 Then 
					m_nDatXSlope(nDev, i, j) = 0
				End If
			Next j
		Next i
		
		' Feedback-suppressor arrays use indexes 0 to 8 for the first index and 0 to 8 for the
		' second.
		For i = 0 To 8
			For j = 0 To 8
				'fbx type
				If m_nDatFBXType(nDev, i, j) > nDatFBXTypeMax Then
					m_nDatFBXType(nDev, i, j) = nDatFBXTypeMax
				ElseIf m_nDatFBXType(nDev, i, j) < 0 Then 
					m_nDatFBXType(nDev, i, j) = 0
				End If
				
				'fbx level
				If m_nDatFBXLevel(nDev, i, j) > nDatFBXLevelMax Then
					m_nDatFBXLevel(nDev, i, j) = nDatFBXLevelMax
				ElseIf m_nDatFBXLevel(nDev, i, j) < 0 Then 
					m_nDatFBXLevel(nDev, i, j) = 0
				End If
				
				'fbx freq
				If m_nDatFBXFreq(nDev, i, j) > nDatFBXFreqMax Then
					m_nDatFBXFreq(nDev, i, j) = nDatFBXFreqMax
				ElseIf m_nDatFBXFreq(nDev, i, j) < 20 Then 
					m_nDatFBXFreq(nDev, i, j) = 0
				End If
				
				'fbx type
				If m_nDatFBXType(nDev, i, j) > nDatFBXTypeMax Then
					m_nDatFBXType(nDev, i, j) = nDatFBXTypeMax
				ElseIf m_nDatFBXType(nDev, i, j) < 0 Then 
					m_nDatFBXType(nDev, i, j) = 0
				End If
				
				'fbx bw
				If m_nDatFBXBW(nDev, i, j) > nDatFBXBWMax Then
					m_nDatFBXBW(nDev, i, j) = nDatFBXBWMax
				ElseIf m_nDatFBXBW(nDev, i, j) < 0 Then 
					m_nDatFBXBW(nDev, i, j) = 0
				End If
				
				'fbx thresh
				If m_nDatFBXThresh(nDev, i) > nDatFBXThreshMax Then
					m_nDatFBXThresh(nDev, i) = nDatFBXThreshMax
				ElseIf m_nDatFBXThresh(nDev, i) < 0 Then 
					m_nDatFBXThresh(nDev, i) = 0
				End If
				
				'fbx sense
				If m_nDatFBXSense(nDev, i) > nDatFBXSenseMax Then
					m_nDatFBXSense(nDev, i) = nDatFBXSenseMax
				ElseIf m_nDatFBXSense(nDev, i) < 0 Then 
					m_nDatFBXSense(nDev, i) = 0
				End If
				
				'fbx persist
				If m_nDatFBXPersist(nDev, i) > nDatFBXPersistMax Then
					m_nDatFBXPersist(nDev, i) = nDatFBXPersistMax
				ElseIf m_nDatFBXPersist(nDev, i) < 0 Then 
					m_nDatFBXPersist(nDev, i) = 0
				End If
				
				'fbx depth
				If m_nDatFBXDepth(nDev, i) > nDatFBXDepthMax Then
					m_nDatFBXDepth(nDev, i) = nDatFBXDepthMax
				ElseIf m_nDatFBXDepth(nDev, i) < 0 Then 
					m_nDatFBXDepth(nDev, i) = 0
				End If
				
				'fbx width
				If m_nDatFBXWidth(nDev, i) > nDatFBXWidthMax Then
					m_nDatFBXWidth(nDev, i) = nDatFBXWidthMax
				ElseIf m_nDatFBXWidth(nDev, i) < 0 Then 
					m_nDatFBXWidth(nDev, i) = 0
				End If
			Next j
		Next i
		Exit Sub
		
' Clamping already done before an error keeps its new values; the remaining parameters stay
' unchecked.
errDatLimit: 
		MsgBox("Error in DatLimit, " & Err.Description & "," & CStr(Err.Number))
	End Sub
	
	''' <summary>
	''' Returns True and removes strRx from the front of the device's receive buffer once it is
	''' found there, discarding any characters before it.
	''' </summary>
	Public Function RxControl(ByVal nDev As Integer, ByVal strRx As String) As Boolean
		Dim strTemp As String
		
		On Error GoTo errRxControl
		
		' Drops one leading character per pass until the buffer starts with strRx. For buffer
		' "xxACKyy" and strRx "ACK", two characters are dropped, the match is found and the buffer
		' becomes "yy". An empty strRx matches at once and returns True.
		Do While VB.Len(m_strRxDev(nDev)) >= VB.Len(strRx)
			strTemp = VB.Mid(m_strRxDev(nDev), 1, VB.Len(strRx))
			If strTemp = strRx Then
				' Only the matched text is removed; anything after it stays for the next call.
				m_strRxDev(nDev) = VB.Mid(m_strRxDev(nDev), VB.Len(strRx) + 1)
				'packet confirmed
				RxControl = True
				Exit Function
			Else
				m_strRxDev(nDev) = VB.Mid(m_strRxDev(nDev), 2)
			End If
		Loop 
		' A tail shorter than strRx is kept, so with buffer "xAC" and strRx "ACK" the buffer is
		' left as "AC" and a later call can complete the match.
		RxControl = False
		Exit Function
		
errRxControl: 
		MsgBox("Error in RxControl, " & Err.Description & "," & CStr(Err.Number))
	End Function
	
	''' <summary>
	''' The parameter shadows the module-level m_nDev, so every reference inside this routine uses
	''' the caller's device.
	''' </summary>
	Public Sub UploadFileWrite(ByVal m_nDev As Integer)
		Dim i As Integer
		Dim j As Integer
		Dim k As Integer
		Dim strTemp As String
		Dim chrTemp As Char
		Dim strList(nProgramNum) As String
		Dim fp As System.IO.StreamWriter
		
		On Error GoTo errUploadFileWrite
		
		SendUsrMessage("Writing Files to PC")
		' Decoding runs only for devices whose product version starts with "5".
		If VB.Mid(m_strProductVer(m_nDev), 1, 1) = "5" Then
			For k = 0 To nProgramNum - 1
				' Each program occupies its own block of nPortBufferNum bytes in the upload
				' buffer. Its fields are read in the fixed order below, starting at this pointer.
				m_nFilePtr = k * nPortBufferNum
				For i = 0 To 15
					m_nDatLevel(m_nDev, i) = FileReadByte(m_nDev)
					m_nDatPolarity(m_nDev, i) = FileReadByte(m_nDev)
					' Two-byte values take the first byte as the high byte, because VB evaluates
					' the left operand first. Bytes 1 and 44 give 1 * 256 + 44 = 300.
					m_nDatDelay(m_nDev, i) = CDbl(FileReadByte(m_nDev)) * 256 + CDbl(FileReadByte(m_nDev))
					For j = 0 To 7
						m_nDatEQLevel(m_nDev, i, j) = FileReadByte(m_nDev)
						m_nDatEQFreq(m_nDev, i, j) = CDbl(FileReadByte(m_nDev)) * 256 + CDbl(FileReadByte(m_nDev))
						m_nDatEQBW(m_nDev, i, j) = FileReadByte(m_nDev)
						m_nDatEQType(m_nDev, i, j) = FileReadByte(m_nDev)
					Next j
					m_nDatCompThresh(m_nDev, i) = FileReadByte(m_nDev)
					m_nDatCompAttack(m_nDev, i) = FileReadByte(m_nDev)
					m_nDatCompRelease(m_nDev, i) = FileReadByte(m_nDev)
					m_nDatCompRatio(m_nDev, i) = FileReadByte(m_nDev)
					strTemp = ""
					For j = 0 To 5
						strTemp = strTemp & FileReadEncodedChar(m_nDev)
					Next j
					' Each channel name is six encoded characters, decoded as a group.
					m_strDatChName(m_nDev, i) = StrDecode(strTemp)
				Next i
				For i = 0 To 7
					For j = 0 To 7
						' These values are stored through DatWr5 under numeric codes instead of by
						' direct assignment.
						DatWr5(24, FileReadByte(m_nDev), m_nDev, i, j)
						DatWr5(25, CDbl(FileReadByte(m_nDev)) * 256 + CDbl(FileReadByte(m_nDev)), m_nDev, i, j)
						DatWr5(26, FileReadByte(m_nDev), m_nDev, i, j)
						DatWr5(23, FileReadByte(m_nDev), m_nDev, i, j)
					Next j
					DatWr5(31, FileReadByte(m_nDev), m_nDev, i, 0)
					DatWr5(27, FileReadByte(m_nDev), m_nDev, i, 0)
					DatWr5(32, FileReadByte(m_nDev), m_nDev, i, 0)
					DatWr5(33, FileReadByte(m_nDev), m_nDev, i, 0)
					DatWr5(29, FileReadByte(m_nDev), m_nDev, i, 0)
					DatWr5(30, FileReadByte(m_nDev), m_nDev, i, 0)
					DatWr5(28, FileReadByte(m_nDev), m_nDev, i, 0)
					DatWr5(18, FileReadByte(m_nDev), m_nDev, i, 0)
					For j = 0 To 7
						DatWr5(19, FileReadByte(m_nDev), m_nDev, i, j)
					Next j
					DatWr5(20, FileReadByte(m_nDev), m_nDev, i, 0)
				Next i
				For i = 0 To 7
					For j = 0 To 7
						m_nDatSource(m_nDev, i, j) = FileReadByte(m_nDev)
					Next j
					For j = 0 To 1
						' The crossover type combines its two bytes as first * 100 + second, not *
						' 256, so bytes 3 and 5 give 305.
						m_nDatXType(m_nDev, i, j) = CDbl(FileReadByte(m_nDev)) * 100 + CDbl(FileReadByte(m_nDev))
						m_nDatXFreq(m_nDev, i, j) = FileReadByte(m_nDev)
						m_nDatXSlope(m_nDev, i, j) = FileReadByte(m_nDev)
					Next j
					' The second group of DatWr5 values is stored at indexes 8 to 15, after the
					' eight written in the previous loop.
					DatWr5(18, FileReadByte(m_nDev), m_nDev, i + 8, 0)
					For j = 0 To 7
						DatWr5(19, FileReadByte(m_nDev), m_nDev, i + 8, j)
					Next j
					DatWr5(20, FileReadByte(m_nDev), m_nDev, i + 8, 0)
					For j = 0 To 1
						DatWr5(21, FileReadByte(m_nDev), m_nDev, i, j)
					Next j
				Next i
				' Mutes and the program name sit in a trailer 510 bytes before the end of the
				' program's block, not directly after the fields above.
				m_nFilePtr = k * nPortBufferNum + nPortBufferNum - 512 + 2
				For j = 0 To 15
					m_nDatMute(m_nDev, j) = FileReadByte(m_nDev)
				Next j
				strTemp = ""
				For j = 0 To 11
					strTemp = strTemp & FileReadEncodedChar(m_nDev)
				Next j
				strTemp = StrDecode(strTemp)
				
				For j = 0 To Len(strTemp) - 1
					chrTemp = VB.Mid(strTemp, j + 1, 1)
					' Anything other than an ASCII letter or digit becomes "_", so "My Mix!" is
					' saved as "My_Mix_.xdt".
					If Not (chrTemp >= "0" And chrTemp <= "9") And Not (chrTemp >= "A" And chrTemp <= "Z") And Not (chrTemp >= "a" And chrTemp <= "z") Then
						Mid(strTemp, j + 1, 1) = "_"
					End If
				Next j
				' An empty name falls back to the program number, so the first program becomes
				' "Program 1".
				If strTemp = "" Then strTemp = "Program " & CStr(k + 1)
				
				' SaveFile is called while the working arrays hold this program. The next pass
				' overwrites them, so the save must stay inside the loop.
				SaveFile(strTemp & ".xdt", m_nDev)
				strList(k) = strTemp
			Next k
			
			' After the loop the working arrays hold the last program, and SyncSent records them
			' as already sent.
			PCFileNew(m_nDev)
			SyncSent(m_nDev)
			
		End If
		' The list file is written whenever a list path is set, even when the version check
		' skipped decoding.
		If (m_strList <> "") Then
			fp = New System.IO.StreamWriter(m_strList)
			For j = 0 To nProgramNum - 1
				fp.Write(strList(j))
			Next j
			fp.Close()
		End If
		Exit Sub
errUploadFileWrite: 
		' Closes the list file if the error occurred while writing it.
		If Not fp Is Nothing Then fp.Close()
		MsgBox("Error in UploadFileWrite, " & Err.Description & "," & CStr(Err.Number))
	End Sub
	
	''' <summary>
	''' Copies the working arrays of one device into their Sent twins, so afterwards both sets
	''' match. A negative device number selects m_nDev.
	''' </summary>
	Public Sub SyncSent(ByVal nDev As Integer)
		Dim i As Integer
		Dim j As Integer
		
		On Error GoTo errSyncSent
		If nDev < 0 Then nDev = m_nDev
		For i = 0 To 16
			m_strDatChNameSent(nDev, i) = m_strDatChName(nDev, i)
			m_nDatMuteSent(nDev, i) = m_nDatMute(nDev, i)
			m_nDatLevelSent(nDev, i) = m_nDatLevel(nDev, i)
			m_nDatPolaritySent(nDev, i) = m_nDatPolarity(nDev, i)
			m_nDatDelaySent(nDev, i) = m_nDatDelay(nDev, i)
			For j = 0 To 8
				m_nDatEQTypeSent(nDev, i, j) = m_nDatEQType(nDev, i, j)
				m_nDatEQLevelSent(nDev, i, j) = m_nDatEQLevel(nDev, i, j)
				m_nDatEQFreqSent(nDev, i, j) = m_nDatEQFreq(nDev, i, j)
				m_nDatEQBWSent(nDev, i, j) = m_nDatEQBW(nDev, i, j)
			Next j
			m_nDatCompThreshSent(nDev, i) = m_nDatCompThresh(nDev, i)
			m_nDatCompAttackSent(nDev, i) = m_nDatCompAttack(nDev, i)
			m_nDatCompReleaseSent(nDev, i) = m_nDatCompRelease(nDev, i)
			m_nDatCompRatioSent(nDev, i) = m_nDatCompRatio(nDev, i)
		Next i
		For i = 0 To 8
			For j = 0 To 8
				m_nDatSourceSent(nDev, i, j) = m_nDatSource(nDev, i, j)
			Next j
			For j = 0 To 2
				m_nDatXTypeSent(nDev, i, j) = m_nDatXType(nDev, i, j)
				m_nDatXFreqSent(nDev, i, j) = m_nDatXFreq(nDev, i, j)
				m_nDatXSlopeSent(nDev, i, j) = m_nDatXSlope(nDev, i, j)
			Next j
		Next i
		' Also copies the lock and bypass flags, which DatLimit does not clamp.
		For i = 0 To 8
			For j = 0 To 8
				m_nDatFBXTypeSent(nDev, i, j) = m_nDatFBXType(nDev, i, j)
			Next j
			m_nDatFBXThreshSent(nDev, i) = m_nDatFBXThresh(nDev, i)
			m_nDatFBXSenseSent(nDev, i) = m_nDatFBXSense(nDev, i)
			m_nDatFBXPersistSent(nDev, i) = m_nDatFBXPersist(nDev, i)
			m_nDatFBXDepthSent(nDev, i) = m_nDatFBXDepth(nDev, i)
			m_nDatFBXWidthSent(nDev, i) = m_nDatFBXWidth(nDev, i)
			m_nDatFBXLockSent(nDev, i) = m_nDatFBXLock(nDev, i)
			m_nDatBypFBXSent(nDev, i) = m_nDatBypFBX(nDev, i)
		Next i
		Exit Sub
errSyncSent: 
		MsgBox("Error in SyncSent, " & Err.Description & "," & CStr(Err.Number))
	End Sub
	
	''' <summary>
	''' Returns exactly nLen codes. Each character of str becomes Chr(j + 1), where j is its first
	''' position in strCharCode; text longer than nLen is cut off, and nLen of 0 or less gives "".
	''' </summary>
	Public Function StrEncode(ByVal str As String, ByVal nLen As Integer) As String
		Dim i As Integer
		Dim j As Integer
		
		On Error GoTo errStrEncode
		
		StrEncode = ""
		For i = 0 To nLen - 1
			' Chr(1) is written first as the default, so padding past the end of str and
			' characters missing from strCharCode both end up as Chr(1).
			StrEncode = StrEncode & Chr(1)
			If i < VB.Len(str) Then
				For j = 0 To VB.Len(strCharCode) - 1
					If VB.Mid(str, i + 1, 1) = VB.Mid(strCharCode, j + 1, 1) Then
						' Overwrites the placeholder just appended; Exit For keeps the first match
						' when strCharCode repeats a character.
						Mid(StrEncode, VB.Len(StrEncode)) = Chr(j + 1)
						Exit For
					End If
				Next j
			End If
		Next i
		Exit Function
		
errStrEncode: 
		MsgBox("Error in StrEncode, " & Err.Description & "," & CStr(Err.Number))
	End Function
End Module

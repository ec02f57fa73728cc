' Loads one device's settings from a saved file image held in m_nFile into the module's per-device
' arrays. UpsyncFileRead drives the load. It reads a fixed header, picks one of two layouts from
' the first digit of the version text, and moves m_nFilePtr to fixed offsets before each block.
' Text fields are stored as pairs of hex digits: FileReadEncodedChar turns each pair into a number
' through HexToNum and advances the shared cursor m_nFilePtr by two, and StrDecode maps those
' numbers through strCharCode. After parsing, DatLimit and SyncSent are called for the device.
Option Strict Off
Option Explicit On
Partial Module Module1

    '==========================================================================================================
    '   To convert the hex characters to value
    '==========================================================================================================

    Public Function HexToNum(ByVal nHex1 As Char, ByVal nHex0 As Char)
        ' Builds the value from two hex digits, nHex1 high and nHex0 low, each accepted in upper
        ' or lower case; e.g. "3","F" gives 48 + 15 = 63. A digit that matches no branch,
        ' including "0", adds nothing, so the result stays within 0 to 255. The function has no
        ' declared return type, and on an error it shows a message box and exits without setting a
        ' result.
        On Error GoTo HexToNumError

        Dim nNum As Integer
        nNum = 0
        ' The high digit's weight is built from the bit values 16, 32, 64 and 128 rather than by
        ' multiplying by 16.
        If nHex1 = "1" Then
            nNum = 16
        ElseIf nHex1 = "2" Then
            nNum = 32
        ElseIf nHex1 = "3" Then
            nNum = 16 + 32
        ElseIf nHex1 = "4" Then
            nNum = 64
        ElseIf nHex1 = "5" Then
            nNum = 64 + 16
        ElseIf nHex1 = "6" Then
            nNum = 64 + 32
        ElseIf nHex1 = "7" Then
            nNum = 64 + 32 + 16
        ElseIf nHex1 = "8" Then
            nNum = 128
        ElseIf nHex1 = "9" Then
            nNum = 128 + 16
        ElseIf nHex1 = "A" Or nHex1 = "a" Then
            nNum = 128 + 32
        ElseIf nHex1 = "B" Or nHex1 = "b" Then
            nNum = 128 + 32 + 16
        ElseIf nHex1 = "C" Or nHex1 = "c" Then
            nNum = 128 + 64
        ElseIf nHex1 = "D" Or nHex1 = "d" Then
            nNum = 128 + 64 + 16
        ElseIf nHex1 = "E" Or nHex1 = "e" Then
            nNum = 128 + 64 + 32
        ElseIf nHex1 = "F" Or nHex1 = "f" Then
            nNum = 128 + 64 + 32 + 16
        End If
        If nHex0 = "1" Then
            nNum = nNum + 1
        ElseIf nHex0 = "2" Then
            nNum = nNum + 2
        ElseIf nHex0 = "3" Then
            nNum = nNum + 3
        ElseIf nHex0 = "4" Then
            nNum = nNum + 4
        ElseIf nHex0 = "5" Then
            nNum = nNum + 5
        ElseIf nHex0 = "6" Then
            nNum = nNum + 6
        ElseIf nHex0 = "7" Then
            nNum = nNum + 7
        ElseIf nHex0 = "8" Then
            nNum = nNum + 8
        ElseIf nHex0 = "9" Then
            nNum = nNum + 9
        ElseIf nHex0 = "A" Or nHex0 = "a" Then
            nNum = nNum + 10
        ElseIf nHex0 = "B" Or nHex0 = "b" Then
            nNum = nNum + 11
        ElseIf nHex0 = "C" Or nHex0 = "c" Then
            nNum = nNum + 12
        ElseIf nHex0 = "D" Or nHex0 = "d" Then
            nNum = nNum + 13
        ElseIf nHex0 = "E" Or nHex0 = "e" Then
            nNum = nNum + 14
        ElseIf nHex0 = "F" Or nHex0 = "f" Then
            nNum = nNum + 15
        End If
        HexToNum = nNum
        Exit Function
HexToNumError:
        MsgBox("Error in HexToNum, " & Err.Description & "," & CStr(Err.Number))
        Exit Function
    End Function

    '==========================================================================================================
    '   To wr. to m_strDatxxx
    '   nDev = -1 : its active device
    '==========================================================================================================

    Public Sub DatWr(ByVal nID As Integer, ByVal strDat As String, ByVal nDev As Integer, ByVal nCh As Integer)
        ' Only nID 9 is handled; any other ID returns with no effect.
        On Error GoTo DatWrError

        ' A negative nDev selects the active device held in the module field m_nDev.
        If nDev < 0 Then
            nDev = m_nDev
        End If

        If nID = 9 Then
            ' The name is passed through StrEncode with length nChNameLen and back through
            ' StrDecode before it is stored for channel nCh.
            m_strDatChName(nDev, nCh) = StrDecode(StrEncode(strDat, nChNameLen))
        End If

        Exit Sub
DatWrError:
        MsgBox("Error in DatWr, " & Err.Description & "," & CStr(Err.Number))
    End Sub

    '==========================================================================================================
    '   To up-sync a device with file
    '==========================================================================================================

    Public Sub UpsyncFileRead(ByVal m_nDev As Integer)
        ' The parameter m_nDev has the same name as the module field, so every read and write here
        ' uses the device passed in. An error jumps to the handler, which skips everything after
        ' the failing step, including DatLimit and SyncSent.
        On Error GoTo UpsyncFileReadError

        Dim bVer52 As Boolean
        Dim nData As Integer

        Dim strTemp As String

        Dim i, j, p As Integer

        bVer52 = False

        ' The header starts at offset 0: 12 bytes of product name, 4 bytes of version text, then
        ' the input and output channel counts, 18 bytes in all.
        m_nFilePtr = 0
        m_strProductName(m_nDev) = ""
        strTemp = ""
        For i = 0 To 11
            strTemp = strTemp & CStr(Chr(FileReadByte(m_nDev)))
        Next i
        m_strProductName(m_nDev) = strTemp
        m_strProductVer(m_nDev) = ""
        strTemp = ""
        For i = 0 To 3
            strTemp = strTemp & CStr(Chr(FileReadByte(m_nDev)))
        Next i
        m_strProductVer(m_nDev) = strTemp

        ' Val reads the leading number of the version text, so "5.20" gives 5.2 and enables the
        ' extra fields read under bVer52, while "5.10" does not.
        If Val(strTemp) >= 5.2 Then
            bVer52 = True
        End If

        nData = CInt(FileReadByte(m_nDev))
        ' When a count is above 8, ChInNumWr or ChOutNumWr is not called.
        If nData <= 8 Then
            ChInNumWr(nData, m_nDev)
        End If
        nData = CInt(FileReadByte(m_nDev))
        If nData <= 8 Then
            ChOutNumWr(nData, m_nDev)
        End If

        ' Version-4 layout. A version text that starts with neither "4" nor "5" skips both layout
        ' blocks and goes straight to the program-name lookup below.
        If Mid(m_strProductVer(m_nDev), 1, 1) = "4" Then
            strTemp = ""
            ' Five encoded characters use ten file bytes, because each character is stored as two
            ' hex digits.
            For i = 0 To 4
                strTemp = strTemp & FileReadEncodedChar(m_nDev)
            Next i
            m_strDevPassword(m_nDev) = StrDecode(strTemp)
            m_nDevProgNum(m_nDev) = FileReadByte(m_nDev)
            ' The byte read here is not stored anywhere.
            FileReadByte(m_nDev)

            '----security
            For i = 0 To 32
                m_bSecurity(m_nDev, i) = FileReadByte(m_nDev)
            Next i

            For i = 0 To 16
                m_nDatMute(m_nDev, i) = FileReadByte(m_nDev)
            Next i
            FileReadByte(m_nDev)

            ' The channel block starts at the fixed offset 512, wherever the header reads ended.
            m_nFilePtr = 512
            For i = 0 To 16
                DatWr5(2, FileReadByte(m_nDev), m_nDev, i, 0)
                DatWr5(3, FileReadByte(m_nDev), m_nDev, i, 0)
                ' Two-byte values are stored high byte first; the left call is evaluated first, so
                ' bytes 1 and 44 give 1 * 256 + 44 = 300.
                DatWr5(4, FileReadByte(m_nDev) * 256 + FileReadByte(m_nDev), m_nDev, i, 0)
                For j = 0 To 8
                    DatWr5(6, FileReadByte(m_nDev), m_nDev, i, j)
                    DatWr5(7, FileReadByte(m_nDev) * 256 + FileReadByte(m_nDev), m_nDev, i, j)
                    DatWr5(8, FileReadByte(m_nDev), m_nDev, i, j)
                    DatWr5(5, FileReadByte(m_nDev), m_nDev, i, j)
                Next j
                strTemp = ""
                For j = 0 To 6
                    strTemp = strTemp & FileReadEncodedChar(m_nDev)
                Next j
                DatWr(9, StrDecode(strTemp), m_nDev, i)
            Next i

            For i = 0 To 8
                For j = 0 To 8
                    DatWr5(10, FileReadByte(m_nDev), m_nDev, i, j)
                Next j
                For j = 0 To 2
                    DatWr5(11, FileReadByte(m_nDev), m_nDev, i, j)
                    DatWr5(12, FileReadByte(m_nDev) * 256 + FileReadByte(m_nDev), m_nDev, i, j)
                    DatWr5(13, FileReadByte(m_nDev), m_nDev, i, j)
                Next j
            Next i

            ' Fifteen program names of 13 characters (26 file bytes each) are read from 2560, then
            ' indexes 15 to 30 from 3072.
            m_nFilePtr = 2560

            For i = 0 To 14
                strTemp = ""
                For j = 0 To 12
                    strTemp = strTemp & FileReadEncodedChar(m_nDev)
                Next j
                m_strDevProgName(m_nDev, i) = StrDecode(strTemp)
            Next i

            m_nFilePtr = 3072

            '----------------exp. prog.
            For i = 15 To 30
                strTemp = ""
                For j = 0 To 12
                    strTemp = strTemp & FileReadEncodedChar(m_nDev)
                Next j
                m_strDevProgName(m_nDev, i) = StrDecode(strTemp)
            Next i

            ' Appends the program number plus one and the name at that number's index; e.g. number
            ' 2 appends "3" followed by the name stored at index 2.
            m_strFileName(m_nDev) = m_strFileName(m_nDev) & CStr(CDbl(m_nDevProgNum(m_nDev)) + 1) & m_strDevProgName(m_nDev, CInt(m_nDevProgNum(m_nDev)))
        End If

        ' Version-5 layout: a 16-character device name, the program number, 32 security bytes, 16
        ' mute bytes and a 4-character password come before the blocks at 512.
        If Mid(m_strProductVer(m_nDev), 1, 1) = "5" Then
            m_strDevName(m_nDev) = ""
            strTemp = ""
            For i = 0 To 15
                strTemp = strTemp & FileReadEncodedChar(m_nDev)
            Next i
            m_strDevName(m_nDev) = StrDecode(strTemp)
            m_nDevProgNum(m_nDev) = FileReadByte(m_nDev)

            '----security
            For i = 0 To 31
                m_bSecurity(m_nDev, i) = FileReadByte(m_nDev)
            Next i

            For i = 0 To 15
                m_nDatMute(m_nDev, i) = FileReadByte(m_nDev)
            Next i

            strTemp = ""
            For i = 0 To 3
                strTemp = strTemp & FileReadEncodedChar(m_nDev)
            Next i
            m_strDevPassword(m_nDev) = StrDecode(strTemp)

            m_nFilePtr = 512
            ' Sixteen groups, each with eight sub-entries, four single bytes and a 6-character
            ' name.
            For i = 0 To 15
                DatWr5(2, FileReadByte(m_nDev), m_nDev, i, 0)
                DatWr5(3, FileReadByte(m_nDev), m_nDev, i, 0)
                DatWr5(4, FileReadByte(m_nDev) * 256 + FileReadByte(m_nDev), m_nDev, i, 0)
                For j = 0 To 7
                    DatWr5(6, FileReadByte(m_nDev), m_nDev, i, j)
                    DatWr5(7, FileReadByte(m_nDev) * 256 + FileReadByte(m_nDev), m_nDev, i, j)
                    DatWr5(8, FileReadByte(m_nDev), m_nDev, i, j)
                    DatWr5(5, FileReadByte(m_nDev), m_nDev, i, j)
                Next j
                DatWr5(14, FileReadByte(m_nDev), m_nDev, i, 0)
                DatWr5(15, FileReadByte(m_nDev), m_nDev, i, 0)
                DatWr5(16, FileReadByte(m_nDev), m_nDev, i, 0)

                DatWr5(17, FileReadByte(m_nDev), m_nDev, i, 0)

                strTemp = ""
                For j = 0 To 5
                    strTemp = strTemp & FileReadEncodedChar(m_nDev)
                Next j
                DatWr(9, StrDecode(strTemp), m_nDev, i)
            Next i

            ' Eight groups, each with eight sub-entries and seven single bytes, plus ten more
            ' bytes when bVer52 is set.
            For i = 0 To 7
                For j = 0 To 7
                    DatWr5(24, FileReadByte(m_nDev), m_nDev, i, j)
                    DatWr5(25, FileReadByte(m_nDev) * 256 + FileReadByte(m_nDev), m_nDev, i, j)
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

                ' These bytes are read only when bVer52 is set, so in lower versions every field
                ' after them starts ten bytes earlier per group.
                If bVer52 Then
                    DatWr5(18, FileReadByte(m_nDev), m_nDev, i, 0)
                    For j = 0 To 7
                        DatWr5(19, FileReadByte(m_nDev), m_nDev, i, j)
                    Next j
                    DatWr5(20, FileReadByte(m_nDev), m_nDev, i, 0)
                End If

            Next i

            For i = 0 To 7
                For j = 0 To 7

                    ' These groups are written at indexes 8 to 15 for DatWr5 IDs 10 to 13.
                    DatWr5(10, FileReadByte(m_nDev), m_nDev, i + 8, j)
                Next j
                For j = 0 To 1
                    DatWr5(11, FileReadByte(m_nDev), m_nDev, i + 8, j)
                    DatWr5(12, FileReadByte(m_nDev) * 256 + FileReadByte(m_nDev), m_nDev, i + 8, j)
                    DatWr5(13, FileReadByte(m_nDev), m_nDev, i + 8, j)
                Next j
                If bVer52 Then
                    DatWr5(18, FileReadByte(m_nDev), m_nDev, i + 8, 0)
                    For j = 0 To 7
                        DatWr5(19, FileReadByte(m_nDev), m_nDev, i + 8, j)
                    Next j
                    DatWr5(20, FileReadByte(m_nDev), m_nDev, i + 8, 0)
                    For j = 0 To 1
                        DatWr5(21, FileReadByte(m_nDev), m_nDev, i + 8, j)
                    Next j
                End If
            Next i

            ' Program names come in two 512-byte pages: p = 0 reads indexes 0 to 14 from 4608, and
            ' p = 1 reads 15 to 29 from 5120. Here 30 / 2 is floating division giving 15, and each
            ' 12-character name uses 24 file bytes.
            For p = 0 To 1
                m_nFilePtr = 4608 + p * 512
                For i = p * 30 / 2 To (p + 1) * 30 / 2 - 1

                    strTemp = ""
                    For j = 0 To 11
                        strTemp = strTemp & FileReadEncodedChar(m_nDev)
                    Next j
                    m_strDevProgName(m_nDev, i) = StrDecode(strTemp)
                Next i
            Next p
        End If
        ' Runs for every version and replaces m_strFileName with the name at the current program
        ' index, so the byte read as the program number must be within the bounds of
        ' m_strDevProgName.
        m_strFileName(m_nDev) = m_strDevProgName(m_nDev, CInt(m_nDevProgNum(m_nDev)))

        ' Called only after all fields have been loaded, so it sees the complete set of values
        ' from the file.
        Call DatLimit(m_nDev)

        SyncSent(m_nDev)

        Exit Sub
UpsyncFileReadError:
        MsgBox("Error in UpsyncFileRead, " & Err.Description & "," & CStr(Err.Number))
    End Sub

    '==========================================================================================================
    '   To read a encoded char from a file
    '==========================================================================================================

    Public Function FileReadEncodedChar(ByVal nDev As Integer) As Char
        ' Reads the two hex characters at m_nFilePtr and m_nFilePtr + 1 in device nDev's image and
        ' combines them into one character code.
        On Error GoTo FileReadEncodedCharError

        Dim nCharCode As Integer
        Dim nData As Char

        nCharCode = HexToNum(m_nFile(nDev, m_nFilePtr), m_nFile(nDev, m_nFilePtr + 1))
        ' A code that is not below the length of strCharCode becomes 0, which keeps the later
        ' lookup in StrDecode within the table.
        If nCharCode >= Len(strCharCode) Then
            nCharCode = 0
        End If

        m_nFilePtr = m_nFilePtr + 2

        ' Adds one because StrDecode uses the character's code as a 1-based position in
        ' strCharCode; e.g. digits "0A" give 10, returned as Chr(11), which StrDecode maps to the
        ' 11th character of strCharCode.
        nData = Chr(nCharCode + 1)

        FileReadEncodedChar = nData
        Exit Function
FileReadEncodedCharError:
        MsgBox("Error in FileReadEncodedChar, " & Err.Description & "," & CStr(Err.Number))
        Exit Function
    End Function

    '==========================================================================================================
    '   to decode a string to string
    '   input is a string type, output is a string type
    '   Error will open message-box
    '==========================================================================================================

    Public Function StrDecode(ByVal str As String)
        ' Each input character's code picks a 1-based position in strCharCode, and trailing spaces
        ' are then trimmed. An empty input gives an empty string. The function has no declared
        ' return type, and on an error it shows a message box and exits.
        On Error GoTo StrDecodeError

        Dim i As Integer
        Dim nData As Object

        nData = ""
        For i = 1 To Len(str)

            ' A character whose code is above the length of strCharCode is dropped rather than
            ' mapped.
            If Asc(Mid(str, i, 1)) - 1 < Len(strCharCode) Then
                nData = nData & Mid(strCharCode, Asc(Mid(str, i, 1)), 1)
            End If
        Next i

        ' Walks back from the end, cutting one space per step and stopping at the first non-space;
        ' a result made only of spaces becomes empty.
        For i = Len(nData) To 1 Step -1
            If Mid(nData, i, 1) <> " " Then
                Exit For
            End If
            nData = Mid(nData, 1, i - 1)
        Next i

        StrDecode = nData
        Exit Function
StrDecodeError:
        MsgBox("Error in StrDecode, " & Err.Description & "," & CStr(Err.Number))
        Exit Function
    End Function

End Module

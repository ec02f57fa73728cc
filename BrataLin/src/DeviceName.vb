''' <summary>
''' Shows one row per device for 16 device slots, with name, model, number and firmware version for
''' online devices, and pushes edited device names back to the hardware and to the local parameter
''' store. The load handler fills the rows through the four index-to-control lookups, hides the rows
''' of offline devices and then fixes the window size. A name is committed in two ways: pressing
''' Enter in a name box writes it for device m_nDev, and closing the form runs UpdateNames, which
''' re-sends every online name whose box differs from the stored name. Both paths use the same
''' steps: truncate to 16 characters, pad with spaces, encode, then write and send each character.
''' </summary>
Public Class DeviceName
    ''' <summary>
    ''' Caption assigned to the form in the load handler.
    ''' </summary>
    Private MyName As String = " View Device Names"

    Private Sub n1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n1.KeyPress, n2.KeyPress, n3.KeyPress, n4.KeyPress, n5.KeyPress, n6.KeyPress, n7.KeyPress, n8.KeyPress, n9.KeyPress, n10.KeyPress, n11.KeyPress, n12.KeyPress, n13.KeyPress, n14.KeyPress, n15.KeyPress, n16.KeyPress
        ' Only Enter commits a name. Other keystrokes just edit the box.
        If e.KeyChar = vbCr Then
            Dim mystr As String = Mid(sender.Text, 1, 16)
            Dim ArrayL As New ArrayList
            Dim i As Integer
            ' Builds a five-slot address list. Slots not set below keep -1, and the cluster slot
            ' is overwritten per character in the send loop.
            For i = 0 To 4
                ArrayL.Add(-1)
            Next
            ArrayL(idxDEVICE) = m_nDev
            ArrayL(idxCARD) = 0
            ArrayL(idxCHANNEL) = 0
            ArrayL(idxCLUSTER) = 0
            Dim newstr As String
            If Len(mystr) < 16 Then
                newstr = mystr
                ' The loop runs from Len to 16 inclusive, so it appends 17 - Len spaces. For
                ' example, "Mixer" (5 characters) gets 12 spaces, giving 17 characters, which is
                ' enough for the 15 positions read below.
                For i = Len(mystr) To 16
                    newstr = newstr & " "
                Next
            Else
                newstr = mystr
            End If
            'Encode the string
            newstr = sys.StrEncode(newstr, 16)
            ' Characters 1 to 15 of the encoded string are stored at cluster index i and sent to
            ' the device at index i - 1 (0 to 14). Each byte sent is the character code minus one.
            For i = 1 To 15
                ArrayL(idxCLUSTER) = i
                ' Positions at or past the encoded length are stored as a space instead.
                If i < newstr.Length Then
                    DatSet("Str_DevName", ArrayL, AscW(CChar(Mid(newstr, i, 1))))
                Else
                    DatSet("Str_DevName", ArrayL, AscW(" "c))
                End If
                SendDeviceName(m_nDev, i - 1, CByte(AscW(Mid(newstr, i, 1)) - 1))
            Next
            ' Stores the unencoded, unpadded text so that later reads by the load handler and
            ' UpdateNames compare against what the user typed.
            DatSys(m_nDev).SetParamStr("Str_DevName", mystr, 0)
            ' Clears both upsync-loaded flags for this device after its name changes.
            UpsyncLoadedMixer(m_nDev) = False
            UpsyncLoadedMatrix(m_nDev) = False
        End If
    End Sub

    Private Sub DeviceName_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Aligns the form with the shared MDI top position.
        Me.Top = MDITop
        Me.Text = MyName
        Dim i As Integer
        Dim ArrayL As New ArrayList
        For i = 0 To 4
            ArrayL.Add(-1)
        Next

        ArrayL(idxDEVICE) = m_nDev
        ArrayL(idxCARD) = 0
        ArrayL(idxCHANNEL) = 0
        ArrayL(idxCLUSTER) = 0

        Dim s As System.Drawing.Size
        For j As Integer = 0 To 15
            ArrayL(idxDEVICE) = j
            ' Only devices with m_bComOnline equal to 1 get their row filled. Every other row is
            ' hidden.
            If m_bComOnline(j) = 1 Then
                GetNameHandle(j).Text = DatSys(j).GetParamStr("Str_DevName", 0)
                ' The model label shows at most the first 8 characters of the product name.
                GetModHandle(j).text = Mid$(m_strProductName(j), 1, 8)
                GetNumHandle(j).text = j + 1
                ' Val drops leading zeros from the major part. For example, firmware "0105"
                ' displays as "Version 1.05".
                GetVerHandle(j).text = "Version " & Val(Mid$(FirmwareVersion(j), 1, 2)) & "." & Mid$(FirmwareVersion(j), 3, 2)
            Else
                GetNameHandle(j).visible = False
                GetModHandle(j).visible = False
                GetNumHandle(j).visible = False
                GetVerHandle(j).visible = False
                ' Each hidden row takes 20 pixels off the form and moves the close button up by
                ' the same amount, but only while the height is still above 200.
                If (Me.Height > 200) Then
                    Me.Height = Me.Height - 20
                    btnClose.Top = btnClose.Top - 20
                End If
            End If
        Next

        ' Setting the minimum and maximum size to the final size stops the user from resizing the
        ' form.
        s.Width = Me.Width
        s.Height = Me.Height
        Me.MaximumSize = s
        Me.MinimumSize = s
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Commits edited names before the form closes, so edits made without pressing Enter still
        ' reach the devices.
        UpdateNames()
        UpdateName()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Maps a device index from 0 to 15 to its name text box and returns Nothing for any other
    ''' index. The return type is not declared, so callers reach members such as text and visible
    ''' through late binding. The same pattern holds for the three lookups below.
    ''' </summary>
    Function GetNameHandle(ByVal dev As Integer)
        Select Case dev
            Case 0
                Return n1
            Case 1
                Return n2
            Case 2
                Return n3
            Case 3
                Return n4
            Case 4
                Return n5
            Case 5
                Return n6
            Case 6
                Return n7
            Case 7
                Return n8
            Case 8
                Return n9
            Case 9
                Return n10
            Case 10
                Return n11
            Case 11
                Return n12
            Case 12
                Return n13
            Case 13
                Return n14
            Case 14
                Return n15
            Case 15
                Return n16
        End Select
        Return Nothing
    End Function
    ''' <summary>
    ''' Returns the model label for a device index, following the same 0 to 15 mapping.
    ''' </summary>
    Function GetModHandle(ByVal dev As Integer)
        Select Case dev
            Case 0
                Return m1
            Case 1
                Return m2
            Case 2
                Return m3
            Case 3
                Return m4
            Case 4
                Return m5
            Case 5
                Return m6
            Case 6
                Return m7
            Case 7
                Return m8
            Case 8
                Return m9
            Case 9
                Return m10
            Case 10
                Return m11
            Case 11
                Return m12
            Case 12
                Return m13
            Case 13
                Return m14
            Case 14
                Return m15
            Case 15
                Return m16
        End Select
        Return Nothing
    End Function
    ''' <summary>
    ''' Returns the device-number label for a device index.
    ''' </summary>
    Function GetNumHandle(ByVal dev As Integer)
        Select Case dev
            Case 0
                Return num1
            Case 1
                Return num2
            Case 2
                Return num3
            Case 3
                Return num4
            Case 4
                Return num5
            Case 5
                Return num6
            Case 6
                Return num7
            Case 7
                Return num8
            Case 8
                Return num9
            Case 9
                Return num10
            Case 10
                Return num11
            Case 11
                Return num12
            Case 12
                Return num13
            Case 13
                Return num14
            Case 14
                Return num15
            Case 15
                Return num16
        End Select
        Return Nothing
    End Function
    ''' <summary>
    ''' Returns the version label for a device index.
    ''' </summary>
    Function GetVerHandle(ByVal dev As Integer)
        Select Case dev
            Case 0
                Return v1
            Case 1
                Return v2
            Case 2
                Return v3
            Case 3
                Return v4
            Case 4
                Return v5
            Case 5
                Return v6
            Case 6
                Return v7
            Case 7
                Return v8
            Case 8
                Return v9
            Case 9
                Return v10
            Case 10
                Return v11
            Case 11
                Return v12
            Case 12
                Return v13
            Case 13
                Return v14
            Case 14
                Return v15
            Case 15
                Return v16
        End Select
        Return Nothing
    End Function

    Public Sub UpdateNames()
        Dim i As Integer

        For dev As Integer = 0 To 15
            If m_bComOnline(dev) = 1 Then
                Dim mystr As String = Trim(DatSys(dev).GetParamStr("Str_DevName", 0))
                ' Compares the trimmed values, so a difference only in leading or trailing spaces
                ' does not trigger a re-send.
                If mystr <> Trim(GetNameHandle(dev).text) Then

                    ' The new name is taken from the text box, limited to 16 characters, and then
                    ' goes through the same padding and encoding steps as the Enter handler.
                    mystr = Mid(GetNameHandle(dev).text, 1, 16)
                    Dim ArrayL As New ArrayList
                    For i = 0 To 4
                        ArrayL.Add(-1)
                    Next
                    ArrayL(idxDEVICE) = dev
                    ArrayL(idxCARD) = 0
                    ArrayL(idxCHANNEL) = 0
                    ArrayL(idxCLUSTER) = 0
                    Dim newstr As String
                    If Len(mystr) < 16 Then
                        newstr = mystr
                        For i = Len(mystr) To 16
                            newstr = newstr & " "
                        Next
                    Else
                        newstr = mystr
                    End If
                    'Encode the string
                    newstr = sys.StrEncode(newstr, 16)
                    For i = 1 To 15
                        ArrayL(idxCLUSTER) = i
                        If i < newstr.Length Then
                            DatSet("Str_DevName", ArrayL, AscW(CChar(Mid(newstr, i, 1))))
                        Else
                            DatSet("Str_DevName", ArrayL, AscW(" "c))
                        End If
                        SendDeviceName(dev, i - 1, CByte(AscW(Mid(newstr, i, 1)) - 1))
                    Next
                    ' Unlike the Enter handler, this path does not clear the upsync-loaded flags.
                    DatSys(dev).SetParamStr("Str_DevName", mystr, 0)
                End If
            End If
        Next
    End Sub

    Private Sub n1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles n1.TextChanged

    End Sub
End Class

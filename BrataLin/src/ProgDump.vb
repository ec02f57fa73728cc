''' <summary>
''' Lets the user assign up to thirty program files to numbered slot buttons and then download them
''' to a Navigator device one slot at a time. Picking a file stores its full path and a short
''' display name in two parallel module-level lists that share a zero-based slot index. Sending
''' walks those lists from slot 29 down to slot 1, and each slot follows the same order: send the
''' data, wait for a downsync acknowledgement, send the name, store it, then wait for a store
''' acknowledgement. The whole list can be saved to or loaded from a list file, and the button
''' captions are redrawn from the short-name list after a load.
''' </summary>
Public Class ProgDump

    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Shared by all thirty slot buttons; each button's Tag holds its one-based slot number, so Tag
    ''' minus one indexes both lists. The full path goes into the full-name list, and the caption is
    ''' cut down to the bare file name: for example, "C:\Progs\Piano.ndat" becomes "Piano".
    ''' </summary>
    Private Sub b1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b1.Click, b2.Click, b3.Click, b4.Click, b5.Click, b6.Click, b7.Click, b8.Click, b9.Click, b10.Click, b11.Click, b12.Click, b13.Click, b14.Click, b15.Click, b16.Click, b17.Click, b18.Click, b19.Click, b20.Click, b21.Click, b22.Click, b23.Click, b24.Click, b25.Click, b26.Click, b27.Click, b28.Click, b29.Click, b30.Click
        Dim selectfile As New OpenFileDialog
        Dim strFile As String
        selectfile.InitialDirectory = My.Application.Info.DirectoryPath
        selectfile.Filter = "ndat files (*.ndat)|*.ndat|All files (*.*)|*.*"
        selectfile.FilterIndex = 1
        selectfile.RestoreDirectory = True
        If selectfile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strFile = selectfile.FileName()
            m_strListProgramFullName(sender.tag - 1) = strFile
            m_strListProgram(sender.tag - 1) = strFile
            Dim i As Integer = 1
            Dim j As Integer
            ' Finds the last folder separator by restarting the search one character past each
            ' match.
            While InStr(i, strFile, IO.Path.DirectorySeparatorChar) > 0
                j = InStr(i, strFile, IO.Path.DirectorySeparatorChar)
                i = j + 1
            End While
            ' If the path has no folder separator, j stays 0 and the whole string is kept.
            strFile = Mid(strFile, j + 1)
            ' Removes the last five characters, which is the length of ".ndat"; a file chosen with
            ' another extension loses five characters all the same.
            strFile = Mid(strFile, 1, Len(strFile) - 5)
            sender.text = strFile
            m_strListProgram(sender.tag - 1) = strFile
        End If
    End Sub

    Private Sub ProgDump_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The window title is the current device's name, or "Device n" from the form's zero-based
        ' Tag when the name is empty.
        Me.Text = m_strDevName(m_nDev)
        If Me.Text = "" Then
            Me.Text = "Device " & (Me.Tag + 1)
        End If
        Me.Top = MDITop
    End Sub

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Dim i As Integer
        Dim Index As Integer
        Dim Deadline As Date
        i = MsgBox("This will overwrite all programs in your Navigator. Are you sure?", MsgBoxStyle.YesNo, "Navigator")
        If i = MsgBoxResult.Yes Then
            Panel1.Visible = True
            progress.Maximum = 30
            progress.Minimum = 0
            progress.Value = 0
            ' ResetAllDone and ProgramDump are shared flags that stay in their busy state for the
            ' whole send and are restored afterwards, even after a timeout.
            ResetAllDone = False
            SendProgDownload(m_nDev, 1)
            ProgramDump = True
            ' Slot 0 is never sent; its caption is forced to "Sys Default" when a list is loaded.
            ' The bar advances from 0 for slot 29 to 28 for slot 1, and the label shows slots as
            ' one-based.
            For Index = 29 To 1 Step -1
                progress.Value = 29 - Index
                lblProgress.Text = "Sending Program # " & Index + 1
                DumpString = m_strListProgram(Index)
                FullName = m_strListProgramFullName(Index)
                ' In Visual Basic an empty string equals Nothing, so slots that have been cleared
                ' to "" are skipped.
                If Not DumpString = Nothing Then
                    SendAll(m_nDev, False)
                    DownsyncAck = False
                    ' Each program gets 30 s for both acknowledgements, as a step of Upload All does.
                    Deadline = Now.AddSeconds(30)
                    ' The acknowledgement flags are set elsewhere; DoEvents lets those handlers
                    ' run while the loop waits. If the downsync acknowledgement times out, the
                    ' slot still continues, and only a missing store acknowledgement stops the
                    ' loop.
                    While Not DownsyncAck And Now < Deadline
                        Application.DoEvents()
                    End While
                    ProgStoreAck = False
                    SendProgNameDump(DumpString)
                    SendProgStore(m_nDev, Index)
                    While Not ProgStoreAck And Now < Deadline
                        Application.DoEvents()
                    End While
                    If Not ProgStoreAck Then
                        MsgBox("Error Downloading Program-Timeout")
                        Exit For
                    End If
                End If
            Next
            ProgramDump = False
            SendProgDownload(m_nDev, 0)
            UpSync(m_nDev)
            ResetAllDone = True
            ' Index ends at 0 only when the loop ran through every slot.
            If Index = 0 Then
                progress.Value = 30
                lblProgress.Text = "Program Download Complete"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sends a program name one character at a time, using the cluster parameter as the position
    ''' from 1 to 12. Each character is written locally with DatSet and also sent to the device as
    ''' its character code minus one.
    ''' </summary>
    Public Sub SendProgNameDump(ByVal Name As String)
        Dim Parameters As New ArrayList
        Dim i As Integer = 0
        ' Builds five placeholder entries of -1 so the index constants below can be assigned
        ' without going out of range.
        Do
            Parameters.Add(-1)
            i = i + 1
        Loop Until i > 4
        Parameters.Item(idxDEVICE) = m_nDev
        Parameters.Item(idxCARD) = 0
        Parameters.Item(idxCHANNEL) = 0
        Parameters.Item(idxCLUSTER) = 0
        Dim Index As Integer
        Dim WordBreakIndex As Integer

        Dim TempName As String
        TempName = Name
        If Len(Name) < 12 Then
            TempName = Name
            Dim Count As Integer = Len(Name)
            ' Padding adds spaces while Count is 12 or less, so a 5-character name such as "Piano"
            ' gets 8 spaces and becomes 13 characters before encoding.
            Do Until Count > 12
                TempName = TempName & " "
                Count = Count + 1
            Loop
        ElseIf Len(Name) > 12 Then

        End If
        WordBreakIndex = InStr(TempName, " ")
        If WordBreakIndex > 0 Then

        End If
        TempName = sys.StrEncode(TempName, nProgramNameLen)
        For Index = 1 To 12
            Parameters.Item(idxCLUSTER) = Index
            Dim NameChar As Char
            ' A position past the string's end sends a space to DatSet.
            If Index <= TempName.Length Then
                NameChar = Mid(TempName, Index, 1)
            Else
                NameChar = " "
            End If
            DatSet("Str_ProgName", Parameters, AscW(NameChar))
            SendProgName(m_nDev, Index - 1, AscW(Mid(TempName, Index, 1)) - 1)
        Next
    End Sub

    ''' <summary>
    ''' Clears the shared flag so other code knows this window is no longer open.
    ''' </summary>
    Private Sub ProgDump_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        DumpOpen = False
    End Sub

    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        Dim savefile As New SaveFileDialog
        Dim strFile As String
        savefile.InitialDirectory = My.Application.Info.DirectoryPath
        savefile.Filter = "nlt files (*.nlt)|*.nlt|All files (*.*)|*.*"
        savefile.FilterIndex = 1
        savefile.RestoreDirectory = True
        If savefile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strFile = savefile.FileName()
            ' Writes the current slot lists to the chosen list file.
            SaveListFile(strFile)
        End If
    End Sub

    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        Dim selectfile As New OpenFileDialog
        Dim strFile As String
        Dim n As Integer
        selectfile.InitialDirectory = My.Application.Info.DirectoryPath
        selectfile.Filter = "nlt files (*.nlt)|*.nlt|All files (*.*)|*.*"
        selectfile.FilterIndex = 1
        selectfile.RestoreDirectory = True
        If selectfile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strFile = selectfile.FileName()
            ' After the lists are loaded, every caption is redrawn from the short names, and then
            ' slot 0's caption is overridden.
            OpenListFile(strFile)
            For n = 0 To 29
                GetButtonHandle(n).text = m_strListProgram(n)
            Next
            GetButtonHandle(0).text = "Sys Default"
        End If
    End Sub

    ''' <summary>
    ''' Maps a zero-based slot number to the button b1 through b30; any number outside 0 to 29
    ''' leaves btn unset, so Nothing is returned.
    ''' </summary>
    Public Function GetButtonHandle(ByVal n As Integer)
        Dim btn
        Select Case n
            Case 0
                btn = b1
            Case 1
                btn = b2
            Case 2
                btn = b3
            Case 3
                btn = b4
            Case 4
                btn = b5
            Case 5
                btn = b6
            Case 6
                btn = b7
            Case 7
                btn = b8
            Case 8
                btn = b9
            Case 9
                btn = b10
            Case 10
                btn = b11
            Case 11
                btn = b12
            Case 12
                btn = b13
            Case 13
                btn = b14
            Case 14
                btn = b15
            Case 15
                btn = b16
            Case 16
                btn = b17
            Case 17
                btn = b18
            Case 18
                btn = b19
            Case 19
                btn = b20
            Case 20
                btn = b21
            Case 21
                btn = b22
            Case 22
                btn = b23
            Case 23
                btn = b24
            Case 24
                btn = b25
            Case 25
                btn = b26
            Case 26
                btn = b27
            Case 27
                btn = b28
            Case 28
                btn = b29
            Case 29
                btn = b30
        End Select
        Return btn
    End Function

    ''' <summary>
    ''' Clears only the short names and captions; the full paths stay in their list, but the send
    ''' loop skips these slots because their names are now empty.
    ''' </summary>
    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        Dim n As Integer
        For n = 0 To 29
            m_strListProgram(n) = ""
            GetButtonHandle(n).text = m_strListProgram(n)
        Next
    End Sub
End Class

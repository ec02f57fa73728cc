''' <summary>
''' Writes a typed name into one of slots 2 to 30 for the current device and stores the device's
''' program there. The combo box is filled like the recall form, so each item's index is its name
''' index. OKClick is reached through the button or the Enter key. It writes the padded, encoded
''' name one character per cluster, sends each character and a store command, and then starts an
''' upsync. SaveOpen marks the form as open.
''' </summary>
Public Class ProgSave

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub ProgSave_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Save Preset - " & m_strDevName(m_nDev)
        If Me.Text = "" Then Me.Text = "Device " & Me.Tag + 1

        Me.Top = MDITop
        ' Live mode uses a shorter window with three labels hidden.
        If m_bLiveMode = 1 Then
            Me.Height = 180
            Label2.Visible = False : Label3.Visible = False : Label4.Visible = False
        Else
            Me.Height = 350
            Label2.Visible = True : Label3.Visible = True : Label4.Visible = True
        End If

        SaveOpen = True
        Cmb1.Items.Remove(0)
        Cmb1.Items.Add(CStr(1) & ": SYSTEM DEFAULT")
        Dim n As Integer
        For n = 2 To 30
            Dim a As String = DatSys(m_nDev).GetParamStr("Str_ProgName", n - 1)
            Cmb1.Items.Add(CStr(n) & ": " & a)
        Next
        TextBox1.Text = Trim(m_strDevProgName(m_nDev, 0))
        Cmb1.SelectedIndex = 0

    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        OKClick()
    End Sub
    Public Sub OKClick()
        ' Slot 1 (index 0) is the system default, so saving to it is refused before anything is
        ' sent.
        If Cmb1.SelectedIndex = 0 Then MessageBox.Show("Sys Default is Read-Only!") : Exit Sub

        Dim Lst As New ArrayList(), i As Integer
        For i = 0 To 4 : Lst.Add(-1) : Next i
        ' Lst holds five address parts, each starting at -1; this sets the device and zeroes card,
        ' channel and cluster, and the loop below then sets the cluster for each character.
        Lst(idxDEVICE) = m_nDev : Lst(idxCARD) = 0 : Lst(idxCHANNEL) = 0 : Lst(idxCLUSTER) = 0
        TextBox1.Text = Trim(TextBox1.Text)
        Dim strA As String = TextBox1.Text
        ' A name shorter than 12 gets spaces added from its length up to 12 inclusive; for
        ' example, 5 characters give i = 5 to 12, which adds 8 spaces and makes 13 characters.
        If Len(TextBox1.Text) < 12 Then
            strA = TextBox1.Text
            For i = Len(TextBox1.Text) To 12
                strA &= " "
            Next i
        End If
        strA = sys.StrEncode(strA, nProgramNameLen)
        ' Twelve character positions are written to clusters 1 to 12, with spaces for positions
        ' past the encoded string. The device gets each zero-based position and the character code
        ' minus one.
        For i = 1 To 12
            Lst(idxCLUSTER) = i
            Dim n As Char
            If i <= strA.Length Then n = CChar(Mid(strA, i, 1)) Else n = " "c
            DatSet("Str_ProgName", Lst, AscW(n))
            SendProgName(m_nDev, i - 1, AscW(Mid(strA, i, 1)) - 1)
        Next i
        ' The store command follows the twelve name characters, and the upsync then refreshes the
        ' device data.
        SendProgStore(m_nDev, Cmb1.SelectedIndex)
        WndStatus(0, "Saving Program...")
        UpSync(m_nDev) : UpsyncDone(m_nDev) = False
        LastLoad = "Last Load: " & Cmb1.SelectedIndex + 1 & ": " & Mid(TextBox1.Text, 1, 12)
        ' Saving to XML happens only when the check box is ticked.
        If CheckBox1.Checked Then XmlDatSave(m_nDev)
        Me.Close()
    End Sub
    Private Sub ProgSave_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    End Sub
    Private Sub ProgSave_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        SaveOpen = False
    End Sub
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Pressing Enter in the name box saves, just as the OK button does.
        If e.KeyChar = ControlChars.Cr Then
            OKClick()
        End If
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
    End Sub

    Private Sub Cmb1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb1.SelectedIndexChanged
        ' Choosing a slot loads its stored name into the box, so OKClick saves that name back
        ' unless the user edits it.
        TextBox1.Text = Trim(DatSys(m_nDev).GetParamStr("Str_ProgName", Cmb1.SelectedIndex))
    End Sub
End Class

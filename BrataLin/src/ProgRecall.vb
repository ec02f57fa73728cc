''' <summary>
''' Lets the user pick one of 30 preset slots for the current device and sends a recall command for
''' it. Loading fills the combo box so that each item's index is the slot number minus one.
''' RecallOpen stays True from load until the form closes. Confirming sends the recall, sets
''' LoadingPreset, clears the device's UpsyncDone flag and records the last-load text.
''' </summary>
Public Class ProgRecall

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub ProgRecall_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = "Load Preset - " & m_strDevName(m_nDev)
        ' Falls back to a numbered title from the form's Tag only when the whole title is empty.
        If Me.Text = "" Then Me.Text = "Device " & Me.Tag + 1

        Me.Top = MDITop
        RecallOpen = True

        Cmb1.Items.Remove(0)
        Cmb1.Items.Add(CStr(1) & ": SYSTEM DEFAULT")
        Dim n As Integer
        For n = 2 To 30
            ' Slot n reads stored name n-1, so combo index i matches name index i; for example,
            ' item "5: …" sits at index 4 and uses name 4.
            Dim a As String = DatSys(m_nDev).GetParamStr("Str_ProgName", n - 1)
            Cmb1.Items.Add(CStr(n) & ": " & a)
        Next
        Cmb1.SelectedIndex = 0

    End Sub
    Private Sub ProgRecall_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        RecallOpen = False
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        SendProgRecall(m_nDev, Cmb1.SelectedIndex)
        LoadingPreset = 10
        SendUsrMessage("Loading Preset...")
        UpsyncDone(m_nDev) = False
        ' Index 0 has no stored name, so its last-load text is fixed; for any other index the
        ' shown slot number is the index plus one.
        If Cmb1.SelectedIndex = 0 Then
            LastLoad = "Last Load: " & 1 & ": System Default"
        Else
            LastLoad = "Last Load: " & Cmb1.SelectedIndex + 1 & ": " & DatSys(m_nDev).GetParamStr("Str_ProgName", Cmb1.SelectedIndex)
        End If
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class

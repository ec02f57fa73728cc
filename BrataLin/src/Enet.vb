''' <summary>
''' The current device's network settings, EnetSetupVal(m_nDev, 0..11): IP address (0 to 3),
''' subnet mask (4 to 7) and gateway (8 to 11), one byte each.
''' </summary>
Public Class Enet

    Private Sub Enet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim r As Integer
        If m_bLiveMode = 1 And m_bComOnline(m_nDev) = 1 Then
            ReadEnetSetup(m_nDev)
            ' The comm timer parses the replies into EnetSetupVal meanwhile.
            WaitForReplies()
        End If
        For r = 0 To 2
            GetTextHandle(r).Text = EnetSetupVal(m_nDev, r * 4) & "." & EnetSetupVal(m_nDev, r * 4 + 1) & "." & EnetSetupVal(m_nDev, r * 4 + 2) & "." & EnetSetupVal(m_nDev, r * 4 + 3)
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim v(11) As Integer, s() As String, b As Byte, r, i As Integer
        For r = 0 To 2
            s = Split(GetTextHandle(r).Text, ".")
            If UBound(s) <> 3 Then GoTo Bad
            For i = 0 To 3
                If Not Byte.TryParse(s(i), b) Then GoTo Bad
                v(r * 4 + i) = b
            Next
        Next
        ' Only changed bytes are stored and sent.
        For i = 0 To 11
            If v(i) <> EnetSetupVal(m_nDev, i) Then
                EnetSetupVal(m_nDev, i) = v(i)
                If m_bLiveMode = 1 And m_bComOnline(m_nDev) = 1 Then SendEnetSetup(m_nDev, i, v(i))
            End If
        Next
        Me.Close()
        Exit Sub
Bad:    MsgBox("Please enter each address as four numbers from 0 to 255, separated by dots")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Function GetTextHandle(ByVal n As Integer) As TextBox
        Return Choose(n + 1, TextBox1, TextBox2, TextBox3)
    End Function

End Class

''' <summary>
''' Digital IO 1 to 8 on (1) or off (0) of the current device, held in DigitalIOVal(m_nDev, 0..7).
''' </summary>
Public Class DigitalIO

    Private Sub DigitalIO_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        If m_bLiveMode = 1 And m_bComOnline(m_nDev) = 1 Then
            ReadDigitalIO(m_nDev)
            ' The comm timer parses the replies into DigitalIOVal meanwhile.
            WaitForReplies()
        End If
        For i = 0 To 7
            GetCheckHandle(i).Checked = (DigitalIOVal(m_nDev, i) = 1)
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i As Integer
        For i = 0 To 7
            ' Only changed values are stored and sent.
            If GetCheckHandle(i).Checked <> (DigitalIOVal(m_nDev, i) = 1) Then
                DigitalIOVal(m_nDev, i) = IIf(GetCheckHandle(i).Checked, 1, 0)
                If m_bLiveMode = 1 And m_bComOnline(m_nDev) = 1 Then SendDigitalIO(m_nDev, i, DigitalIOVal(m_nDev, i))
            End If
        Next
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Function GetCheckHandle(ByVal n As Integer) As CheckBox
        Return Choose(n + 1, CheckBox1, CheckBox2, CheckBox3, CheckBox4, CheckBox5, CheckBox6, CheckBox7, CheckBox8)
    End Function

End Class

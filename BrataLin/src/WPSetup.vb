''' <summary>
''' The current device's two wall panel settings, WPSetupVal(m_nDev, 0..1).
''' </summary>
Public Class WPSetup

    Private Sub WPSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If m_bLiveMode = 1 And m_bComOnline(m_nDev) = 1 Then
            ReadWPSetup(m_nDev)
            ' The comm timer parses the replies into WPSetupVal meanwhile.
            WaitForReplies()
        End If
        TextBox1.Text = WPSetupVal(m_nDev, 0)
        TextBox2.Text = WPSetupVal(m_nDev, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim v(1) As Integer, i As Integer
        If Not (Integer.TryParse(TextBox1.Text, v(0)) And Integer.TryParse(TextBox2.Text, v(1))) Then
            MsgBox("Please enter whole numbers")
            Exit Sub
        End If
        ' Only changed values are stored and sent.
        For i = 0 To 1
            If v(i) <> WPSetupVal(m_nDev, i) Then
                WPSetupVal(m_nDev, i) = v(i)
                If m_bLiveMode = 1 And m_bComOnline(m_nDev) = 1 Then SendWPSetup(m_nDev, i, v(i))
            End If
        Next
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class

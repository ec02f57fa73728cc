''' <summary>
''' Sends the current device a new device number; item n of the list (0 to 15) is Device n + 1.
''' </summary>
Public Class SetDevice

    Private Sub SetDevice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBox1.SelectedIndex = m_nDev
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If m_bLiveMode = 1 And m_bComOnline(m_nDev) = 1 Then SendDeviceNum(m_nDev, ComboBox1.SelectedIndex)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class

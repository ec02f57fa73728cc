''' <summary>
''' Picks CommBaudRate, which InitPort and the Setup COM check use when they next open a port.
''' </summary>
Public Class BaudRate

    Private Sub BaudRate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBox1.SelectedItem = CStr(CommBaudRate)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ComboBox1.SelectedIndex >= 0 Then CommBaudRate = CInt(ComboBox1.SelectedItem)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class

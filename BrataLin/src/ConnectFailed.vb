''' <summary>
''' Shown by Form1 after a live connect is refused or times out. Form1 waits while CFOpen is True and then
''' goes back to Setup.
''' </summary>
Public Class ConnectFailed

    Private Sub ConnectFailed_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CFOpen = True
    End Sub

    Private Sub ConnectFailed_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        CFOpen = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class

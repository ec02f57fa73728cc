''' <summary>
''' Shows the program's version in a label, and clears the flag that blocks a second About window
''' when the form closes.
''' </summary>
Public Class About

    Private Sub About_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label2.Text = "Version " & Module1.strVersion
    End Sub

    Private Sub About_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Form1 opens no second About while AboutOpen is set.
        AboutOpen = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closing here still raises FormClosed, so AboutOpen is reset on this path as well.
        Me.Close()
    End Sub

End Class

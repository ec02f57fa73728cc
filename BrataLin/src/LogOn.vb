' Collects a password into m_strUserPassword(0) from the button or the Enter key, then closes the
' form. Closing clears BrataLin.LogOnOpen and calls LaunchMain(m_nDev), so the password is stored
' before that call.
Option Explicit On
Option Strict On

Public Class LogOn
    Private Sub LogOn_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        BrataLin.LogOnOpen = False
        ' Runs on any close, including the title-bar close box, and in that case the password slot
        ' keeps its previous value.
        LaunchMain(m_nDev)
    End Sub
    Private Sub LogOn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BrataLin.LogOnOpen = True
        Text = "Logging On Required"
        Me.Focus()
        TextBox1.Focus()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        m_strUserPassword(0) = TextBox1.Text
        Me.Close()

    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = CChar(Chr(13).ToString) Then
            m_strUserPassword(0) = TextBox1.Text
            Me.Close()
        End If
    End Sub
End Class

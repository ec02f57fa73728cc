''' <summary>
''' Help form; its labels and layout are built in InitializeComponent.
''' </summary>
Public Class USBHelp

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub

End Class

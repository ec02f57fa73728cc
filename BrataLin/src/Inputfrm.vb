''' <summary>
''' Names the eight output groups. Group n (0 to 7) is GroupName(n) and link slot n + 81;
''' NewMixer's ShowOutGroups rebuilds the output strips' group lists from GroupName afterwards.
''' </summary>
Public Class Inputfrm

    Private Sub Inputfrm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        For i = 0 To 7
            ' Names read from a file are padded with null characters.
            GroupName(i) = Replace(m_strLinkName(i + 81) & "", vbNullChar, "")
            GetTextHandle(i).Text = GroupName(i)
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i As Integer
        ' The strips pick a group by its place in the list, so names must run unbroken from the top.
        For i = 1 To 7
            If GetTextHandle(i).Text <> "" And GetTextHandle(i - 1).Text = "" Then
                MsgBox("Please fill in groups starting with the first one")
                Exit Sub
            End If
        Next
        For i = 0 To 7
            GroupName(i) = GetTextHandle(i).Text
            m_strLinkName(i + 81) = GroupName(i)
        Next
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Function GetTextHandle(ByVal n As Integer) As TextBox
        Return Choose(n + 1, TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox8)
    End Function

End Class

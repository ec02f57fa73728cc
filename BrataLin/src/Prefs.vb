''' <summary>
''' Lets the user pick delay, bandwidth and temperature units and enter a temperature, writing each
''' choice straight into the shared settings m_nUnitDelay, m_nUnitBW, m_nUnitTemp and m_nTemp. Load
''' lights one button per group from the current settings, and each click lights its own button and
''' dims the others in its group. m_nTemp is kept in Celsius and shown converted when Fahrenheit is
''' chosen. The text box updates it on every edit and checks its range on Enter. Button8 and Button9
''' both only close the form, and closing clears PreferencesOpen.
''' </summary>
Public Class Prefs
    Dim ButtonOn As Color = Color.LightGreen
    Dim ButtonOff As Color = Color.Silver
    ' The last temperature accepted, in Celsius, which an out-of-range entry restores.
    Dim LastTemp As Single

    Private Sub Prefs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = MDITop
        Button1.BackColor = ButtonOff
        Button2.BackColor = ButtonOff
        Button3.BackColor = ButtonOff
        Button4.BackColor = ButtonOff
        Button5.BackColor = ButtonOff
        Button6.BackColor = ButtonOff
        Button7.BackColor = ButtonOff

        ' For delay, 0 lights Button1, 1 lights Button2 and any other value lights Button3.
        If (m_nUnitDelay = 0) Then
            Button1.BackColor = ButtonOn
        ElseIf (m_nUnitDelay = 1) Then
            Button2.BackColor = ButtonOn
        Else
            Button3.BackColor = ButtonOn
        End If

        ' Button5 stands for bandwidth unit 0 and Button4 for any other value.
        If (m_nUnitBW = 0) Then
            Button5.BackColor = ButtonOn
        Else
            Button4.BackColor = ButtonOn
        End If

        ' Button7 is Celsius (0) and Button6 is Fahrenheit (any other value).
        If (m_nUnitTemp = 0) Then
            Button7.BackColor = ButtonOn
        Else
            Button6.BackColor = ButtonOn
        End If

        ' Setting the text fires TextChanged, which converts back: 20 Celsius shows as 68, and
        ' (68-32)*5/9 returns 20.
        If (m_nUnitTemp = 0) Then
            TextBox1.Text = (m_nTemp)
        Else
            TextBox1.Text = ((m_nTemp * 9 / 5) + 32)
        End If
        LastTemp = m_nTemp
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        m_nUnitDelay = 0
        sender.backcolor = ButtonOn
        Button2.BackColor = ButtonOff
        Button3.BackColor = ButtonOff
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        m_nUnitDelay = 1
        sender.backcolor = ButtonOn
        Button1.BackColor = ButtonOff
        Button3.BackColor = ButtonOff
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        m_nUnitDelay = 2
        sender.backcolor = ButtonOn
        Button1.BackColor = ButtonOff
        Button2.BackColor = ButtonOff
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        m_nUnitBW = 0
        sender.backcolor = ButtonOn
        Button4.BackColor = ButtonOff
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        m_nUnitBW = 1
        sender.backcolor = ButtonOn
        Button5.BackColor = ButtonOff
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' This acts only when switching from Fahrenheit, so a second click does not convert the
        ' shown value again.
        If (m_nUnitTemp = 1) Then
            m_nUnitTemp = 0
            sender.backcolor = ButtonOn
            Button6.BackColor = ButtonOff
            TextBox1.Text = (m_nTemp)
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If (m_nUnitTemp = 0) Then
            m_nUnitTemp = 1
            sender.backcolor = ButtonOn
            Button7.BackColor = ButtonOff
            TextBox1.Text = ((m_nTemp * 9 / 5) + 32)
        End If
    End Sub

    ''' <summary>
    ''' This runs on every edit, including text set in code, so m_nTemp follows the box even before
    ''' Enter is pressed.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If (m_nUnitTemp = 0) Then
            m_nTemp = Val(TextBox1.Text)
        Else
            m_nTemp = ((Val(TextBox1.Text) - 32) * 5 / 9)
        End If
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        Dim Validate As Integer
        If (e.KeyChar = ChrW(13)) Then
            ' CInt rounds to a whole degree, so 22.6 is kept as 23. Val reads empty or non-numeric
            ' text as 0.
            Validate = CInt(Val(TextBox1.Text))
            If (m_nUnitTemp = 0) Then
                ' 0 to 50 Celsius and 32 to 122 Fahrenheit are the same range (50*9/5+32 = 122).
                ' Restoring the text from LastTemp also restores m_nTemp through TextChanged.
                If (Validate < 0 Or Validate > 50) Then
                    MsgBox("Temperature out of range")
                    TextBox1.Text = (LastTemp)
                    Exit Sub
                End If
            Else
                If (Validate < 32 Or Validate > 122) Then
                    MsgBox("Temperature out of range")
                    TextBox1.Text = ((LastTemp * 9 / 5) + 32)
                    Exit Sub
                End If
            End If
            If (m_nUnitTemp = 0) Then
                m_nTemp = Validate
            Else
                ' A Fahrenheit entry is stored converted: 100 gives (100-32)*5/9, about 37.8.
                m_nTemp = ((Validate - 32) * 5 / 9)
            End If
            ' An accepted value becomes the fallback for the next out-of-range entry.
            LastTemp = m_nTemp
        End If
    End Sub

    Private Sub Prefs_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        PreferencesOpen = False
    End Sub

    ''' <summary>
    ''' Neither close button reverts anything, because each setting was written as it changed.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Me.Close()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

End Class

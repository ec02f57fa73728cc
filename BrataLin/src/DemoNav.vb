Option Explicit On
Public Class DemoNav

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click
        'Multiply buttons (NAV240, NAV360, NAV480, NAV4802, NAV8802) the selected one 
        'is provided in the sender's tag value which is translated into number of inputs
        'and outputs, as well as a text name, which is hard coded here as it represents
        'reality and is not likely to change because once produced it is set in concrete!

        Select Case sender.tag
            ' The designer stores Tag as the strings "0" to "4", and the late-bound Select
            ' converts them to numbers. A tag outside that range matches no case and leaves the
            ' counts and name unchanged.
            Case 0 'NAV240
                InChCount(0) = 2 : OutChCount(0) = 4 : m_strProductName(m_nDev) = "NAV240"
            Case 1 'NAV360
                InChCount(0) = 3 : OutChCount(0) = 6 : m_strProductName(m_nDev) = "NAV360"
            Case 2 'NAV480
                InChCount(0) = 4 : OutChCount(0) = 8 : m_strProductName(m_nDev) = "NAV480"
            Case 3 'NAV4802
                InChCount(0) = 4 : OutChCount(0) = 8 : m_strProductName(m_nDev) = "NAV4802"
            Case 4 'NAV8802
                InChCount(0) = 8 : OutChCount(0) = 8 : m_strProductName(m_nDev) = "NAV8802"
        End Select
        ' The form closes on every click, whether or not a case matched.
        Me.Close()
    End Sub

    Private Sub DemoNav_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        DemoNavOpen = False
    End Sub

    Private Sub DemoNav_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Does not like using startup forms location with Hide/Show operations.
        'This code figures out how to center the form on screen.
        Dim intHalfScreenHeight, intHalfScreenWidth As Double
        intHalfScreenHeight = Screen.PrimaryScreen.Bounds.Height / 2 : intHalfScreenWidth = Screen.PrimaryScreen.Bounds.Width / 2
        ' This centres on the whole primary screen, taskbar included. For example, a 1920 wide
        ' screen and a 340 wide form give Left = 960 - 170 = 790.
        Me.Left = CInt(intHalfScreenWidth - Me.Width / 2)
        Me.Top = CInt(intHalfScreenHeight - Me.Height / 2)
    End Sub
End Class

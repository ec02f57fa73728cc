''' <summary>
''' A start-up window that lets the user choose design or live mode through two image buttons.
''' Clicking one sets m_bLiveMode (0 for design, 1 for live) and closes the window. Disposal clears
''' WelcomeOpen. Each button shows its background image while pressed and restores its normal image
''' on release.
''' </summary>
Public Class Welcome

    Private Sub Design_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Design.Click
        ' Click fires after MouseUp has restored the image, so this shows the pressed look again
        ' before closing.
        Design.Image = Design.BackgroundImage
        m_bLiveMode = 0
        Me.Close()
    End Sub

    Private Sub Welcome_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        WelcomeOpen = False
    End Sub

    Private Sub Welcome_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim screenBounds As Rectangle = Screen.PrimaryScreen.Bounds
        ' Centres on the primary screen, e.g. a 1920-wide screen and 400-wide form give Left =
        ' 760.
        Me.Left = (screenBounds.Width / 2) - (Me.Width / 2)
        Me.Top = (screenBounds.Height / 2) - (Me.Height / 2)
    End Sub

    ''' <summary>
    ''' Holds Design's normal image between MouseDown and MouseUp.
    ''' </summary>
    Dim tempdesignimg As New PictureBox
    Private Sub Design_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Design.MouseDown
        tempdesignimg.Image = Design.Image
        Design.Image = Design.BackgroundImage
    End Sub

    Private Sub Design_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Design.MouseUp
        Design.Image = tempdesignimg.Image
    End Sub

    Private Sub Live_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Live.Click
        m_bLiveMode = 1
        Me.Close()
    End Sub

    Dim templiveimg As New PictureBox
    Private Sub Live_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Live.MouseDown
        templiveimg.Image = Live.Image
        Live.Image = Live.BackgroundImage
    End Sub

    Private Sub Live_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Live.MouseUp
        Live.Image = templiveimg.Image
    End Sub

End Class

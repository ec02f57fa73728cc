' On load, places the main screen at BrataLin.Form1's top-left corner, then calls LaunchNewMixer.
Option Explicit On
Option Strict On

Public Class MainScreen
    Private Sub MainScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Left = BrataLin.Form1.Left
        Me.Top = BrataLin.Form1.Top
        LaunchNewMixer()


    End Sub

    Public Sub LaunchNewMixer()


    End Sub


End Class

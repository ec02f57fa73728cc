<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Compressor
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button8 As System.Windows.Forms.Label
    Friend WithEvents Button15 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Label
    Friend WithEvents Button13 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Label
    Friend WithEvents Button17 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Threshlbl As System.Windows.Forms.TextBox
    Friend WithEvents Ratiolbl As System.Windows.Forms.TextBox
    Friend WithEvents Rellbl As System.Windows.Forms.TextBox
    Friend WithEvents Attacklbl As System.Windows.Forms.TextBox
    Friend WithEvents RawGR As System.Windows.Forms.Label
    Friend WithEvents MtrVal As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents BypassBtn As System.Windows.Forms.PictureBox
    Friend WithEvents Swatch8 As System.Windows.Forms.PictureBox
    Friend WithEvents Swatch4 As System.Windows.Forms.PictureBox
    Friend WithEvents Swatch6 As System.Windows.Forms.PictureBox
    Friend WithEvents Swatch2 As System.Windows.Forms.PictureBox
    Friend WithEvents Swatch7 As System.Windows.Forms.PictureBox
    Friend WithEvents Swatch3 As System.Windows.Forms.PictureBox
    Friend WithEvents Swatch5 As System.Windows.Forms.PictureBox
    Friend WithEvents Swatch1 As System.Windows.Forms.PictureBox
    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RatioFad As BrataLin.Fader
    Friend WithEvents RelFad As BrataLin.Fader
    Friend WithEvents AttackFad As BrataLin.Fader
    Friend WithEvents ThreshFad As BrataLin.Fader
    Friend WithEvents UpdateTimer As System.Timers.Timer
    Friend WithEvents RelX As System.Windows.Forms.Label

End Class

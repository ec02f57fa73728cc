' A partial Windows Forms class that holds the form's private state, its fixed layout positions,
' and its WithEvents control fields. No methods are declared here. The derived layout constants
' build on the base constants declared just above them.
Partial Public Class Compressor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' View(15) gives an upper bound, not a length, so this array has sixteen flags, indexes 0
    ''' through 15.
    ''' </summary>
    Private View(15) As Boolean
    Private InComp As Boolean
    ''' <summary>
    ''' ColorArray(7) holds eight colors, at indexes 0 through 7.
    ''' </summary>
    Private ColorArray(7) As Color
    Private TypeBackColorOff As Color
    Private ButtonColorOff As Color
    Private ButtonColorOn1 As Color
    Private ButtonColorOn2 As Color
    Private ButtonColorOn3 As Color
    Private ButtonColorOn4 As Color
    Private ButtonColorOn5 As Color
    Private ButtonColorOn6 As Color
    Private ButtonColorOn7 As Color
    Private ButtonColorOn8 As Color
    ''' <summary>
    ''' Declared As Object, so calls made through TempButton are late-bound and are checked only at
    ''' run time.
    ''' </summary>
    Public TempButton As Object
    Public CompBPON As Boolean
    Private ControlDown As Boolean

    ''' <summary>
    ''' These layout values are compile-time constants. The expressions below that derive other
    ''' positions from them are also worked out at compile time.
    ''' </summary>
    Private Const nChY As Integer = 250
    Private Const nEndX As Integer = 340
    Private Const nGap As Integer = 4
    Private Const nFaderWidth As Integer = 150
    Private Const nTextWidth As Integer = 80
    Private Const nBtnHeight As Integer = 20
    Private Const nTextHeight As Integer = 20
    Private Const nStrHeight As Integer = 20
    Private Const nShuttleHeight As Integer = 40
    Private Const nBlockX As Integer = 8
    Private Const nChBtnY As Integer = 254
    ''' <summary>
    ''' nStrHeaderY comes to 250 + 20 + 8 = 278. That makes nBlockY 278 + 20 = 298, one string
    ''' height below the header row.
    ''' </summary>
    Private Const nStrHeaderY As Integer = nChY + nStrHeight + 8
    Private Const nBlockY As Integer = nStrHeaderY + nStrHeight
    Private Const nShuttleY As Integer = 322
    ''' <summary>
    ''' nBypassY comes to 322 + 40 + 4 = 366. A row of nBtnHeight 20 placed there ends at 386, which
    ''' is inside nEndY of 390.
    ''' </summary>
    Private Const nBypassY As Integer = nShuttleY + nShuttleHeight + 4
    Private Const nEndY As Integer = 390
    ''' <summary>
    ''' Rectangle is a structure, so cRectGraph and cRectPlot hold their default value until they
    ''' are assigned.
    ''' </summary>
    Private cRectGraph As Rectangle
    Private Const nPlotIntervalX As Integer = 48
    Private Const nPlotIntervalY As Integer = 36
    Private cRectPlot As Rectangle
    Private MyName As String
    ''' <summary>
    ''' ChanName is declared without bounds, so it is Nothing until an array is assigned to it, and
    ''' indexing it before then throws.
    ''' </summary>
    Private ChanName() As String

    ''' <summary>
    ''' WithEvents lets Handles clauses in other parts of this class bind to these controls' events.
    ''' </summary>
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbPreset As System.Windows.Forms.ComboBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnRevert As System.Windows.Forms.Button
    Friend WithEvents fbypon As System.Windows.Forms.PictureBox
    Friend WithEvents fbypoff As System.Windows.Forms.PictureBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CompPlot As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GRbox As System.Windows.Forms.Label
    Friend WithEvents Meter1 As BrataLin.Meter
    Friend WithEvents InputUp As System.Windows.Forms.PictureBox
    Friend WithEvents InputDown As System.Windows.Forms.PictureBox
    Friend WithEvents OutUp As System.Windows.Forms.PictureBox
    Friend WithEvents OutDown As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' IV1 to IV8 and OV1 to OV8 are two sets of eight labels. They are declared out of numeric
    ''' order.
    ''' </summary>
    Friend WithEvents IV1 As System.Windows.Forms.Label
    Friend WithEvents IV8 As System.Windows.Forms.Label
    Friend WithEvents IV4 As System.Windows.Forms.Label
    Friend WithEvents IV6 As System.Windows.Forms.Label
    Friend WithEvents IV2 As System.Windows.Forms.Label
    Friend WithEvents IV7 As System.Windows.Forms.Label
    Friend WithEvents IV3 As System.Windows.Forms.Label
    Friend WithEvents IV5 As System.Windows.Forms.Label
    Friend WithEvents OV8 As System.Windows.Forms.Label
    Friend WithEvents OV4 As System.Windows.Forms.Label
    Friend WithEvents OV6 As System.Windows.Forms.Label
    Friend WithEvents OV2 As System.Windows.Forms.Label
    Friend WithEvents OV7 As System.Windows.Forms.Label
    Friend WithEvents OV3 As System.Windows.Forms.Label
    Friend WithEvents OV5 As System.Windows.Forms.Label
    Friend WithEvents OV1 As System.Windows.Forms.Label
    ''' <summary>
    ''' These ButtonN fields are typed as Label, so they expose Label members and events rather than
    ''' Button ones.
    ''' </summary>
    Friend WithEvents Button10 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Label
    Friend WithEvents Button14 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Label
    Friend WithEvents Button16 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Label

End Class

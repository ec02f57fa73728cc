' Windows Forms window class that sets its own size after designer setup, releases designer
' components on disposal, and declares the form-wide colors, plot limits, per-channel arrays,
' control geometry and mode flags shared across the partial class.
Partial Public Class Plot
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

#Region "Control settings"
    ''' <summary>
    ''' Designer controls are built first, so the 500 by 200 size set afterwards replaces any
    ''' designer size.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Size = New System.Drawing.Size(500, 200)
    End Sub
    ''' <summary>
    ''' Designer components are released only on explicit disposal, and base disposal still runs in
    ''' every case.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub


    Dim keydown As Boolean = False 'bug fix for implicit 0 after changing FB# at windows startup

    Dim CellBackColorOff As Color = Color.White
    Dim CellBackColorOn As Color = Color.Red
    Dim TypeBackColorOff As Color = Color.Gray
    Dim ButtonColorOff As Color = Color.Gray
    ''' <summary>
    ''' These bounds span 60 units, from -40 up to +20.
    ''' </summary>
    Dim EQPlotMin As Integer = -40
    Dim EQPlotMax As Integer = +20
    ''' <summary>
    ''' A VB bound of 8 declares nine elements, indices 0 through 8.
    ''' </summary>
    Dim ColorArray(8) As Color
    Dim View(8) As Boolean
    Dim ControlDown As Boolean = False
    Dim Loaded As Boolean = False
    Dim Updating As Boolean = True


#End Region
    Dim m_bPlotCh(8) As Boolean
    Dim m_cPtEQCtl(8) As Point
    Dim m_cPtXOverCtl(2) As Point
    ''' <summary>
    ''' This bound gives 33 rectangles, indices 0 through 32.
    ''' </summary>
    Dim rectEQCtl(32) As Rectangle
    Dim rectXCtl(2) As Rectangle
    ''' <summary>
    ''' ArrayList is untyped, so values read back need conversion.
    ''' </summary>
    Dim nPlotMag As New ArrayList
    Dim nPlotPhase As New ArrayList
    Dim nIO As Integer = 0
    Dim nCh As Integer = 0
    Dim nAux As Integer = 0
    Dim bGraphicEQ As Boolean = False
    Dim bXCtl As Boolean = False
    Dim nScreenHeight As Integer = 30
    Dim bEQCtl As Boolean = False
    Dim bEQCtlFreq As Boolean = False
    Dim bEQCtlBand As Boolean = False
    Dim bXCtlFreq As Boolean = False
    Dim bXCtlSlope As Boolean = False
    Dim bEQShelf As Boolean = False

    Dim bTimeOut As Boolean = False


End Class

' Declares the state of the plot form: its controls, layout constants and cached drawing values.
' The controls are declared WithEvents, so event handlers in other parts of this partial class can
' attach to them with Handles clauses. The layout constants form chains in which each column or
' row offset is the previous offset plus a width and a gap. A change to one width therefore means
' updating every offset after it by hand. Many working fields are typed Object, so calls made
' through them are bound late and are only checked when they run.
Partial Public Class Plot
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

	''' <summary>
	''' Assigning a new PictureBox to either of these WithEvents fields moves any Handles-bound
	''' handlers onto the new instance.
	''' </summary>
	Friend WithEvents Xbp1 As System.Windows.Forms.PictureBox
	Friend WithEvents Xbp2 As System.Windows.Forms.PictureBox

#End Region

#Region "Proprieta private"
	''' <summary>
	''' Like every Boolean field here, this starts as False until code sets it.
	''' </summary>
	Private FirstClick As Boolean
	''' <summary>
	''' Color is a structure, so each of the eight fields starts as Color.Empty rather than Nothing.
	''' The eight fields match nFBXNum.
	''' </summary>
	Private ButtonColorOn1 As Color
	Private ButtonColorOn2 As Color
	Private ButtonColorOn3 As Color
	Private ButtonColorOn4 As Color
	Private ButtonColorOn5 As Color
	Private ButtonColorOn6 As Color
	Private ButtonColorOn7 As Color
	Private ButtonColorOn8 As Color
	''' <summary>
	''' Being an Integer, this starts at zero, so index 0 is selected before anything assigns it.
	''' </summary>
	Private ActiveCell As Integer
	Private CellObj As Object
	''' <summary>
	''' Inside this class, the bare name Control resolves to this Integer field. Writing the Windows
	''' Forms type as System.Windows.Forms.Control avoids clashing with it.
	''' </summary>
	Private Control As Integer
	Private Drawn As Boolean
	''' <summary>
	''' These are typed Object, so any member accessed through them is resolved at run time. If the
	''' held object is not of the expected type, the error appears only when the line runs, not at
	''' compile time.
	''' </summary>
	Private TempFCell As Object
	Private TempDCell As Object
	Private TempWCell As Object
	Private TempTCell As Object
	Private TempNameButton As Object
	Private TempViewButton As Object
	Private TempTcmb As Object
	Private TempBPCell As Object


	''' <summary>
	''' These are the filter-block and crossover counterparts of the fields above and have the same
	''' late binding.
	''' </summary>
	Private TempFBXFCell As Object
	Private TempFBXDCell As Object
	Private TempFBXTCell As Object
	Private TempFBXTCmb As Object
	Private TempFBXWCell As Object
	Private TempXTCell As Object
	Private TempXTCmb As Object
	Private TempXSCell As Object
	Private TempXFCell As Object
	Private TempXBPCell As Object

	''' <summary>
	''' Eight matches the numbered control sets t1–t8, f1–f8, w1–w8, d1–d8, fbyp1–fbyp8 and
	''' FBXt1–FBXt8 declared below. Raising this value alone adds no controls.
	''' </summary>
	Private Const nFBXNum As Integer = 8
	''' <summary>
	''' The dB scale runs from 18 down to -30, a 48 dB span. With a 3 dB interval this gives 48 / 3
	''' = 16 steps, which is the same figure held in nPlotdBBlockY.
	''' </summary>
	Private Const nPlotdBMax As Integer = 18
	Private Const nPlotdBMin As Integer = -30
	Private Const nPlotdBInterval As Integer = 3
	''' <summary>
	''' Declared Double, so any expression that mixes it with the Integer constants is evaluated in
	''' floating point.
	''' </summary>
	Private Const nPlotdBBlockY As Double = 16
	Private Const nGap As Integer = 4
	Private Const nGraphX As Integer = 40
	Private Const nGraphY As Integer = 25
	Private Const nBtnHeight As Integer = 20
	Private Const nBtnPlotY As Integer = 4
	Private Const nBtnPlotSingleWidth As Integer = 50
	Private Const nBtnPlotWidth As Integer = 83
	Private Const nBtnChWidth As Integer = 96
	Private Const nBtnWidth As Integer = 60
	Private Const nFaderWidth As Integer = 150
	Private Const nTextWidth As Integer = 76
	Private Const nEQNumWidth As Integer = 20
	Private Const nXNameWidth As Integer = 68
	Private Const nStrHeight As Integer = 20
	Private Const nShuttleHeight As Integer = 40
	''' <summary>
	''' EQ columns chain from here: type at 8 + nEQNumWidth 20 = 28, then level, frequency and
	''' bandwidth each add nTextWidth 76 (104, 180, 256). The bypass at 336 is 256 + 76 + nGap 4.
	''' </summary>
	Private Const nEQBlockX As Integer = 8
	Private Const nEQTextTypeX As Integer = 28
	Private Const nEQTextLevelX As Integer = 104
	Private Const nEQTextFreqX As Integer = 180
	Private Const nEQTextBWX As Integer = 256
	Private Const nEQBtnBypassX As Integer = 336
	''' <summary>
	''' The crossover block starts at 404, which is the EQ bypass 336 + nBtnWidth 60 + 8. Type sits
	''' at 404 + nXNameWidth 68 = 472, frequency and slope follow in steps of 76 (548, 624), and the
	''' bypass is 624 + 76 + 4 = 704.
	''' </summary>
	Private Const nXBlockX As Integer = 404
	Private Const nXTextTypeX As Integer = 472
	Private Const nXTextFreqX As Integer = 548
	Private Const nXTextSlopeX As Integer = 624
	Private Const nXBtnBypassX As Integer = 704
	''' <summary>
	''' The rows also chain: the header is at nFrameY 28 + nGap 4 = 32, and blocks start at 32 +
	''' nStrHeight 20 = 52.
	''' </summary>
	Private Const nBtnChY As Integer = 4
	Private Const nFrameY As Integer = 28
	Private Const nStrHeaderY As Integer = 32
	Private Const nBlockY As Integer = 52
	Private Const nEQShuttleY As Integer = 216
	Private Const nXShuttleY As Integer = 96
	''' <summary>
	''' The filter block starts at the same 404 as the crossover block. Its type column is at 404 +
	''' nEQNumWidth 20 = 424, followed by steps of 76 to 500, 576 and 652. Its shuttle Y equals the
	''' EQ shuttle's 216, while the crossover shuttle sits at 96.
	''' </summary>
	Private Const nFBXBlockX As Integer = 404
	Private Const nFBXTextTypeX As Integer = 424
	Private Const nFBXTextLevelX As Integer = 500
	Private Const nFBXTextFreqX As Integer = 576
	Private Const nFBXTextBWX As Integer = 652
	Private Const nFBXShuttleY As Integer = 216

	Private m_cRectPlotWnd As Rectangle			' Plot 窗口的坐标和大小

	Private m_cSizeGraph As Size					' 图形的大小。

	''' <summary>
	''' This is the fixed height reserved for the control area. m_nControlY starts at zero until
	''' code computes where that area begins.
	''' </summary>
	Private Const nWndControlHeight As Integer = 345
	Private m_nControlY As Integer

	''' <summary>
	''' The minimum width of 792 leaves 28 beyond the crossover bypass column, which ends at 704 +
	''' 60 = 764.
	''' </summary>
	Private Const nGraphHeightMin As Integer = 200	' 图形的最小高度。
	Private Const nWndWidthMin As Integer = 792	' Plot 窗口的最小宽度。

	Private m_bPlotSingle As Boolean				' 是否只单通道画图。

	''' <summary>
	''' Starts False and stays so until code sets it.
	''' </summary>
	Private m_bTimeOut As Boolean					' 画图超时的标志。
#End Region

#Region "Proprieta pubbliche"

	': 主要用来缓存画图数据，以免重复计算。这是我用着方便改的。根据实际情况，也可以计算每个点计算后直接画，以提高响应速度。
	Private ptMouseDiff As Point					':响应鼠标事件的点差值
	Private rectPlot As Rectangle					':画图的范围
	Private OutShrink As Integer					':用来保存主窗口的调焦度 
#End Region

	''' <summary>
	''' Both start at zero until code assigns them.
	''' </summary>
	Private nWidthOct As Integer
	Private nNullY As Integer

	Friend WithEvents globalimg As System.Windows.Forms.PictureBox
	Friend WithEvents lockimg As System.Windows.Forms.PictureBox
	Friend WithEvents fbxbpimg As System.Windows.Forms.PictureBox
	Friend WithEvents readyimg As System.Windows.Forms.PictureBox
	Friend WithEvents resetimg As System.Windows.Forms.PictureBox
	Friend WithEvents setupimg As System.Windows.Forms.PictureBox
	Friend WithEvents eqbpimg As System.Windows.Forms.PictureBox
	Friend WithEvents HFader1 As Hfader
	Friend WithEvents outeq As System.Windows.Forms.PictureBox
	Friend WithEvents outeqon As System.Windows.Forms.PictureBox
	Friend WithEvents outeqoff As System.Windows.Forms.PictureBox
	Friend WithEvents CHT As System.Windows.Forms.TextBox
	Friend WithEvents CHS As System.Windows.Forms.TextBox
	Friend WithEvents CLS As System.Windows.Forms.TextBox
	Friend WithEvents CHF As System.Windows.Forms.TextBox
	Friend WithEvents CLF As System.Windows.Forms.TextBox
	Friend WithEvents CLT As System.Windows.Forms.TextBox
	Friend WithEvents cmbXTypeH As System.Windows.Forms.ComboBox
	Friend WithEvents cmbXTypeL As System.Windows.Forms.ComboBox
	Friend WithEvents Hfader2 As Hfader
	Friend WithEvents fbyp8 As System.Windows.Forms.PictureBox
	Friend WithEvents fbyp7 As System.Windows.Forms.PictureBox
	Friend WithEvents d8 As System.Windows.Forms.TextBox
	Friend WithEvents d7 As System.Windows.Forms.TextBox
	Friend WithEvents w8 As System.Windows.Forms.TextBox
	Friend WithEvents w7 As System.Windows.Forms.TextBox
	Friend WithEvents f8 As System.Windows.Forms.TextBox
	Friend WithEvents f7 As System.Windows.Forms.TextBox
	Friend WithEvents t8 As System.Windows.Forms.TextBox
	Friend WithEvents t7 As System.Windows.Forms.TextBox
	Friend WithEvents PlotBox As System.Windows.Forms.PictureBox
	Friend WithEvents cmbType8 As System.Windows.Forms.ComboBox
	Friend WithEvents cmbType7 As System.Windows.Forms.ComboBox
	Friend WithEvents cmbType6 As System.Windows.Forms.ComboBox
	Friend WithEvents cmbType5 As System.Windows.Forms.ComboBox
	Friend WithEvents cmbType4 As System.Windows.Forms.ComboBox
	Friend WithEvents cmbType3 As System.Windows.Forms.ComboBox

	''' <summary>
	''' Starts as Nothing until assigned.
	''' </summary>
	Private MyName As String

	Friend WithEvents ResetAll As PictureBox
	Friend WithEvents ZOOMOUT As PictureBox
	Friend WithEvents ZOOMIN As PictureBox
	''' <summary>
	''' Starts False until code sets it.
	''' </summary>
	Private FaderMouseDown As Boolean
	''' <summary>
	''' This is the designer's component container. Components added to it at design time are owned
	''' by it.
	''' </summary>
	Private components As System.ComponentModel.IContainer
	Friend WithEvents Button1 As Button
	Friend WithEvents fbypoff As System.Windows.Forms.PictureBox
	Friend WithEvents fbypon As System.Windows.Forms.PictureBox
	''' <summary>
	''' This is a System.Timers.Timer, not the Windows Forms timer. Unless SynchronizingObject is
	''' set, its Elapsed event is raised on a thread-pool thread, so handlers that touch these
	''' controls must marshal back with Invoke.
	''' </summary>
	Friend WithEvents UpdateTimer As System.Timers.Timer
	Friend WithEvents READYOFF As PictureBox
	Friend WithEvents BYPASSOFF As PictureBox
	Friend WithEvents RstDynOff As PictureBox
	Friend WithEvents LockOff As PictureBox
	Friend WithEvents GlobalOff As PictureBox
	''' <summary>
	''' Panel1 is declared separately from the three named section panels that follow.
	''' </summary>
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents Label14 As Label
	Friend WithEvents PanelEQ As System.Windows.Forms.Panel
	Friend WithEvents fbyp6 As System.Windows.Forms.PictureBox
	Friend WithEvents fbyp5 As System.Windows.Forms.PictureBox
	Friend WithEvents fbyp4 As System.Windows.Forms.PictureBox
	Friend WithEvents fbyp3 As System.Windows.Forms.PictureBox
	Friend WithEvents fbyp2 As System.Windows.Forms.PictureBox
	Friend WithEvents fbyp1 As System.Windows.Forms.PictureBox
	Friend WithEvents d6 As System.Windows.Forms.TextBox
	Friend WithEvents w6 As System.Windows.Forms.TextBox
	Friend WithEvents f6 As System.Windows.Forms.TextBox
	Friend WithEvents t6 As System.Windows.Forms.TextBox
	Friend WithEvents d5 As System.Windows.Forms.TextBox
	Friend WithEvents w5 As System.Windows.Forms.TextBox
	Friend WithEvents f5 As System.Windows.Forms.TextBox
	Friend WithEvents t5 As System.Windows.Forms.TextBox
	Friend WithEvents d4 As System.Windows.Forms.TextBox
	Friend WithEvents w4 As System.Windows.Forms.TextBox
	Friend WithEvents f4 As System.Windows.Forms.TextBox
	Friend WithEvents t4 As System.Windows.Forms.TextBox
	Friend WithEvents d3 As System.Windows.Forms.TextBox
	Friend WithEvents w3 As System.Windows.Forms.TextBox
	Friend WithEvents f3 As System.Windows.Forms.TextBox
	Friend WithEvents t3 As System.Windows.Forms.TextBox
	Friend WithEvents d2 As System.Windows.Forms.TextBox
	Friend WithEvents w2 As System.Windows.Forms.TextBox
	Friend WithEvents f2 As System.Windows.Forms.TextBox
	Friend WithEvents t2 As System.Windows.Forms.TextBox
	Friend WithEvents d1 As System.Windows.Forms.TextBox
	Friend WithEvents w1 As System.Windows.Forms.TextBox
	Friend WithEvents f1 As System.Windows.Forms.TextBox
	Friend WithEvents t1 As System.Windows.Forms.TextBox
	Friend WithEvents Label33 As System.Windows.Forms.Label
	Friend WithEvents Label28 As System.Windows.Forms.Label
	Friend WithEvents Label23 As System.Windows.Forms.Label
	Friend WithEvents Label18 As System.Windows.Forms.Label
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents PanelXover As System.Windows.Forms.Panel
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents PanelFBX As System.Windows.Forms.Panel
	Friend WithEvents GlobalBtn As System.Windows.Forms.PictureBox
	Friend WithEvents LockBtn As System.Windows.Forms.PictureBox
	Friend WithEvents RstDynBtn As System.Windows.Forms.PictureBox
	Friend WithEvents BPButton As System.Windows.Forms.PictureBox
	Friend WithEvents ReadyBtn As System.Windows.Forms.PictureBox
	Friend WithEvents SetupBtn As System.Windows.Forms.PictureBox
	''' <summary>
	''' The FBXt text boxes are numbered 1 to 8, matching nFBXNum, alongside the t, f, w and d sets.
	''' </summary>
	Friend WithEvents FBXt8 As System.Windows.Forms.TextBox
	Friend WithEvents FBXt7 As System.Windows.Forms.TextBox
	Friend WithEvents FBXt6 As System.Windows.Forms.TextBox
	Friend WithEvents FBXt5 As System.Windows.Forms.TextBox
	Friend WithEvents FBXt4 As System.Windows.Forms.TextBox
	Friend WithEvents FBXt3 As System.Windows.Forms.TextBox
	Friend WithEvents FBXt2 As System.Windows.Forms.TextBox
	Friend WithEvents FBXt1 As System.Windows.Forms.TextBox
	Friend WithEvents Label74 As System.Windows.Forms.Label
	Friend WithEvents Label79 As System.Windows.Forms.Label
	Friend WithEvents Label40 As System.Windows.Forms.Label
	Friend WithEvents Label45 As System.Windows.Forms.Label
	Friend WithEvents Label50 As System.Windows.Forms.Label
	Friend WithEvents Label55 As System.Windows.Forms.Label
	Friend WithEvents Label60 As System.Windows.Forms.Label
	Friend WithEvents Label65 As System.Windows.Forms.Label
	Friend WithEvents Label67 As System.Windows.Forms.Label
	Friend WithEvents Label68 As System.Windows.Forms.Label
	Friend WithEvents Label69 As System.Windows.Forms.Label
	Friend WithEvents Label70 As System.Windows.Forms.Label
	Friend WithEvents Label36 As System.Windows.Forms.Label
	Friend WithEvents Label35 As System.Windows.Forms.Label
	''' <summary>
	''' ControlPanel and Panel2 close the declarations. Like every field above, they are Nothing
	''' until they are created and assigned.
	''' </summary>
	Friend WithEvents ControlPanel As System.Windows.Forms.Panel
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Panel2 As System.Windows.Forms.Panel

End Class

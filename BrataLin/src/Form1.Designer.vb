Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuCLOSE As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents CommTimer As System.Timers.Timer
    Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Stattxt As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents StatPanel As System.Windows.Forms.Panel
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem29 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem30 As System.Windows.Forms.MenuItem
    Friend WithEvents Dev1 As System.Windows.Forms.PictureBox
    Friend WithEvents dev2 As System.Windows.Forms.PictureBox
    Friend WithEvents dev3 As System.Windows.Forms.PictureBox
    Friend WithEvents dev4 As System.Windows.Forms.PictureBox
    Friend WithEvents dev8 As System.Windows.Forms.PictureBox
    Friend WithEvents dev7 As System.Windows.Forms.PictureBox
    Friend WithEvents dev6 As System.Windows.Forms.PictureBox
    Friend WithEvents dev5 As System.Windows.Forms.PictureBox
    Friend WithEvents dev12 As System.Windows.Forms.PictureBox
    Friend WithEvents dev11 As System.Windows.Forms.PictureBox
    Friend WithEvents dev10 As System.Windows.Forms.PictureBox
    Friend WithEvents dev9 As System.Windows.Forms.PictureBox
    Friend WithEvents dev16 As System.Windows.Forms.PictureBox
    Friend WithEvents dev15 As System.Windows.Forms.PictureBox
    Friend WithEvents dev14 As System.Windows.Forms.PictureBox
    Friend WithEvents dev13 As System.Windows.Forms.PictureBox
    Friend WithEvents DevLbl1 As System.Windows.Forms.Label
    Friend WithEvents devlbl2 As System.Windows.Forms.Label
    Friend WithEvents devlbl3 As System.Windows.Forms.Label
    Friend WithEvents devlbl4 As System.Windows.Forms.Label
    Friend WithEvents devlbl8 As System.Windows.Forms.Label
    Friend WithEvents devlbl7 As System.Windows.Forms.Label
    Friend WithEvents devlbl6 As System.Windows.Forms.Label
    Friend WithEvents devlbl5 As System.Windows.Forms.Label
    Friend WithEvents devlbl12 As System.Windows.Forms.Label
    Friend WithEvents devlbl11 As System.Windows.Forms.Label
    Friend WithEvents devlbl10 As System.Windows.Forms.Label
    Friend WithEvents devlbl9 As System.Windows.Forms.Label
    Friend WithEvents devlbl16 As System.Windows.Forms.Label
    Friend WithEvents devlbl15 As System.Windows.Forms.Label
    Friend WithEvents devlbl14 As System.Windows.Forms.Label
    Friend WithEvents devlbl13 As System.Windows.Forms.Label
    Friend WithEvents Devon As System.Windows.Forms.PictureBox
    Friend WithEvents devoff As System.Windows.Forms.PictureBox
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuOpen As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem31 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem32 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem33 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem34 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem35 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem22 As System.Windows.Forms.MenuItem
    Friend WithEvents ViewTimer As System.Windows.Forms.Timer
    Friend WithEvents MenuItem23 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDev1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDev2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDev3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDev4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDev5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDev6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDev7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDev8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDev9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDev10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDev11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDev12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDev13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDev14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDev15 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDev16 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem24 As System.Windows.Forms.MenuItem
    Friend WithEvents UploadTimer As System.Windows.Forms.Timer
    Friend WithEvents MenuItem25 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem26 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem27 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem28 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem36 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem37 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem38 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem39 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem40 As System.Windows.Forms.MenuItem
    Friend WithEvents EnetTimer As System.Windows.Forms.Timer
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents MenuItem41 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem42 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem43 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem44 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuOpen = New System.Windows.Forms.MenuItem
        Me.MenuCLOSE = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem35 = New System.Windows.Forms.MenuItem
        Me.MenuItem22 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem20 = New System.Windows.Forms.MenuItem
        Me.MenuItem21 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.MenuItem24 = New System.Windows.Forms.MenuItem
        Me.MenuItem23 = New System.Windows.Forms.MenuItem
        Me.MenuDev1 = New System.Windows.Forms.MenuItem
        Me.MenuDev2 = New System.Windows.Forms.MenuItem
        Me.MenuDev3 = New System.Windows.Forms.MenuItem
        Me.MenuDev4 = New System.Windows.Forms.MenuItem
        Me.MenuDev5 = New System.Windows.Forms.MenuItem
        Me.MenuDev6 = New System.Windows.Forms.MenuItem
        Me.MenuDev7 = New System.Windows.Forms.MenuItem
        Me.MenuDev8 = New System.Windows.Forms.MenuItem
        Me.MenuDev9 = New System.Windows.Forms.MenuItem
        Me.MenuDev10 = New System.Windows.Forms.MenuItem
        Me.MenuDev11 = New System.Windows.Forms.MenuItem
        Me.MenuDev12 = New System.Windows.Forms.MenuItem
        Me.MenuDev13 = New System.Windows.Forms.MenuItem
        Me.MenuDev14 = New System.Windows.Forms.MenuItem
        Me.MenuDev15 = New System.Windows.Forms.MenuItem
        Me.MenuDev16 = New System.Windows.Forms.MenuItem
        Me.MenuItem25 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem29 = New System.Windows.Forms.MenuItem
        Me.MenuItem30 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem33 = New System.Windows.Forms.MenuItem
        Me.MenuItem28 = New System.Windows.Forms.MenuItem
        Me.MenuItem36 = New System.Windows.Forms.MenuItem
        Me.MenuItem37 = New System.Windows.Forms.MenuItem
        Me.MenuItem38 = New System.Windows.Forms.MenuItem
        Me.MenuItem39 = New System.Windows.Forms.MenuItem
        Me.MenuItem40 = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.MenuItem17 = New System.Windows.Forms.MenuItem
        Me.MenuItem31 = New System.Windows.Forms.MenuItem
        Me.MenuItem32 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuItem18 = New System.Windows.Forms.MenuItem
        Me.MenuItem19 = New System.Windows.Forms.MenuItem
        Me.MenuItem43 = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.MenuItem34 = New System.Windows.Forms.MenuItem
        Me.MenuItem26 = New System.Windows.Forms.MenuItem
        Me.MenuItem27 = New System.Windows.Forms.MenuItem
        Me.MenuItem41 = New System.Windows.Forms.MenuItem
        Me.MenuItem42 = New System.Windows.Forms.MenuItem
        Me.CommTimer = New System.Timers.Timer
        Me.StatPanel = New System.Windows.Forms.Panel
        Me.devlbl16 = New System.Windows.Forms.Label
        Me.devlbl15 = New System.Windows.Forms.Label
        Me.devlbl14 = New System.Windows.Forms.Label
        Me.devlbl13 = New System.Windows.Forms.Label
        Me.devlbl12 = New System.Windows.Forms.Label
        Me.devlbl11 = New System.Windows.Forms.Label
        Me.devlbl10 = New System.Windows.Forms.Label
        Me.devlbl9 = New System.Windows.Forms.Label
        Me.devlbl8 = New System.Windows.Forms.Label
        Me.devlbl7 = New System.Windows.Forms.Label
        Me.devlbl6 = New System.Windows.Forms.Label
        Me.devlbl5 = New System.Windows.Forms.Label
        Me.devlbl4 = New System.Windows.Forms.Label
        Me.devlbl3 = New System.Windows.Forms.Label
        Me.devlbl2 = New System.Windows.Forms.Label
        Me.DevLbl1 = New System.Windows.Forms.Label
        Me.dev16 = New System.Windows.Forms.PictureBox
        Me.dev15 = New System.Windows.Forms.PictureBox
        Me.dev14 = New System.Windows.Forms.PictureBox
        Me.dev13 = New System.Windows.Forms.PictureBox
        Me.dev12 = New System.Windows.Forms.PictureBox
        Me.dev11 = New System.Windows.Forms.PictureBox
        Me.dev10 = New System.Windows.Forms.PictureBox
        Me.dev9 = New System.Windows.Forms.PictureBox
        Me.dev8 = New System.Windows.Forms.PictureBox
        Me.dev7 = New System.Windows.Forms.PictureBox
        Me.dev6 = New System.Windows.Forms.PictureBox
        Me.dev5 = New System.Windows.Forms.PictureBox
        Me.dev4 = New System.Windows.Forms.PictureBox
        Me.dev3 = New System.Windows.Forms.PictureBox
        Me.dev2 = New System.Windows.Forms.PictureBox
        Me.Dev1 = New System.Windows.Forms.PictureBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Stattxt = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ViewTimer = New System.Windows.Forms.Timer(Me.components)
        Me.UploadTimer = New System.Windows.Forms.Timer(Me.components)
        Me.devoff = New System.Windows.Forms.PictureBox
        Me.Devon = New System.Windows.Forms.PictureBox
        Me.EnetTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.MenuItem44 = New System.Windows.Forms.MenuItem
        CType(Me.CommTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatPanel.SuspendLayout()
        CType(Me.dev16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dev15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dev14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dev13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dev12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dev11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dev10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dev9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dev8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dev7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dev6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dev5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dev4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dev3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dev2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dev1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.devoff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Devon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem3, Me.MenuItem23, Me.MenuItem4, Me.MenuItem15, Me.MenuItem7, Me.MenuItem12, Me.MenuItem13})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuOpen, Me.MenuCLOSE, Me.MenuItem10, Me.MenuItem9, Me.MenuItem11, Me.MenuItem35, Me.MenuItem22})
        Me.MenuItem1.Text = "&File"
        '
        'MenuOpen
        '
        Me.MenuOpen.Index = 0
        Me.MenuOpen.Text = "&Open Navigator Settings File on PC"
        '
        'MenuCLOSE
        '
        Me.MenuCLOSE.Index = 1
        Me.MenuCLOSE.Text = "&Save Navigator Settings to PC"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 2
        Me.MenuItem10.Text = "Open Setup"
        Me.MenuItem10.Visible = False
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 3
        Me.MenuItem9.Text = "Save Setup"
        Me.MenuItem9.Visible = False
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 4
        Me.MenuItem11.Text = "New Setup"
        Me.MenuItem11.Visible = False
        '
        'MenuItem35
        '
        Me.MenuItem35.Index = 5
        Me.MenuItem35.Text = "Exit"
        '
        'MenuItem22
        '
        Me.MenuItem22.Index = 6
        Me.MenuItem22.Text = "View Data File"
        Me.MenuItem22.Visible = False
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem20, Me.MenuItem21, Me.MenuItem2, Me.MenuItem14, Me.MenuItem24})
        Me.MenuItem3.Text = "View"
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 0
        Me.MenuItem20.Text = "Mixer"
        Me.MenuItem20.Visible = False
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 1
        Me.MenuItem21.Text = "Matrix"
        Me.MenuItem21.Visible = False
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 2
        Me.MenuItem2.Text = "Data"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 3
        Me.MenuItem14.Text = "Routing Lines"
        Me.MenuItem14.Visible = False
        '
        'MenuItem24
        '
        Me.MenuItem24.Index = 4
        Me.MenuItem24.Text = "Offline Device Selection"
        Me.MenuItem24.Visible = False
        '
        'MenuItem23
        '
        Me.MenuItem23.Index = 2
        Me.MenuItem23.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuDev1, Me.MenuDev2, Me.MenuDev3, Me.MenuDev4, Me.MenuDev5, Me.MenuDev6, Me.MenuDev7, Me.MenuDev8, Me.MenuDev9, Me.MenuDev10, Me.MenuDev11, Me.MenuDev12, Me.MenuDev13, Me.MenuDev14, Me.MenuDev15, Me.MenuDev16, Me.MenuItem25})
        Me.MenuItem23.Text = "Device"
        '
        'MenuDev1
        '
        Me.MenuDev1.Index = 0
        Me.MenuDev1.Tag = "0"
        Me.MenuDev1.Text = "Device 1"
        '
        'MenuDev2
        '
        Me.MenuDev2.Index = 1
        Me.MenuDev2.Tag = "1"
        Me.MenuDev2.Text = "Device 2"
        Me.MenuDev2.Visible = False
        '
        'MenuDev3
        '
        Me.MenuDev3.Index = 2
        Me.MenuDev3.Tag = "2"
        Me.MenuDev3.Text = "Device 3"
        Me.MenuDev3.Visible = False
        '
        'MenuDev4
        '
        Me.MenuDev4.Index = 3
        Me.MenuDev4.Tag = "3"
        Me.MenuDev4.Text = "Device 4"
        Me.MenuDev4.Visible = False
        '
        'MenuDev5
        '
        Me.MenuDev5.Index = 4
        Me.MenuDev5.Tag = "4"
        Me.MenuDev5.Text = "Device 5"
        Me.MenuDev5.Visible = False
        '
        'MenuDev6
        '
        Me.MenuDev6.Index = 5
        Me.MenuDev6.Tag = "5"
        Me.MenuDev6.Text = "Device 6"
        Me.MenuDev6.Visible = False
        '
        'MenuDev7
        '
        Me.MenuDev7.Index = 6
        Me.MenuDev7.Tag = "6"
        Me.MenuDev7.Text = "Device 7"
        Me.MenuDev7.Visible = False
        '
        'MenuDev8
        '
        Me.MenuDev8.Index = 7
        Me.MenuDev8.Tag = "7"
        Me.MenuDev8.Text = "Device 8"
        Me.MenuDev8.Visible = False
        '
        'MenuDev9
        '
        Me.MenuDev9.Index = 8
        Me.MenuDev9.Tag = "8"
        Me.MenuDev9.Text = "Device 9"
        Me.MenuDev9.Visible = False
        '
        'MenuDev10
        '
        Me.MenuDev10.Index = 9
        Me.MenuDev10.Tag = "9"
        Me.MenuDev10.Text = "Device 10"
        Me.MenuDev10.Visible = False
        '
        'MenuDev11
        '
        Me.MenuDev11.Index = 10
        Me.MenuDev11.Tag = "10"
        Me.MenuDev11.Text = "Device 11"
        Me.MenuDev11.Visible = False
        '
        'MenuDev12
        '
        Me.MenuDev12.Index = 11
        Me.MenuDev12.Tag = "11"
        Me.MenuDev12.Text = "Device 12"
        Me.MenuDev12.Visible = False
        '
        'MenuDev13
        '
        Me.MenuDev13.Index = 12
        Me.MenuDev13.Tag = "12"
        Me.MenuDev13.Text = "Device 13"
        Me.MenuDev13.Visible = False
        '
        'MenuDev14
        '
        Me.MenuDev14.Index = 13
        Me.MenuDev14.Tag = "13"
        Me.MenuDev14.Text = "Device 14"
        Me.MenuDev14.Visible = False
        '
        'MenuDev15
        '
        Me.MenuDev15.Index = 14
        Me.MenuDev15.Tag = "14"
        Me.MenuDev15.Text = "Device 15"
        Me.MenuDev15.Visible = False
        '
        'MenuDev16
        '
        Me.MenuDev16.Index = 15
        Me.MenuDev16.Tag = "15"
        Me.MenuDev16.Text = "Device 16"
        Me.MenuDev16.Visible = False
        '
        'MenuItem25
        '
        Me.MenuItem25.Index = 16
        Me.MenuItem25.Text = "Select Device"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 3
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem5, Me.MenuItem6, Me.MenuItem29, Me.MenuItem30, Me.MenuItem8, Me.MenuItem33, Me.MenuItem28, Me.MenuItem36, Me.MenuItem37, Me.MenuItem38, Me.MenuItem39, Me.MenuItem40})
        Me.MenuItem4.Text = "Function"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 0
        Me.MenuItem5.Text = "Link"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 1
        Me.MenuItem6.Text = "Copy"
        '
        'MenuItem29
        '
        Me.MenuItem29.Index = 2
        Me.MenuItem29.Text = "Reset All"
        '
        'MenuItem30
        '
        Me.MenuItem30.Index = 3
        Me.MenuItem30.Text = "Security"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 4
        Me.MenuItem8.Text = "Device Name"
        '
        'MenuItem33
        '
        Me.MenuItem33.Index = 5
        Me.MenuItem33.Text = "Preferences"
        Me.MenuItem33.Visible = False
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 6
        Me.MenuItem28.Text = "Input Priority Manager"
        '
        'MenuItem36
        '
        Me.MenuItem36.Index = 7
        Me.MenuItem36.Text = "Mic Preamps"
        '
        'MenuItem37
        '
        Me.MenuItem37.Index = 8
        Me.MenuItem37.Text = "Digital IO"
        '
        'MenuItem38
        '
        Me.MenuItem38.Index = 9
        Me.MenuItem38.Text = "Ethernet Settings"
        '
        'MenuItem39
        '
        Me.MenuItem39.Index = 10
        Me.MenuItem39.Text = "WallPanel Setup"
        '
        'MenuItem40
        '
        Me.MenuItem40.Index = 11
        Me.MenuItem40.Text = "Set Device Number"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 4
        Me.MenuItem15.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem16, Me.MenuItem17, Me.MenuItem31, Me.MenuItem32})
        Me.MenuItem15.Text = "Program"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 0
        Me.MenuItem16.Text = "Recall Preset from Navigator"
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 1
        Me.MenuItem17.Text = "Save Preset to Navigator"
        '
        'MenuItem31
        '
        Me.MenuItem31.Index = 2
        Me.MenuItem31.Text = "Download All to Device"
        '
        'MenuItem32
        '
        Me.MenuItem32.Index = 3
        Me.MenuItem32.Text = "Upload All to PC"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 5
        Me.MenuItem7.Text = "Security"
        Me.MenuItem7.Visible = False
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 6
        Me.MenuItem12.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem18, Me.MenuItem19, Me.MenuItem43})
        Me.MenuItem12.Text = "Connection"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 0
        Me.MenuItem18.Text = "Setup"
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 1
        Me.MenuItem19.Text = "Connect!"
        '
        'MenuItem43
        '
        Me.MenuItem43.Index = 2
        Me.MenuItem43.Text = "Baud Rate"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 7
        Me.MenuItem13.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem34, Me.MenuItem26, Me.MenuItem27, Me.MenuItem41, Me.MenuItem42, Me.MenuItem44})
        Me.MenuItem13.Text = "Help"
        '
        'MenuItem34
        '
        Me.MenuItem34.Index = 0
        Me.MenuItem34.Text = "About"
        '
        'MenuItem26
        '
        Me.MenuItem26.Index = 1
        Me.MenuItem26.Text = "Help with editing values"
        '
        'MenuItem27
        '
        Me.MenuItem27.Index = 2
        Me.MenuItem27.Text = "Navigator Op Guide"
        '
        'MenuItem41
        '
        Me.MenuItem41.Index = 3
        Me.MenuItem41.Text = "Help with Ethernet Settings"
        '
        'MenuItem42
        '
        Me.MenuItem42.Index = 4
        Me.MenuItem42.Text = "Help with Device Numbers"
        '
        'CommTimer
        '
        Me.CommTimer.Interval = 10
        Me.CommTimer.SynchronizingObject = Me
        '
        'StatPanel
        '
        Me.StatPanel.BackColor = System.Drawing.Color.DimGray
        Me.StatPanel.Controls.Add(Me.devlbl16)
        Me.StatPanel.Controls.Add(Me.devlbl15)
        Me.StatPanel.Controls.Add(Me.devlbl14)
        Me.StatPanel.Controls.Add(Me.devlbl13)
        Me.StatPanel.Controls.Add(Me.devlbl12)
        Me.StatPanel.Controls.Add(Me.devlbl11)
        Me.StatPanel.Controls.Add(Me.devlbl10)
        Me.StatPanel.Controls.Add(Me.devlbl9)
        Me.StatPanel.Controls.Add(Me.devlbl8)
        Me.StatPanel.Controls.Add(Me.devlbl7)
        Me.StatPanel.Controls.Add(Me.devlbl6)
        Me.StatPanel.Controls.Add(Me.devlbl5)
        Me.StatPanel.Controls.Add(Me.devlbl4)
        Me.StatPanel.Controls.Add(Me.devlbl3)
        Me.StatPanel.Controls.Add(Me.devlbl2)
        Me.StatPanel.Controls.Add(Me.DevLbl1)
        Me.StatPanel.Controls.Add(Me.dev16)
        Me.StatPanel.Controls.Add(Me.dev15)
        Me.StatPanel.Controls.Add(Me.dev14)
        Me.StatPanel.Controls.Add(Me.dev13)
        Me.StatPanel.Controls.Add(Me.dev12)
        Me.StatPanel.Controls.Add(Me.dev11)
        Me.StatPanel.Controls.Add(Me.dev10)
        Me.StatPanel.Controls.Add(Me.dev9)
        Me.StatPanel.Controls.Add(Me.dev8)
        Me.StatPanel.Controls.Add(Me.dev7)
        Me.StatPanel.Controls.Add(Me.dev6)
        Me.StatPanel.Controls.Add(Me.dev5)
        Me.StatPanel.Controls.Add(Me.dev4)
        Me.StatPanel.Controls.Add(Me.dev3)
        Me.StatPanel.Controls.Add(Me.dev2)
        Me.StatPanel.Controls.Add(Me.Dev1)
        Me.StatPanel.Controls.Add(Me.Panel2)
        Me.StatPanel.Location = New System.Drawing.Point(0, 0)
        Me.StatPanel.Name = "StatPanel"
        Me.StatPanel.Size = New System.Drawing.Size(862, 63)
        Me.StatPanel.TabIndex = 24
        '
        'devlbl16
        '
        Me.devlbl16.BackColor = System.Drawing.Color.Lime
        Me.devlbl16.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.devlbl16.Location = New System.Drawing.Point(751, 50)
        Me.devlbl16.Name = "devlbl16"
        Me.devlbl16.Size = New System.Drawing.Size(68, 8)
        Me.devlbl16.TabIndex = 56
        Me.devlbl16.Text = "Device 4"
        '
        'devlbl15
        '
        Me.devlbl15.BackColor = System.Drawing.Color.Lime
        Me.devlbl15.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.devlbl15.Location = New System.Drawing.Point(751, 34)
        Me.devlbl15.Name = "devlbl15"
        Me.devlbl15.Size = New System.Drawing.Size(68, 8)
        Me.devlbl15.TabIndex = 55
        Me.devlbl15.Text = "Device 3"
        '
        'devlbl14
        '
        Me.devlbl14.BackColor = System.Drawing.Color.Lime
        Me.devlbl14.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.devlbl14.Location = New System.Drawing.Point(751, 18)
        Me.devlbl14.Name = "devlbl14"
        Me.devlbl14.Size = New System.Drawing.Size(68, 8)
        Me.devlbl14.TabIndex = 54
        Me.devlbl14.Text = "Device 2"
        '
        'devlbl13
        '
        Me.devlbl13.BackColor = System.Drawing.Color.Lime
        Me.devlbl13.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.devlbl13.Location = New System.Drawing.Point(751, 3)
        Me.devlbl13.Name = "devlbl13"
        Me.devlbl13.Size = New System.Drawing.Size(68, 8)
        Me.devlbl13.TabIndex = 53
        Me.devlbl13.Text = "Device 1"
        '
        'devlbl12
        '
        Me.devlbl12.BackColor = System.Drawing.Color.Lime
        Me.devlbl12.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.devlbl12.Location = New System.Drawing.Point(589, 50)
        Me.devlbl12.Name = "devlbl12"
        Me.devlbl12.Size = New System.Drawing.Size(68, 8)
        Me.devlbl12.TabIndex = 52
        Me.devlbl12.Text = "Device 4"
        '
        'devlbl11
        '
        Me.devlbl11.BackColor = System.Drawing.Color.Lime
        Me.devlbl11.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.devlbl11.Location = New System.Drawing.Point(589, 34)
        Me.devlbl11.Name = "devlbl11"
        Me.devlbl11.Size = New System.Drawing.Size(68, 8)
        Me.devlbl11.TabIndex = 51
        Me.devlbl11.Text = "Device 3"
        '
        'devlbl10
        '
        Me.devlbl10.BackColor = System.Drawing.Color.Lime
        Me.devlbl10.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.devlbl10.Location = New System.Drawing.Point(589, 18)
        Me.devlbl10.Name = "devlbl10"
        Me.devlbl10.Size = New System.Drawing.Size(68, 8)
        Me.devlbl10.TabIndex = 50
        Me.devlbl10.Text = "Device 2"
        '
        'devlbl9
        '
        Me.devlbl9.BackColor = System.Drawing.Color.Lime
        Me.devlbl9.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.devlbl9.Location = New System.Drawing.Point(589, 3)
        Me.devlbl9.Name = "devlbl9"
        Me.devlbl9.Size = New System.Drawing.Size(68, 8)
        Me.devlbl9.TabIndex = 49
        Me.devlbl9.Text = "Device 1"
        '
        'devlbl8
        '
        Me.devlbl8.BackColor = System.Drawing.Color.Lime
        Me.devlbl8.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.devlbl8.Location = New System.Drawing.Point(426, 50)
        Me.devlbl8.Name = "devlbl8"
        Me.devlbl8.Size = New System.Drawing.Size(68, 8)
        Me.devlbl8.TabIndex = 48
        Me.devlbl8.Text = "Device 4"
        '
        'devlbl7
        '
        Me.devlbl7.BackColor = System.Drawing.Color.Lime
        Me.devlbl7.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.devlbl7.Location = New System.Drawing.Point(426, 34)
        Me.devlbl7.Name = "devlbl7"
        Me.devlbl7.Size = New System.Drawing.Size(68, 8)
        Me.devlbl7.TabIndex = 47
        Me.devlbl7.Text = "Device 3"
        '
        'devlbl6
        '
        Me.devlbl6.BackColor = System.Drawing.Color.Lime
        Me.devlbl6.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.devlbl6.Location = New System.Drawing.Point(426, 18)
        Me.devlbl6.Name = "devlbl6"
        Me.devlbl6.Size = New System.Drawing.Size(68, 8)
        Me.devlbl6.TabIndex = 46
        Me.devlbl6.Text = "Device 2"
        '
        'devlbl5
        '
        Me.devlbl5.BackColor = System.Drawing.Color.Lime
        Me.devlbl5.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.devlbl5.Location = New System.Drawing.Point(426, 3)
        Me.devlbl5.Name = "devlbl5"
        Me.devlbl5.Size = New System.Drawing.Size(68, 8)
        Me.devlbl5.TabIndex = 45
        Me.devlbl5.Text = "Device 1"
        '
        'devlbl4
        '
        Me.devlbl4.BackColor = System.Drawing.Color.Lime
        Me.devlbl4.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.devlbl4.Location = New System.Drawing.Point(265, 50)
        Me.devlbl4.Name = "devlbl4"
        Me.devlbl4.Size = New System.Drawing.Size(68, 8)
        Me.devlbl4.TabIndex = 44
        Me.devlbl4.Text = "Device 4"
        '
        'devlbl3
        '
        Me.devlbl3.BackColor = System.Drawing.Color.Lime
        Me.devlbl3.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.devlbl3.Location = New System.Drawing.Point(265, 34)
        Me.devlbl3.Name = "devlbl3"
        Me.devlbl3.Size = New System.Drawing.Size(68, 8)
        Me.devlbl3.TabIndex = 43
        Me.devlbl3.Text = "Device 3"
        '
        'devlbl2
        '
        Me.devlbl2.BackColor = System.Drawing.Color.Lime
        Me.devlbl2.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.devlbl2.Location = New System.Drawing.Point(265, 18)
        Me.devlbl2.Name = "devlbl2"
        Me.devlbl2.Size = New System.Drawing.Size(68, 8)
        Me.devlbl2.TabIndex = 42
        Me.devlbl2.Text = "Device 2"
        '
        'DevLbl1
        '
        Me.DevLbl1.BackColor = System.Drawing.Color.Lime
        Me.DevLbl1.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DevLbl1.Location = New System.Drawing.Point(265, 3)
        Me.DevLbl1.Name = "DevLbl1"
        Me.DevLbl1.Size = New System.Drawing.Size(68, 8)
        Me.DevLbl1.TabIndex = 41
        Me.DevLbl1.Text = "Device 1"
        '
        'dev16
        '
        Me.dev16.Image = CType(resources.GetObject("dev16.Image"), System.Drawing.Image)
        Me.dev16.Location = New System.Drawing.Point(700, 47)
        Me.dev16.Name = "dev16"
        Me.dev16.Size = New System.Drawing.Size(150, 15)
        Me.dev16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.dev16.TabIndex = 40
        Me.dev16.TabStop = False
        '
        'dev15
        '
        Me.dev15.Image = CType(resources.GetObject("dev15.Image"), System.Drawing.Image)
        Me.dev15.Location = New System.Drawing.Point(700, 31)
        Me.dev15.Name = "dev15"
        Me.dev15.Size = New System.Drawing.Size(150, 15)
        Me.dev15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.dev15.TabIndex = 39
        Me.dev15.TabStop = False
        '
        'dev14
        '
        Me.dev14.Image = CType(resources.GetObject("dev14.Image"), System.Drawing.Image)
        Me.dev14.Location = New System.Drawing.Point(700, 16)
        Me.dev14.Name = "dev14"
        Me.dev14.Size = New System.Drawing.Size(150, 15)
        Me.dev14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.dev14.TabIndex = 38
        Me.dev14.TabStop = False
        '
        'dev13
        '
        Me.dev13.Image = CType(resources.GetObject("dev13.Image"), System.Drawing.Image)
        Me.dev13.Location = New System.Drawing.Point(700, 0)
        Me.dev13.Name = "dev13"
        Me.dev13.Size = New System.Drawing.Size(150, 15)
        Me.dev13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.dev13.TabIndex = 37
        Me.dev13.TabStop = False
        '
        'dev12
        '
        Me.dev12.Image = CType(resources.GetObject("dev12.Image"), System.Drawing.Image)
        Me.dev12.Location = New System.Drawing.Point(538, 47)
        Me.dev12.Name = "dev12"
        Me.dev12.Size = New System.Drawing.Size(150, 15)
        Me.dev12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.dev12.TabIndex = 36
        Me.dev12.TabStop = False
        '
        'dev11
        '
        Me.dev11.Image = CType(resources.GetObject("dev11.Image"), System.Drawing.Image)
        Me.dev11.Location = New System.Drawing.Point(538, 31)
        Me.dev11.Name = "dev11"
        Me.dev11.Size = New System.Drawing.Size(150, 15)
        Me.dev11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.dev11.TabIndex = 35
        Me.dev11.TabStop = False
        '
        'dev10
        '
        Me.dev10.Image = CType(resources.GetObject("dev10.Image"), System.Drawing.Image)
        Me.dev10.Location = New System.Drawing.Point(538, 16)
        Me.dev10.Name = "dev10"
        Me.dev10.Size = New System.Drawing.Size(150, 15)
        Me.dev10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.dev10.TabIndex = 34
        Me.dev10.TabStop = False
        '
        'dev9
        '
        Me.dev9.Image = CType(resources.GetObject("dev9.Image"), System.Drawing.Image)
        Me.dev9.Location = New System.Drawing.Point(538, 0)
        Me.dev9.Name = "dev9"
        Me.dev9.Size = New System.Drawing.Size(150, 15)
        Me.dev9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.dev9.TabIndex = 33
        Me.dev9.TabStop = False
        '
        'dev8
        '
        Me.dev8.Image = CType(resources.GetObject("dev8.Image"), System.Drawing.Image)
        Me.dev8.Location = New System.Drawing.Point(375, 47)
        Me.dev8.Name = "dev8"
        Me.dev8.Size = New System.Drawing.Size(150, 15)
        Me.dev8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.dev8.TabIndex = 32
        Me.dev8.TabStop = False
        Me.dev8.Tag = "7"
        '
        'dev7
        '
        Me.dev7.Image = CType(resources.GetObject("dev7.Image"), System.Drawing.Image)
        Me.dev7.Location = New System.Drawing.Point(375, 31)
        Me.dev7.Name = "dev7"
        Me.dev7.Size = New System.Drawing.Size(150, 15)
        Me.dev7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.dev7.TabIndex = 31
        Me.dev7.TabStop = False
        Me.dev7.Tag = "6"
        '
        'dev6
        '
        Me.dev6.Image = CType(resources.GetObject("dev6.Image"), System.Drawing.Image)
        Me.dev6.Location = New System.Drawing.Point(375, 16)
        Me.dev6.Name = "dev6"
        Me.dev6.Size = New System.Drawing.Size(150, 15)
        Me.dev6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.dev6.TabIndex = 30
        Me.dev6.TabStop = False
        Me.dev6.Tag = "5"
        '
        'dev5
        '
        Me.dev5.Image = CType(resources.GetObject("dev5.Image"), System.Drawing.Image)
        Me.dev5.Location = New System.Drawing.Point(375, 0)
        Me.dev5.Name = "dev5"
        Me.dev5.Size = New System.Drawing.Size(150, 15)
        Me.dev5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.dev5.TabIndex = 29
        Me.dev5.TabStop = False
        Me.dev5.Tag = "4"
        '
        'dev4
        '
        Me.dev4.Image = CType(resources.GetObject("dev4.Image"), System.Drawing.Image)
        Me.dev4.Location = New System.Drawing.Point(214, 47)
        Me.dev4.Name = "dev4"
        Me.dev4.Size = New System.Drawing.Size(150, 15)
        Me.dev4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.dev4.TabIndex = 28
        Me.dev4.TabStop = False
        Me.dev4.Tag = "3"
        '
        'dev3
        '
        Me.dev3.Image = CType(resources.GetObject("dev3.Image"), System.Drawing.Image)
        Me.dev3.Location = New System.Drawing.Point(214, 31)
        Me.dev3.Name = "dev3"
        Me.dev3.Size = New System.Drawing.Size(150, 15)
        Me.dev3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.dev3.TabIndex = 27
        Me.dev3.TabStop = False
        Me.dev3.Tag = "2"
        '
        'dev2
        '
        Me.dev2.Image = CType(resources.GetObject("dev2.Image"), System.Drawing.Image)
        Me.dev2.Location = New System.Drawing.Point(214, 16)
        Me.dev2.Name = "dev2"
        Me.dev2.Size = New System.Drawing.Size(150, 15)
        Me.dev2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.dev2.TabIndex = 26
        Me.dev2.TabStop = False
        Me.dev2.Tag = "1"
        '
        'Dev1
        '
        Me.Dev1.Image = CType(resources.GetObject("Dev1.Image"), System.Drawing.Image)
        Me.Dev1.Location = New System.Drawing.Point(214, 0)
        Me.Dev1.Name = "Dev1"
        Me.Dev1.Size = New System.Drawing.Size(150, 15)
        Me.Dev1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Dev1.TabIndex = 25
        Me.Dev1.TabStop = False
        Me.Dev1.Tag = "0"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gray
        Me.Panel2.Controls.Add(Me.Stattxt)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(9, 8)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(196, 47)
        Me.Panel2.TabIndex = 24
        '
        'Stattxt
        '
        Me.Stattxt.BackColor = System.Drawing.Color.Lime
        Me.Stattxt.Location = New System.Drawing.Point(9, 24)
        Me.Stattxt.Name = "Stattxt"
        Me.Stattxt.Size = New System.Drawing.Size(179, 16)
        Me.Stattxt.TabIndex = 25
        Me.Stattxt.Text = "Offline"
        Me.Stattxt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Location = New System.Drawing.Point(9, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(179, 16)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "System Status"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ViewTimer
        '
        Me.ViewTimer.Enabled = True
        '
        'UploadTimer
        '
        Me.UploadTimer.Interval = 1000
        '
        'devoff
        '
        Me.devoff.Image = CType(resources.GetObject("devoff.Image"), System.Drawing.Image)
        Me.devoff.Location = New System.Drawing.Point(324, 229)
        Me.devoff.Name = "devoff"
        Me.devoff.Size = New System.Drawing.Size(162, 16)
        Me.devoff.TabIndex = 27
        Me.devoff.TabStop = False
        Me.devoff.Visible = False
        '
        'Devon
        '
        Me.Devon.Image = CType(resources.GetObject("Devon.Image"), System.Drawing.Image)
        Me.Devon.Location = New System.Drawing.Point(324, 213)
        Me.Devon.Name = "Devon"
        Me.Devon.Size = New System.Drawing.Size(162, 16)
        Me.Devon.TabIndex = 26
        Me.Devon.TabStop = False
        Me.Devon.Visible = False
        '
        'EnetTimer
        '
        Me.EnetTimer.Interval = 20
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(3, 451)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(10, 10)
        Me.Label6.TabIndex = 59
        Me.Label6.Visible = False
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(363, 117)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 32)
        Me.Label7.TabIndex = 63
        Me.Label7.Text = "0"
        Me.Label7.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(363, 100)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 13)
        Me.Label9.TabIndex = 64
        Me.Label9.Text = "zeros trashed:"
        Me.Label9.Visible = False
        '
        'MenuItem44
        '
        Me.MenuItem44.Index = 5
        Me.MenuItem44.Text = "Navigator FAQ at Valviza.com"
        '
        'Form1
        '
        Me.AccessibleName = "form1"
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(862, 465)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.devoff)
        Me.Controls.Add(Me.Devon)
        Me.Controls.Add(Me.StatPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.Text = "Valviza Navigator"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.CommTimer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatPanel.ResumeLayout(False)
        Me.StatPanel.PerformLayout()
        CType(Me.dev16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dev15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dev14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dev13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dev12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dev11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dev10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dev9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dev8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dev7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dev6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dev5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dev4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dev3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dev2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dev1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.devoff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Devon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

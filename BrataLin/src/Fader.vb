Public Class Fader

    Dim OldY As Integer

    ' 161 is the top of Gainfrm's scale (161 / 4 - 40.25 = 0 dB), which sets no maximum.
    Dim maximum As Long = 161
    Dim minimum As Long = 0
    Dim range As Long = 161

    Event valuechange(ByVal index As Integer, ByVal Value As Integer)
    Event MouseUpp()

    Dim ChanIndex As Integer

    ''' <summary>
    ''' Default property, so fader(n) = x sets the maximum to n; the assigned x is not read.
    ''' </summary>
    Default Public Property SetMax(ByVal val As Integer)
        Get

        End Get
        Set(ByVal Value)
            maximum = val
            range = maximum - minimum
        End Set
    End Property

    Public Property SetMin(ByVal val As Integer)
        Get

        End Get
        Set(ByVal Value)
            minimum = val
            range = maximum - minimum
        End Set
    End Property

    Public Property SetValue(ByVal Val As Integer)
        Set(ByVal Value)
            ' The top of the track is the maximum: 80 of 0..80 on a 188 px fader gives Top 0.
            GetRange()
            Knob.Top = (Me.Height - Knob.Height) * (1 - (Val - minimum) / range)
        End Set
        Get

        End Get
    End Property

    Public Property Index(ByVal Val As Integer)
        Set(ByVal Value)
            ChanIndex = Val
        End Set
        Get
            Return ChanIndex
        End Get
    End Property

    ''' <summary>
    ''' ducker sets DisabledKnob = 1 before it disables the faders and EnabledKnob = 1 before it
    ''' enables them; the designers set Nothing, which changes nothing.
    ''' </summary>
    Public Property DisabledKnob() As Object
        Get

        End Get
        Set(ByVal Value As Object)
            If Not Value Is Nothing Then Knob.BackColor = Color.Gray
        End Set
    End Property

    Public Property EnabledKnob() As Object
        Get

        End Get
        Set(ByVal Value As Object)
            If Not Value Is Nothing Then Knob.BackColor = Color.Silver
        End Set
    End Property

    ''' <summary>
    ''' GainMatrix sets no maximum but Tag = 220 (+15 dB, the top of its scale), so an Integer Tag
    ''' is the maximum. The string Tags of the designers ("33") are names only.
    ''' </summary>
    Private Sub GetRange()
        If TypeOf Tag Is Integer Then maximum = Tag
        range = maximum - minimum
    End Sub

    Private Sub Knob_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Knob.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then OldY = e.Y
    End Sub

    Private Sub Knob_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Knob.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' e.Y is relative to the knob, which moves with the cursor, so OldY holds for the drag.
            Dim NewY As Integer = Knob.Top + (e.Y - OldY)

            If NewY < 0 Then NewY = 0
            If NewY > (Me.Height - Knob.Height) Then NewY = Me.Height - Knob.Height
            GetRange()
            Knob.Top = NewY

            ' Top gives the maximum, bottom the minimum.
            Dim SliderValue As Integer = (1 - NewY / (Me.Height - Knob.Height)) * range + minimum
            RaiseEvent valuechange(ChanIndex, SliderValue)
        End If
    End Sub

    Private Sub Knob_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Knob.MouseUp
        RaiseEvent MouseUpp()
    End Sub
End Class

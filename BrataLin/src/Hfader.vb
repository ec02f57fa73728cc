''' <summary>
''' Horizontal slider whose Knob is dragged with the left button inside the control. Each move
''' converts the knob's position to a value in proportion to range and raises valuechange with the
''' channel number set through Index. MouseDownn and MouseUpp mark the start and end of a drag, and
''' SetMax and SetMin keep range equal to maximum minus minimum.
''' </summary>
Public Class Hfader

    Dim mouse1 As Boolean
    Dim OldX As Integer

    ''' <summary>
    ''' Width is read once, when the field is initialized, so resizing the control later leaves this
    ''' default maximum unchanged.
    ''' </summary>
    Dim maximum As Long = Me.Width - 5
    Dim minimum As Long = 5
    Dim range As Long = 161

    Event valuechange(ByVal index As Integer, ByVal Value As Integer)
    Event MouseUpp()
    Event MouseDownn()

    Dim SliderValue As Integer
    Dim ChanIndex As Integer

    Default Public Property SetMax(ByVal val As Integer)
        Get

        End Get
        Set(ByVal Value)
            maximum = val
            range = maximum - minimum
        End Set
    End Property

    Public Property SetValue(ByVal Val As Integer)
        Set(ByVal Value)
            ' The value is mapped to a pixel offset along the free track: Val 50, range 100, Width
            ' 200 and knob width 20 give Left 90.
            Knob.Left = Val / range * (Me.Width - Knob.Width)
            SliderValue = ((Me.Width - Knob.Left - Knob.Width) / (Me.Width - Knob.Width)) * range + minimum
        End Set
        Get

        End Get
    End Property

    Public Property SetMin(ByVal val As Integer)
        Get

        End Get
        Set(ByVal Value)
            minimum = val
            range = maximum - minimum
        End Set
    End Property

    Private Sub Knob_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Knob.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            mouse1 = True
            OldX = e.X
            RaiseEvent MouseDownn()
        End If
    End Sub

    Private Sub Knob_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Knob.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' e.X is relative to the knob, so the cursor's shift since the press is added to the
            ' knob's left edge.
            Dim NewX As Integer = Knob.Left + (e.X - OldX)

            If NewX < 0 Then NewX = 0
            If NewX > (Me.Width - Knob.Width) Then NewX = Me.Width - Knob.Width
            range = maximum - minimum
            Knob.Left = NewX

            ' Minimum is not added here: maximum 105, minimum 5, track 180 and NewX 90 give 0.5 *
            ' 100 = 50.
            SliderValue = (NewX / (Me.Width - Knob.Width)) * range
            RaiseEvent valuechange(ChanIndex, SliderValue)
        End If
    End Sub

    Private Sub Fader_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub Knob_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Knob.MouseUp
        RaiseEvent MouseUpp()
    End Sub
    Public Property Index(ByVal Val As Integer)
        Set(ByVal Value)
            ChanIndex = Val

        End Set
        Get
            Return ChanIndex

        End Get
    End Property

    Private Sub Knob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Knob.Click

    End Sub
End Class

''' <summary>
''' A per-channel user control that holds a delay as a whole number of hardware steps and shows it
''' in milliseconds, feet and meters, scaled by the product named in m_strProductName(m_nDev).
''' Buttons, arrow keys and held mouse buttons (repeated through Timer1) all go through
''' IncrementTimer or DecrementTimer, which clamp the count, rewrite the mS box, call UpdateValues
''' for feet and meters, and raise DelayChange; pressing Enter in any box converts the typed value
''' back to steps the same way. The shared step multiplier range is raised by Ctrl or by holding a
''' button and reset to 1 on release. Bypass and polarity buttons toggle 0/1 state and report it
''' through their own events, while the Set properties push values in without raising any event.
''' </summary>
Public Class DelayControl
    ''' <summary>
    ''' Delay as a step count; each step is 0.020833333333 mS (about 1/48 mS), or half that on the
    ''' NAV4802 and NAV8802, so 48 steps read 1.000 mS on other products and 0.500 mS on those two.
    ''' </summary>
    Private DelayVal As Long
    ''' <summary>
    ''' Raised with the channel index and the new step count after every step and after Enter; the
    ''' Long count is passed as an Integer.
    ''' </summary>
    Public Event DelayChange(ByVal index As Integer, ByVal DVal As Integer)
    ''' <summary>
    ''' Timer1 ticks counted since a plus, minus, up or down button went down; zeroed on release so
    ''' each hold ramps from the start.
    ''' </summary>
    Private ButtonTimer As Integer
    Private DownButton As Boolean
    Private UpButton As Boolean
    Dim ChanIndex As Integer
    ''' <summary>
    ''' Bypass state, 0 or 1, flipped by BPBtn and set by SetBypass.
    ''' </summary>
    Dim BPState As Integer
    Dim range As Integer = 1 'alter the timer rate to speed up timing

    Dim ControlDown As Boolean = False 'variable to see if the control key has been pushed to increment a bunch of steps at once
    Dim Polarity As Integer
    Public Event BypassClick(ByVal index As Integer, ByVal BPVal As Integer)
    Public Event DelayClick(ByVal index As Integer)
    Public Event PolarityClick(ByVal Index As Integer, ByVal val As Integer)
    Private Sub btnUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUP.Click
        IncrementTimer()

    End Sub
    Private Sub IncrementTimer()

        ' The cap depends on the product: 62401 steps there is 62401/48/2 ≈ 650.010 mS, and 3840
        ' steps elsewhere is 3840/48 = 80.000 mS.
        DelayVal = DelayVal + 1 * range
        Dim ConVal As Single
        If m_strProductName(m_nDev) = "NAV4802" Or m_strProductName(m_nDev) = "NAV8802" Then '40MHz
            If DelayVal > 62401 Then DelayVal = 62401
            ConVal = DelayVal * 0.020833333333 / 2 'in half scale
        Else
            If DelayVal > 3840 Then DelayVal = 3840 'max val for the 240mhz controllers
            ConVal = DelayVal * 0.020833333333
        End If
        DelayText.Text = Format(ConVal, "000.000") & " mS" 'convert to mS
        UpdateValues()

        RaiseEvent DelayChange(ChanIndex, DelayVal)


    End Sub
    Private Sub DecrementTimer()
        ' Only the floor of 0 is needed here because this path only lowers the count.
        DelayVal = DelayVal - 1 * range
        If (DelayVal < 0) Then DelayVal = 0
        Dim ConVal As Single
        If m_strProductName(m_nDev) = "NAV4802" Or m_strProductName(m_nDev) = "NAV8802" Then '40MHz
            ConVal = DelayVal * 0.020833333333 / 2 'in half scale
        Else
            ConVal = DelayVal * 0.020833333333
        End If
        DelayText.Text = Format(ConVal, "000.000") & " mS" 'convert to mS
        UpdateValues()
        RaiseEvent DelayChange(ChanIndex, DelayVal)
    End Sub
    Private Sub DelayControl_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl pressed while the control itself has focus makes each step 10; the text boxes use
        ' 20 instead.
        If e.KeyValue = 17 Then 'its the control key
            ControlDown = True
            range = 10
        End If
    End Sub
    Private Sub DelayControl_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

    End Sub
    Private Sub DelayControl_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyValue = 17 Then 'control key is no longer down
            ControlDown = False
            range = 1
        End If
    End Sub
    Private Sub DelayControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = 82
        Me.Height = 135
        UpdateValues()
    End Sub
    Public ReadOnly Property GetPolarity() As Integer
        Get
            Return Polarity
        End Get
    End Property
    Private Sub btnDOWN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDOWN.Click
        DecrementTimer()
    End Sub

    ''' <summary>
    ''' Default property: the setter shows the Name argument, not the assigned value, so ctl("Ch 1")
    ''' = x labels the control "Ch 1"; the getter returns Nothing.
    ''' </summary>
    Default Public Property SetName(ByVal Name As String)
        Get

        End Get
        Set(ByVal value)
            lblName.Text = Name
        End Set
    End Property

    ''' <summary>
    ''' The Val argument is the step count and the assigned value is ignored; unlike the step paths
    ''' it applies no cap and raises no DelayChange, so the owner can load a value without it being
    ''' echoed back.
    ''' </summary>
    Public Property SetValue(ByVal Val As String)
        Get


        End Get
        Set(ByVal value)
            DelayVal = Val 'Set delayvalues
            Dim ConVal As Single

            If m_strProductName(m_nDev) = "NAV4802" Or m_strProductName(m_nDev) = "NAV8802" Then '40MHz
                ConVal = (Val * 0.020833333333) / 2 'in half scale
            Else
                ConVal = (Val * 0.020833333333)

            End If
            DelayText.Text = Format(ConVal, "000.000") & " mS" 'convert to mS
            UpdateValues()


        End Set
    End Property
    ''' <summary>
    ''' Runs together with the Click handler: a short click gets its single step from Click, and
    ''' MouseUp stops the timer before its fifth tick, when repeating would begin.
    ''' </summary>
    Private Sub btnUP_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnUP.MouseDown
        UpButton = True
        Timer1.Enabled = True
    End Sub

    Private Sub btnUP_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnUP.MouseUp
        UpButton = False
        range = 1
        Timer1.Enabled = False
        ButtonTimer = 0
    End Sub

    ''' <summary>
    ''' Auto-repeat ramp: ticks 1 to 4 do nothing, ticks 5 to 10 step by the current range, ticks 11
    ''' to 20 by 5 and tick 21 onward by 25, so a long hold speeds up until release.
    ''' </summary>
    Private Sub Timer1_Elapsed(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Timer1.Elapsed
        ButtonTimer = ButtonTimer + 1
        If (ButtonTimer < 5) Then
            Exit Sub
        End If
        If (ButtonTimer > 10) Then
            range = 5
        End If
        If (ButtonTimer > 20) Then
            range = 25
        End If
        If (ButtonTimer > 25) Then
        End If

        ' UpButton is False whenever the hold came from the down or minus button, so that case
        ' decrements.
        If (UpButton) Then
            IncrementTimer()
        Else
            DecrementTimer()
        End If

    End Sub

    Private Sub btnDOWN_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnDOWN.MouseDown
        DownButton = True
        Timer1.Enabled = True
    End Sub

    Private Sub btnDOWN_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnDOWN.MouseUp
        DownButton = False
        range = 1

        Timer1.Enabled = False
        ButtonTimer = 0
    End Sub

    ''' <summary>
    ''' The getter ignores its argument and returns the stored channel; the setter uses the argument
    ''' Val and ignores the assigned value.
    ''' </summary>
    Public Property Index(ByVal Val As Integer) As Object
        Get
            Return ChanIndex
        End Get
        Set(ByVal value As Object)
            ChanIndex = Val
            ' Channels 0 to 7 are labelled 1 to 8 and 8 and up restart at 1, so 9 shows "2";
            ' channels whose label is even get the light image, and from 8 up the odd labels get
            ' the dark blue one, e.g. 8 → "1", dark blue.
            If (Val < 8) Then
                label1.Text = Val + 1
                If (Val + 1) Mod 2 = 0 Then
                    Me.BackgroundImage = LightBG.Image 'change background Color
                    Label1old.BackColor = Color.FromArgb(RGB(207, 33, 0))
                End If
            Else
                label1.Text = Val - 7
                If (Val + 1) Mod 2 = 0 Then
                    Me.BackgroundImage = lightblue.Image 'change background Color
                    Label1old.BackColor = Color.FromArgb(RGB(207, 33, 0))

                Else
                    Me.BackgroundImage = darkblue.Image 'change background Color

                End If

            End If
            
        End Set
    End Property

   
    ''' <summary>
    ''' Up and Down arrows step the delay from inside the feet box; Ctrl held here makes each step
    ''' 20.
    ''' </summary>
    Private Sub DelayFeet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DelayFeet.KeyDown
        If e.KeyValue = 17 Then 'control key
            range = 20
        End If
        If e.KeyValue = 38 Then 'up
            IncrementTimer()
        ElseIf e.KeyValue = 40 Then
            DecrementTimer()
        End If
    End Sub
    Private Sub DelayText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DelayText.KeyDown
        If e.KeyValue = 17 Then 'control key
            range = 20
        End If
        If e.KeyValue = 38 Then 'up
            IncrementTimer()
        ElseIf e.KeyValue = 40 Then
            DecrementTimer()
        End If
    End Sub

    ''' <summary>
    ''' Enter in any of the three boxes converts the typed number to steps, caps it as the step
    ''' paths do, rewrites all three boxes and raises DelayChange.
    ''' </summary>
    Private Sub DelayText_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DelayText.KeyPress, DelayMeters.KeyPress, DelayFeet.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then 'pressed enter

            Dim Val As Single
            ' The sender's Tag picks the unit: 0 mS, 1 feet, 2 meters; any other tag leaves Val at
            ' 0, which sets the delay to 0.
            If sender.tag = 0 Then 'mS
                Val = Microsoft.VisualBasic.Val(DelayText.Text)
            ElseIf sender.tag = 1 Then 'feet
                Val = Microsoft.VisualBasic.Val(DelayFeet.Text)
                ' Feet go to mS through 1.13845 ft per mS, are rounded to whole full-scale steps
                ' and turned back into mS, e.g. 11.3845 ft → 10 mS → 480 steps → 10 mS.
                DelayVal = Val / 1.13845 / 0.020833333333 'Convert mS to number
                Val = DelayVal * 0.020833333333
            ElseIf sender.tag = 2 Then 'Meters
                Val = Microsoft.VisualBasic.Val(DelayMeters.Text)
                DelayVal = Val / 0.346875 / 0.020833333333 'Convert mS to number
                Val = DelayVal * 0.020833333333
            End If

            ' mS to steps uses the half-size step on the two NAV products, so 1 mS becomes 96
            ' steps there and 48 elsewhere.
            If m_strProductName(m_nDev) = "NAV4802" Or m_strProductName(m_nDev) = "NAV8802" Then '40MHz
                Val = Val / 0.010416666666665 'in half scale
            Else
                Val = Val / 0.02083333333333
            End If
            DelayVal = Val
            If (DelayVal < 0) Then DelayVal = 0
            Dim ConVal As Single

            If m_strProductName(m_nDev) = "NAV4802" Or m_strProductName(m_nDev) = "NAV8802" Then '40MHz
                If DelayVal > 62401 Then DelayVal = 62401
                ConVal = DelayVal * 0.020833333333 / 2 'in half scale
            Else
                If DelayVal > 3840 Then DelayVal = 3840 'max val for the 240mhz controllers
                ConVal = DelayVal * 0.020833333333
            End If
            DelayText.Text = Format(ConVal, "000.000") & " mS" 'convert to mS
            UpdateValues()
            RaiseEvent DelayChange(ChanIndex, DelayVal)
        End If
    End Sub

    ''' <summary>
    ''' Sets the bypass state and image from newval (1 on, anything else off) without raising
    ''' BypassClick; the assigned value is ignored.
    ''' </summary>
    Property SetBypass(ByVal newval As Integer) As Integer
        Set(ByVal value As Integer)
            If newval = 1 Then
                BPState = 1
                BPBtn.Image = BPBtn.BackgroundImage
            Else
                BPState = 0
                BPBtn.Image = fbypoff.Image
            End If
        End Set
        Get

        End Get
    End Property

    Private Sub DelayControl_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseClick

    End Sub

    Private Sub DelayControl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown

    End Sub

    Private Sub DelayControl_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        

    End Sub


    ''' <summary>
    ''' Toggles the state and reports it, but the button image changes only through SetBypass.
    ''' </summary>
    Private Sub BPBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BPBtn.Click
        If BPState = 0 Then
            BPState = 1
        Else
            BPState = 0

        End If
        RaiseEvent BypassClick(ChanIndex, BPState)


    End Sub

    Private Sub plus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles plus.Click
        IncrementTimer()
    End Sub

    ''' <summary>
    ''' Shows the pressed image from plusimg.BackgroundImage while held; MouseUp restores
    ''' plusimg.Image.
    ''' </summary>
    Private Sub plus_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles plus.MouseDown
        UpButton = True
        Timer1.Enabled = True
        plus.Image = plusimg.BackgroundImage
    End Sub

    Private Sub plus_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles plus.MouseUp
        UpButton = False
        range = 1
        Timer1.Enabled = False
        ButtonTimer = 0
        plus.Image = plusimg.Image
    End Sub

    Private Sub minus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles minus.Click
        DecrementTimer()
    End Sub

    Private Sub minus_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles minus.MouseDown
        DownButton = True
        Timer1.Enabled = True
        minus.Image = minusimg.BackgroundImage
    End Sub

    Private Sub minus_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles minus.MouseUp
        DownButton = False
        range = 1

        Timer1.Enabled = False
        ButtonTimer = 0
        minus.Image = minusimg.Image
    End Sub

    Private Sub BPBtn_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BPBtn.MouseDown

    End Sub

    Private Sub BPBtn_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BPBtn.MouseUp

    End Sub

    ''' <summary>
    ''' Fills the feet and meters boxes from DelayVal at 1.13845 ft and 0.346875 m per mS, halved on
    ''' the two NAV products; e.g. 48 steps elsewhere is 1 mS → "1.139Ft" and "0.347M".
    ''' </summary>
    Public Sub UpdateValues()
        Dim ConVal As Double
        
        If m_strProductName(m_nDev) = "NAV4802" Or m_strProductName(m_nDev) = "NAV8802" Then '40MHz
            ConVal = DelayVal * 0.020833333333 * 1.13845 / 2 'in feet 
            DelayFeet.Text = Format(ConVal, "0.000") & "Ft" 'convert to Feet

            ConVal = DelayVal * 0.020833333333 * 0.346875 / 2 'in meters
            DelayMeters.Text = Format(ConVal, "0.000") & "M" 'convert to Meters

        Else
            ConVal = DelayVal * 0.020833333333 * 1.13845 'in feet
            DelayFeet.Text = Format(ConVal, "0.000") & "Ft" 'convert to Feet

            ConVal = DelayVal * 0.020833333333 * 0.346875 'in meters
            DelayMeters.Text = Format(ConVal, "0.000") & "M" 'convert to Meters

        End If
    End Sub

    Private Sub DelayMeters_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DelayMeters.KeyDown
        If e.KeyValue = 17 Then 'control key
            range = 20
        End If
        If e.KeyValue = 38 Then 'up
            IncrementTimer()
        ElseIf e.KeyValue = 40 Then
            DecrementTimer()
        End If
    End Sub

    ''' <summary>
    ''' Releasing Ctrl in any text box returns the step to 1.
    ''' </summary>
    Private Sub DelayText_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DelayText.KeyUp
        If e.KeyValue = 17 Then 'control key is no longer down
            range = 1
        End If
    End Sub

    Private Sub DelayText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DelayText.TextChanged

    End Sub

    Private Sub DelayMeters_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DelayMeters.KeyUp
        If e.KeyValue = 17 Then 'control key is no longer down
            range = 1
        End If
    End Sub

    Private Sub DelayFeet_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DelayFeet.KeyUp
        If e.KeyValue = 17 Then 'control key is no longer down
            range = 1
        End If
    End Sub


    Private Sub DelayFeet_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DelayFeet.TextChanged

    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PolBtn.Click
        ' Mod 2 flips 0 and 1; the event is raised before the image is refreshed.
        Polarity = (Polarity + 1) Mod 2
        RaiseEvent PolarityClick(ChanIndex, Polarity)
        RefreshPolarity()
    End Sub

    Public WriteOnly Property SetPolarity() As Integer
        Set(ByVal value As Integer)
            Polarity = value
            RefreshPolarity()
        End Set
    End Property


    ''' <summary>
    ''' Polarity 0 shows Polimg.BackgroundImage and any other value shows Polimg.Image.
    ''' </summary>
    Public Sub RefreshPolarity()
        If Polarity = 0 Then
            PolBtn.Image = Polimg.BackgroundImage
        Else
            PolBtn.Image = Polimg.Image
        End If
    End Sub
End Class

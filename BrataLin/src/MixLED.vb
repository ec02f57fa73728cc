''' <summary>
''' A user control showing a column of up to eight LED bars (m1 to m8) for one channel, which
''' reports clicks as that channel's index. SetBarNum trims the column to 3, 4 or 6 bars and shrinks
''' the height to match. SetBar lights a bar by copying the image from the matching n box, or
''' darkens it. setindex stores the channel number that cclick later reports. The paint handler
''' draws a bevelled border.
''' </summary>
Public Class MixLED

    ''' <summary>
    ''' The argument is the index stored by setindex, not the number of the bar that was clicked.
    ''' </summary>
    Event cclick(ByVal val As Integer)
    ''' <summary>
    ''' Stays 0 until setindex is assigned.
    ''' </summary>
    Private chanindex As Integer

    Private Sub MixLED_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Public Property SetBarNum()
        Get
        End Get
        Set(ByVal value)

            ' Any other value leaves every bar visible and the height unchanged, and no branch
            ' shows bars again, so hidden bars stay hidden. For 3, bar m4 stays visible but turns
            ' black. With m1.Height 10, the value 6 gives a height of 32.
            If value = 3 Then
                m8.Visible = False
                m7.Visible = False
                m6.Visible = False
                m5.Visible = False
                m4.BackColor = Color.Black
                Me.Height = 2 * m1.Height + 2
            End If
            If value = 4 Then
                m8.Visible = False
                m7.Visible = False
                m6.Visible = False
                m5.Visible = False
                Me.Height = 2 * m1.Height + 2
            End If
            If value = 6 Then
                m8.Visible = False
                m7.Visible = False
                Me.Height = 3 * m1.Height + 2
            End If
        End Set
    End Property
    ''' <summary>
    ''' Only BarNum 0 to 7 reach a bar (0 is m1, 7 is m8); other numbers do nothing, and the
    ''' assigned Value is ignored. Turning a bar on replaces its image but keeps its current
    ''' BackColor.
    ''' </summary>
    Public Property SetBar(ByVal BarNum As Integer, ByVal OnOff As Boolean, ByVal Input As Boolean)
        Get
        End Get
        Set(ByVal Value)
            If (OnOff) Then
                Select Case BarNum
                    Case 0
                        m1.Image = n1.Image
                    Case 1
                        m2.Image = n2.Image
                    Case 2
                        m3.Image = n3.Image
                    Case 3
                        m4.Image = n4.Image
                    Case 4
                        m5.Image = n5.Image
                    Case 5
                        m6.Image = n6.Image
                    Case 6
                        m7.Image = n7.Image
                    Case 7
                        m8.Image = n8.Image
                End Select
            Else
                Select Case BarNum
                    Case 0
                        m1.Image = Nothing
                        m1.BackColor = Color.DarkGray
                    Case 1
                        m2.Image = Nothing
                        m2.BackColor = Color.DarkGray
                    Case 2
                        m3.Image = Nothing
                        m3.BackColor = Color.DarkGray
                    Case 3
                        m4.Image = Nothing
                        m4.BackColor = Color.DarkGray
                    Case 4
                        m5.Image = Nothing
                        m5.BackColor = Color.DarkGray
                    Case 5
                        m6.Image = Nothing
                        m6.BackColor = Color.DarkGray
                    Case 6
                        m7.Image = Nothing
                        m7.BackColor = Color.DarkGray
                    Case 7
                        m8.Image = Nothing
                        m8.BackColor = Color.DarkGray
                End Select

            End If
        End Set
    End Property
    ''' <summary>
    ''' As the default property, mixLED(5) = x stores 5 and discards x.
    ''' </summary>
    Default Public Property setindex(ByVal val As Integer)
        Get
        End Get
        Set(ByVal value)
            chanindex = val
        End Set
    End Property

    Private Sub m7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m7.Click

    End Sub

    ''' <summary>
    ''' White top and left edges with gray right and bottom edges give a raised look.
    ''' </summary>
    Private Sub MixLED_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Using whitePen As New Pen(Color.White, 2), grayPen As New Pen(Color.DarkGray, 2)
            e.Graphics.DrawLine(whitePen, 0, 0, Me.Width, 0)
            e.Graphics.DrawLine(grayPen, Me.Width, 0, Me.Width, Me.Height)
            e.Graphics.DrawLine(grayPen, Me.Width, Me.Height, 0, Me.Height)
            e.Graphics.DrawLine(whitePen, 0, Me.Height, 0, 0)
        End Using
    End Sub

    ''' <summary>
    ''' One handler serves the control and all eight bars, so a click on any of them raises the same
    ''' event.
    ''' </summary>
    Private Sub m1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click, m1.Click, m2.Click, m3.Click, m4.Click, m5.Click, m6.Click, m7.Click, m8.Click
        RaiseEvent cclick(chanindex)
    End Sub

  
End Class

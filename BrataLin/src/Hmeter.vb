''' <summary>
''' Horizontal level meter of fifteen segments, m1 to m15, driven through its default property. Each
''' assignment first dims every segment and then lights them in order until it has lit as many as
''' the assigned number, so the bar's length equals the value. The first thirteen segments light
''' green, the fourteenth yellow and the fifteenth red, and each has a darker unlit shade.
''' </summary>
Public Class Hmeter

    Private Sub Hmeter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Default Public Property SetMeter(ByVal Level As Integer)
        Get

        End Get
        Set(ByVal Value)

            ' Resetting every segment first means a lower value clears the segments that a higher
            ' value left lit.
            m1.BackColor = Color.DarkGreen
            m2.BackColor = Color.DarkGreen
            m3.BackColor = Color.DarkGreen
            m4.BackColor = Color.DarkGreen
            m5.BackColor = Color.DarkGreen
            m6.BackColor = Color.DarkGreen
            m7.BackColor = Color.DarkGreen
            m8.BackColor = Color.DarkGreen
            m9.BackColor = Color.DarkGreen
            m10.BackColor = Color.DarkGreen
            m11.BackColor = Color.DarkGreen
            m12.BackColor = Color.DarkGreen
            m13.BackColor = Color.DarkOliveGreen
            m14.BackColor = Color.DarkOliveGreen
            m15.BackColor = Color.DarkRed

            ' Each check stops once Value segments are lit. A value of 15 or more, or a negative
            ' one, matches no check and lights all fifteen. For example, 13 lights m1 to m13 and
            ' leaves m14 and m15 dark.
            If Value = 0 Then Exit Property

            m1.BackColor = Color.LawnGreen
            If Value = 1 Then Exit Property
            m2.BackColor = Color.LawnGreen
            If Value = 2 Then Exit Property
            m3.BackColor = Color.LawnGreen
            If Value = 3 Then Exit Property
            m4.BackColor = Color.LawnGreen
            If Value = 4 Then Exit Property
            m5.BackColor = Color.LawnGreen
            If Value = 5 Then Exit Property
            m6.BackColor = Color.LawnGreen
            If Value = 6 Then Exit Property
            m7.BackColor = Color.LawnGreen
            If Value = 7 Then Exit Property
            m8.BackColor = Color.LawnGreen
            If Value = 8 Then Exit Property
            m9.BackColor = Color.LawnGreen
            If Value = 9 Then Exit Property
            m10.BackColor = Color.LawnGreen
            If Value = 10 Then Exit Property
            m11.BackColor = Color.LawnGreen
            If Value = 11 Then Exit Property
            m12.BackColor = Color.LawnGreen
            If Value = 12 Then Exit Property
            m13.BackColor = Color.LawnGreen
            If Value = 13 Then Exit Property
            m14.BackColor = Color.Yellow
            If Value = 14 Then Exit Property
            m15.BackColor = Color.Red

        End Set
    End Property


End Class

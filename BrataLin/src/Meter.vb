''' <summary>
''' Draws a vertical 15-segment level meter. Load fetches 13 green, one yellow and one red segment
''' image plus an off image, and fills the slot offsets in MeterY. SetMeterType can flip the layout
''' so the meter grows upward from y 184. Setting SetMeter stores a level and repaints. Paint lights
''' segments 1 through the level in slot order and puts the off image in each remaining slot up to
''' 14, and a level set before Load is dropped.
''' </summary>
Public Class Meter
    ''' <summary>
    ''' Segment images in lighting order; Meter14 and Meter15 are the yellow and red top of the
    ''' scale.
    ''' </summary>
    Private Meter1, Meter2, Meter3, Meter4, Meter5, Meter6, Meter7 As Bitmap
    Private Meter8, Meter9, Meter10, Meter11, Meter12, Meter13, Meter14, Meter15 As Bitmap
    Private MeterOff As Bitmap
    ''' <summary>
    ''' Each segment is drawn 11 by 11 at x 2; with MeterSpace 13 that leaves a 2-pixel gap between
    ''' slots.
    ''' </summary>
    Private MeterX As Integer = 2
    Private MeterH As Integer = 11
    Private MeterW As Integer = 11
    ''' <summary>
    ''' Pixel Y of each segment slot; slot n holds segment n+1. Top-down, slot n is 2 + 13n, so slot
    ''' 14 is at 184; bottom-up it is 184 - 13n.
    ''' </summary>
    Private MeterY(0 To 15) As Integer
    Private MeterStartY As Integer = 2
    Private MeterSpace As Integer = 13
    ''' <summary>
    ''' Number of lit segments: 0 shows all off, 1 to 14 lights that many, and 15 or more, or any
    ''' negative value, lights all 15.
    ''' </summary>
    Private MeterVal As Integer = 0
    ''' <summary>
    ''' Stays False until Load has filled the images and offsets; SetMeter ignores any value while
    ''' it is False.
    ''' </summary>
    Private Loaded As Boolean = False
    Private MeterType As Integer = 0

    Private Sub Meter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Meter1 = My.Resources.Images.green_01
        Meter2 = My.Resources.Images.green_02
        Meter3 = My.Resources.Images.green_03
        Meter4 = My.Resources.Images.green_04
        Meter5 = My.Resources.Images.green_05
        Meter6 = My.Resources.Images.green_06
        Meter7 = My.Resources.Images.green_07
        Meter8 = My.Resources.Images.green_08
        Meter9 = My.Resources.Images.green_09
        Meter10 = My.Resources.Images.green_10
        Meter11 = My.Resources.Images.green_11
        Meter12 = My.Resources.Images.green_12
        Meter13 = My.Resources.Images.green_13
        Meter14 = My.Resources.Images.yellow
        Meter15 = My.Resources.Images.red
        MeterOff = My.Resources.Images.MeterOff

        ' This steps from MeterStartY in the direction MeterType sets, so it rebuilds the same
        ' offsets SetMeterType built before Load ran.
        MeterY(0) = MeterStartY
        For n As Integer = 1 To 15
            MeterY(n) = MeterY(n - 1) + If(MeterType = 1, -MeterSpace, MeterSpace)
        Next

        ' Set last, after the offsets are final, so SetMeter only accepts levels once Paint has
        ' everything it reads.
        Loaded = True
    End Sub

    Public Property SetMeterType()
        Get

        End Get
        Set(ByVal Value)
            MeterType = Value
            ' Only 1 changes the layout; any other value keeps the current offsets. Bottom-up,
            ' slot 14 lands at 184 - 13*14 = 2.
            If Value = 1 Then   '   Meter from bottom to top
                ' 184 is slot 14's y in the top-down layout, so the flipped meter covers the same
                ' span, y 2 to 184.
                MeterStartY = 184
                MeterY(0) = MeterStartY
                For n As Integer = 1 To 15
                    MeterY(n) = MeterY(n - 1) - MeterSpace
                Next
            End If
        End Set
    End Property
    Public Property SetMeter() As Integer
        Get

        End Get
        Set(ByVal Value As Integer)
            If Not Loaded Then Exit Property
            ' Refresh repaints at once, so Meter_Paint runs with the new level before the setter
            ' returns.
            MeterVal = Value
            Refresh()
        End Set
    End Property

    Private Sub Meter_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Gray backing 14 wide and 11*17+3 = 190 tall, set 2 pixels left of and above the topmost
        ' slot; in either layout Math.Min picks y 2, so it starts at (0, 0).
        Dim rectSrc As Rectangle = New Rectangle(MeterX - 2, Math.Min(MeterY(0), MeterY(14)) - 2, MeterW + 3, (MeterH * 17) + 3)
        e.Graphics.FillRectangle(Brushes.Gray, rectSrc)
        ' Starts at MeterStartY, which equals MeterY(0) once Load has run, so segment 1 always
        ' sits in slot 0.
        rectSrc = New Rectangle(MeterX, MeterStartY, MeterW, MeterH)
        ' Each level draws segment k in slot k-1 and goes deeper only while MeterVal differs from
        ' k; for MeterVal 5, segments 1 to 5 fill slots 0 to 4 and control falls through to the
        ' off loop.
        If MeterVal <> 0 Then
            e.Graphics.DrawImage(Meter1, rectSrc)
            If MeterVal <> 1 Then
                rectSrc.Y = MeterY(1)
                e.Graphics.DrawImage(Meter2, rectSrc)
                If MeterVal <> 2 Then
                    rectSrc.Y = MeterY(2)
                    e.Graphics.DrawImage(Meter3, rectSrc)
                    If MeterVal <> 3 Then
                        rectSrc.Y = MeterY(3)
                        e.Graphics.DrawImage(Meter4, rectSrc)
                        If MeterVal <> 4 Then
                            rectSrc.Y = MeterY(4)
                            e.Graphics.DrawImage(Meter5, rectSrc)
                            If MeterVal <> 5 Then
                                rectSrc.Y = MeterY(5)
                                e.Graphics.DrawImage(Meter6, rectSrc)
                                If MeterVal <> 6 Then
                                    rectSrc.Y = MeterY(6)
                                    e.Graphics.DrawImage(Meter7, rectSrc)
                                    If MeterVal <> 7 Then
                                        rectSrc.Y = MeterY(7)
                                        e.Graphics.DrawImage(Meter8, rectSrc)
                                        If MeterVal <> 8 Then
                                            rectSrc.Y = MeterY(8)
                                            e.Graphics.DrawImage(Meter9, rectSrc)
                                            If MeterVal <> 9 Then
                                                rectSrc.Y = MeterY(9)
                                                e.Graphics.DrawImage(Meter10, rectSrc)
                                                If MeterVal <> 10 Then
                                                    rectSrc.Y = MeterY(10)
                                                    e.Graphics.DrawImage(Meter11, rectSrc)
                                                    If MeterVal <> 11 Then
                                                        rectSrc.Y = MeterY(11)
                                                        e.Graphics.DrawImage(Meter12, rectSrc)
                                                        If MeterVal <> 12 Then
                                                            rectSrc.Y = MeterY(12)
                                                            e.Graphics.DrawImage(Meter13, rectSrc)
                                                            If MeterVal <> 13 Then
                                                                rectSrc.Y = MeterY(13)
                                                                e.Graphics.DrawImage(Meter14, rectSrc)
                                                                If MeterVal <> 14 Then
                                                                    rectSrc.Y = MeterY(14)
                                                                    e.Graphics.DrawImage(Meter15, rectSrc)
                                                                    ' Reached when MeterVal is 15 or more, or negative;
                                                                    ' leaving here skips the off loop, which for a
                                                                    ' negative level would start below slot 0.
                                                                    Exit Sub
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' Fills slots MeterVal to 14 with the off image, e.g. slots 5 to 14 for level 5, or all 15
        ' slots for level 0; MeterY(15) is never drawn.
        For n As Integer = MeterVal To 14
            rectSrc.Y = MeterY(n)
            e.Graphics.DrawImage(MeterOff, rectSrc)
        Next
    End Sub
End Class

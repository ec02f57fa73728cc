''' <summary>
''' A vertical level-meter control that shows a whole-number level as a column of fifteen image
''' segments filled from the bottom, with unlit images in the slots above. The Load handler fetches
''' the bitmaps and works out the slot positions. Setting SetMeter stores the level and repaints at
''' once. The Paint handler draws the lit segments upward, then fills the remaining slots with the
''' off image. Levels set before Load has run are dropped.
''' </summary>
Public Class DuckMeter

    Dim Meter1 As Bitmap
    Dim Meter2 As Bitmap
    Dim Meter3 As Bitmap
    Dim Meter4 As Bitmap
    Dim Meter5 As Bitmap
    Dim Meter6 As Bitmap
    Dim Meter7 As Bitmap
    Dim Meter8 As Bitmap
    Dim Meter9 As Bitmap
    Dim Meter10 As Bitmap
    Dim Meter11 As Bitmap
    Dim Meter12 As Bitmap
    Dim Meter13 As Bitmap
    Dim Meter14 As Bitmap
    Dim Meter15 As Bitmap
    Dim MeterOff As Bitmap
    Dim MeterX As Integer = 2
    Dim MeterH As Integer = 8
    Dim MeterW As Integer = 11
    ''' <summary>
    ''' Sixteen vertical slot positions, indexes 0 to 15; painting uses only 1 to 15, with 15 at the
    ''' bottom.
    ''' </summary>
    Dim MeterY(15) As Integer
    Dim MeterStartY As Integer = 2
    Dim MeterSpace As Integer = 9
    Dim MeterVal As Integer = 0
    Dim Loaded As Boolean = False
    Dim MeterType As Integer = 0
    '-----------------------------------------------------------------------------------------------------------
    Private Sub DuckMeter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Segment order runs from the bottom up: thirteen green images, then a yellow, then a red
        ' image in the top slot.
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
        ' Each slot sits MeterSpace below the one above it, so MeterY(q) = 2 + 9q: index 1 is at
        ' 11 and index 15 at 137.
        MeterY(0) = MeterStartY
        For q = 1 To 15
            MeterY(q) = MeterY(q - 1) + MeterSpace
        Next
        ' Marks the images and positions as ready; SetMeter ignores any value until this flag is
        ' set.
        Loaded = True
        Return
    End Sub
    '-----------------------------------------------------------------------------------------------------------
    Public Property SetMeter() As Integer
        Get
            ' The getter does not return the stored level; for an Integer it always returns 0.
            Return Nothing
        End Get
        Set(ByVal value As Integer)
            If Loaded = False Then Exit Property
            MeterVal = value
            ' Refresh repaints the control right away, so the new level shows before the setter
            ' returns.
            Me.Refresh()
            Return
        End Set
    End Property
    '-----------------------------------------------------------------------------------------------------------
    Private Sub Meter_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' The gray backing is 140 pixels tall (8 × 16 + 12) and 2 pixels wider than a segment on
        ' each side.
        Dim temprec As Rectangle = New Rectangle(Me.MeterX - 2, 8, Me.MeterW + 4, (Me.MeterH * 16) + 12)
        e.Graphics.FillRectangle(Brushes.Gray, temprec)
        temprec = New Rectangle(MeterX, Me.MeterY(15), Me.MeterW, Me.MeterH)
        ' A level of 0 skips every lit segment and goes straight to the off loop with the
        ' slot-1-to-15 layout.
        If Me.MeterVal <> 0 Then
            e.Graphics.DrawImage(Me.Meter1, temprec)
            ' Each check stops after exactly MeterVal lit segments, and segment k lands in slot 16
            ' − k.
            If Me.MeterVal = 1 Then GoTo brk0
            temprec.Y = Me.MeterY(14)
            e.Graphics.DrawImage(Me.Meter2, temprec)
            If Me.MeterVal = 2 Then GoTo brk0
            temprec.Y = Me.MeterY(13)
            e.Graphics.DrawImage(Me.Meter3, temprec)
            If Me.MeterVal = 3 Then GoTo brk0
            temprec.Y = Me.MeterY(12)
            e.Graphics.DrawImage(Me.Meter4, temprec)
            If Me.MeterVal = 4 Then GoTo brk0
            temprec.Y = Me.MeterY(11)
            e.Graphics.DrawImage(Me.Meter5, temprec)
            If Me.MeterVal = 5 Then GoTo brk0

            temprec.Y = Me.MeterY(10)
            e.Graphics.DrawImage(Me.Meter6, temprec)
            If Me.MeterVal = 6 Then GoTo brk0

            temprec.Y = Me.MeterY(9)
            e.Graphics.DrawImage(Me.Meter7, temprec)
            If Me.MeterVal = 7 Then GoTo brk0

            temprec.Y = Me.MeterY(8)
            e.Graphics.DrawImage(Me.Meter8, temprec)
            If Me.MeterVal = 8 Then GoTo brk0

            temprec.Y = Me.MeterY(7)
            e.Graphics.DrawImage(Me.Meter9, temprec)
            If Me.MeterVal = 9 Then GoTo brk0

            temprec.Y = Me.MeterY(6)
            e.Graphics.DrawImage(Me.Meter10, temprec)
            If Me.MeterVal = 10 Then GoTo brk0

            temprec.Y = Me.MeterY(5)
            e.Graphics.DrawImage(Me.Meter11, temprec)
            If Me.MeterVal = 11 Then GoTo brk0

            temprec.Y = Me.MeterY(4)
            e.Graphics.DrawImage(Me.Meter12, temprec)
            If Me.MeterVal = 12 Then GoTo brk0

            temprec.Y = Me.MeterY(3)
            e.Graphics.DrawImage(Me.Meter13, temprec)
            If Me.MeterVal = 13 Then GoTo brk0

            temprec.Y = Me.MeterY(2)
            e.Graphics.DrawImage(Me.Meter14, temprec)
            If Me.MeterVal = 14 Then GoTo brk0

            ' If the level is 15, or any other non-zero value that none of the checks above
            ' matched, all fifteen segments light up and the off loop is skipped.
            temprec.Y = Me.MeterY(1)
            e.Graphics.DrawImage(Me.Meter15, temprec)
            GoTo brk1

        End If
brk0:
        For q = Me.MeterVal To 14
            ' The loop draws 15 − MeterVal off images into slots 1 upward. For example, at level
            ' 3, q runs from 3 to 14 and fills slots 1 to 12, while slots 13 to 15 hold the three
            ' lit segments.
            temprec.Y = Me.MeterY(q - Me.MeterVal + 1)
            e.Graphics.DrawImage(Me.MeterOff, temprec)
        Next
brk1:
    End Sub
End Class

' Handles the plot form's reset, zoom and keyboard-state events. The reset handlers build a
' device/card/channel/cluster key, write null values through DatSet and then set bits in
' UpdatePlot for the current device. ZOOMIN steps the EQ plot's vertical range through three
' settings and repaints. The KeyUp handlers clear the shared ControlDown flag when Ctrl is
' released, and a click on CLS sets FirstClick.
Partial Public Class Plot
    Inherits System.Windows.Forms.Form

    Public Enum UpdateVal As Integer
        EQF = 0
        EQW = 1
        EQD = 2
        EQT = 3
        FBXF = 4
        FBXW = 5
        FBXD = 6
        FBXT = 7
        XT = 8
        XS = 9
        XF = 10
    End Enum

    Private Sub CLS_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CLS.MouseClick
        FirstClick = True
    End Sub

    ''' <summary>
    ''' The same Ctrl release check is repeated for f1, d1, w1, CHS and CLS, so ControlDown clears
    ''' whichever of these has focus.
    ''' </summary>
    Private Sub f1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles f1.KeyUp
        If e.KeyCode = Keys.ControlKey Then
            ControlDown = False
        End If
    End Sub

    Private Sub d1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles d1.KeyUp
        If e.KeyCode = Keys.ControlKey Then
            ControlDown = False
        End If
    End Sub

    Private Sub w1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles w1.KeyUp
        If e.KeyCode = Keys.ControlKey Then
            ControlDown = False
        End If
    End Sub

    Private Sub CHS_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CHS.KeyUp, CLS.KeyUp
        If e.KeyCode = Keys.ControlKey Then
            ControlDown = False
        End If
    End Sub

    Private Sub Reset1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Reset1.Click, Reset2.Click, Reset3.Click, Reset4.Click, Reset5.Click, Reset6.Click, Reset7.Click, Reset8.Click
        Dim x As Integer
        ' Five slots start at -1, so any slot that no idx constant below fills keeps -1.
        Dim Values As New ArrayList
        For x = 0 To 4
            Values.Add(-1)
        Next

        Values(idxDEVICE) = m_nDev
        ' Channels 0 to 7 sit on card 0 and higher ones on card 1, renumbered from 0: Chan 11
        ' gives card 1, channel 3.
        If Chan < 8 Then
            Values(idxCARD) = 0
            Values(idxCHANNEL) = Chan
        Else
            Values(idxCARD) = 1
            Values(idxCHANNEL) = Chan - 8
        End If
        ' The clicked button's Tag picks the cluster, so this one handler serves Reset1 to Reset8.
        Values(idxCLUSTER) = CInt(sender.tag)

        DatSet(49, Values, nDatEQBWNull)
        DatSet(58, Values, nDatEQLevelNull)
        DatSet(67, Values, nDatFreqNull)

        ' Or adds the bits 1024, 256 and 512 and keeps any bits already set for this device.
        UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or 1024
        UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or 256
        UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or 512

    End Sub

    Private Sub ResetAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetAll.Click
        Dim x As Integer
        Dim Values As New ArrayList
        For x = 0 To 4
            Values.Add(-1)
        Next

        Values(idxDEVICE) = m_nDev
        If Chan < 8 Then
            Values(idxCARD) = 0
            Values(idxCHANNEL) = Chan
        Else
            Values(idxCARD) = 1
            Values(idxCHANNEL) = Chan - 8
        End If

        ' Uses the same key as the single reset, but clears clusters 0 to 7 before setting the
        ' update bits once.
        For x = 0 To 7
            Values(idxCLUSTER) = x
            DatSet(49, Values, nDatEQBWNull)
            DatSet(58, Values, nDatEQLevelNull)
            DatSet(67, Values, nDatFreqNull)
        Next

        UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or 1024
        UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or 256
        UpdatePlot(m_nDev) = UpdatePlot(m_nDev) Or 512

    End Sub

    Private Sub ZOOMIN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZOOMIN.Click
        ' Cycles the range -40..20 to -20..20 to -10..10 and back. The first step changes only the
        ' minimum, so the maximum keeps 20 from the wrap. Any minimum other than -40 or -20 takes
        ' the wrap branch.
        If (EQPlotMin = -40) Then
            EQPlotMin = -20
            ZOOMIN.Image = ZOOMIN.BackgroundImage
        ElseIf (EQPlotMin = -20) Then
            EQPlotMin = -10
            EQPlotMax = 10
            ZOOMIN.Image = ZOOMOUT.Image
        Else
            EQPlotMin = -40
            EQPlotMax = 20
            ZOOMIN.Image = ZOOMOUT.BackgroundImage
        End If
        PlotBox.Refresh()
    End Sub

    Private Sub HFader1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HFader1.Load

    End Sub

End Class

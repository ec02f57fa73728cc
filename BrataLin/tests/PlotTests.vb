Imports System.Drawing

''' <summary>
''' The EQ graph window, opened from a Mixer strip's EQ or XOVR button and driven through its
''' cells, its graph and its FBX buttons. The graph spans 20 Hz to 20 kHz over 850 columns (283 a
''' decade, so column 481 is 1 kHz) and +20 to -40 dB over 238 rows.
''' </summary>
Public Class PlotTests
    ' Presses the EQ (row 0) or XOVR (row 1) button of a Mixer strip and waits for the window's
    ' first table update.
    Private Function OpenPlot(ByVal strStrip As String, ByVal nRow As Integer) As Plot
        StartDesign()
        Assert.True(WaitFor(Function() Mixerfrm.Visible))
        If OpenForm(Of Plot)() IsNot Nothing Then OpenForm(Of Plot)().Close()
        Dim strip As Control = Mixerfrm.Controls.Find(strStrip, True)(0)
        Fire(strip, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 10, Field(strip, "ButtonLocationY")(nRow) + 5, 0))
        Dim p As Plot = OpenForm(Of Plot)()
        Assert.True(WaitFor(Function() Field(p, "m_bTimeOut") And UpsyncLoadedPlot(m_nDev)))
        Wait(200)
        Return p
    End Function

    ' Types into a cell as the user does: a click selects it, Enter sends the text.
    Private Sub TypeCell(ByVal c As Control, ByVal strText As String)
        Fire(c, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
        Fire(c, "OnClick", EventArgs.Empty)
        c.Text = strText
        Fire(c, "OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    ' Presses a button on the graph, moves by (dx, dy) once the window's throttle lets a move
    ' through, releases; returns the frame the move sent (the link is opened for it alone).
    Private Function Drag(ByVal p As Plot, ByVal pt As Point, ByVal b As MouseButtons, ByVal dx As Integer, ByVal dy As Integer) As Byte()
        Dim box As Control = Find(p, "PlotBox")
        Fire(box, "OnMouseDown", New MouseEventArgs(b, 1, pt.X, pt.Y, 0))
        Assert.True(WaitFor(Function() Field(p, "bTimeOut")))
        bConnect = True
        nTxPtr = 0
        Fire(box, "OnMouseMove", New MouseEventArgs(b, 0, pt.X + dx, pt.Y + dy, 0))
        Dim nSent(nTxPtr - 1) As Byte
        Array.Copy(nTx, nSent, nTxPtr)
        bConnect = False
        nTxPtr = 0
        Fire(box, "OnMouseUp", New MouseEventArgs(b, 1, pt.X + dx, pt.Y + dy, 0))
        Return nSent
    End Function

    ' The data field of a command's record in a sent frame, decoded as the device does.
    Private Function SentValue(ByVal nSent() As Byte, ByVal strCmd As String) As Integer
        Dim i As Integer = System.Text.Encoding.ASCII.GetString(nSent).IndexOf(ChrW(nPortCmdHeader) & strCmd)
        Assert.True(i >= 0, strCmd & " not sent")
        i += 5
        Do Until nSent(i) >= nPortDatHeader And nSent(i) <= 30
            i += IIf(nSent(i) >= nPortTargetDevHeader And nSent(i) <= nPortTargetColHeader, 2, 1)
        Loop
        Return ConvAscToNum(nSent, i + 1, nSent(i) - 15)
    End Function

    Private Function Handle(ByVal p As Plot, ByVal strName As String, ByVal n As Integer) As Point
        Return CType(Field(p, strName), Point())(n)
    End Function

    ' Input 1's EQ button opens the window on input 1 alone, drawn as a flat line at 0 dB.
    <Fact>
    Public Sub EqOfInput1ShowsAFlatLine()
        Run(Sub()
                Dim p As Plot = OpenPlot("MixerStrip1", 0)
                Assert.Equal(0, Chan)
                Assert.True(bGraphPlotCh(0))
                Assert.False(bGraphPlotCh(1))
                For i As Integer = 0 To 849
                    Assert.InRange(ViewPlot(0, i), -0.01, 0.01)
                Next
                p.Close()
            End Sub)
    End Sub

    ' Band 2 set to +6 dB at 1 kHz through its cells: stored, queued to send, and redrawn as a
    ' +6 dB peak at 1 kHz over a flat line.
    <Fact>
    Public Sub Band2CellsDrawTheBump()
        Run(Sub()
                Dim p As Plot = OpenPlot("MixerStrip1", 0)
                Dim band As ArrayList = SetTarget(-1, 0, 0, 0, 1)
                Try
                    SendClear()
                    TypeCell(Find(p, "f2"), "1000")
                    TypeCell(Find(p, "d2"), "6")
                    Assert.Equal(980, DatGet("Int_EQF0", band))
                    Assert.Equal(144, DatGet("Int_EQL0", band))
                    Assert.Contains("EQL0", strPortCmd.ToArray())
                    Assert.True(WaitFor(Function() ViewPlot(0, 481) > 5.9))
                    Assert.True(ViewPlot(0, 481) < 6.01)
                    Assert.InRange(ViewPlot(0, 0), -0.01, 0.01)
                Finally
                    Click(Find(p, "ResetAll"))
                    p.Close()
                End Try
            End Sub)
    End Sub

    ' Band 8's gain cell, as the other seven, hands the fader the gain's range and takes its value:
    ' the fader at its right end gives +15 dB.
    <Fact>
    Public Sub Band8GainCellTakesTheFader()
        Run(Sub()
                Dim p As Plot = OpenPlot("MixerStrip1", 0)
                Dim fader As Hfader = Find(p, "HFader1")
                Try
                    Fire(Find(p, "d8"), "OnGotFocus", EventArgs.Empty)
                    Fire(fader.Knob, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                    Fire(fader.Knob, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 5 + fader.Width, 5, 0))
                    Fire(fader.Knob, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5 + fader.Width, 5, 0))
                    Assert.Equal(nDatEQLevelMax, DatGet("Int_EQL0", SetTarget(-1, 0, 0, 0, 7)))
                    Assert.Equal("+15.00 dB", Find(p, "d8").Text)
                Finally
                    Click(Find(p, "ResetAll"))
                    p.Close()
                End Try
            End Sub)
    End Sub

    ' Band 3's handle dragged 90 px right and 40 px up: 200 Hz becomes 200 * 10^(90/283) Hz and
    ' 0 dB becomes 40 * 60 / 238 = 10 dB; its cells and the sent frame follow.
    <Fact>
    Public Sub DraggingBand3MovesItsCellsAndTheSend()
        Run(Sub()
                Dim p As Plot = OpenPlot("MixerStrip1", 0)
                Dim band As ArrayList = SetTarget(-1, 0, 0, 0, 2)
                Try
                    TypeCell(Find(p, "f3"), "200")
                    Assert.True(WaitFor(Function() Handle(p, "m_cPtEQCtl", 2).X = 40 + 283))
                    Dim nSent() As Byte = Drag(p, Handle(p, "m_cPtEQCtl", 2) + New Size(2, 1), MouseButtons.Left, 90, -40)
                    Assert.Equal(2, nEQCtlNum)
                    Assert.Equal(CInt(200 * 10 ^ (90 / 283) - 20), DatGet("Int_EQF0", band))
                    Assert.Equal(160, DatGet("Int_EQL0", band))
                    Assert.Equal(DatGet("Int_EQF0", band), SentValue(nSent, "EQF0"))
                    Assert.Equal(160, SentValue(nSent, "EQL0"))
                    Assert.True(WaitFor(Function() Find(p, "f3").Text = DatGet("Int_EQF0", band) + 20 & "Hz" And Find(p, "d3").Text = "10.00 dB"))
                Finally
                    Click(Find(p, "ResetAll"))
                    p.Close()
                End Try
            End Sub)
    End Sub

    ' Output 1's XOVR button: the low crossover set to Butterworth at 100 Hz through its list and
    ' cell cuts 20 Hz by over 50 dB (slope code 3, 24 dB/Oct) and leaves 1 kHz flat; its handle
    ' dragged 100 px right moves the frequency, the cell and the sent frame.
    <Fact>
    Public Sub OutputCrossoverFromItsCellsAndHandle()
        Run(Sub()
                Dim p As Plot = OpenPlot("MixerOutStrip1", 1)
                Dim xover As ArrayList = SetTarget(-1, 0, 1, 0, 0)
                Dim kind As ComboBox = Find(p, "cmbXTypeL")
                Try
                    Assert.Equal(8, Chan)
                    kind.SelectedIndex = 1
                    TypeCell(Find(p, "CLF"), "100")
                    Assert.Equal(1, DatGet("Int_XRT0", xover))
                    Assert.Equal(80, DatGet("Int_XRF0", xover))
                    Assert.True(WaitFor(Function() ViewPlot(0, 0) < -50))
                    Assert.InRange(ViewPlot(0, 481), -0.01, 0)
                    Dim nSent() As Byte = Drag(p, Handle(p, "m_cPtXOverCtl", 0), MouseButtons.Left, 100, 0)
                    Assert.Equal(0, nXCtlNum)
                    Assert.InRange(DatGet("Int_XRF0", xover), CInt(100 * 10 ^ (100 / 283) - 22), CInt(100 * 10 ^ (100 / 283) - 18))
                    Assert.Equal(DatGet("Int_XRF0", xover), SentValue(nSent, "XRF0"))
                    Assert.True(WaitFor(Function() Find(p, "CLF").Text = DatGet("Int_XRF0", xover) + 20 & "Hz"))
                Finally
                    kind.SelectedIndex = 0
                    TypeCell(Find(p, "CLF"), "1000")
                    p.Close()
                End Try
            End Sub)
    End Sub

    ' What a press on the graph grabs: the right button takes a band's width or a crossover's
    ' slope (one step a 10 px), and a press off every handle moves nothing.
    <Fact>
    Public Sub TheButtonAndHandlePickWhatADragChanges()
        Run(Sub()
                Dim p As Plot = OpenPlot("MixerOutStrip1", 0)
                Dim band As ArrayList = SetTarget(-1, 0, 1, 0, 0)
                Dim xover As ArrayList = SetTarget(-1, 0, 1, 0, 0)
                Try
                    Drag(p, Handle(p, "m_cPtEQCtl", 0), MouseButtons.Right, 60, -30)
                    Assert.Equal(60 * 199 \ 283, DatGet("Int_EQB0", band))
                    Assert.Equal(980, DatGet("Int_EQF0", band))
                    Assert.Equal(120, DatGet("Int_EQL0", band))
                    Drag(p, Handle(p, "m_cPtXOverCtl", 0), MouseButtons.Right, 30, 0)
                    Assert.Equal(DatMax("Int_XRS0") - 3, DatGet("Int_XRS0", xover))
                    Assert.Equal(980, DatGet("Int_XRF0", xover))
                    Assert.Equal(0, Drag(p, New Point(100, 200), MouseButtons.Left, 50, -50).Length)
                    Assert.Equal(980, DatGet("Int_EQF0", band))
                Finally
                    Click(Find(p, "ResetAll"))
                    TypeCell(Find(p, "CLS"), "24")
                    p.Close()
                End Try
            End Sub)
    End Sub

    ' FBX Global on input 1's window opens the global settings with the stored depth and sends a
    ' new one.
    <Fact>
    Public Sub FbxGlobalOpensAndSendsTheDepth()
        Run(Sub()
                Dim p As Plot = OpenPlot("MixerStrip1", 0)
                Click(Find(p, "GlobalBtn"))
                Dim g As FBXGlobal = OpenForm(Of FBXGlobal)()
                Dim depth As ComboBox = Find(g, "CmbDepth")
                Dim fbx As ArrayList = SetTarget(-1, 0, 0, 0, 0)
                Dim nDepth As Integer = DatGet("Int_FMDP", fbx)
                Assert.True(WaitFor(Function() depth.SelectedIndex = nDepth And Not Field(g, "Updating")))
                SendClear()
                depth.SelectedIndex = nDepth + 10
                Assert.Equal(nDepth + 10, DatGet("Int_FMDP", fbx))
                Assert.Contains("FMDP", strPortCmd.ToArray())
                depth.SelectedIndex = nDepth
                Click(Find(g, "Button1"))
                Assert.False(GlobalOpen)
                p.Close()
            End Sub)
    End Sub

    ' The FBX bypass and lock buttons on input 1's window toggle their settings, and the bypass
    ' button shows the stored state once the window's table update has run.
    <Fact>
    Public Sub FbxButtonsToggleBypassAndLock()
        Run(Sub()
                Dim p As Plot = OpenPlot("MixerStrip1", 0)
                Dim fbx As ArrayList = SetTarget(-1, 0, 0, 0, 0)
                Dim bypass As PictureBox = Find(p, "BPButton")
                Dim look As PictureBox = Find(p, "fbxbpimg")
                Dim nByp As Integer = DatGet("Int_FBYP", fbx)
                Dim nLock As Integer = DatGet("Int_FLCK", fbx)
                Click(bypass)
                Click(Find(p, "LockBtn"))
                Assert.Equal(1 - nByp, DatGet("Int_FBYP", fbx))
                Assert.Equal(1 - nLock, DatGet("Int_FLCK", fbx))
                Assert.True(WaitFor(Function() bypass.Image Is IIf(nByp = 0, look.BackgroundImage, look.Image)))
                Click(bypass)
                Click(Find(p, "LockBtn"))
                Assert.Equal(nByp, DatGet("Int_FBYP", fbx))
                Assert.Equal(nLock, DatGet("Int_FLCK", fbx))
                p.Close()
            End Sub)
    End Sub
End Class

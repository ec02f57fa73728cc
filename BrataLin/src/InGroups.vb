' Lets the user name up to eight input groups and choose which settings (mute, gain, EQ, delay,
' compressor, polarity) are linked inside each group, writing every change straight into shared
' arrays in Module1. Group row i (0 to 7) always maps to slot i + 91 of those arrays. Load copies
' the stored names and flags into the controls; each click handler finds its row from the sender's
' TabIndex, toggles one flag and swaps the button image. Names must be filled from the first box
' down and removed from the last one up. Option Strict Off allows the late-bound calls on sender
' and on the untyped handles.
Option Strict Off
Option Explicit On
Public Class InGroups
   ''' <summary>
   ''' Back colours for the two toggles that show state by colour (Mix1_Click and X1_Click); the
   ''' other toggles use images.
   ''' </summary>
   Dim ButtonOn As Color = Color.LightGreen
   Dim ButtonOff As Color = Color.Gray
   ''' <summary>
   ''' Set while TextChanged writes a box back to its stored name, so the TextChanged raised by that
   ''' write exits at once instead of re-running the check.
   ''' </summary>
   Dim bRestoring As Boolean = False

   ''' <summary>
   ''' Edits are written into Module1 as they happen, so closing keeps them whichever button is
   ''' used.
   ''' </summary>
   Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
      Me.Close()
   End Sub

   Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
      Me.Close()
   End Sub

   ''' <summary>
   ''' Fills the eight rows from slots 91 to 98 of the Module1 arrays.
   ''' </summary>
   Private Sub Inputfrm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
      Dim i As Integer
      Me.Text = "Set Up Groups for Inputs"
      For i = 0 To 7
         ' InGroupName holds the last accepted name, which the text handlers use to undo a refused
         ' edit.
         Module1.InGroupName(i) = Module1.m_strLinkName(i + 91)
         GetTextHandle(i).text = Module1.m_strLinkName(i + 91)
         ' A box is disabled when the box before it is empty, so names can only be entered in
         ' order; the first box keeps its designer state.
         If i > 0 Then
            If GetTextHandle(i - 1).text = "" Then
               GetTextHandle(i).enabled = False
            End If
         End If
         ' Each toggle shows the template control's BackgroundImage when its flag is set and its
         ' Image when it is clear; the click handlers below follow the same rule.
         If Module1.m_bLinkMute(i + 91) Then
            GetMuteHandle(i).image = Me.mute.backgroundimage
         Else
            GetMuteHandle(i).image = Me.mute.Image
         End If
         If Module1.m_bLinkGain(i + 91) Then
            GetGainHandle(i).image = Me.gain.backgroundimage
         Else
            GetGainHandle(i).image = Me.gain.Image
         End If
         If Module1.m_bLinkEQ(i + 91) Then
            GetEQHandle(i).image = Me.eq.backgroundimage
         Else
            GetEQHandle(i).image = Me.eq.Image
         End If
         If Module1.m_bLinkDelay(i + 91) Then
            GetDelayHandle(i).image = Me.delay.backgroundimage
         Else
            GetDelayHandle(i).image = Me.delay.Image
         End If
         If Module1.m_bLinkComp(i + 91) Then
            GetCompHandle(i).image = Me.comp.backgroundimage
         Else
            GetCompHandle(i).image = Me.comp.Image
         End If
         If Module1.m_bLinkPolarity(i + 91) Then
            GetPolHandle(i).image = Me.pol.backgroundimage
         Else
            GetPolHandle(i).image = Me.pol.Image
         End If
      Next
   End Sub
   ''' <summary>
   ''' The handler relies on TextBox1 to TextBox8 having TabIndex 1 to 8, so
   ''' GetTextHandle(sender.tabindex) is the next box and sender.tabindex - 1 is this box's row.
   ''' </summary>
   Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged, TextBox3.TextChanged, TextBox4.TextChanged, TextBox5.TextChanged, TextBox6.TextChanged, TextBox7.TextChanged, TextBox8.TextChanged
      If bRestoring Then Exit Sub
      ' The last box (TabIndex 8) has no next box to check.
      If sender.tabindex < 8 Then
         ' An edit is refused while a later box has text. For example, editing TextBox3 while
         ' TextBox4 is filled puts TextBox3 back to InGroupName(2).
         If GetTextHandle(sender.tabindex).text <> "" Then
            MsgBox("Please remove groups starting with the last one")
            bRestoring = True
            GetTextHandle(sender.tabindex - 1).text = Module1.InGroupName(sender.tabindex - 1)
            bRestoring = False
            Exit Sub
         End If
      End If
      ' The accepted name goes to both arrays. For example, TextBox3 writes row 2 and slot 93.
      Module1.InGroupName(sender.tabindex - 1) = sender.Text
      Module1.m_strLinkName(sender.tabindex - 1 + 91) = sender.text
      ' Filling a box enables the next one, and clearing it disables the next one, which keeps the
      ' first-to-last order.
      If sender.text <> "" Then
         If sender.tabindex < 8 Then
            GetTextHandle(sender.tabindex).enabled = True
         End If
      Else
         If sender.tabindex < 8 Then
            GetTextHandle(sender.tabindex).enabled = False
         End If
      End If
   End Sub
   ''' <summary>
   ''' Runs the same check and commit when Enter (character 13) is pressed. Here the write-back is
   ''' not wrapped in bRestoring, so it also raises TextChanged.
   ''' </summary>
   Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7.KeyPress, TextBox8.KeyPress
      If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
         If sender.tabindex < 8 Then
            If GetTextHandle(sender.tabindex).text <> "" Then
               MsgBox("Please remove groups starting with the last one")
               GetTextHandle(sender.tabindex - 1).text = Module1.InGroupName(sender.tabindex - 1)
               Exit Sub
            End If
         End If
         Module1.InGroupName(sender.tabindex - 1) = sender.Text
         Module1.m_strLinkName(sender.tabindex - 1 + 91) = sender.text
         If sender.text <> "" Then
            If sender.tabindex < 8 Then
               GetTextHandle(sender.tabindex).enabled = True
            End If
         Else
            If sender.tabindex < 8 Then
               GetTextHandle(sender.tabindex).enabled = False
            End If
         End If
      End If
   End Sub
   ''' <summary>
   ''' The mute toggles are taken to hold TabIndex 9 to 16. Subtracting 9 gives the row, so TabIndex
   ''' 11 maps to row 2 and slot 93.
   ''' </summary>
   Private Sub Mute_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mute1.Click, Mute2.Click, Mute3.Click, Mute4.Click, Mute5.Click, Mute6.Click, Mute7.Click, Mute8.Click
      Module1.m_bLinkMute(sender.tabindex - 9 + 91) = Not Module1.m_bLinkMute(sender.tabindex - 9 + 91)
      If Module1.m_bLinkMute(sender.tabindex - 9 + 91) Then
         sender.image = Me.mute.backgroundimage
      Else
         sender.image = Me.mute.Image
      End If
   End Sub

   ''' <summary>
   ''' Maps row 0 to 7 to D1 to D8. Any other n falls through and returns Nothing. The result is
   ''' untyped, so callers use late binding.
   ''' </summary>
   Function GetDelayHandle(ByVal n As Integer)
      Select Case n
         Case 0
            Return D1
         Case 1
            Return D2
         Case 2
            Return D3
         Case 3
            Return D4
         Case 4
            Return D5
         Case 5
            Return D6
         Case 6
            Return D7
         Case 7
            Return D8
      End Select
   End Function
   ''' <summary>
   ''' Maps row 0 to 7 to Gain1 to Gain8; any other n returns Nothing.
   ''' </summary>
   Function GetGainHandle(ByVal n As Integer)
      Select Case n
         Case 0
            Return Gain1
         Case 1
            Return Gain2
         Case 2
            Return Gain3
         Case 3
            Return Gain4
         Case 4
            Return Gain5
         Case 5
            Return Gain6
         Case 6
            Return Gain7
         Case 7
            Return Gain8
      End Select
   End Function
   ''' <summary>
   ''' Maps row 0 to 7 to Pol1 to Pol8; any other n returns Nothing.
   ''' </summary>
   Function GetPolHandle(ByVal n As Integer)
      Select Case n
         Case 0
            Return Pol1
         Case 1
            Return Pol2
         Case 2
            Return Pol3
         Case 3
            Return Pol4
         Case 4
            Return Pol5
         Case 5
            Return Pol6
         Case 6
            Return Pol7
         Case 7
            Return Pol8
      End Select
   End Function
   ''' <summary>
   ''' Maps row 0 to 7 to EQ1 to EQ8; any other n returns Nothing.
   ''' </summary>
   Function GetEQHandle(ByVal n As Integer)
      Select Case n
         Case 0
            Return EQ1
         Case 1
            Return EQ2
         Case 2
            Return EQ3
         Case 3
            Return EQ4
         Case 4
            Return EQ5
         Case 5
            Return EQ6
         Case 6
            Return EQ7
         Case 7
            Return EQ8
      End Select
   End Function
   ''' <summary>
   ''' Maps row 0 to 7 to C1 to C8; any other n returns Nothing.
   ''' </summary>
   Function GetCompHandle(ByVal n As Integer)
      Select Case n
         Case 0
            Return C1
         Case 1
            Return C2
         Case 2
            Return C3
         Case 3
            Return C4
         Case 4
            Return C5
         Case 5
            Return C6
         Case 6
            Return C7
         Case 7
            Return C8
      End Select
   End Function
   ''' <summary>
   ''' Maps row 0 to 7 to Mute1 to Mute8; any other n returns Nothing.
   ''' </summary>
   Function GetMuteHandle(ByVal n As Integer)
      Select Case n
         Case 0
            Return Mute1
         Case 1
            Return Mute2
         Case 2
            Return Mute3
         Case 3
            Return Mute4
         Case 4
            Return Mute5
         Case 5
            Return Mute6
         Case 6
            Return Mute7
         Case 7
            Return Mute8
      End Select
   End Function
   ''' <summary>
   ''' Maps row 0 to 7 to TextBox1 to TextBox8. Because the box TabIndex values start at 1, passing
   ''' a box's own TabIndex returns the box after it.
   ''' </summary>
   Function GetTextHandle(ByVal n As Integer)
      Select Case n
         Case 0
            Return TextBox1
         Case 1
            Return TextBox2
         Case 2
            Return TextBox3
         Case 3
            Return TextBox4
         Case 4
            Return TextBox5
         Case 5
            Return TextBox6
         Case 6
            Return TextBox7
         Case 7
            Return TextBox8
      End Select
   End Function
   ''' <summary>
   ''' The gain toggles use TabIndex offset 17, so TabIndex 17 to 24 map to slots 91 to 98. Each
   ''' column's offset is 8 above the previous one, matching its eight controls.
   ''' </summary>
   Private Sub Gain1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Gain1.Click, Gain2.Click, Gain3.Click, Gain4.Click, Gain5.Click, Gain6.Click, Gain7.Click, Gain8.Click
      Module1.m_bLinkGain(sender.tabindex - 17 + 91) = Not Module1.m_bLinkGain(sender.tabindex - 17 + 91)
      If Module1.m_bLinkGain(sender.tabindex - 17 + 91) Then
         sender.image = Me.gain.backgroundimage
      Else
         sender.image = Me.gain.Image
      End If
   End Sub
   ''' <summary>
   ''' Uses offset 25 and shows state by back colour instead of an image. It has no Handles clause,
   ''' so it runs only if wired up elsewhere.
   ''' </summary>
   Private Sub Mix1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
      Module1.m_bLinkMix(sender.tabindex - 25 + 91) = Not Module1.m_bLinkMix(sender.tabindex - 25 + 91)
      If Module1.m_bLinkMix(sender.tabindex - 25 + 91) Then
         sender.backcolor = ButtonOn
      Else
         sender.backcolor = ButtonOff
      End If
   End Sub
   ''' <summary>
   ''' The EQ toggles use TabIndex offset 33.
   ''' </summary>
   Private Sub EQ1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EQ1.Click, EQ2.Click, EQ3.Click, EQ4.Click, EQ5.Click, EQ6.Click, EQ7.Click, EQ8.Click
      Module1.m_bLinkEQ(sender.tabindex - 33 + 91) = Not Module1.m_bLinkEQ(sender.tabindex - 33 + 91)
      If Module1.m_bLinkEQ(sender.tabindex - 33 + 91) Then
         sender.image = Me.eq.backgroundimage
      Else
         sender.image = Me.eq.Image
      End If
   End Sub
   ''' <summary>
   ''' The polarity toggles use TabIndex offset 41.
   ''' </summary>
   Private Sub Pol1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pol1.Click, Pol2.Click, Pol3.Click, Pol4.Click, Pol5.Click, Pol6.Click, Pol7.Click, Pol8.Click
      Module1.m_bLinkPolarity(sender.tabindex - 41 + 91) = Not Module1.m_bLinkPolarity(sender.tabindex - 41 + 91)
      If Module1.m_bLinkPolarity(sender.tabindex - 41 + 91) Then
         sender.image = Me.pol.backgroundimage
      Else
         sender.image = Me.pol.Image
      End If
   End Sub
   ''' <summary>
   ''' Uses offset 49 and back colour like Mix1_Click, and likewise has no Handles clause.
   ''' </summary>
   Private Sub X1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
      Module1.m_bLinkXOver(sender.tabindex - 49 + 91) = Not Module1.m_bLinkXOver(sender.tabindex - 49 + 91)
      If Module1.m_bLinkXOver(sender.tabindex - 49 + 91) Then
         sender.backcolor = ButtonOn
      Else
         sender.backcolor = ButtonOff
      End If
   End Sub
   ''' <summary>
   ''' The delay toggles use TabIndex offset 57.
   ''' </summary>
   Private Sub D1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles D1.Click, D2.Click, D3.Click, D4.Click, D5.Click, D6.Click, D7.Click, D8.Click
      Module1.m_bLinkDelay(sender.tabindex - 57 + 91) = Not Module1.m_bLinkDelay(sender.tabindex - 57 + 91)
      If Module1.m_bLinkDelay(sender.tabindex - 57 + 91) Then
         sender.image = Me.delay.backgroundimage
      Else
         sender.image = Me.delay.Image
      End If
   End Sub
   ''' <summary>
   ''' The compressor toggles use TabIndex offset 65, the last column; TabIndex 65 to 72 map to
   ''' slots 91 to 98.
   ''' </summary>
   Private Sub C1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1.Click, C2.Click, C3.Click, C4.Click, C5.Click, C6.Click, C7.Click, C8.Click
      Module1.m_bLinkComp(sender.tabindex - 65 + 91) = Not Module1.m_bLinkComp(sender.tabindex - 65 + 91)
      If Module1.m_bLinkComp(sender.tabindex - 65 + 91) Then
         sender.image = Me.comp.backgroundimage
      Else
         sender.image = Me.comp.Image
      End If
   End Sub
End Class

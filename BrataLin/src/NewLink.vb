''' <summary>
''' Edits the settings of 100 numbered links: each has a name, an enable flag, an input/output
''' choice, a module name and eight device/channel pairs. Load reads every link from Config into the
''' parallel arrays, fills the controls and shows link 0. The arrays are the shared working copy.
''' Picking another entry in comboBoxLink runs Redraw, which saves the visible controls into the
''' current link's slot and then shows the chosen one. OK stores the visible link first, then writes
''' all 100 slots back to Config under the same keys and indexes used when loading.
''' </summary>
Public Class NewLink
    Dim bEnable(100) As Boolean
    ''' <summary>
    ''' Index of the link whose values the controls currently show. Redraw writes the controls back
    ''' into this slot, so it must match what is on screen.
    ''' </summary>
    Dim nLink As Integer = 0
    Dim nIO(100) As Integer
    Dim strName(100) As String
    Dim strMod(100) As String
    Dim nDev(100, 8) As Integer
    Dim nCh(100, 8) As Integer
    Private Sub groupBoxDetails_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles groupBoxDetails.Enter
    End Sub

    ' Store the info of the current display
    Private Sub Redraw()
        strName(nLink) = textBoxName.Text
        bEnable(nLink) = checkBoxEnable.Checked
        nIO(nLink) = comboBoxIO.SelectedIndex
        strMod(nLink) = comboBoxMod.Text
        nDev(nLink, 0) = comboBoxDev1.SelectedIndex
        nDev(nLink, 1) = comboBoxDev2.SelectedIndex
        nDev(nLink, 2) = comboBoxDev3.SelectedIndex
        nDev(nLink, 3) = comboBoxDev4.SelectedIndex
        nDev(nLink, 4) = comboBoxDev5.SelectedIndex
        nDev(nLink, 5) = comboBoxDev6.SelectedIndex
        nDev(nLink, 6) = comboBoxDev7.SelectedIndex
        nDev(nLink, 7) = comboBoxDev8.SelectedIndex
        nCh(nLink, 0) = comboBoxCh1.SelectedIndex
        nCh(nLink, 1) = comboBoxCh2.SelectedIndex
        nCh(nLink, 2) = comboBoxCh3.SelectedIndex
        nCh(nLink, 3) = comboBoxCh4.SelectedIndex
        nCh(nLink, 4) = comboBoxCh5.SelectedIndex
        nCh(nLink, 5) = comboBoxCh6.SelectedIndex
        nCh(nLink, 6) = comboBoxCh7.SelectedIndex
        nCh(nLink, 7) = comboBoxCh8.SelectedIndex

        ' Switch to the link chosen in comboBoxLink, then load its stored values into the
        ' controls.
        nLink = comboBoxLink.SelectedIndex

        checkBoxEnable.Checked = bEnable(nLink)
        textBoxName.Text = strName(nLink)
        comboBoxIO.SelectedIndex = nIO(nLink)
        comboBoxMod.Text = strMod(nLink)
        comboBoxDev1.SelectedIndex = nDev(nLink, 0)
        comboBoxDev2.SelectedIndex = nDev(nLink, 1)
        comboBoxDev3.SelectedIndex = nDev(nLink, 2)
        comboBoxDev4.SelectedIndex = nDev(nLink, 3)
        comboBoxDev5.SelectedIndex = nDev(nLink, 4)
        comboBoxDev6.SelectedIndex = nDev(nLink, 5)
        comboBoxDev7.SelectedIndex = nDev(nLink, 6)
        comboBoxDev8.SelectedIndex = nDev(nLink, 7)
        comboBoxCh1.SelectedIndex = nCh(nLink, 0)
        comboBoxCh2.SelectedIndex = nCh(nLink, 1)
        comboBoxCh3.SelectedIndex = nCh(nLink, 2)
        comboBoxCh4.SelectedIndex = nCh(nLink, 3)
        comboBoxCh5.SelectedIndex = nCh(nLink, 4)
        comboBoxCh6.SelectedIndex = nCh(nLink, 5)
        comboBoxCh7.SelectedIndex = nCh(nLink, 6)
        comboBoxCh8.SelectedIndex = nCh(nLink, 7)

    End Sub

    Private Sub NewLink_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim I As Integer
        Dim J As Integer
        Dim strTmp As String
        For I = 0 To (99)
            strName(I) = Config.GetParamStr("Str_LinkName", I)
            ' Any nonzero stored value counts as enabled. OK writes back only 1 or 0.
            If (Config.GetParamInt("Int_LinkEnable", I) <> 0) Then bEnable(I) = True Else bEnable(I) = False
            nIO(I) = Config.GetParamInt("Int_LinkIO", I)
            strMod(I) = Config.GetParamStr("Str_LinkMod", I)
            For J = 0 To (7)
                ' The key is built by dropping the final "1" and appending J+1. For example, J = 2
                ' gives "Int_LinkDev3", so the eight slots map to keys Dev1..Dev8 and Ch1..Ch8.
                strTmp = sys.SubString("Int_LinkDev1", 0, ("Int_LinkDev1".Length - 1)) & Convert.ToString(J + 1)
                nDev(I, J) = Config.GetParamInt(strTmp, I)
                strTmp = sys.SubString("Int_LinkCh1", 0, ("Int_LinkCh1".Length - 1)) & Convert.ToString(J + 1)
                nCh(I, J) = Config.GetParamInt(strTmp, I)
            Next J
        Next I

        ' Enable
        checkBoxEnable.Checked = bEnable(0)

        ' Name
        textBoxName.Text = strName(0)

        ' IO
        comboBoxIO.Items.Add("Input")
        comboBoxIO.Items.Add("Output")
        comboBoxIO.SelectedIndex = nIO(0)

        ' Mod
        For I = 0 To (nModCount - 1)
            ' Offers the module names from Modu as choices. Its Text is set directly from the
            ' stored string, so a saved name need not be in this list.
            comboBoxMod.Items.Add(Modu(I).GetParamStr("Str_Module"))
        Next I
        comboBoxMod.Text = strMod(0)

        ' Dev
        comboBoxDev1.Items.Add("None")
        comboBoxDev2.Items.Add("None")
        comboBoxDev3.Items.Add("None")
        comboBoxDev4.Items.Add("None")
        comboBoxDev5.Items.Add("None")
        comboBoxDev6.Items.Add("None")
        comboBoxDev7.Items.Add("None")
        comboBoxDev8.Items.Add("None")
        For I = 0 To (3)
            comboBoxDev1.Items.Add(I + 1)
            comboBoxDev2.Items.Add(I + 1)
            comboBoxDev3.Items.Add(I + 1)
            comboBoxDev4.Items.Add(I + 1)
            comboBoxDev5.Items.Add(I + 1)
            comboBoxDev6.Items.Add(I + 1)
            comboBoxDev7.Items.Add(I + 1)
            comboBoxDev8.Items.Add(I + 1)
        Next I
        comboBoxDev1.SelectedIndex = nDev(0, 0)
        comboBoxDev2.SelectedIndex = nDev(0, 1)
        comboBoxDev3.SelectedIndex = nDev(0, 2)
        comboBoxDev4.SelectedIndex = nDev(0, 3)
        comboBoxDev5.SelectedIndex = nDev(0, 4)
        comboBoxDev6.SelectedIndex = nDev(0, 5)
        comboBoxDev7.SelectedIndex = nDev(0, 6)
        comboBoxDev8.SelectedIndex = nDev(0, 7)

        ' Ch
        comboBoxCh1.Items.Add("None")
        comboBoxCh2.Items.Add("None")
        comboBoxCh3.Items.Add("None")
        comboBoxCh4.Items.Add("None")
        comboBoxCh5.Items.Add("None")
        comboBoxCh6.Items.Add("None")
        comboBoxCh7.Items.Add("None")
        comboBoxCh8.Items.Add("None")
        For I = 0 To (7)
            comboBoxCh1.Items.Add(I + 1)
            comboBoxCh2.Items.Add(I + 1)
            comboBoxCh3.Items.Add(I + 1)
            comboBoxCh4.Items.Add(I + 1)
            comboBoxCh5.Items.Add(I + 1)
            comboBoxCh6.Items.Add(I + 1)
            comboBoxCh7.Items.Add(I + 1)
            comboBoxCh8.Items.Add(I + 1)
        Next I
        comboBoxCh1.SelectedIndex = nCh(0, 0)
        comboBoxCh2.SelectedIndex = nCh(0, 1)
        comboBoxCh3.SelectedIndex = nCh(0, 2)
        comboBoxCh4.SelectedIndex = nCh(0, 3)
        comboBoxCh5.SelectedIndex = nCh(0, 4)
        comboBoxCh6.SelectedIndex = nCh(0, 5)
        comboBoxCh7.SelectedIndex = nCh(0, 6)
        comboBoxCh8.SelectedIndex = nCh(0, 7)

        ' Link number
        For I = 0 To (99)
            comboBoxLink.Items.Add(I + 1)
        Next I
        ' nLink is set to 0 before the selector changes. If SelectedIndexChanged fires, Redraw
        ' then saves link 0's freshly loaded values back into slot 0 and reloads them, so nothing
        ' moves between links.
        nLink = 0
        comboBoxLink.SelectedIndex = 0
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Dim I As Integer
        Dim J As Integer
        Dim strTmp As String
        ' The visible link's edits are only in the controls until Redraw copies them into the
        ' arrays, so this must run before the write loop.
        Redraw()
        For I = 0 To (99)
            Config.SetParamStr("Str_LinkName", strName(I), I)
            If (bEnable(I) = True) Then Config.SetParamInt("Int_LinkEnable", 1, I) Else Config.SetParamInt("Int_LinkEnable", 0, I)
            Config.SetParamInt("Int_LinkIO", nIO(I), I)
            Config.SetParamStr("Str_LinkMod", strMod(I), I)
            For J = 0 To (7)
                strTmp = sys.SubString("Int_LinkDev1", 0, ("Int_LinkDev1".Length - 1)) & Convert.ToString(J + 1)
                Config.SetParamInt(strTmp, nDev(I, J), I)
                strTmp = sys.SubString("Int_LinkCh1", 0, ("Int_LinkCh1".Length - 1)) & Convert.ToString(J + 1)
                Config.SetParamInt(strTmp, nCh(I, J), I)
            Next J
        Next I
    End Sub

    ''' <summary>
    ''' Any change of the selected link goes through Redraw, so unsaved edits on the previous link
    ''' are kept in the arrays.
    ''' </summary>
    Private Sub comboBoxLink_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboBoxLink.SelectedIndexChanged
        Redraw()
    End Sub

    ' The edits live only in this form's arrays until OK, so closing drops them.
    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub
End Class

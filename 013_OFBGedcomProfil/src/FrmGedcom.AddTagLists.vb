' Manages the tag lists of the GEDCOM profile form: two sets of six list boxes hold entries built
' as tag, separator sTrT, name. Each set has a group combo and tag and name boxes. Add checks the
' tag with IsTagOk, refuses duplicates and caps each list at eight entries. Delete removes the
' selected entry and loads its tag and name back into the boxes for editing. Selection handlers
' keep at most one list of a set selected, and Delete and Move-up rely on that to know which list
' to act on; separate helpers enable the eight special-group rows and uncheck rows whose first
' field is empty.
Imports OFB = OFB_Base.OFB_Base
Partial Public Class FrmGedcom
    Inherits Form
    ''' <summary>
    ''' For each of the eight special-group rows, a row may stay checked (person or marriage) only
    ''' when its first text box txtSpGpN1 holds text; otherwise both its check boxes are cleared.
    ''' The second and third boxes of a row are not looked at, so a row with text only there is
    ''' still unchecked. Rows are independent: clearing row 3 leaves the others as they are.
    ''' </summary>
    Private Sub CheckSpGpDefinitions()
        If chkPer1.Checked OrElse chkEhe1.Checked Then
            If txtSpGp11.Text.Length = 0 Then
                chkPer1.Checked = False
                chkEhe1.Checked = False
            End If
        End If
        If chkPer2.Checked OrElse chkEhe2.Checked Then
            If txtSpGp21.Text.Length = 0 Then
                chkPer2.Checked = False
                chkEhe2.Checked = False
            End If
        End If
        If chkPer3.Checked OrElse chkEhe3.Checked Then
            If txtSpGp31.Text.Length = 0 Then
                chkPer3.Checked = False
                chkEhe3.Checked = False
            End If
        End If
        If chkPer4.Checked OrElse chkEhe4.Checked Then
            If txtSpGp41.Text.Length = 0 Then
                chkPer4.Checked = False
                chkEhe4.Checked = False
            End If
        End If
        If chkPer5.Checked OrElse chkEhe5.Checked Then
            If txtSpGp51.Text.Length = 0 Then
                chkPer5.Checked = False
                chkEhe5.Checked = False
            End If
        End If
        If chkPer6.Checked OrElse chkEhe6.Checked Then
            If txtSpGp61.Text.Length = 0 Then
                chkPer6.Checked = False
                chkEhe6.Checked = False
            End If
        End If
        If chkPer7.Checked OrElse chkEhe7.Checked Then
            If txtSpGp71.Text.Length = 0 Then
                chkPer7.Checked = False
                chkEhe7.Checked = False
            End If
        End If
        If chkPer8.Checked OrElse chkEhe8.Checked Then
            If txtSpGp81.Text.Length = 0 Then
                chkPer8.Checked = False
                chkEhe8.Checked = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Hovering the status strip clears its message, so a status text stays only until the user
    ''' points at it.
    ''' </summary>
    Private Sub StatusStrip1_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles StatusStrip1.MouseHover
        WriteTss("")
    End Sub
    ''' <summary>
    ''' The list file name is the full profile path with ".txt" appended, not replacing its
    ''' extension: "profil.ogp" becomes "profil.ogp.txt". The first tab is then selected.
    ''' </summary>
    Private Sub BuildListFiNa()
        sListFile = sOgpFile & ".txt"
        tabBase.SelectTab(0)
    End Sub
    ''' <summary>
    ''' The box shows a shortened form of sOgpFile fitted to its current width and font, so it is
    ''' rebuilt on every resize; the full path stays in sOgpFile, and the displayed text is not the
    ''' path itself.
    ''' </summary>
    Private Sub TxtGedProDatei_SizeChanged(sender As Object, e As EventArgs) Handles txtGedProDatei.SizeChanged
        txtGedProDatei.Text = OFB.BuildShortPath(sOgpFile, txtGedProDatei.Width, txtGedProDatei.Font)
    End Sub
    ''' <summary>
    ''' i chooses what to refresh: 0 refreshes all eight rows, 1 to 8 only that row, and any other
    ''' value only updates grpSoPer. The group's Enabled is set first because every row flag reads
    ''' it: a row's three boxes are enabled only when the special-group option is on and its person
    ''' or marriage box is checked. Example: chkSpezSpGp on, chkEhe3 checked, chkPer3 not, i = 3
    ''' gives flg True and enables txtSpGp31 to txtSpGp33.
    ''' </summary>
    Private Sub SetFrmSpezGrp(i As Byte)
        grpSoPer.Enabled = chkSpezSpGp.Checked
        Dim flg As Boolean
        If i = 0 OrElse i = 1 Then
            flg = (chkPer1.Checked OrElse chkEhe1.Checked) AndAlso grpSoPer.Enabled
            txtSpGp11.Enabled = flg : txtSpGp12.Enabled = flg : txtSpGp13.Enabled = flg
        End If
        If i = 0 OrElse i = 2 Then
            flg = (chkPer2.Checked OrElse chkEhe2.Checked) AndAlso grpSoPer.Enabled
            txtSpGp21.Enabled = flg : txtSpGp22.Enabled = flg : txtSpGp23.Enabled = flg
        End If
        If i = 0 OrElse i = 3 Then
            flg = (chkPer3.Checked OrElse chkEhe3.Checked) AndAlso grpSoPer.Enabled
            txtSpGp31.Enabled = flg : txtSpGp32.Enabled = flg : txtSpGp33.Enabled = flg
        End If
        If i = 0 OrElse i = 4 Then
            flg = (chkPer4.Checked OrElse chkEhe4.Checked) AndAlso grpSoPer.Enabled
            txtSpGp41.Enabled = flg : txtSpGp42.Enabled = flg : txtSpGp43.Enabled = flg
        End If
        If i = 0 OrElse i = 5 Then
            flg = (chkPer5.Checked OrElse chkEhe5.Checked) AndAlso grpSoPer.Enabled
            txtSpGp51.Enabled = flg : txtSpGp52.Enabled = flg : txtSpGp53.Enabled = flg
        End If
        If i = 0 OrElse i = 6 Then
            flg = (chkPer6.Checked OrElse chkEhe6.Checked) AndAlso grpSoPer.Enabled
            txtSpGp61.Enabled = flg : txtSpGp62.Enabled = flg : txtSpGp63.Enabled = flg
        End If
        If i = 0 OrElse i = 7 Then
            flg = (chkPer7.Checked OrElse chkEhe7.Checked) AndAlso grpSoPer.Enabled
            txtSpGp71.Enabled = flg : txtSpGp72.Enabled = flg : txtSpGp73.Enabled = flg
        End If
        If i = 0 OrElse i = 8 Then
            flg = (chkPer8.Checked OrElse chkEhe8.Checked) AndAlso grpSoPer.Enabled
            txtSpGp81.Enabled = flg : txtSpGp82.Enabled = flg : txtSpGp83.Enabled = flg
        End If
    End Sub
    ''' <summary>
    ''' Resets the special-group data through TransOgpData: the group key gets "0" and each of the
    ''' eight row keys gets the same ";;;" value. The form controls themselves are not touched here.
    ''' </summary>
    Private Sub CmdLoeSg_Click(sender As Object, e As EventArgs) Handles cmdLoeSg.Click
        TransOgpData("grpSpGp", "0")
        TransOgpData("txtSpGp1", ";;;") : TransOgpData("txtSpGp2", ";;;") : TransOgpData("txtSpGp3", ";;;") : TransOgpData("txtSpGp4", ";;;")
        TransOgpData("txtSpGp5", ";;;") : TransOgpData("txtSpGp6", ";;;") : TransOgpData("txtSpGp7", ";;;") : TransOgpData("txtSpGp8", ";;;")
    End Sub
    ''' <summary>
    ''' The six Add1 list boxes act as one selection: picking an item in one clears the others, so
    ''' the If/ElseIf chains in CmdAdd1Del_Click and CmdSrtUp1_Click find exactly the list the user
    ''' meant. Each handler also clears the status line.
    ''' </summary>
    Private Sub LstAdd1Iat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstAdd1Iat.SelectedIndexChanged
        WriteTss("")
        ' The Count test is needed because deselecting raises this event too; ClearSelected on
        ' another list fires that list's handler with Count 0, and without the test it would in
        ' turn clear the selection the user just made here.
        If lstAdd1Iat.SelectedItems.Count > 0 Then
            lstAdd1Iev.ClearSelected() : lstAdd1F.ClearSelected() : lstAdd1N.ClearSelected() : lstAdd1R.ClearSelected() : lstAdd1S.ClearSelected()
        End If
    End Sub
    Private Sub LstAdd1Iev_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstAdd1Iev.SelectedIndexChanged
        WriteTss("")
        If lstAdd1Iev.SelectedItems.Count > 0 Then
            lstAdd1Iat.ClearSelected() : lstAdd1F.ClearSelected() : lstAdd1N.ClearSelected() : lstAdd1R.ClearSelected() : lstAdd1S.ClearSelected()
        End If
    End Sub
    Private Sub LstAdd1F_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstAdd1F.SelectedIndexChanged
        WriteTss("")
        If lstAdd1F.SelectedItems.Count > 0 Then
            lstAdd1Iat.ClearSelected() : lstAdd1Iev.ClearSelected() : lstAdd1N.ClearSelected() : lstAdd1R.ClearSelected() : lstAdd1S.ClearSelected()
        End If
    End Sub
    Private Sub LstAdd1N_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstAdd1N.SelectedIndexChanged
        WriteTss("")
        If lstAdd1N.SelectedItems.Count > 0 Then
            lstAdd1Iat.ClearSelected() : lstAdd1Iev.ClearSelected() : lstAdd1F.ClearSelected() : lstAdd1R.ClearSelected() : lstAdd1S.ClearSelected()
        End If
    End Sub
    Private Sub LstAdd1R_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstAdd1R.SelectedIndexChanged
        WriteTss("")
        If lstAdd1R.SelectedItems.Count > 0 Then
            lstAdd1Iat.ClearSelected() : lstAdd1Iev.ClearSelected() : lstAdd1F.ClearSelected() : lstAdd1N.ClearSelected() : lstAdd1S.ClearSelected()
        End If
    End Sub
    Private Sub LstAdd1S_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstAdd1S.SelectedIndexChanged
        WriteTss("")
        If lstAdd1S.SelectedItems.Count > 0 Then
            lstAdd1Iat.ClearSelected() : lstAdd1Iev.ClearSelected() : lstAdd1F.ClearSelected() : lstAdd1N.ClearSelected() : lstAdd1R.ClearSelected()
        End If
    End Sub
    ''' <summary>
    ''' Same one-selection rule for the six Add2 lists, which CmdAdd2Del_Click depends on.
    ''' </summary>
    Private Sub LstAdd2Std_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstAdd2Std.SelectedIndexChanged
        WriteTss("")
        If lstAdd2Std.SelectedItems.Count > 0 Then
            lstAdd2Name.ClearSelected() : lstAdd2BCDB.ClearSelected() : lstAdd2MD.ClearSelected() : lstAdd2Add1.ClearSelected() : lstAdd2Spec.ClearSelected()
        End If
    End Sub
    Private Sub LstAdd2Name_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstAdd2Name.SelectedIndexChanged
        WriteTss("")
        If lstAdd2Name.SelectedItems.Count > 0 Then
            lstAdd2Std.ClearSelected() : lstAdd2BCDB.ClearSelected() : lstAdd2MD.ClearSelected() : lstAdd2Add1.ClearSelected() : lstAdd2Spec.ClearSelected()
        End If
    End Sub
    Private Sub LstAdd2BCDB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstAdd2BCDB.SelectedIndexChanged
        WriteTss("")
        If lstAdd2BCDB.SelectedItems.Count > 0 Then
            lstAdd2Std.ClearSelected() : lstAdd2Name.ClearSelected() : lstAdd2MD.ClearSelected() : lstAdd2Add1.ClearSelected() : lstAdd2Spec.ClearSelected()
        End If
    End Sub
    Private Sub LstAdd2MD_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstAdd2MD.SelectedIndexChanged
        WriteTss("")
        If lstAdd2MD.SelectedItems.Count > 0 Then
            lstAdd2Std.ClearSelected() : lstAdd2Name.ClearSelected() : lstAdd2BCDB.ClearSelected() : lstAdd2Add1.ClearSelected() : lstAdd2Spec.ClearSelected()
        End If
    End Sub
    Private Sub LstAdd2Add1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstAdd2Add1.SelectedIndexChanged
        WriteTss("")
        If lstAdd2Add1.SelectedItems.Count > 0 Then
            lstAdd2Std.ClearSelected() : lstAdd2Name.ClearSelected() : lstAdd2BCDB.ClearSelected() : lstAdd2MD.ClearSelected() : lstAdd2Spec.ClearSelected()
        End If
    End Sub
    Private Sub LstAdd2Spec_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstAdd2Spec.SelectedIndexChanged
        WriteTss("")
        If lstAdd2Spec.SelectedItems.Count > 0 Then
            lstAdd2Std.ClearSelected() : lstAdd2Name.ClearSelected() : lstAdd2BCDB.ClearSelected() : lstAdd2MD.ClearSelected() : lstAdd2Add1.ClearSelected()
        End If
    End Sub
    ''' <summary>
    ''' Removes the selected entry from whichever Add1 list has one, checked in the fixed order Iat,
    ''' Iev, F, N, R, S, and points cmbAdd1Grp at that list's group (index 0 to 5 in the same
    ''' order), which raises CmbAdd1Grp_SelectedIndexChanged. The removed tag and name are then put
    ''' back into the input boxes, so Delete doubles as taking an entry out for editing and Add can
    ''' put the changed entry back.
    ''' </summary>
    Private Sub CmdAdd1Del_Click(sender As Object, e As EventArgs) Handles cmdAdd1Del.Click
        Dim sDel As String = "", sTrn() As String
        WriteTss("")
        If lstAdd1Iat.SelectedItems.Count > 0 Then
            sDel = lstAdd1Iat.SelectedItems(0)
            lstAdd1Iat.Items.RemoveAt(lstAdd1Iat.SelectedIndices(0))
            cmbAdd1Grp.SelectedIndex = 0
        ElseIf lstAdd1Iev.SelectedItems.Count > 0 Then
            sDel = lstAdd1Iev.SelectedItems(0)
            lstAdd1Iev.Items.RemoveAt(lstAdd1Iev.SelectedIndices(0))
            cmbAdd1Grp.SelectedIndex = 1
        ElseIf lstAdd1F.SelectedItems.Count > 0 Then
            sDel = lstAdd1F.SelectedItems(0)
            lstAdd1F.Items.RemoveAt(lstAdd1F.SelectedIndices(0))
            cmbAdd1Grp.SelectedIndex = 2
        ElseIf lstAdd1N.SelectedItems.Count > 0 Then
            sDel = lstAdd1N.SelectedItems(0)
            lstAdd1N.Items.RemoveAt(lstAdd1N.SelectedIndices(0))
            cmbAdd1Grp.SelectedIndex = 3
        ElseIf lstAdd1R.SelectedItems.Count > 0 Then
            sDel = lstAdd1R.SelectedItems(0)
            lstAdd1R.Items.RemoveAt(lstAdd1R.SelectedIndices(0))
            cmbAdd1Grp.SelectedIndex = 4
        ElseIf lstAdd1S.SelectedItems.Count > 0 Then
            sDel = lstAdd1S.SelectedItems(0)
            lstAdd1S.Items.RemoveAt(lstAdd1S.SelectedIndices(0))
            cmbAdd1Grp.SelectedIndex = 5
        End If
        ' sTrT is turned into ";" and a ";" is appended so the split always gives at least two
        ' parts and sTrn(1) exists. Example: "BIRT" & sTrT & "Geburt" becomes "BIRT;Geburt;",
        ' giving "BIRT", "Geburt", "". With nothing selected sDel is "", the split gives two empty
        ' parts and the boxes are left as they were.
        sTrn = (sDel & ";").Replace(sTrT, ";").Split(";"c)
        If sTrn(0).Length <> 0 Then
            txtAdd1Tag.Text = sTrn(0)
            txtAdd1Name.Text = sTrn(1)
        End If
    End Sub
    ''' <summary>
    ''' Same as CmdAdd1Del_Click for the Add2 lists Std, Name, BCDB, MD, Add1 and Spec, moving
    ''' cmbAdd2Grp to index 0 to 5 and loading txtAdd2Tag and txtAdd2Name.
    ''' </summary>
    Private Sub CmdAdd2Del_Click(sender As Object, e As EventArgs) Handles cmdAdd2Del.Click
        Dim sDel As String = "", sTrn() As String
        WriteTss("")
        If lstAdd2Std.SelectedItems.Count > 0 Then
            sDel = lstAdd2Std.SelectedItems(0)
            lstAdd2Std.Items.RemoveAt(lstAdd2Std.SelectedIndices(0))
            cmbAdd2Grp.SelectedIndex = 0
        ElseIf lstAdd2Name.SelectedItems.Count > 0 Then
            sDel = lstAdd2Name.SelectedItems(0)
            lstAdd2Name.Items.RemoveAt(lstAdd2Name.SelectedIndices(0))
            cmbAdd2Grp.SelectedIndex = 1
        ElseIf lstAdd2BCDB.SelectedItems.Count > 0 Then
            sDel = lstAdd2BCDB.SelectedItems(0)
            lstAdd2BCDB.Items.RemoveAt(lstAdd2BCDB.SelectedIndices(0))
            cmbAdd2Grp.SelectedIndex = 2
        ElseIf lstAdd2MD.SelectedItems.Count > 0 Then
            sDel = lstAdd2MD.SelectedItems(0)
            lstAdd2MD.Items.RemoveAt(lstAdd2MD.SelectedIndices(0))
            cmbAdd2Grp.SelectedIndex = 3
        ElseIf lstAdd2Add1.SelectedItems.Count > 0 Then
            sDel = lstAdd2Add1.SelectedItems(0)
            lstAdd2Add1.Items.RemoveAt(lstAdd2Add1.SelectedIndices(0))
            cmbAdd2Grp.SelectedIndex = 4
        ElseIf lstAdd2Spec.SelectedItems.Count > 0 Then
            sDel = lstAdd2Spec.SelectedItems(0)
            lstAdd2Spec.Items.RemoveAt(lstAdd2Spec.SelectedIndices(0))
            cmbAdd2Grp.SelectedIndex = 5
        End If
        sTrn = (sDel & ";").Replace(sTrT, ";").Split(";"c)
        If sTrn(0).Length <> 0 Then
            txtAdd2Tag.Text = sTrn(0)
            txtAdd2Name.Text = sTrn(1)
        End If
    End Sub
    ''' <summary>
    ''' Filters typed characters for both tag boxes and the first two boxes of each special-group
    ''' row. Setting e.Handled for any code not listed drops the key, so lowercase letters (97 to
    ''' 122), blanks and other signs never reach the box and the user must type capitals. The third
    ''' box of each row is not in the Handles list and accepts any key.
    ''' </summary>
    Private Sub TxtTag_TextChanged(sender As Object, e As KeyPressEventArgs) Handles txtAdd1Tag.KeyPress, txtAdd2Tag.KeyPress, txtSpGp11.KeyPress, txtSpGp12.KeyPress, txtSpGp21.KeyPress, txtSpGp22.KeyPress _
                                                                                   , txtSpGp31.KeyPress, txtSpGp32.KeyPress, txtSpGp41.KeyPress, txtSpGp42.KeyPress _
                                                                                   , txtSpGp51.KeyPress, txtSpGp52.KeyPress, txtSpGp61.KeyPress, txtSpGp62.KeyPress _
                                                                                   , txtSpGp71.KeyPress, txtSpGp72.KeyPress, txtSpGp81.KeyPress, txtSpGp82.KeyPress
        Select Case Asc(e.KeyChar)
            Case 8                      'BackSpace
            Case 48 To 57               '0 .. 9
            Case 65 To 90               'A .. Z
            Case 95                     'Underline
            Case Else
                e.Handled = True
        End Select
    End Sub
    ''' <summary>
    ''' Adds one entry to the Add1 list chosen in cmbAdd1Grp. Checks run in order: a group is
    ''' chosen, the tag passes IsTagOk, the tag is not yet in that list, and the list holds fewer
    ''' than eight entries; the first failure writes its message to the status strip and leaves the
    ''' lists unchanged. On success tag &amp; sTrT &amp; name is appended at the end of the list and
    ''' both input boxes are cleared.
    ''' </summary>
    Private Sub CmdAdd1Add_Click(sender As Object, e As EventArgs) Handles cmdAdd1Add.Click
        Dim idx As Integer, sTrn As String, flg As Boolean = False
        WriteTss("")
        idx = cmbAdd1Grp.SelectedIndex
        If idx < 0 Then
            WriteTss(Messages(15))
            Exit Sub
        End If
        ' The tag box turns red while the tag is refused and gets the normal text color back as
        ' soon as it passes, so the color always reflects the last check.
        sTrn = IsTagOk(txtAdd1Tag.Text, False)
        If sTrn.Length > 0 Then
            txtAdd1Tag.ForeColor = Drawing.Color.Red
            WriteTss(sTrn)
            Exit Sub
        Else
            txtAdd1Tag.ForeColor = SystemColors.ControlText
        End If
        ' Blanks and then colons are trimmed from the ends only, and this runs before the later
        ' checks can exit, so the box shows the trimmed name even when the add is refused.
        ' Example: " :Taufe: " becomes ":Taufe:" and then "Taufe"; ": Taufe" keeps its inner blank
        ' and becomes " Taufe".
        txtAdd1Name.Text = txtAdd1Name.Text.Trim().Trim(":"c)
        If txtAdd1Tag.Text.Length = 0 Then
            WriteTss(Messages(4))
            Exit Sub
        End If
        ' The tag used for the duplicate search and stored in the list is always uppercase.
        sTrn = txtAdd1Tag.Text.ToUpper
        Select Case idx
            Case 0
                ' FindString matches items that start with the given text, ignoring case, and
                ' returns -1 when none does. Appending sTrT ends the match at the tag boundary:
                ' searching "BIR" & sTrT does not hit an existing "BIRT" & sTrT & "..." entry, so
                ' only an equal tag counts as a duplicate. Only the chosen list is searched, so
                ' one tag may appear in several groups.
                If 0 <= lstAdd1Iat.FindString(sTrn & sTrT) Then flg = True
            Case 1
                If 0 <= lstAdd1Iev.FindString(sTrn & sTrT) Then flg = True
            Case 2
                If 0 <= lstAdd1F.FindString(sTrn & sTrT) Then flg = True
            Case 3
                If 0 <= lstAdd1N.FindString(sTrn & sTrT) Then flg = True
            Case 4
                If 0 <= lstAdd1R.FindString(sTrn & sTrT) Then flg = True
            Case 5
                If 0 <= lstAdd1S.FindString(sTrn & sTrT) Then flg = True
        End Select
        If flg Then
            txtAdd1Tag.ForeColor = Drawing.Color.Red
            WriteTss(Messages(6))
            Exit Sub
        End If
        Select Case idx
            Case 0
                ' Eight entries per list is the limit; the same number is passed to OFB.InsDat
                ' with Messages(7) for the status text, and CmbAdd1Grp_SelectedIndexChanged shows
                ' that message when a full list is chosen.
                If lstAdd1Iat.Items.Count >= 8 Then flg = True
            Case 1
                If lstAdd1Iev.Items.Count >= 8 Then flg = True
            Case 2
                If lstAdd1F.Items.Count >= 8 Then flg = True
            Case 3
                If lstAdd1N.Items.Count >= 8 Then flg = True
            Case 4
                If lstAdd1R.Items.Count >= 8 Then flg = True
            Case 5
                If lstAdd1S.Items.Count >= 8 Then flg = True
        End Select
        If flg Then
            WriteTss(OFB.InsDat(Messages(7), CByte(8)))
            Exit Sub
        End If
        Select Case idx
            Case 0
                lstAdd1Iat.Items.Add(sTrn & sTrT & txtAdd1Name.Text)
            Case 1
                lstAdd1Iev.Items.Add(sTrn & sTrT & txtAdd1Name.Text)
            Case 2
                lstAdd1F.Items.Add(sTrn & sTrT & txtAdd1Name.Text)
            Case 3
                lstAdd1N.Items.Add(sTrn & sTrT & txtAdd1Name.Text)
            Case 4
                lstAdd1R.Items.Add(sTrn & sTrT & txtAdd1Name.Text)
            Case 5
                lstAdd1S.Items.Add(sTrn & sTrT & txtAdd1Name.Text)
        End Select
        txtAdd1Tag.Text = ""
        txtAdd1Name.Text = ""
    End Sub
    ''' <summary>
    ''' Same checks in the same order as CmdAdd1Add_Click, for the Add2 lists, using Messages(5)
    ''' instead of Messages(4) for an empty tag.
    ''' </summary>
    Private Sub CmdAdd2Add_Click(sender As Object, e As EventArgs) Handles cmdAdd2Add.Click
        Dim idx As Integer, sTrn As String, flg As Boolean = False
        WriteTss("")
        idx = cmbAdd2Grp.SelectedIndex
        If idx < 0 Then
            WriteTss(Messages(15))
            Exit Sub
        End If
        sTrn = IsTagOk(txtAdd2Tag.Text, False)
        If sTrn.Length > 0 Then
            WriteTss(sTrn)
            txtAdd2Tag.ForeColor = Drawing.Color.Red
            Exit Sub
        Else
            txtAdd2Tag.ForeColor = SystemColors.ControlText
        End If
        txtAdd2Name.Text = txtAdd2Name.Text.Trim().Trim(":"c)
        If txtAdd2Tag.Text.Length = 0 Then
            WriteTss(Messages(5))
            Exit Sub
        End If
        sTrn = txtAdd2Tag.Text.ToUpper
        Select Case idx
            Case 0
                If 0 <= lstAdd2Std.FindString(sTrn & sTrT) Then flg = True
            Case 1
                If 0 <= lstAdd2Name.FindString(sTrn & sTrT) Then flg = True
            Case 2
                If 0 <= lstAdd2BCDB.FindString(sTrn & sTrT) Then flg = True
            Case 3
                If 0 <= lstAdd2MD.FindString(sTrn & sTrT) Then flg = True
            Case 4
                If 0 <= lstAdd2Add1.FindString(sTrn & sTrT) Then flg = True
            Case 5
                If 0 <= lstAdd2Spec.FindString(sTrn & sTrT) Then flg = True
        End Select
        If flg Then
            txtAdd2Tag.ForeColor = Drawing.Color.Red
            WriteTss(Messages(6))
            Exit Sub
        End If
        Select Case idx
            Case 0
                If lstAdd2Std.Items.Count >= 8 Then flg = True
            Case 1
                If lstAdd2Name.Items.Count >= 8 Then flg = True
            Case 2
                If lstAdd2BCDB.Items.Count >= 8 Then flg = True
            Case 3
                If lstAdd2MD.Items.Count >= 8 Then flg = True
            Case 4
                If lstAdd2Add1.Items.Count >= 8 Then flg = True
            Case 5
                If lstAdd2Spec.Items.Count >= 8 Then flg = True
        End Select
        If flg Then
            WriteTss(OFB.InsDat(Messages(7), CByte(8)))
            Exit Sub
        End If
        Select Case idx
            Case 0
                lstAdd2Std.Items.Add(sTrn & sTrT & txtAdd2Name.Text)
            Case 1
                lstAdd2Name.Items.Add(sTrn & sTrT & txtAdd2Name.Text)
            Case 2
                lstAdd2BCDB.Items.Add(sTrn & sTrT & txtAdd2Name.Text)
            Case 3
                lstAdd2MD.Items.Add(sTrn & sTrT & txtAdd2Name.Text)
            Case 4
                lstAdd2Add1.Items.Add(sTrn & sTrT & txtAdd2Name.Text)
            Case 5
                lstAdd2Spec.Items.Add(sTrn & sTrT & txtAdd2Name.Text)
        End Select
        txtAdd2Tag.Text = ""
        txtAdd2Name.Text = ""
    End Sub
    ''' <summary>
    ''' Returns "" when sTag is acceptable, otherwise the Messages text for the first rule broken;
    ''' callers test only the result's length. boLvl selects between a plain tag and a level form
    ''' "digit, blank, tag". lng is the only index at which "_" may stand: 0 for a plain tag, 2 for
    ''' the level form, the first character after "digit blank".
    ''' </summary>
    Private Function IsTagOk(sTag As String, boLvl As Boolean) As String
        Dim lng As Integer
        lng = CInt(IIf(boLvl, 2, 0))
        IsTagOk = ""
        If boLvl Then
            ' The pattern needs a digit, one blank, then a capital or "_", followed by anything; a
            ' blank found after index 1 is a second blank, e.g. "1 AB C", and gives Messages(29).
            If Not sTag Like "[0-9] [A-Z_]*" Then
                IsTagOk = Messages(8)
                Exit Function
            ElseIf sTag.LastIndexOf(" ") > 1 Then
                IsTagOk = Messages(29)
                Exit Function
            End If

        ElseIf Not sTag Like "[A-Z_][A-Z]*" Then
            ' A plain tag needs a capital or "_" first and a capital second, then anything, so it
            ' has at least two characters; "A" or "" ends here.
            IsTagOk = Messages(14)
            Exit Function

        End If
        ' IndexOf returns -1 when there is no "_", which passes. Examples: "_ABC" has it at 0 and
        ' passes; "A_BC" has it at 1 > 0 and gives Messages(30); in the level form "1 _X" has it
        ' at 2 and passes, while "1 A_B" has it at 3 and fails.
        If sTag.IndexOf("_") > lng Then IsTagOk = Messages(30) : Exit Function
    End Function
    ''' <summary>
    ''' Clears only the Add1 input boxes; the lists stay as they are.
    ''' </summary>
    Private Sub CmdLoeAdd1Ein_Click(sender As Object, e As EventArgs) Handles cmdLoeAdd1Ein.Click
        txtAdd1Name.Text = ""
        txtAdd1Tag.Text = ""
    End Sub
    Private Sub CmdLoeAdd2Ein_Click(sender As Object, e As EventArgs) Handles cmdLoeAdd2Ein.Click
        txtAdd2Name.Text = ""
        txtAdd2Tag.Text = ""
    End Sub
    ''' <summary>
    ''' Warns as soon as the user picks a group whose list already holds eight entries, before a tag
    ''' is typed; the Add handler still enforces the limit on its own. It also runs when the Delete
    ''' handler sets the index, after the removal, so the freed slot no longer triggers the warning.
    ''' An index of -1 matches no case and only clears the status.
    ''' </summary>
    Private Sub CmbAdd1Grp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAdd1Grp.SelectedIndexChanged
        Dim idx As Integer, flg As Boolean = False
        WriteTss("")
        idx = cmbAdd1Grp.SelectedIndex
        Select Case idx
            Case 0
                If lstAdd1Iat.Items.Count = 8 Then flg = True
            Case 1
                If lstAdd1Iev.Items.Count = 8 Then flg = True
            Case 2
                If lstAdd1F.Items.Count = 8 Then flg = True
            Case 3
                If lstAdd1N.Items.Count = 8 Then flg = True
            Case 4
                If lstAdd1R.Items.Count = 8 Then flg = True
            Case 5
                If lstAdd1S.Items.Count = 8 Then flg = True
        End Select
        If flg Then
            WriteTss(OFB.InsDat(Messages(7), CByte(8)))
        End If
    End Sub
    ''' <summary>
    ''' Same early warning for the Add2 groups and lists.
    ''' </summary>
    Private Sub CmbAdd2Grp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAdd2Grp.SelectedIndexChanged
        Dim idx As Integer, flg As Boolean = False
        WriteTss("")
        idx = cmbAdd2Grp.SelectedIndex
        Select Case idx
            Case 0
                If lstAdd2Std.Items.Count = 8 Then flg = True
            Case 1
                If lstAdd2Name.Items.Count = 8 Then flg = True
            Case 2
                If lstAdd2BCDB.Items.Count = 8 Then flg = True
            Case 3
                If lstAdd2MD.Items.Count = 8 Then flg = True
            Case 4
                If lstAdd2Add1.Items.Count = 8 Then flg = True
            Case 5
                If lstAdd2Spec.Items.Count = 8 Then flg = True
        End Select
        If flg Then
            WriteTss(OFB.InsDat(Messages(7), CByte(8)))
        End If
    End Sub
    ''' <summary>
    ''' Empties all six Add1 lists at once without asking; the input boxes and the group choice are
    ''' kept.
    ''' </summary>
    Private Sub CmdLoeAdd1_Click(sender As Object, e As EventArgs) Handles cmdLoeAdd1.Click
        WriteTss("")
        lstAdd1Iat.Items.Clear()
        lstAdd1Iev.Items.Clear()
        lstAdd1F.Items.Clear()
        lstAdd1N.Items.Clear()
        lstAdd1R.Items.Clear()
        lstAdd1S.Items.Clear()
    End Sub
    ''' <summary>
    ''' Same for the six Add2 lists.
    ''' </summary>
    Private Sub CmdLoeAdd2_Click(sender As Object, e As EventArgs) Handles cmdLoeAdd2.Click
        WriteTss("")
        lstAdd2Std.Items.Clear()
        lstAdd2Name.Items.Clear()
        lstAdd2BCDB.Items.Clear()
        lstAdd2MD.Items.Clear()
        lstAdd2Add1.Items.Clear()
        lstAdd2Spec.Items.Clear()
    End Sub
    ''' <summary>
    ''' Moves the selected entry of the Add1 list that has a selection one place up by swapping it
    ''' with its predecessor, then reselects it at the new index so repeated clicks keep moving it.
    ''' Example: selected index 3 swaps with 2 and the selection moves to 2; an entry at index 0
    ''' stays put. At most one list has a selection, as the selection handlers ensure.
    ''' </summary>
    Private Sub CmdSrtUp1_Click(sender As Object, e As EventArgs) Handles cmdSrtUp1.Click
        Dim a As Byte, b As Byte, t As String
        If lstAdd1Iat.SelectedItems.Count > 0 Then
            ' Indices are held in Byte; lists filled through Add stay at eight entries or fewer,
            ' well within range, and CByte would throw above 255.
            a = CByte(lstAdd1Iat.SelectedIndices(0))
            If a > 0 Then
                b = CByte(a - 1)
                t = lstAdd1Iat.Items(a)
                lstAdd1Iat.Items(a) = lstAdd1Iat.Items(b)
                lstAdd1Iat.Items(b) = t
                ' Setting SelectedIndex raises the list's SelectedIndexChanged handler, which
                ' clears the status line; the other lists are already unselected, so nothing else
                ' changes.
                lstAdd1Iat.SelectedIndex = b
            End If
        ElseIf lstAdd1Iev.SelectedItems.Count > 0 Then
            a = CByte(lstAdd1Iev.SelectedIndices(0))
            If a > 0 Then
                b = CByte(a - 1)
                t = lstAdd1Iev.Items(a)
                lstAdd1Iev.Items(a) = lstAdd1Iev.Items(b)
                lstAdd1Iev.Items(b) = t
                lstAdd1Iev.SelectedIndex = b
            End If
        ElseIf lstAdd1F.SelectedItems.Count > 0 Then
            a = CByte(lstAdd1F.SelectedIndices(0))
            If a > 0 Then
                b = CByte(a - 1)
                t = lstAdd1F.Items(a)
                lstAdd1F.Items(a) = lstAdd1F.Items(b)
                lstAdd1F.Items(b) = t
                lstAdd1F.SelectedIndex = b
            End If
        ElseIf lstAdd1N.SelectedItems.Count > 0 Then
            a = CByte(lstAdd1N.SelectedIndices(0))
            If a > 0 Then
                b = CByte(a - 1)
                t = lstAdd1N.Items(a)
                lstAdd1N.Items(a) = lstAdd1N.Items(b)
                lstAdd1N.Items(b) = t
                lstAdd1N.SelectedIndex = b
            End If
        ElseIf lstAdd1R.SelectedItems.Count > 0 Then
            a = CByte(lstAdd1R.SelectedIndices(0))
            If a > 0 Then
                b = CByte(a - 1)
                t = lstAdd1R.Items(a)
                lstAdd1R.Items(a) = lstAdd1R.Items(b)
                lstAdd1R.Items(b) = t
                lstAdd1R.SelectedIndex = b
            End If
        ElseIf lstAdd1S.SelectedItems.Count > 0 Then
            a = CByte(lstAdd1S.SelectedIndices(0))
            If a > 0 Then
                b = CByte(a - 1)
                t = lstAdd1S.Items(a)
                lstAdd1S.Items(a) = lstAdd1S.Items(b)
                lstAdd1S.Items(b) = t
                lstAdd1S.SelectedIndex = b
            End If
        End If
    End Sub
End Class

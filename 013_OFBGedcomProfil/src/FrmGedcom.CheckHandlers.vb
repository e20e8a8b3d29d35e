' Reacts to events on the form's controls. Two sort buttons move the selected entry of one of
' several list boxes up or down by one place. Check boxes and radio buttons switch groups and
' panels on and off, two text boxes are padded when focus leaves them, and one button hands a
' four-character string to TransOgpData. The controls themselves are the only shared state: most
' handlers read sibling controls as well as their sender, and setting Checked from code raises
' further CheckedChanged events, so the chkRel handlers run nested inside one another. Several
' handlers pass a number or a string on to SetFrmSpezGrp, TransOgpData and SetFrmStatus.
Partial Public Class FrmGedcom
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves the selected entry of one lstAdd2 list box up one place by swapping it with the entry
    ''' above. The lists are tested in a fixed order (Std, Name, BCDB, MD, Add1, Spec), and only the
    ''' first one with a selection is changed. Example: items A, B, C with index 2 selected become
    ''' A, C, B, and the selection moves to index 1, so repeated clicks keep moving the same entry.
    ''' At index 0 nothing changes.
    ''' </summary>
    Private Sub CmdSrtUp2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles cmdSrtUp2.Click

        ' Positions are held as Byte, and CByte raises OverflowException for an index above 255,
        ' so each list is expected to stay within 256 entries.
        Dim idx As Byte
        Dim idxVo As Byte
        Dim hlp As String

        ' Only SelectedIndices(0), the first selected position, is moved; any other selected
        ' entries stay where they are.
        If lstAdd2Std.SelectedItems.Count > 0 Then

            ' find selected item
            idx = CByte(lstAdd2Std.SelectedIndices(0))

            ' check whether relocation is possible
            If idx > 0 Then

                ' set destination
                idxVo = CByte(idx - 1)

                ' switch items
                hlp = CStr(lstAdd2Std.Items(idx))
                ' The entry at idx was saved in hlp first because this assignment overwrites it;
                ' the next line puts the saved text into the upper slot, and then SelectedIndex
                ' follows it to idxVo.
                lstAdd2Std.Items(idx) = lstAdd2Std.Items(idxVo)
                lstAdd2Std.Items(idxVo) = hlp

                ' set selected item
                lstAdd2Std.SelectedIndex = idxVo

            End If

        ElseIf lstAdd2Name.SelectedItems.Count > 0 Then

            ' find selected item
            idx = CByte(lstAdd2Name.SelectedIndices(0))

            ' check whether relocation is possible
            If idx > 0 Then

                ' set destination
                idxVo = CByte(idx - 1)

                ' switch items
                hlp = CStr(lstAdd2Name.Items(idx))
                ' Same swap for lstAdd2Name, reached only when lstAdd2Std has no selection.
                lstAdd2Name.Items(idx) = lstAdd2Name.Items(idxVo)
                lstAdd2Name.Items(idxVo) = hlp

                ' set selected item
                lstAdd2Name.SelectedIndex = idxVo

            End If

        ElseIf lstAdd2BCDB.SelectedItems.Count > 0 Then

            ' find selected item
            idx = CByte(lstAdd2BCDB.SelectedIndices(0))

            ' check whether relocation is possible
            If idx > 0 Then

                ' set destination
                idxVo = CByte(idx - 1)

                ' switch items
                hlp = CStr(lstAdd2BCDB.Items(idx))
                ' Same swap for lstAdd2BCDB, reached only when neither earlier list has a
                ' selection.
                lstAdd2BCDB.Items(idx) = lstAdd2BCDB.Items(idxVo)
                lstAdd2BCDB.Items(idxVo) = hlp

                ' set selected item
                lstAdd2BCDB.SelectedIndex = idxVo

            End If

        ElseIf lstAdd2MD.SelectedItems.Count > 0 Then

            ' find selected item
            idx = CByte(lstAdd2MD.SelectedIndices(0))

            ' check whether relocation is possible
            If idx > 0 Then

                ' set destination
                idxVo = CByte(idx - 1)

                ' switch items
                hlp = CStr(lstAdd2MD.Items(idx))
                ' Same swap for lstAdd2MD.
                lstAdd2MD.Items(idx) = lstAdd2MD.Items(idxVo)
                lstAdd2MD.Items(idxVo) = hlp

                ' set selected item
                lstAdd2MD.SelectedIndex = idxVo

            End If

        ElseIf lstAdd2Add1.SelectedItems.Count > 0 Then

            ' find selected item
            idx = CByte(lstAdd2Add1.SelectedIndices(0))

            ' check whether relocation is possible
            If idx > 0 Then

                ' set destination
                idxVo = CByte(idx - 1)

                ' switch items
                hlp = CStr(lstAdd2Add1.Items(idx))
                ' Same swap for lstAdd2Add1.
                lstAdd2Add1.Items(idx) = lstAdd2Add1.Items(idxVo)
                lstAdd2Add1.Items(idxVo) = hlp

                ' set selected item
                lstAdd2Add1.SelectedIndex = idxVo

            End If

        ElseIf lstAdd2Spec.SelectedItems.Count > 0 Then

            ' find selected item
            idx = CByte(lstAdd2Spec.SelectedIndices(0))

            ' check whether relocation is possible
            If idx > 0 Then

                ' set destination
                idxVo = CByte(idx - 1)

                ' switch items
                hlp = CStr(lstAdd2Spec.Items(idx))
                ' Same swap for lstAdd2Spec, the last list tested; with no selection anywhere the
                ' click does nothing.
                lstAdd2Spec.Items(idx) = lstAdd2Spec.Items(idxVo)
                lstAdd2Spec.Items(idxVo) = hlp

                ' set selected item
                lstAdd2Spec.SelectedIndex = idxVo

            End If

        End If

    End Sub


    ''' <summary>
    ''' Moves the selected entry of one lstAdd1 list box down one place, testing lstAdd1Iat, Iev, F,
    ''' N, R and S in that order and changing only the first that has a selection. The bound idx
    ''' &lt; Count - 1 keeps the last entry in place: with 4 items, index 3 is not moved, while
    ''' index 1 swaps with index 2 and the selection follows to 2.
    ''' </summary>
    Private Sub CmdSrtDwn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles cmdSrtDwn1.Click

        Dim idx As Byte
        Dim idxNa As Byte
        Dim hlp As String

        ' A selection exists here, so Items.Count is at least 1 and Count - 1 never goes below
        ' zero in the bound test.
        If lstAdd1Iat.SelectedItems.Count > 0 Then

            ' find selected item
            idx = CByte(lstAdd1Iat.SelectedIndices(0))

            ' check whether relocation is possible
            If idx < lstAdd1Iat.Items.Count - 1 Then

                ' set destination
                idxNa = CByte(idx + 1)

                ' switch items
                hlp = CStr(lstAdd1Iat.Items(idx))
                ' hlp already holds the entry at idx, so overwriting it with the entry below is
                ' safe; the saved text then goes into idxNa.
                lstAdd1Iat.Items(idx) = lstAdd1Iat.Items(idxNa)
                lstAdd1Iat.Items(idxNa) = hlp

                ' set selected item
                lstAdd1Iat.SelectedIndex = idxNa

            End If

        ElseIf lstAdd1Iev.SelectedItems.Count > 0 Then

            ' find selected item
            idx = CByte(lstAdd1Iev.SelectedIndices(0))

            ' check whether relocation is possible
            If idx < lstAdd1Iev.Items.Count - 1 Then

                ' set destination
                idxNa = CByte(idx + 1)

                ' switch items
                hlp = CStr(lstAdd1Iev.Items(idx))
                ' Same downward swap for lstAdd1Iev.
                lstAdd1Iev.Items(idx) = lstAdd1Iev.Items(idxNa)
                lstAdd1Iev.Items(idxNa) = hlp

                ' set selected item
                lstAdd1Iev.SelectedIndex = idxNa

            End If

        ElseIf lstAdd1F.SelectedItems.Count > 0 Then

            ' find selected item
            idx = CByte(lstAdd1F.SelectedIndices(0))

            ' check whether relocation is possible
            If idx < lstAdd1F.Items.Count - 1 Then

                ' set destination
                idxNa = CByte(idx + 1)

                ' switch items
                hlp = CStr(lstAdd1F.Items(idx))
                ' Same downward swap for lstAdd1F.
                lstAdd1F.Items(idx) = lstAdd1F.Items(idxNa)
                lstAdd1F.Items(idxNa) = hlp

                ' set selected item
                lstAdd1F.SelectedIndex = idxNa

            End If

        ElseIf lstAdd1N.SelectedItems.Count > 0 Then

            ' find selected item
            idx = CByte(lstAdd1N.SelectedIndices(0))

            ' check whether relocation is possible
            If idx < lstAdd1N.Items.Count - 1 Then

                ' set destination
                idxNa = CByte(idx + 1)

                ' switch items
                hlp = CStr(lstAdd1N.Items(idx))
                ' Same downward swap for lstAdd1N.
                lstAdd1N.Items(idx) = lstAdd1N.Items(idxNa)
                lstAdd1N.Items(idxNa) = hlp

                ' set selected item
                lstAdd1N.SelectedIndex = idxNa

            End If

        ElseIf lstAdd1R.SelectedItems.Count > 0 Then

            ' find selected item
            idx = CByte(lstAdd1R.SelectedIndices(0))

            ' check whether relocation is possible
            If idx < lstAdd1R.Items.Count - 1 Then

                ' set destination
                idxNa = CByte(idx + 1)

                ' switch items
                hlp = CStr(lstAdd1R.Items(idx))
                ' Same downward swap for lstAdd1R.
                lstAdd1R.Items(idx) = lstAdd1R.Items(idxNa)
                lstAdd1R.Items(idxNa) = hlp

                ' set selected item
                lstAdd1R.SelectedIndex = idxNa

            End If

        ElseIf lstAdd1S.SelectedItems.Count > 0 Then

            ' find selected item
            idx = CByte(lstAdd1S.SelectedIndices(0))

            ' check whether relocation is possible
            If idx < lstAdd1S.Items.Count - 1 Then

                ' set destination
                idxNa = CByte(idx + 1)

                ' switch items
                hlp = CStr(lstAdd1S.Items(idx))
                ' Same downward swap for lstAdd1S, the last list tested.
                lstAdd1S.Items(idx) = lstAdd1S.Items(idxNa)
                lstAdd1S.Items(idxNa) = hlp

                ' set selected item
                lstAdd1S.SelectedIndex = idxNa

            End If

        End If

    End Sub

    ''' <summary>
    ''' Downward counterpart of CmdSrtUp2_Click for the lstAdd2 lists, tested in the same order, so
    ''' both buttons act on the same list when the same selection is present. Example: A, B, C with
    ''' index 0 selected become B, A, C, with the selection at 1; the last entry stays put.
    ''' </summary>
    Private Sub CmdSrtDwn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles cmdSrtDwn2.Click

        Dim idx As Byte
        Dim idxNa As Byte
        Dim hlp As String

        If lstAdd2Std.SelectedItems.Count > 0 Then

            ' find selected item
            idx = CByte(lstAdd2Std.SelectedIndices(0))

            ' check whether relocation is possible
            If idx < lstAdd2Std.Items.Count - 1 Then

                ' set destination
                idxNa = CByte(idx + 1)

                ' switch items
                hlp = CStr(lstAdd2Std.Items(idx))
                ' The entry below is copied up before the saved text in hlp is written into idxNa.
                lstAdd2Std.Items(idx) = lstAdd2Std.Items(idxNa)
                lstAdd2Std.Items(idxNa) = hlp

                ' set selected item
                lstAdd2Std.SelectedIndex = idxNa

            End If

        ElseIf lstAdd2Name.SelectedItems.Count > 0 Then

            ' find selected item
            idx = CByte(lstAdd2Name.SelectedIndices(0))

            ' check whether relocation is possible
            If idx < lstAdd2Name.Items.Count - 1 Then

                ' set destination
                idxNa = CByte(idx + 1)

                ' switch items
                hlp = CStr(lstAdd2Name.Items(idx))
                ' Same downward swap for lstAdd2Name.
                lstAdd2Name.Items(idx) = lstAdd2Name.Items(idxNa)
                lstAdd2Name.Items(idxNa) = hlp

                ' set selected item
                lstAdd2Name.SelectedIndex = idxNa

            End If

        ElseIf lstAdd2BCDB.SelectedItems.Count > 0 Then

            ' find selected item
            idx = CByte(lstAdd2BCDB.SelectedIndices(0))

            ' check whether relocation is possible
            If idx < lstAdd2BCDB.Items.Count - 1 Then

                ' set destination
                idxNa = CByte(idx + 1)

                ' switch items
                hlp = CStr(lstAdd2BCDB.Items(idx))
                ' Same downward swap for lstAdd2BCDB.
                lstAdd2BCDB.Items(idx) = lstAdd2BCDB.Items(idxNa)
                lstAdd2BCDB.Items(idxNa) = hlp

                ' set selected item
                lstAdd2BCDB.SelectedIndex = idxNa

            End If

        ElseIf lstAdd2MD.SelectedItems.Count > 0 Then

            ' find selected item
            idx = CByte(lstAdd2MD.SelectedIndices(0))

            ' check whether relocation is possible
            If idx < lstAdd2MD.Items.Count - 1 Then

                ' set destination
                idxNa = CByte(idx + 1)

                ' switch items
                hlp = CStr(lstAdd2MD.Items(idx))
                ' Same downward swap for lstAdd2MD.
                lstAdd2MD.Items(idx) = lstAdd2MD.Items(idxNa)
                lstAdd2MD.Items(idxNa) = hlp

                ' set selected item
                lstAdd2MD.SelectedIndex = idxNa

            End If

        ElseIf lstAdd2Add1.SelectedItems.Count > 0 Then

            ' find selected item
            idx = CByte(lstAdd2Add1.SelectedIndices(0))

            ' check whether relocation is possible
            If idx < lstAdd2Add1.Items.Count - 1 Then

                ' set destination
                idxNa = CByte(idx + 1)

                ' switch items
                hlp = CStr(lstAdd2Add1.Items(idx))
                ' Same downward swap for lstAdd2Add1.
                lstAdd2Add1.Items(idx) = lstAdd2Add1.Items(idxNa)
                lstAdd2Add1.Items(idxNa) = hlp

                ' set selected item
                lstAdd2Add1.SelectedIndex = idxNa

            End If

        ElseIf lstAdd2Spec.SelectedItems.Count > 0 Then

            ' find selected item
            idx = CByte(lstAdd2Spec.SelectedIndices(0))

            ' check whether relocation is possible
            If idx < lstAdd2Spec.Items.Count - 1 Then

                ' set destination
                idxNa = CByte(idx + 1)

                ' switch items
                hlp = CStr(lstAdd2Spec.Items(idx))
                ' Same downward swap for lstAdd2Spec.
                lstAdd2Spec.Items(idx) = lstAdd2Spec.Items(idxNa)
                lstAdd2Spec.Items(idxNa) = hlp

                ' set selected item
                lstAdd2Spec.SelectedIndex = idxNa

            End If

        End If

    End Sub

    ''' <summary>
    ''' grpKartNr follows the check box. Each sub-group is enabled only when its radio button is on
    ''' and grpKartNr is enabled, so unchecking disables both sub-groups, and rechecking restores
    ''' only the one whose radio button is selected. Example: with rdbKartNr2 on and the box
    ''' checked, grpKartNr1 is off and grpKartNr2 is on.
    ''' </summary>
    Private Sub ChkSpezKartNr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkSpezKartNr.CheckedChanged

        grpKartNr.Enabled = chkSpezKartNr.Checked
        ' Reads grpKartNr.Enabled, which the line above has just set, so these lines must keep
        ' their order.
        grpKartNr1.Enabled = rdbKartNr1.Checked AndAlso grpKartNr.Enabled
        grpKartNr2.Enabled = rdbKartNr2.Checked AndAlso grpKartNr.Enabled

    End Sub

    ''' <summary>
    ''' Only pnlRel is tied to chkSpezRel. Each grpRel group is set from its own chkRel box alone,
    ''' without the master condition.
    ''' </summary>
    Private Sub ChkSpezRel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkSpezRel.CheckedChanged

        pnlRel.Enabled = chkSpezRel.Checked
        grpRel1.Enabled = chkRel1.Checked
        grpRel2.Enabled = chkRel2.Checked
        grpRel3.Enabled = chkRel3.Checked
        grpRel4.Enabled = chkRel4.Checked
        grpRel5.Enabled = chkRel5.Checked

    End Sub

    ''' <summary>
    ''' Same master pattern with five sub-groups. grpBueOrtMeth is set first because every following
    ''' line reads it back.
    ''' </summary>
    Private Sub ChkSpezBueOrt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkSpezBueOrt.CheckedChanged

        grpBueOrtMeth.Enabled = chkSpezBueOrt.Checked
        grpBueOrt1.Enabled = rdbBueOrt1.Checked AndAlso grpBueOrtMeth.Enabled
        grpBueOrt2.Enabled = rdbBueOrt2.Checked AndAlso grpBueOrtMeth.Enabled
        grpBueOrt3.Enabled = rdbBueOrt3.Checked AndAlso grpBueOrtMeth.Enabled
        grpBueOrt4.Enabled = rdbBueOrt4.Checked AndAlso grpBueOrtMeth.Enabled
        grpBueOrt5.Enabled = rdbBueOrt5.Checked AndAlso grpBueOrtMeth.Enabled

    End Sub

    ''' <summary>
    ''' Same master pattern with six sub-groups. lblLebOrtRmrk is left as it is here; only the
    ''' rdbLebOrt handlers change it.
    ''' </summary>
    Private Sub ChkSpezLebOrt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkSpezLebOrt.CheckedChanged

        grpLebOrtMeth.Enabled = chkSpezLebOrt.Checked
        grpLebOrt1.Enabled = rdbLebOrt1.Checked AndAlso grpLebOrtMeth.Enabled
        grpLebOrt2.Enabled = rdbLebOrt2.Checked AndAlso grpLebOrtMeth.Enabled
        grpLebOrt3.Enabled = rdbLebOrt3.Checked AndAlso grpLebOrtMeth.Enabled
        grpLebOrt4.Enabled = rdbLebOrt4.Checked AndAlso grpLebOrtMeth.Enabled
        grpLebOrt5.Enabled = rdbLebOrt5.Checked AndAlso grpLebOrtMeth.Enabled
        grpLebOrt6.Enabled = rdbLebOrt6.Checked AndAlso grpLebOrtMeth.Enabled

    End Sub

    ''' <summary>
    ''' Same master pattern with five sub-groups, each requiring its radio button and an enabled
    ''' grpHofNamMeth.
    ''' </summary>
    Private Sub ChkSpezHofNam_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkSpezHofNam.CheckedChanged

        grpHofNamMeth.Enabled = chkSpezHofNam.Checked
        grpHofNam1.Enabled = rdbHofNam1.Checked AndAlso grpHofNamMeth.Enabled
        grpHofNam2.Enabled = rdbHofNam2.Checked AndAlso grpHofNamMeth.Enabled
        grpHofNam3.Enabled = rdbHofNam3.Checked AndAlso grpHofNamMeth.Enabled
        grpHofNam4.Enabled = rdbHofNam4.Checked AndAlso grpHofNamMeth.Enabled
        grpHofNam5.Enabled = rdbHofNam5.Checked AndAlso grpHofNamMeth.Enabled

    End Sub

    ''' <summary>
    ''' Same master pattern with four grpHeirNam sub-groups under grpMarNam. pnlMarNam is handled
    ''' separately by ChkMarNam_CheckedChanged.
    ''' </summary>
    Private Sub ChkSpezMarNam_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkSpezMarNam.CheckedChanged

        grpMarNam.Enabled = chkSpezMarNam.Checked
        grpHeirNam1.Enabled = rdbHeirNam1.Checked AndAlso grpMarNam.Enabled
        grpHeirNam2.Enabled = rdbHeirNam2.Checked AndAlso grpMarNam.Enabled
        grpHeirNam3.Enabled = rdbHeirNam3.Checked AndAlso grpMarNam.Enabled
        grpHeirNam4.Enabled = rdbHeirNam4.Checked AndAlso grpMarNam.Enabled

    End Sub

    ''' <summary>
    ''' grpNonMarEnd needs rdbNonMar4 and the check box itself, read directly rather than through
    ''' grpNonMar.Enabled. The four grpNonMar sub-groups follow the usual radio-and-master rule.
    ''' </summary>
    Private Sub ChkSpezNonMar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkSpezNonMar.CheckedChanged

        grpNonMar.Enabled = chkSpezNonMar.Checked
        grpNonMarEnd.Enabled = rdbNonMar4.Checked AndAlso chkSpezNonMar.Checked
        grpNonMar1.Enabled = rdbNonMar1.Checked AndAlso grpNonMar.Enabled
        grpNonMar2.Enabled = rdbNonMar2.Checked AndAlso grpNonMar.Enabled
        grpNonMar3.Enabled = rdbNonMar3.Checked AndAlso grpNonMar.Enabled
        grpNonMar4.Enabled = rdbNonMar4.Checked AndAlso grpNonMar.Enabled

    End Sub

    ''' <summary>
    ''' Single switch: grpDiv1 is enabled exactly while chkSpezDiv is checked.
    ''' </summary>
    Private Sub ChkSpezDiv_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkSpezDiv.CheckedChanged

        grpDiv1.Enabled = chkSpezDiv.Checked

    End Sub

    ''' <summary>
    ''' Single switch for grpName.
    ''' </summary>
    Private Sub ChkSpezName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkSpezName.CheckedChanged

        grpName.Enabled = chkSpezName.Checked

    End Sub

    ''' <summary>
    ''' grpOccu follows the check box. grpOccu1 and grpOccu2 follow only their radio buttons, with
    ''' no AndAlso on the master as in the KartNr handler.
    ''' </summary>
    Private Sub ChkSpezOccu_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkSpezOccu.CheckedChanged

        grpOccu.Enabled = chkSpezOccu.Checked
        grpOccu1.Enabled = rdbOccu1.Checked
        grpOccu2.Enabled = rdbOccu2.Checked

    End Sub

    ''' <summary>
    ''' pnlAdop follows the check box. pnlKiElBez needs the check box and at least one of chkAdop2
    ''' or chkAdop3. Example: checked with chkAdop3 on gives enabled; unchecked gives disabled
    ''' whatever the others are. The same expression is repeated in ChkAdop2 and ChkAdop3, so a
    ''' change to any of the three recomputes it.
    ''' </summary>
    Private Sub ChkSpezAdop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkSpezAdop.CheckedChanged

        pnlAdop.Enabled = chkSpezAdop.Checked
        pnlKiElBez.Enabled = chkSpezAdop.Checked AndAlso (chkAdop2.Checked OrElse chkAdop3.Checked)

    End Sub

    ''' <summary>
    ''' Like the Occu handler: grpAddr follows the check box, and grpAddr1 and grpAddr2 follow only
    ''' their radio buttons.
    ''' </summary>
    Private Sub ChkSpezAddr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkSpezAddr.CheckedChanged

        grpAddr.Enabled = chkSpezAddr.Checked
        grpAddr1.Enabled = rdbAddr1.Checked
        grpAddr2.Enabled = rdbAddr2.Checked

    End Sub

    ''' <summary>
    ''' Like the Occu handler, with three radio-driven groups under grpRuf.
    ''' </summary>
    Private Sub ChkSpezRuf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkSpezRuf.CheckedChanged

        grpRuf.Enabled = chkSpezRuf.Checked
        grpRuf1.Enabled = rdbRuf1.Checked
        grpRuf2.Enabled = rdbRuf2.Checked
        grpRuf3.Enabled = rdbRuf3.Checked

    End Sub

    ''' <summary>
    ''' Same master pattern with five sub-groups. grpDsSpMeth is set first because the later lines
    ''' read it.
    ''' </summary>
    Private Sub ChkSpezDsSp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkSpezDsSp.CheckedChanged

        grpDsSpMeth.Enabled = chkSpezDsSp.Checked
        grpDsSp1.Enabled = rdbDsSp1.Checked AndAlso grpDsSpMeth.Enabled
        grpDsSp2.Enabled = rdbDsSp2.Checked AndAlso grpDsSpMeth.Enabled
        grpDsSp3.Enabled = rdbDsSp3.Checked AndAlso grpDsSpMeth.Enabled
        grpDsSp4.Enabled = rdbDsSp4.Checked AndAlso grpDsSpMeth.Enabled
        grpDsSp5.Enabled = rdbDsSp5.Checked AndAlso grpDsSpMeth.Enabled

    End Sub

    ''' <summary>
    ''' Handles chkSpezSpGp despite the method's name. Group number 0 sets this master apart from
    ''' the numbers 1 to 8 that the chkPer and chkEhe boxes pass.
    ''' </summary>
    Private Sub ChkSpezSoPer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkSpezSpGp.CheckedChanged

        SetFrmSpezGrp(0)

    End Sub

    ''' <summary>
    ''' When chkRel1 or chkRel3 is on, chkRel2 and chkRel4 are cleared. Those assignments raise
    ''' their own CheckedChanged handlers, which disable grpRel2 and grpRel4 and hide lblRmrkRel.
    ''' </summary>
    Private Sub ChkRel1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkRel1.CheckedChanged

        ' The test also covers chkRel3, so the same clearing runs whenever chkRel1 changes while
        ' chkRel3 is still on, including when chkRel1 is being unchecked.
        If chkRel1.Checked OrElse chkRel3.Checked Then
            chkRel2.Checked = False
            chkRel4.Checked = False
        End If

        grpRel1.Enabled = chkRel1.Checked

    End Sub

    ''' <summary>
    ''' Checking chkRel2 clears chkRel1, chkRel3 and chkRel4 but leaves chkRel5, so the allowed
    ''' combinations are any of 1, 3 and 5, or 2 with 5, or 4 alone. lblRmrkRel is shown only while
    ''' chkRel2 is on.
    ''' </summary>
    Private Sub ChkRel2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkRel2.CheckedChanged

        If chkRel2.Checked Then
            chkRel1.Checked = False
            chkRel3.Checked = False
            chkRel4.Checked = False
            ' Needed because of the nested events. If chkRel1 and chkRel3 were both on, clearing
            ' chkRel1 runs ChkRel1_CheckedChanged while chkRel3 is still on, and that handler
            ' clears chkRel2 again. This line puts the user's check back, which also re-enables
            ' grpRel2 through a nested call.
            chkRel2.Checked = True
        End If

        grpRel2.Enabled = chkRel2.Checked
        lblRmrkRel.Visible = chkRel2.Checked

    End Sub

    ''' <summary>
    ''' Applies the same exclusion rule as ChkRel1_CheckedChanged, so checking either 1 or 3 clears
    ''' 2 and 4.
    ''' </summary>
    Private Sub ChkRel3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkRel3.CheckedChanged

        If chkRel1.Checked OrElse chkRel3.Checked Then
            chkRel2.Checked = False
            chkRel4.Checked = False
        End If

        grpRel3.Enabled = chkRel3.Checked

    End Sub

    ''' <summary>
    ''' chkRel4 excludes every other chkRel box. Each cleared box runs its own handler and disables
    ''' its group.
    ''' </summary>
    Private Sub ChkRel4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkRel4.CheckedChanged

        If chkRel4.Checked Then
            chkRel1.Checked = False
            chkRel2.Checked = False
            chkRel3.Checked = False
            chkRel5.Checked = False
            ' Restores the check for the same reason as in ChkRel2_CheckedChanged. Clearing
            ' chkRel1 while chkRel3 is still on makes ChkRel1_CheckedChanged clear chkRel4.
            chkRel4.Checked = True
        End If

        grpRel4.Enabled = chkRel4.Checked

    End Sub

    ''' <summary>
    ''' chkRel5 conflicts only with chkRel4. Unchecking chkRel5 clears nothing.
    ''' </summary>
    Private Sub ChkRel5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkRel5.CheckedChanged

        If chkRel5.Checked Then
            chkRel4.Checked = False
        End If

        grpRel5.Enabled = chkRel5.Checked

    End Sub

    ''' <summary>
    ''' Each rdbBueOrt handler ties one group to its own radio button without consulting
    ''' grpBueOrtMeth; the master condition is applied only in ChkSpezBueOrt_CheckedChanged.
    ''' </summary>
    Private Sub RdbBueOrt1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbBueOrt1.CheckedChanged

        grpBueOrt1.Enabled = rdbBueOrt1.Checked

    End Sub

    Private Sub RdbBueOrt2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbBueOrt2.CheckedChanged

        grpBueOrt2.Enabled = rdbBueOrt2.Checked

    End Sub

    Private Sub RdbBueOrt3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbBueOrt3.CheckedChanged

        grpBueOrt3.Enabled = rdbBueOrt3.Checked

    End Sub

    Private Sub RdbBueOrt4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbBueOrt4.CheckedChanged

        grpBueOrt4.Enabled = rdbBueOrt4.Checked

    End Sub

    Private Sub RdbBueOrt5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbBueOrt5.CheckedChanged

        grpBueOrt5.Enabled = rdbBueOrt5.Checked

    End Sub

    ''' <summary>
    ''' The rdbLebOrt handlers also drive lblLebOrtRmrk. Options 1 to 5 show it when they turn on
    ''' and hide it when they turn off.
    ''' </summary>
    Private Sub RdbLebOrt1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbLebOrt1.CheckedChanged

        grpLebOrt1.Enabled = rdbLebOrt1.Checked
        lblLebOrtRmrk.Visible = rdbLebOrt1.Checked

    End Sub

    Private Sub RdbLebOrt2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbLebOrt2.CheckedChanged

        grpLebOrt2.Enabled = rdbLebOrt2.Checked
        lblLebOrtRmrk.Visible = rdbLebOrt2.Checked

    End Sub

    Private Sub RdbLebOrt3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbLebOrt3.CheckedChanged

        grpLebOrt3.Enabled = rdbLebOrt3.Checked
        lblLebOrtRmrk.Visible = rdbLebOrt3.Checked

    End Sub

    Private Sub RdbLebOrt4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbLebOrt4.CheckedChanged

        grpLebOrt4.Enabled = rdbLebOrt4.Checked
        lblLebOrtRmrk.Visible = rdbLebOrt4.Checked

    End Sub

    Private Sub RdbLebOrt5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbLebOrt5.CheckedChanged

        grpLebOrt5.Enabled = rdbLebOrt5.Checked
        lblLebOrtRmrk.Visible = rdbLebOrt5.Checked

    End Sub

    Private Sub RdbLebOrt6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbLebOrt6.CheckedChanged

        grpLebOrt6.Enabled = rdbLebOrt6.Checked
        ' Option 6 sets the opposite of its own state, so turning rdbLebOrt6 off shows the label.
        ' When the selection changes, the label's final state comes from whichever of these
        ' handlers runs last.
        lblLebOrtRmrk.Visible = Not rdbLebOrt6.Checked

    End Sub

    ''' <summary>
    ''' Each rdbHofNam handler enables only its own group and ignores grpHofNamMeth.
    ''' </summary>
    Private Sub RdbHofNam1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbHofNam1.CheckedChanged

        grpHofNam1.Enabled = rdbHofNam1.Checked

    End Sub

    Private Sub RdbHofNam2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbHofNam2.CheckedChanged

        grpHofNam2.Enabled = rdbHofNam2.Checked

    End Sub

    Private Sub RdbHofNam3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbHofNam3.CheckedChanged

        grpHofNam3.Enabled = rdbHofNam3.Checked

    End Sub

    Private Sub RdbHofNam4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbHofNam4.CheckedChanged

        grpHofNam4.Enabled = rdbHofNam4.Checked

    End Sub

    Private Sub RdbHofNam5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbHofNam5.CheckedChanged

        grpHofNam5.Enabled = rdbHofNam5.Checked

    End Sub

    ''' <summary>
    ''' Each rdbHeirNam handler enables only its own group and ignores grpMarNam.
    ''' </summary>
    Private Sub RdbHeirNam1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbHeirNam1.CheckedChanged

        grpHeirNam1.Enabled = rdbHeirNam1.Checked

    End Sub

    Private Sub RdbHeirNam2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbHeirNam2.CheckedChanged

        grpHeirNam2.Enabled = rdbHeirNam2.Checked

    End Sub

    Private Sub RdbHeirNam3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbHeirNam3.CheckedChanged

        grpHeirNam3.Enabled = rdbHeirNam3.Checked

    End Sub

    Private Sub RdbHeirNam4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbHeirNam4.CheckedChanged

        grpHeirNam4.Enabled = rdbHeirNam4.Checked

    End Sub

    ''' <summary>
    ''' pnlMarNam follows chkMarNam alone, independent of chkSpezMarNam.
    ''' </summary>
    Private Sub ChkMarNam_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkMarNam.CheckedChanged

        pnlMarNam.Enabled = chkMarNam.Checked

    End Sub

    Private Sub RdbNonMar1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbNonMar1.CheckedChanged

        grpNonMar1.Enabled = rdbNonMar1.Checked

    End Sub

    ''' <summary>
    ''' Runs for both rdbNonMar2 and rdbNonMar4 but reads only rdbNonMar2, so a change on rdbNonMar4
    ''' reapplies rdbNonMar2's current state to grpNonMar2.
    ''' </summary>
    Private Sub RdbNonMar2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbNonMar2.CheckedChanged, rdbNonMar4.CheckedChanged

        grpNonMar2.Enabled = rdbNonMar2.Checked

    End Sub

    Private Sub RdbNonMar3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbNonMar3.CheckedChanged

        grpNonMar3.Enabled = rdbNonMar3.Checked

    End Sub

    ''' <summary>
    ''' grpNonMar4 and grpNonMarEnd follow rdbNonMar4 here, without the chkSpezNonMar condition
    ''' applied in ChkSpezNonMar_CheckedChanged.
    ''' </summary>
    Private Sub RdbNonMar4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbNonMar4.CheckedChanged

        grpNonMar4.Enabled = rdbNonMar4.Checked
        grpNonMarEnd.Enabled = rdbNonMar4.Checked

    End Sub

    ''' <summary>
    ''' Each rdbAddr handler enables its own group.
    ''' </summary>
    Private Sub RdbAddr1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbAddr1.CheckedChanged

        grpAddr1.Enabled = rdbAddr1.Checked

    End Sub

    Private Sub RdbAddr2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbAddr2.CheckedChanged

        grpAddr2.Enabled = rdbAddr2.Checked

    End Sub

    ''' <summary>
    ''' Runs for chkAdop1 and chkAdop4 but reads only chkAdop1. A chkAdop4 change also runs
    ''' ChkAdop4_CheckedChanged, so both handlers fire.
    ''' </summary>
    Private Sub ChkAdop1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkAdop1.CheckedChanged, chkAdop4.CheckedChanged

        grpAdop1.Enabled = chkAdop1.Checked

    End Sub

    ''' <summary>
    ''' Besides its own group, recomputes pnlKiElBez with the same rule as
    ''' ChkSpezAdop_CheckedChanged.
    ''' </summary>
    Private Sub ChkAdop2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkAdop2.CheckedChanged

        grpAdop2.Enabled = chkAdop2.Checked
        pnlKiElBez.Enabled = chkSpezAdop.Checked AndAlso (chkAdop2.Checked OrElse chkAdop3.Checked)

    End Sub

    ''' <summary>
    ''' Recomputes pnlKiElBez like ChkAdop2, so either box alone can enable it while chkSpezAdop is
    ''' checked.
    ''' </summary>
    Private Sub ChkAdop3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkAdop3.CheckedChanged

        grpAdop3.Enabled = chkAdop3.Checked
        pnlKiElBez.Enabled = chkSpezAdop.Checked AndAlso (chkAdop2.Checked OrElse chkAdop3.Checked)

    End Sub

    Private Sub ChkAdop4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkAdop4.CheckedChanged

        grpAdop4.Enabled = chkAdop4.Checked

    End Sub

    ''' <summary>
    ''' Each rdbOccu handler enables its own group, regardless of chkSpezOccu.
    ''' </summary>
    Private Sub RdbOccu1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbOccu1.CheckedChanged

        grpOccu1.Enabled = rdbOccu1.Checked

    End Sub

    Private Sub RdbOccu2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbOccu2.CheckedChanged

        grpOccu2.Enabled = rdbOccu2.Checked

    End Sub

    ''' <summary>
    ''' Each rdbRuf handler enables its own group, regardless of chkSpezRuf.
    ''' </summary>
    Private Sub RdbRuf1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbRuf1.CheckedChanged

        grpRuf1.Enabled = rdbRuf1.Checked

    End Sub

    Private Sub RdbRuf2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbRuf2.CheckedChanged

        grpRuf2.Enabled = rdbRuf2.Checked

    End Sub

    Private Sub RdbRuf3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbRuf3.CheckedChanged

        grpRuf3.Enabled = rdbRuf3.Checked

    End Sub

    ''' <summary>
    ''' PadRight with total width 1 changes only an empty text. Example: "" becomes "_", while "x"
    ''' or "abc" stay as they are, so the box is never left empty once focus leaves it.
    ''' </summary>
    Private Sub TxtRuf21_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles txtRuf21.Leave

        txtRuf21.Text = txtRuf21.Text.PadRight(1, "_"c)

    End Sub

    ''' <summary>
    ''' Same one-character minimum for txtRuf22.
    ''' </summary>
    Private Sub TxtRuf22_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles txtRuf22.Leave

        txtRuf22.Text = txtRuf22.Text.PadRight(1, "_"c)

    End Sub

    ''' <summary>
    ''' Each rdbKartNr handler enables its own group. The grpKartNr master rule is applied only in
    ''' ChkSpezKartNr_CheckedChanged.
    ''' </summary>
    Private Sub RdbKartNr1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbKartNr1.CheckedChanged

        grpKartNr1.Enabled = rdbKartNr1.Checked

    End Sub

    Private Sub RdbKartNr2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbKartNr2.CheckedChanged

        grpKartNr2.Enabled = rdbKartNr2.Checked

    End Sub

    ''' <summary>
    ''' Each rdbDsSp handler enables its own group and ignores grpDsSpMeth.
    ''' </summary>
    Private Sub RdbDsSp1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbDsSp1.CheckedChanged

        grpDsSp1.Enabled = rdbDsSp1.Checked

    End Sub

    Private Sub RdbDsSp2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbDsSp2.CheckedChanged

        grpDsSp2.Enabled = rdbDsSp2.Checked

    End Sub

    Private Sub RdbDsSp3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbDsSp3.CheckedChanged

        grpDsSp3.Enabled = rdbDsSp3.Checked

    End Sub

    Private Sub RdbDsSp4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbDsSp4.CheckedChanged

        grpDsSp4.Enabled = rdbDsSp4.Checked

    End Sub

    Private Sub RdbDsSp5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbDsSp5.CheckedChanged

        grpDsSp5.Enabled = rdbDsSp5.Checked

    End Sub

    ''' <summary>
    ''' chkPer1 to chkPer8 pass their own number to SetFrmSpezGrp.
    ''' </summary>
    Private Sub ChkPer1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkPer1.CheckedChanged

        SetFrmSpezGrp(1)

    End Sub

    Private Sub ChkPer2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkPer2.CheckedChanged

        SetFrmSpezGrp(2)

    End Sub

    Private Sub ChkPer3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkPer3.CheckedChanged

        SetFrmSpezGrp(3)

    End Sub

    Private Sub ChkPer4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkPer4.CheckedChanged

        SetFrmSpezGrp(4)

    End Sub

    Private Sub ChkPer5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkPer5.CheckedChanged

        SetFrmSpezGrp(5)

    End Sub

    Private Sub ChkPer6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkPer6.CheckedChanged

        SetFrmSpezGrp(6)

    End Sub

    Private Sub ChkPer7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkPer7.CheckedChanged

        SetFrmSpezGrp(7)

    End Sub

    Private Sub ChkPer8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkPer8.CheckedChanged

        SetFrmSpezGrp(8)

    End Sub

    ''' <summary>
    ''' chkEhe1 to chkEhe8 pass the same numbers 1 to 8 as the chkPer boxes, so chkEheN and chkPerN
    ''' lead to the same call.
    ''' </summary>
    Private Sub ChkEhe1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkEhe1.CheckedChanged

        SetFrmSpezGrp(1)

    End Sub

    Private Sub ChkEhe2_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkEhe2.CheckedChanged

        SetFrmSpezGrp(2)

    End Sub

    Private Sub ChkEhe3_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkEhe3.CheckedChanged

        SetFrmSpezGrp(3)

    End Sub

    Private Sub ChkEhe4_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkEhe4.CheckedChanged

        SetFrmSpezGrp(4)

    End Sub

    Private Sub ChkEhe5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkEhe5.CheckedChanged

        SetFrmSpezGrp(5)

    End Sub

    Private Sub ChkEhe6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkEhe6.CheckedChanged

        SetFrmSpezGrp(6)

    End Sub

    Private Sub ChkEhe7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkEhe7.CheckedChanged

        SetFrmSpezGrp(7)

    End Sub

    Private Sub ChkEhe8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkEhe8.CheckedChanged

        SetFrmSpezGrp(8)

    End Sub

    ''' <summary>
    ''' Builds a four-character string from an empty one: "0000" when chkStdIattr is checked and
    ''' "1111" otherwise. Only chkStdIattr decides the character. The string goes to TransOgpData
    ''' under the key "grpStdDef", and SetFrmStatus runs only after that call returns.
    ''' </summary>
    Private Sub CmdStdDefEinAus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles cmdStdDefEinAus.Click

        Dim sngGrp As String = ""

        ' IIf returns Object, so CChar turns its result into the Char that PadRight needs; both
        ' branches are literals, so IIf evaluating both does no harm.
        TransOgpData("grpStdDef", _
                            sngGrp.PadRight(4, CChar(IIf(chkStdIattr.Checked, "0", "1"))))

        SetFrmStatus()

    End Sub

    ''' <summary>
    ''' Each ChkStd handler ties one group to one check box. chkStdLds drives grpLeven.
    ''' </summary>
    Private Sub ChkStdIattr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkStdIattr.CheckedChanged

        grpIattr.Enabled = chkStdIattr.Checked

    End Sub

    Private Sub ChkStdIeven_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkStdIeven.CheckedChanged

        grpIeven.Enabled = chkStdIeven.Checked

    End Sub

    Private Sub ChkStdFeven_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkStdFeven.CheckedChanged

        grpFeven.Enabled = chkStdFeven.Checked

    End Sub

    Private Sub ChkStdLds_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkStdLds.CheckedChanged

        grpLeven.Enabled = chkStdLds.Checked

    End Sub

End Class

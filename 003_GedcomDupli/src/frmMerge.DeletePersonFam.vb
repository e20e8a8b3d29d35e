' Removes person 2 or family 2 of the merge form from the in-memory GEDCOM data and repairs
' whatever pointed at it. DeletePerson and DeleteFamily count the pointer lines of the record in
' the "2" list against those of the base record in the "N" list. From option checkboxes or prompts
' they decide whether each pointer is moved to the base, deleted, or rewritten, then call the
' helpers in a fixed order: move, delete, rewrite other references, remove the record. Records are
' "¤"-separated line strings in aIndiDat/aFamDat, with edited copies in aBuffDat obtained through
' BufferCheckAndAdd, and the list boxes mirror the displayed records' lines and are kept in step
' with those copies. A move helper returning True stops the whole deletion before anything is
' saved.
Option Explicit On
Imports GedcomDupli.GedDup

Partial Public Class frmMerge
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region

    ''' <summary>
    ''' Item 0 of lstIndiN and lstIndi2 is the record header and pointer lines start at index 1.
    ''' iaCount(0,k) counts base lines and iaCount(1,k) counts person-2 lines whose first six
    ''' characters equal sPtrI(k). Kind-1 references are later removed as HUSB/WIFE lines and kind-0
    ''' references as CHIL lines.
    ''' </summary>
    Private Sub DeletePerson()
        #Region "cDelPerson/Id2"
        'Delete Person and References of Family/Person
        '2010-03-07  Update for GEDCOM-Version/Codepage
        '2010-05-23  Bugfix Uppercase/Lowercase nach rdbDelBase_CheckedChanged()
        '2010-09-17  Remove Hw/WF from Fam; remove family if the only spouse will be deleted
        '            Remove Child in Fam, remove Fam if last Child removed
        '            Message if more than one fam2 (probably error but necessary) (for normal fams -> error)
        '            Remove all Person references in a person (name1, name2, name3...; FAMC/FAMS)
        Dim iaCount(1, 1) As Int32 'Personenreferenzen N,2/FAMS,FAMC
        Dim iPtrI As Int32
        Dim iPtrF As Int32
        Dim iPtrC As Int32
        Dim iI As Int32
        Dim iII As Int32
        Dim sRefP As String = ""
        Dim sRefF As String = ""
        Dim boPersRef As Boolean
        Dim iPN As Int32
        Dim boDel As Boolean = False
        Dim boX As Boolean
        Dim vB1 As Boolean
        Dim vB2 As Boolean
        Dim boRefMove As Boolean = False
        Dim boOthRef As Boolean
        Dim boNoCheck As Boolean = False
        Dim sFIDel1 As String = ""
        Dim sFIDel2 As String = ""
        Dim sI2 As String
        Dim sFN As String = ""
        Dim sBuf As String
        ' Base person id; every reference rewrite below replaces sI2 with this text.
        Dim sN1 As String = lblIndiN1.Text
        Dim VzNr As DialogResult

        ' Both persons must be loaded, otherwise only the lMs(167) status is written.
        If lstIndi2.Items.Count > 0 AndAlso lstIndiN.Items.Count > 0 Then
            If lstFam2.Items.Count > 0 Then
                boMsgClr = False
                sFN = Base.GetIdNo(CStr(lstFam2.Items(0)))
                ' With a family shown in the 2 list the user is asked first, and Yes cancels
                ' before anything changes. sFN keeps that family id for the final message.
                VzNr = MessageBox.Show(Base.InsDat(lMs(206), sFN, "", "", ""), lMs(157), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If VzNr = Windows.Forms.DialogResult.Yes Then WriteTss(lMb(26)) : Exit Sub
            End If

            ' Id of person 2, the text searched for in every other record.
            sI2 = Base.GetIdNo(CStr(lstIndi2.Items(0)))
            ' Lines under six characters cannot carry a prefix and are skipped. Only kinds 0 and 1
            ' are tallied for person 2, and their target ids are gathered as "¤"-joined lists in
            ' sRefP (kind 0) and sRefF (kind 1).
            For iI = 1 To lstIndi2.Items.Count - 1
                If lstIndi2.Items(CInt(iI)).ToString.Length > 5 Then
                    iPtrC = Array.IndexOf(sPtrI, lstIndi2.Items(CInt(iI)).ToString.Substring(0, 6))
                    If iPtrC = 0 Then
                        iaCount(1, iPtrC) += 1
                        sRefP &= "¤" & Base.GetIdNo(CStr(lstIndi2.Items(CInt(iI))))
                    ElseIf iPtrC = 1 Then
                        iaCount(1, iPtrC) += 1
                        sRefF &= "¤" & Base.GetIdNo(CStr(lstIndi2.Items(CInt(iI))))
                    End If
                End If
            Next
            ' Drops the leading separator, e.g. "¤A¤B" becomes "A¤B", so a later Split gives no
            ' empty first entry.
            If sRefP.Length > 0 Then sRefP = sRefP.Substring(1)
            If sRefF.Length > 0 Then sRefF = sRefF.Substring(1)

            ' Same tally for the base person, used only to see whether the base already owns a
            ' pointer of that kind.
            For iI = 1 To lstIndiN.Items.Count - 1
                If lstIndiN.Items(CInt(iI)).ToString.Length > 5 Then
                    iPtrC = Array.IndexOf(sPtrI, lstIndiN.Items(CInt(iI)).ToString.Substring(0, 6))
                    If iPtrC >= 0 Then iaCount(0, iPtrC) += 1
                End If
            Next

            ' Person 2 has no family pointers, so nothing is moved or deleted and the record can
            ' be removed directly.
            If CInt(iaCount(1, 0) + iaCount(1, 1)) = 0 Then
                boNoCheck = True
            Else
                boMsgClr = False
                ' A single kind-0 pointer may move only if the base has none. The option box
                ' answers without asking; otherwise Yes moves it, No leaves it for deletion and
                ' Cancel aborts.
                If iaCount(0, 0) = 0 AndAlso iaCount(1, 0) = 1 Then
                    ' Es ist nur eine FAMC vorhanden
                    vB1 = Mopt.chkMoveFamc.Checked
                    If Not vB1 Then
                        VzNr = MessageBox.Show(Base.InsDat(lMs(184), sI2, CStr(iaCount(1, 0)), sN1, sRefP.Replace("¤", " ")), lMs(157), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                        If VzNr = Windows.Forms.DialogResult.Cancel Then WriteTss(lMb(26)) : Exit Sub
                        If VzNr = Windows.Forms.DialogResult.No Then vB1 = False Else vB1 = True
                    End If
                End If
                ' Kind-1 pointers may move when the base has none of that kind. If the base
                ' already has one, the cross-reference option or a confirmation is needed, and
                ' answering Yes aborts.
                If iaCount(1, 1) > 0 Then
                    If iaCount(0, 1) = 0 Then
                        vB2 = Mopt.chkMoveFams.Checked
                        If Not vB2 Then
                            VzNr = MessageBox.Show(Base.InsDat(lMs(186), sI2, CStr(iaCount(1, 1)), sRefF.Replace("¤", " "), ""), lMs(157), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                            If VzNr = Windows.Forms.DialogResult.Cancel Then WriteTss(lMb(26)) : Exit Sub
                            If VzNr = Windows.Forms.DialogResult.No Then vB2 = False Else vB2 = True
                        End If
                    Else
                        boX = Mopt.chkCrossRef.Checked
                        If Not boX Then
                            VzNr = MessageBox.Show(Base.InsDat(lMs(187), sI2, CStr(iaCount(1, 1)), sRefF.Replace("¤", " "), sN1), lMs(157), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                            If VzNr = Windows.Forms.DialogResult.Yes Then WriteTss(lMb(26)) : Exit Sub
                            boX = True
                        End If
                    End If
                End If

                ' In this branch boNoCheck always ends True: either a pointer is moved, or at
                ' least one of vB1/vB2 is False, which makes boX True.
                If vB1 OrElse vB2 Then boNoCheck = True
                ' Leftover deletion is needed unless both kinds were moved; e.g. vB1 True with vB2
                ' False still sets boDel, and the count checks below skip any kind whose count is
                ' zero.
                boX = boX OrElse Not vB1 OrElse Not vB2
                If boX Then boDel = True : boNoCheck = True
            End If

            'Combo: 1. Member wird Base
            For iPN = 0 To aIndiDat.Count - 1
                ' Finds persons that mention sI2 after the first ten characters of their record.
                ' The base person is only marked (boPersRef, iPtrI) because its reference is
                ' removed, while every other holder is listed in sFIDel1 for rewriting and counted
                ' in iII.
                iI = aIndiDat.Item(CInt(iPN)).ToString.IndexOf(sI2)
                If iI > -1 Then
                    iI = aIndiDat.Item(CInt(iPN)).ToString.Substring(10).IndexOf(sI2)
                    If iI > -1 Then
                        If sN1 = aIndiId.Item(CInt(iPN)) Then
                            boPersRef = True
                            iPtrI = iPN
                        Else
                            sFIDel1 &= "¤" & aIndiId.Item(CInt(iPN))
                            iII += 1
                        End If
                    End If
                End If
            Next
            For iPtrF = 0 To aFamDat.Count - 1
                ' A family counts only if sI2 still occurs after its HUSB, WIFE and CHIL lines for
                ' sI2 are stripped, since the move and delete steps handle those lines. A family
                ' whose only mention is "¤1 CHIL " & sI2 is not listed.
                iI = aFamDat.Item(CInt(iPtrF)).ToString.IndexOf(sI2)
                If iI > -1 Then
                    sBuf = aFamDat.Item(CInt(iPtrF)).ToString.Replace("¤1 HUSB " & sI2, "").Replace("¤1 WIFE " & sI2, "").Replace("¤1 CHIL " & sI2, "")
                    iI = sBuf.IndexOf(sI2)
                    If iI > -1 Then
                        sFIDel2 &= "¤" & aFamId.Item(CInt(iPtrF))
                        iII += 1
                    End If
                End If
            Next
            ' Other records still refer to person 2. Their ids are shown grouped by person and
            ' family; OK or the option has them rewritten to the base id, and Cancel aborts.
            If iII > 0 Then
                ' Es sind noch Referenzen vorhanden.
                sBuf = ""
                If sFIDel1.Length > 0 Then
                    sFIDel1 = sFIDel1.Substring(1)
                    sBuf = vbNewLine & rdbBasePers.Text & " " & sFIDel1.Replace("¤", " ")
                End If
                If sFIDel2.Length > 0 Then
                    sFIDel2 = sFIDel2.Substring(1)
                    sBuf &= vbNewLine & rdbBaseFam.Text & " " & sFIDel2.Replace("¤", " ")
                End If
                boMsgClr = False
                boOthRef = Mopt.chkOthRef.Checked
                If Not boOthRef Then
                    VzNr = MessageBox.Show(Base.InsDat(lMs(192), sI2, CStr(iII), sBuf, sN1), lMs(157), MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                    If VzNr = Windows.Forms.DialogResult.Cancel Then WriteTss(lMs(173)) : Exit Sub
                    boOthRef = True
                End If
                If boOthRef Then boRefMove = True
            End If

            ' The base line that points to person 2 is removed from the base's buffered copy and,
            ' with its sub-tag lines, from lstIndiN. Only the first matching line is removed.
            If boPersRef Then 'nachher löschen
                For iI = 1 To lstIndiN.Items.Count - 1
                    If lstIndiN.Items(CInt(iI)).ToString.IndexOf(sI2) > -1 Then
                        iPtrF = BufferCheckAndAdd(CStr(aIndiId(iPtrI)), "I"c)
                        aBuffDat.Item(iPtrF) = RemoveItemBlock_Pointer(CStr(aBuffDat.Item(iPtrF)), lstIndiN.Items(CInt(iI)).ToString)
                        ' iII is reused here as the sub-tag count, so 1 + iII removes the line and
                        ' its sub-lines.
                        iII = GetSubTags_Pointer_LiBo(CInt(iI), "I"c, "N"c)
                        RemoveItemBlock(1 + iII, CInt(iI), "I"c, "N"c)
                        Exit For
                    End If
                Next
            End If

            ' Moves run before deletions, and a moved kind has its count zeroed so the delete step
            ' below leaves it alone. A True return stops the routine without reaching BufferSave.
            If vB1 AndAlso iaCount(1, 0) = 1 Then
                If IndiReferenzFamCS_Move(0) Then Exit Sub
                iaCount(1, 0) = 0
            End If
            If vB2 AndAlso iaCount(1, 1) > 0 Then
                If IndiReferenzFamCS_Move(1) Then Exit Sub
                iaCount(1, 1) = 0
            End If

            ' sRefF holds spouse families, so their HUSB/WIFE lines go; sRefP holds child
            ' families, so their CHIL line goes.
            If boDel Then
                If iaCount(1, 1) > 0 Then IndiReferenzDelete(sI2, True, sRefF)
                If iaCount(1, 0) > 0 Then IndiReferenzDelete(sI2, False, sRefP)
            End If
            ' Rewrites sI2 to the base id in the records collected in sFIDel1 and sFIDel2.
            If boRefMove Then IndiReferenzMove(sI2, sFIDel1, sFIDel2)

            ' Calls BufferModify for each displayed family list that is loaded, after their lines
            ' may have changed.
            If boDel OrElse boRefMove Then
                If lstFamN.Items.Count > 0 Then BufferModify("N"c, "F"c)
                If lstFam2.Items.Count > 0 Then BufferModify("2"c, "F"c)
            End If

            ' Removes person 2 itself by emptying its buffered copy and deactivating its duplicate
            ' pair. Any other active pair whose member text starts with "0 " & sI2 is deactivated
            ' too, and iI counts those extra pairs for the message.
            If boNoCheck Then
                iI = aIndiId.IndexOf(sI2)
                If iI > -1 Then
                    lstIndi2.Items.Clear()
                    iPtrF = BufferCheckAndAdd(sI2, "I"c)
                    If iPtrF > -1 Then aBuffDat.Item(iPtrF) = ""
                    boGedDup(iShow) = False
                    ' boSwitch picks which member of the current pair is person 2: row 0 of
                    ' iGedDup when True, row 1 otherwise. That member's text in sGedDup is
                    ' cleared.
                    iPtrF = CInt(IIf(boSwitch, 0, 1))
                    iI = arrGedDup.IndexOf(iGedDup(CInt(iPtrF), iShow))
                    sGedDup(0, iI) = ""
                    sBuf = "0 " & sI2
                    iI = 0
                    ' Checks both members of every active pair, so pairs where person 2 is on
                    ' either side are caught.
                    For iPtrF = 0 To iAnzGd - 1
                        If boGedDup(CInt(iPtrF)) Then
                            If sGedDup(0, arrGedDup.IndexOf(iGedDup(1, CInt(iPtrF)))).StartsWith(sBuf) OrElse _
                                    sGedDup(0, arrGedDup.IndexOf(iGedDup(0, CInt(iPtrF)))).StartsWith(sBuf) Then
                                boGedDup(CInt(iPtrF)) = False
                                iI += 1
                            End If
                        End If
                    Next
                    ' Recomputed after the pair flags change.
                    GetDupRel()

                    ' Family 2 no longer applies to the removed person, so its list and combo are
                    ' cleared.
                    lstFam2.Items.Clear()
                    cmbFam2.Items.Clear()
                    cmbFam2.Text = ""
                    SetColor_N_2("F"c)
                    If sFN <> "" Then
                        sBuf = Base.InsDat(lMs(208), sFN, "", "", "")
                    Else
                        sBuf = ""
                    End If
                    ' Extra pairs affected are reported in a dialog. Otherwise only the status bar
                    ' shows the removal, with the family note appended when sFN is set.
                    If iI > 0 Then
                        boMsgClr = False
                        MessageBox.Show(Base.InsDat(lMs(207), sI2, "", "", "") & IIf(sBuf = "", "", vbNewLine & sBuf) & _
                                Base.InsDat(lMs(209), CStr(iI), "", "", ""), lMs(157), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        WriteTss(Base.InsDat(lMs(207), sI2, "", "", "") & IIf(sBuf = "", "", ", " & sBuf))
                    End If
                Else
                    ' sI2 is not a known person id, so nothing is removed and boNoCheck is reset
                    ' so the save check below does not count this step.
                    WriteTss(lMs(165))
                    boNoCheck = False
                End If
            End If

            ' Saves the buffers only when one of the steps changed data.
            If vB1 OrElse boDel OrElse boRefMove OrElse boPersRef OrElse boNoCheck Then
                BufferSave()
                SetColor_N_2("I"c)
            End If
            WriteTss(lMs(214))
        Else
            WriteTss(lMs(167))
        End If
        #End Region
    End Sub

    ''' <summary>
    ''' Removes person sI2 from each family in the "¤"-joined sFd list by editing the buffered copy:
    ''' with boHW its "1 HUSB" and "1 WIFE" lines, otherwise its "1 CHIL" line. When a family is the
    ''' one shown in the N or 2 list, the first list line containing sI2 is also removed with its
    ''' sub-tag lines.
    ''' </summary>
    Private Sub IndiReferenzDelete(ByVal sI2 As String, ByVal boHW As Boolean, ByVal sFd As String)
        #Region "cIndiFamReferenzDelete/Id2 """
        ' Deletes a person from a hw-fam or fam.children in this fam
        Dim iaCount As Int32
        Dim iPtrF As Int32
        Dim iPtrC As Int32
        Dim iI As Int32
        Dim sFam1 As String = ""
        Dim sFam2 As String = ""
        Dim sNewFam As String
        Dim saBuf() As String
        Dim sHw As String = ""

        ' generate new pointer to base person
        If lstFamN.Items.Count > 0 Then sFam1 = Base.GetIdNo(CStr(lstFamN.Items(0)))
        ' Header ids of the displayed families; each stays empty when its list is empty.
        If lstFam2.Items.Count > 0 Then sFam2 = Base.GetIdNo(CStr(lstFam2.Items(0)))

        ' Single-line If: both assignments belong to Then, so sHw is set only for spouses and
        ' children lose just their CHIL line.
        If boHW Then sNewFam = "1 HUSB " & sI2 : sHw = "1 WIFE " & sI2 _
        Else sNewFam = "1 CHIL " & sI2

        ' An empty list means there is nothing to remove.
        If sFd.Length > 0 Then
            saBuf = sFd.Split("¤"c)
            For iaCount = 0 To saBuf.Length - 1
                iPtrF = BufferCheckAndAdd(saBuf(CInt(iaCount)), "F"c)
                ' A result of -1 means no buffered copy exists; the list lines are still checked
                ' below.
                If iPtrF > -1 Then
                    aBuffDat.Item(iPtrF) = RemoveItemBlock_Pointer(CStr(aBuffDat.Item(iPtrF)), CStr(sNewFam))
                    If boHW Then aBuffDat.Item(iPtrF) = RemoveItemBlock_Pointer(CStr(aBuffDat.Item(iPtrF)), CStr(sHw))
                End If
                If sFam2 = CStr(saBuf(iaCount)) Then
                    For iI = 1 To lstFam2.Items.Count - 1
                        If lstFam2.Items(CInt(iI)).ToString.IndexOf(sI2) > -1 Then
                            iPtrC = GetSubTags_Pointer_LiBo(CInt(iI), "F"c, "2"c)
                            RemoveItemBlock(1 + iPtrC, CInt(iI), "F"c, "2"c)
                            Exit For
                        End If
                    Next
                End If
                If sFam1 = CStr(saBuf(iaCount)) Then
                    For iI = 1 To lstFamN.Items.Count - 1
                        If lstFamN.Items(CInt(iI)).ToString.IndexOf(sI2) > -1 Then
                            iPtrC = GetSubTags_Pointer_LiBo(CInt(iI), "F"c, "N"c)
                            RemoveItemBlock(1 + iPtrC, CInt(iI), "F"c, "N"c)
                            Exit For
                        End If
                    Next
                End If
            Next
        End If
        #End Region
    End Sub

    ''' <summary>
    ''' Moves person 2's pointer of kind grp (prefix sPtrI(grp)) to the base by passing the lstIndi2
    ''' line and a target index in lstIndiN to CheckAndCopy_Pointer. It returns that call's True
    ''' result, after which only the lMs(201) status is written and callers abort. On False all four
    ''' buffers are refreshed and both list colours reset.
    ''' </summary>
    Private Function IndiReferenzFamCS_Move(ByVal grp As Byte) As Boolean
        #Region "cIndiFamReferenzMove/Pt, return Boolean = one more fam not removable"
        ' Move a person from fam.child to hw-fam (or reverse), grp: 0=hw/1=child
        '2010-09-18 bugfix - Change Username in Fam 2-List after correcting fam-Buffer to new Name

        Dim iaCount As Integer
        Dim iI As Integer
        Dim iIp As Integer
        Dim sI As String
        Dim boX As Boolean

        sI = sPtrI(CInt(grp))
        boX = False
        If grp = 0 Then
            ' Mit Personen verbindung:
            ' Überprüfung Person2 erzeugt 1 '1 FAMS/FAMC' und 1-2 '1 HUSB/WIFE/CHIL)
            For iI = 1 To lstIndi2.Items.Count - 1
                ' Kind 0: only the first matching line is handed over, with target index 1.
                If lstIndi2.Items(CInt(iI)).ToString.StartsWith(sI) Then
                    iaCount = 1
                    boX = CheckAndCopy_Pointer(CInt(iaCount), iI, "I"c)
                    Exit For
                End If
            Next
        Else
            ' HW: 1-2 '1-n FAMS', dann die Wahl wo die Pointer noch vorhanden ist
            iI = 1
            ' Kind 1 may have several lines. The target index is the last lstIndiN line carrying
            ' any sPtrI prefix, or 1 if there is none. iI advances only on non-matching lines, so
            ' a matching line is handled again until it leaves lstIndi2 or the call returns True.
            Do While iI <= lstIndi2.Items.Count - 1
                If lstIndi2.Items(CInt(iI)).ToString.StartsWith(sI) Then
                    ' Person gefunden, prüfen ob noch ein Pointer dieser Art vorhanden ist
                    Base.GetIdNo(lstIndi2.Items(CInt(iI)).ToString)
                    iaCount = 1
                    For iIp = 1 To lstIndiN.Items.Count - 1
                        If lstIndiN.Items(CInt(iIp)).Length > 5 Then
                            If Array.IndexOf(sPtrI, lstIndiN.Items(CInt(iIp)).Substring(0, 6)) > -1 Then iaCount = iIp
                        End If
                    Next

                    boX = CheckAndCopy_Pointer(CInt(iaCount), iI, "I"c)
                    If boX Then Exit Do
                Else
                    iI += 1
                End If
            Loop
        End If

        ' True stops here with a status message; False refreshes every displayed record.
        If boX Then
            WriteTss(lMs(201))
        Else
            BufferModify("N"c, "F"c)
            BufferModify("2"c, "F"c)
            BufferModify("N"c, "I"c)
            BufferModify("2"c, "I"c)
            SetColor_N_2("F"c)
            SetColor_N_2("I"c)
        End If

        ' Callers treat True as "stop the deletion".
        IndiReferenzFamCS_Move = boX
        #End Region
    End Function

    ''' <summary>
    ''' Replaces every occurrence of sI2 with the base id sN1 in the buffered records of the persons
    ''' in sRefI and the families in sRefF. Plain String.Replace is used, so any text in those
    ''' records containing sI2 changes. Records shown in a list get their list lines rewritten too.
    ''' </summary>
    Private Sub IndiReferenzMove(ByVal sI2 As String, ByVal sRefI As String, ByVal sRefF As String)
        #Region "cIndiReferenzMove/BaseId,P.Person,Fam"
        ' Moves a personen reference to another person = the base
        Dim iaCount As Int32
        Dim iPtrF As Int32
        Dim iI As Int32
        Dim sN1 As String = lblIndiN1.Text
        Dim sR As String = ""
        Dim sR1 As String = ""
        Dim saBuf() As String

        ' lstFamN may be empty; its header item is read only when present.
        If lstFamN.Items.Count > 0 Then sR1 = Base.GetIdNo(CStr(lstFamN.Items(0)))
        ' sR is set only when lstFam2 has a line beyond its header; otherwise it stays empty and
        ' no family-2 line is rewritten.
        If lstFam2.Items.Count > 1 Then sR = Base.GetIdNo(CStr(lstFam2.Items(0)))

        If sRefI.Length > 0 Then
            saBuf = sRefI.Split("¤"c)
            For iaCount = 0 To saBuf.Length - 1
                iPtrF = BufferCheckAndAdd(saBuf(CInt(iaCount)), "I"c)
                If iPtrF > -1 Then aBuffDat.Item(iPtrF) = aBuffDat.Item(iPtrF).ToString.Replace(sI2, sN1)
                ' When the rewritten person is the base itself, its displayed lines change too and
                ' its buffer is refreshed.
                If sN1 = CStr(saBuf(iaCount)) Then
                    For iI = 1 To lstIndiN.Items.Count - 1
                        If lstIndiN.Items(CInt(iI)).ToString.IndexOf(sI2) > -1 Then _
                            lstIndiN.Items(CInt(iI)) = lstIndiN.Items(CInt(iI)).ToString.Replace(sI2, sN1)
                    Next
                    BufferModify("N"c, "I"c)
                End If
            Next
        End If

        If sRefF.Length > 0 Then
            saBuf = sRefF.Split("¤"c)
            For iaCount = 0 To saBuf.Length - 1
                iPtrF = BufferCheckAndAdd(saBuf(CInt(iaCount)), "F"c)
                If iPtrF > -1 Then aBuffDat.Item(iPtrF) = aBuffDat.Item(iPtrF).ToString.Replace(sI2, sN1)

                If sR = CStr(saBuf(iaCount)) Then
                    For iI = 1 To lstFam2.Items.Count - 1
                        ' Family-2 lines pass through Remove_Hwc_Name before the id is replaced.
                        If lstFam2.Items(CInt(iI)).ToString.IndexOf(sI2) > -1 Then _
                            lstFam2.Items(CInt(iI)) = Remove_Hwc_Name(CStr(lstFam2.Items(CInt(iI)))).Replace(sI2, sN1)
                    Next
                End If
                If sR1 = CStr(saBuf(iaCount)) Then
                    For iI = 1 To lstFamN.Items.Count - 1
                        If lstFamN.Items(CInt(iI)).ToString.IndexOf(sI2) > -1 Then _
                            lstFamN.Items(CInt(iI)) = lstFamN.Items(CInt(iI)).ToString.Replace(sI2, sN1)
                    Next
                End If
            Next
        End If
        #End Region
    End Sub

    ''' <summary>
    ''' Deletes family 2 after deciding for each member kind of sPtrF (0 children, 1 husband, 2
    ''' wife, as the prompts show) whether it joins family N or its pointers are deleted. Order:
    ''' FamReferenzHwcMove for moves, FamReferenzDelete for FAMS/FAMC pointers, FamReferenzMove for
    ''' other references, then removal of the record and its combo entry.
    ''' </summary>
    Private Sub DeleteFamily()
        #Region "cDelFamily"
        'Delete Family and References of Person(s)
        '2010-03-07  Update for GEDCOM-Version/Codepage
        '2010-05-23  Bugfix Uppercase/Lowercase nach rdbDelBase_CheckedChanged()
        '2010-09-17  Difference Fam2Count simple/more 1
        Dim iaCount(1, 2) As Int32 'Referenzen der Familie 0=FamN
        Dim iI As Int32 'Pointer
        Dim iPtrC As Int32 'FamN
        Dim iPtrF As Int32 'FAMS/FAMC/HW
        Dim iM As Int32 = 0
        Dim sPartner() As String = {"", ""}
        Dim sRefFams As String = ""
        Dim sRefP As String = ""
        Dim sRefF As String = ""
        Dim sPerId1 As String = ""
        Dim sFamId2 As String
        Dim sBuf As String
        Dim sBuf2 As String
        Dim boX As Boolean
        Dim boCross As Boolean
        Dim boDel1 As Boolean = False
        Dim boDel2 As Boolean = False
        Dim boDel3 As Boolean = False 'L2
        Dim boDel4 As Boolean = False 'L3
        Dim boDelW As Boolean = False
        Dim boDel5 As Boolean = False
        Dim VzNr As DialogResult

        If lstFam2.Items.Count > 0 Then 'Auswahl Person 2 oder Familie 2 notwendig
            ' Id of family 2; every later search looks for this text.
            sFamId2 = Base.GetIdNo(CStr(lstFam2.Items(0)))
            For iI = 1 To lstFam2.Items.Count - 1
                If lstFam2.Items(CInt(iI)).ToString.Length > 5 Then
                    iPtrF = Array.IndexOf(sPtrF, lstFam2.Items(CInt(iI)).ToString.Substring(0, 6))
                    Select Case iPtrF
                        Case 0
                            iaCount(1, iPtrF) += 1
                            sRefP &= "¤" & Base.GetIdNo(CStr(lstFam2.Items(CInt(iI))))
                        Case 1
                            iaCount(1, iPtrF) += 1
                            ' iPtrF - 1 maps kind 1 to sPartner(0) and kind 2 to sPartner(1). With
                            ' several lines of one kind sPartner keeps the last id, while sRefFams
                            ' collects all of them.
                            sPartner(CInt(iPtrF - 1)) = Base.GetIdNo(CStr(lstFam2.Items(CInt(iI))))
                            sRefFams &= "¤" & sPartner(CInt(iPtrF - 1))
                        Case 2
                            iaCount(1, iPtrF) += 1
                            sPartner(CInt(iPtrF - 1)) = Base.GetIdNo(CStr(lstFam2.Items(CInt(iI))))
                            sRefFams &= "¤" & sPartner(CInt(iPtrF - 1))
                    End Select
                End If
            Next
            If sRefP.Length > 0 Then sRefP = sRefP.Substring(1)
            If sRefFams.Length > 0 Then sRefFams = sRefFams.Substring(1)

            ' Family N is compared only when it is loaded; an empty family N means everything is
            ' deleted.
            If lstFamN.Items.Count > 0 Then
                sPerId1 = Base.GetIdNo(CStr(lstFamN.Items(0)))
                For iI = 1 To lstFamN.Items.Count - 1
                    If lstFamN.Items(CInt(iI)).ToString.Length > 5 Then
                        iPtrF = Array.IndexOf(sPtrF, lstFamN.Items(CInt(iI)).ToString.Substring(0, 6))
                        If iPtrF >= 0 Then iaCount(0, iPtrF) += 1
                    End If
                Next

                ' Auswertungsstufe, was soll gemacht werden
                If CInt(iaCount(1, 0) + iaCount(1, 1) + iaCount(1, 2)) = 0 Then
                    ' Family 2 has no members, so only the record is removed.
                    boDel2 = True
                Else
                    boMsgClr = False
                    ' Children can be moved to family N; the option answers without asking, and
                    ' Cancel aborts.
                    If iaCount(1, 0) > 0 Then
                        ' Es ist mindestens 1 Child vorhanden (Kinder verschieben)
                        boDel3 = Mopt.chkMoveChil.Checked
                        If Not boDel3 Then
                            VzNr = MessageBox.Show(Base.InsDat(lMs(183), sFamId2, CStr(iaCount(1, 0)), sRefP.Replace("¤", " "), sPerId1), lMs(157), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                            If VzNr = Windows.Forms.DialogResult.Cancel Then WriteTss(lMb(26)) : Exit Sub 'Nichts geschieht
                            If VzNr = Windows.Forms.DialogResult.No Then boDel3 = False Else boDel3 = True
                        End If
                    End If

                    ' A partner can join family N only if N lacks that role and family 2 has
                    ' exactly one. E.g. N with only a wife and family 2 with both partners gives
                    ' the husband prompt but no wife prompt.
                    If iaCount(0, 1) = 0 AndAlso iaCount(1, 1) = 1 Then
                        ' Der Mann ist alleine, zusammenfügen oder löschen
                        boDel4 = Mopt.chkMoveHW.Checked
                        If Not boDel4 Then
                            VzNr = MessageBox.Show(Base.InsDat(lMs(182), sFamId2, "HUSB", sPerId1, sPartner(0)), lMs(157), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                            If VzNr = Windows.Forms.DialogResult.Cancel Then WriteTss(lMb(26)) : Exit Sub 'Nichts geschieht
                            If VzNr = Windows.Forms.DialogResult.No Then boDel4 = False Else boDel4 = True
                        End If
                    End If

                    If iaCount(0, 2) = 0 AndAlso iaCount(1, 2) = 1 Then
                        'Die Frau ist alleine, zusammenfügen oder löschen
                        boDelW = Mopt.chkMoveHW.Checked
                        If Not boDelW Then
                            ' This prompt has no Cancel; both partner prompts use the same
                            ' chkMoveHW option.
                            VzNr = MessageBox.Show(Base.InsDat(lMs(182), sFamId2, "WIFE", sPerId1, sPartner(1)), lMs(157), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                            If VzNr = Windows.Forms.DialogResult.No Then boDelW = False _
                            Else boDelW = True
                        End If
                    End If

                    ' Any move still ends with family 2 being removed.
                    If boDel3 OrElse boDel4 OrElse boDelW Then boDel2 = True

                    ' Collects the partners that are not moved. sBuf lists their roles, e.g. "HUSB
                    ' + WIFE", sBuf2 their ids and iI their line count, all for the
                    ' cross-reference prompt.
                    sBuf = ""
                    sBuf2 = ""
                    iI = 0
                    If Not boDel4 AndAlso iaCount(1, 1) > 0 Then
                        sBuf = "/HUSB"
                        iI += iaCount(1, 1)
                        sBuf2 = " " & sPartner(0)
                    End If
                    If Not boDelW AndAlso iaCount(1, 2) > 0 Then
                        sBuf &= "/WIFE"
                        iI += iaCount(1, 2)
                        sBuf2 &= " " & sPartner(1)
                    End If
                    If sBuf.Length > 0 Then sBuf = sBuf.Substring(1).Replace("/", " + ")
                    If sBuf2.Length > 0 Then sBuf2 = sBuf2.Substring(1)
                    If sBuf2.Length > 0 Then
                        boCross = Mopt.chkCrossRef.Checked
                        If Not boCross Then
                            ' With boDelFam1Pers set the prompt is skipped and the cross-reference
                            ' deletion is accepted.
                            If boDelFam1Pers Then
                                boCross = True
                            Else
                                VzNr = MessageBox.Show(Base.InsDat(lMs(185), sFamId2, CStr(iI), sBuf, sBuf2), lMs(157), MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                                If VzNr = Windows.Forms.DialogResult.Cancel Then WriteTss(lMb(26)) : Exit Sub
                                boCross = True
                            End If
                        End If
                    End If

                    ' Pointer deletion runs unless the children were moved and no partner remains.
                    ' E.g. with no children boDel3 stays False, so boDel5 is set.
                    boCross = boCross OrElse Not boDel3
                    If boCross Then boDel5 = True : boDel2 = True
                End If
            Else
                'leere Familie 1
                boDel5 = True : boDel2 = True
            End If

            ' When family N is loaded, persons whose record still holds sFamId2 after their
            ' FAMS/FAMC lines for it are stripped are collected in sRefF and counted in iM.
            If lstFamN.Items.Count > 0 Then
                ' Personen referenz
                For iI = 0 To aIndiDat.Count - 1
                    iPtrC = aIndiDat.Item(CInt(iI)).ToString.IndexOf(sFamId2)
                    If iPtrC > -1 Then
                        ' Is a reference of this person
                        sBuf2 = aIndiDat.Item(CInt(iI)).ToString.Replace("¤1 FAMS " & sFamId2, "").Replace("¤1 FAMC " & sFamId2, "")
                        iPtrC = sBuf2.IndexOf(sFamId2)
                        If iPtrC > -1 Then 'Remove this personen
                            sRefF &= "¤" & aIndiId.Item(CInt(iI))
                            iM += 1
                        End If
                    End If
                Next
            End If

            ' Other references remain: OK or the option has them rewritten to family N, and Cancel
            ' aborts.
            If iM > 0 Then
                sRefF = sRefF.Substring(1)
                boMsgClr = False
                sPerId1 = Base.GetIdNo(CStr(lstFamN.Items(0)))
                boX = Mopt.chkOthRef.Checked
                If Not boX Then
                    VzNr = MessageBox.Show(Base.InsDat(lMs(193), sFamId2, CStr(iM), sRefF.Replace("¤", " "), sPerId1), lMs(157), MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                    If VzNr = Windows.Forms.DialogResult.Cancel Then WriteTss(lMs(173)) : Exit Sub
                    boX = True
                End If
                If boX Then boDel1 = True
            End If

            ' Moves run before deletion. True aborts, and a moved role has its count zeroed so
            ' FamReferenzDelete skips it.
            If boDel3 Then  'HW Kind zuordnen
                If FamReferenzHwcMove(0) Then Exit Sub
                iaCount(1, 0) = 0
            End If
            If boDel4 Then 'Join/delete HUSB, hw/child
                If FamReferenzHwcMove(1) Then Exit Sub
                iaCount(1, 1) = 0
            End If
            If boDelW Then 'Join/delete WIFE, hw/child
                If FamReferenzHwcMove(2) Then Exit Sub
                iaCount(1, 2) = 0
            End If

            ' Leftover FAMS pointers of the partners and FAMC pointers of the children are deleted
            ' from the person records in sRefFams and sRefP.
            If boDel5 Then
                ' alle anderen Referenzen löschen
                If CInt(iaCount(1, 1) + iaCount(1, 2)) > 0 Then FamReferenzDelete("1 FAMS " & sFamId2, sRefFams)
                If iaCount(1, 0) > 0 Then FamReferenzDelete("1 FAMC " & sFamId2, sRefP)
            End If
            If boDel1 Then  ' es ist noch der rest der Referenzen zu suchen
                FamReferenzMove(sFamId2, sRefF)
            End If
            ' Person records changed, so both displayed persons are refreshed.
            If boDel5 OrElse boDel1 Then
                BufferModify("N"c, "I"c)
                BufferModify("2"c, "I"c)
            End If

            ' Removes the family itself: its list, its combo entry and its buffered copy, which is
            ' emptied.
            If boDel2 Then
                ' Die ganze Familie löschen
                iPtrC = aFamId.IndexOf(CStr(sFamId2))
                If iPtrC > -1 Then
                    lstFam2.Items.Clear()
                    If cmbFam2.Items.Count > 0 Then cmbFam2.Items.RemoveAt(cmbFam2.SelectedIndex)
                    iPtrF = BufferCheckAndAdd(sFamId2, "F"c)
                    If iPtrF > -1 Then aBuffDat.Item(iPtrF) = ""
                    ' Single-line If: the colon binds SetColor_N_2 to the Else, so it runs only
                    ' when another family is selected.
                    If cmbFam2.Items.Count = 0 Then cmbFam2.Text = "" Else cmbFam2.SelectedIndex = 0 : SetColor_N_2("F"c)
                    WriteTss(Base.InsDat(lMs(207), sFamId2, "", "", ""))
                Else 'Not at the List
                    WriteTss(lMs(165))
                End If
            End If

            ' Person mode should be on exactly when no family 2 remains. If the radio already has
            ' that state, SelectGroup is called directly with it; otherwise the radio is set.
            If rdbBasePers.Checked = (cmbFam2.Items.Count = 0) Then SelectGroup(rdbBasePers.Checked) Else rdbBasePers.Checked = cmbFam2.Items.Count = 0

            ' Runs whenever a family 2 was present, even if nothing was deleted.
            StateRecChange()
            SetColor_N_2("F"c)
            Exit Sub
        Else
            ' Without a family 2 nothing can be deleted, so only the lMs(168) status is written.
            WriteTss(lMs(168))
        End If

        #End Region
    End Sub

End Class

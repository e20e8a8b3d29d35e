' Builds and resets the settings of a GEDCOM profile edited in this form, and handles the form's
' general buttons. The two Lst2StringAdd functions flatten one of six list boxes into a semicolon
' string padded to eight two-field slots. BuildStdTagSel turns the "available" standard-tag lists
' into 0/1 selection strings in sStdTagSel. InitProfile writes default values through
' TransOgpData/TransOgpDataArr and into the controls, then calls SetFrmStatus, which enables each
' sub-group only when its own option and its parent section are both on. Closing runs Check4Save,
' which compares MskOld with a freshly filled MskNew before PutIniFile records the current profile
' path.
Option Explicit On

Imports System.IO
Imports System.Diagnostics

Partial Public Class FrmGedcom
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks one of six list boxes by typ (0 to 5) and returns its items joined by ";", with every
    ''' sTrT inside an item also turned into ";". For example, one item "X" &amp; sTrT &amp; "Y"
    ''' gives "X;Y", followed by seven ";;" pads. A typ outside 0–5 leaves itemCount at 0, so the
    ''' result is sixteen semicolons.
    ''' </summary>
    Private Function Lst2StringAdd1(ByVal typ As Byte) As String
        ' Zum Aufbau aufsteigend sortierter Strings liefert Funktion die Liste der selektierten Tags
        ' Einschub der Trennzeichen und Auffüllen bis zur Länge 8 Tupel-Tags
        Dim myString As String = ""
        ' itemCount is a Byte, so a list with more than 255 items makes the CType conversion raise
        ' an OverflowException.
        Dim itemCount, ind As Byte
        Dim sTmp As String
        Select Case typ
            Case 0
                itemCount = CType(lstAdd1Iat.Items.Count, Byte)
                If itemCount > 0 Then
                    For ind = 0 To itemCount - 1
                        sTmp = CType(lstAdd1Iat.Items(ind), String)
                        ' No separator is added after the last item; each ";;" pad below starts
                        ' with the separator that item still needs.
                        myString &= sTmp.Replace(sTrT, ";") & IIf(ind = (itemCount - 1), "", ";")
                    Next
                End If
            Case 1
                itemCount = CType(lstAdd1Iev.Items.Count, Byte)
                If itemCount > 0 Then
                    For ind = 0 To itemCount - 1
                        sTmp = CType(lstAdd1Iev.Items(ind), String)
                        myString &= sTmp.Replace(sTrT, ";") & IIf(ind = (itemCount - 1), "", ";")
                    Next
                End If
            Case 2
                itemCount = CType(lstAdd1F.Items.Count, Byte)
                If itemCount > 0 Then
                    For ind = 0 To itemCount - 1
                        sTmp = CType(lstAdd1F.Items(ind), String)
                        myString &= sTmp.Replace(sTrT, ";") & IIf(ind = (itemCount - 1), "", ";")
                    Next
                End If
            Case 3
                itemCount = CType(lstAdd1N.Items.Count, Byte)
                If itemCount > 0 Then
                    For ind = 0 To itemCount - 1
                        sTmp = CType(lstAdd1N.Items(ind), String)
                        myString &= sTmp.Replace(sTrT, ";") & IIf(ind = (itemCount - 1), "", ";")
                    Next
                End If
            Case 4
                itemCount = CType(lstAdd1R.Items.Count, Byte)
                If itemCount > 0 Then
                    For ind = 0 To itemCount - 1
                        sTmp = CType(lstAdd1R.Items(ind), String)
                        myString &= sTmp.Replace(sTrT, ";") & IIf(ind = (itemCount - 1), "", ";")
                    Next
                End If
            Case 5
                itemCount = CType(lstAdd1S.Items.Count, Byte)
                If itemCount > 0 Then
                    For ind = 0 To itemCount - 1
                        sTmp = CType(lstAdd1S.Items(ind), String)
                        myString &= sTmp.Replace(sTrT, ";") & IIf(ind = (itemCount - 1), "", ";")
                    Next
                End If
        End Select
        ' Each missing item adds two empty fields, so a list with three items gets five ";;" pads.
        ' A list with eight or more items gets no padding.
        While itemCount < 8
            myString &= ";;"
            itemCount += CByte(1)
        End While
        Return myString
    End Function

    ''' <summary>
    ''' Same join-and-pad scheme as Lst2StringAdd1, but over the second set of six lists (Std, Name,
    ''' BCDB, MD, Add1, Spec).
    ''' </summary>
    Private Function Lst2StringAdd2(ByVal typ As Byte) As String
        ' Zum Aufbau aufsteigend sortierter Strings liefert Funktion die Liste der selektierten Tags
        ' Einschub der Trennzeichen und Auffüllen bis zur Länge 8 Tupel-Tags
        Dim myString As String = ""
        Dim itemCount, ind As Byte
        Dim sTmp As String
        Select Case typ
            Case 0
                itemCount = CType(lstAdd2Std.Items.Count, Byte)
                If itemCount > 0 Then
                    For ind = 0 To itemCount - 1
                        sTmp = CType(lstAdd2Std.Items(ind), String)
                        myString &= sTmp.Replace(sTrT, ";") & IIf(ind = (itemCount - 1), "", ";")
                    Next
                End If
            Case 1
                itemCount = CType(lstAdd2Name.Items.Count, Byte)
                If itemCount > 0 Then
                    For ind = 0 To itemCount - 1
                        sTmp = CType(lstAdd2Name.Items(ind), String)
                        myString &= sTmp.Replace(sTrT, ";") & IIf(ind = (itemCount - 1), "", ";")
                    Next
                End If
            Case 2
                itemCount = CType(lstAdd2BCDB.Items.Count, Byte)
                If itemCount > 0 Then
                    For ind = 0 To itemCount - 1
                        sTmp = CType(lstAdd2BCDB.Items(ind), String)
                        myString &= sTmp.Replace(sTrT, ";") & IIf(ind = (itemCount - 1), "", ";")
                    Next
                End If
            Case 3
                itemCount = CType(lstAdd2MD.Items.Count, Byte)
                If itemCount > 0 Then
                    For ind = 0 To itemCount - 1
                        sTmp = CType(lstAdd2MD.Items(ind), String)
                        myString &= sTmp.Replace(sTrT, ";") & IIf(ind = (itemCount - 1), "", ";")
                    Next
                End If
            Case 4
                itemCount = CType(lstAdd2Add1.Items.Count, Byte)
                If itemCount > 0 Then
                    For ind = 0 To itemCount - 1
                        sTmp = CType(lstAdd2Add1.Items(ind), String)
                        myString &= sTmp.Replace(sTrT, ";") & IIf(ind = (itemCount - 1), "", ";")
                    Next
                End If
            Case 5
                itemCount = CType(lstAdd2Spec.Items.Count, Byte)
                If itemCount > 0 Then
                    For ind = 0 To itemCount - 1
                        sTmp = CType(lstAdd2Spec.Items(ind), String)
                        myString &= sTmp.Replace(sTrT, ";") & IIf(ind = (itemCount - 1), "", ";")
                    Next
                End If
        End Select
        ' Pads up to eight two-field slots exactly as in Lst2StringAdd1. An unmatched typ again
        ' yields sixteen semicolons.
        While itemCount < 8
            myString &= ";;"
            itemCount += CByte(1)
        End While
        Return myString
    End Function

    ''' <summary>
    ''' Rebuilds sStdTagSel(0..3) for individual attributes, individual events, family events and
    ''' the Leven group. Each position is "0" while the tag at that index is still in its available
    ''' list, and "1" once it is gone from it. Example: three attributes where only the second is
    ''' missing from lstIattrAva give "010".
    ''' </summary>
    Private Sub BuildStdTagSel()
        Dim ind As Byte
        sStdTagSel(0) = ""
        ' bIattr must be at least 1 here (likewise bIeven, bFeven and bLeven below), because
        ' CByte(-1) raises an OverflowException.
        For ind = 0 To CByte(bIattr - 1)
            ' Belegung StdTag Sel mit 0 oder 1 je nach Vorkommen in lstIattrAva
            ' Collection Iattr ist keine Collection, sondern ein paralleles Array zu lstIattrAva
            ' Folglich sind die Vergleichs-Indices untereinander identisch, und Tag Inhalte korrespondieren
            sStdTagSel(0) &= IIf(lstIattrAva.FindStringExact(sIattr(ind)) >= 0, "0", "1")
        Next
        sStdTagSel(1) = ""
        For ind = 0 To CByte(bIeven - 1)
            ' Belegung StdTag Sel mit 0 oder 1 je nach Vorkommen in lstIevenAva
            ' Collection Ieven ist keine Collection, sondern ein paralleles Array zu lstIevenAva
            ' Folglich sind die Vergleichs-Indices untereinander identisch, und Tag Inhalte korrespondieren
            sStdTagSel(1) &= IIf(lstIevenAva.FindStringExact(sIeven(ind)) >= 0, "0", "1")
        Next
        sStdTagSel(2) = ""
        For ind = 0 To CByte(bFeven - 1)
            ' Belegung StdTag Sel mit 0 oder 1 je nach Vorkommen in lstFevenAva
            ' Collection Feven ist keine Collection, sondern ein paralleles Array zu lstFevenAva
            ' Folglich sind die Vergleichs-Indices untereinander identisch, und Tag Inhalte korrespondieren
            sStdTagSel(2) &= IIf(lstFevenAva.FindStringExact(sFeven(ind)) >= 0, "0", "1")
        Next
        sStdTagSel(3) = ""
        For ind = 0 To CByte(bLeven - 1)
            ' Belegung StdTag Sel mit 0 oder 1 je nach Vorkommen in lstLevenAva
            ' Collection Leven ist keine Collection, sondern ein paralleles Array zu lstLevenAva
            ' Folglich sind die Vergleichs-Indices untereinander identisch, und Tag Inhalte korrespondieren
            sStdTagSel(3) &= IIf(lstLevenAva.FindStringExact(sLeven(ind)) >= 0, "0", "1")
        Next

    End Sub

    Private Sub CmdSpezDefEinAus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSpezDefEinAus.Click
        ' PadRight on an empty string repeats the pad character 14 times: checked gives fourteen
        ' "0", unchecked fourteen "1". SetFrmStatus then refreshes the enabled states.
        TransOgpData("grpSpezDefN", "".PadRight(14, CChar(IIf(chkSpezKartNr.Checked, "0", "1"))))
        SetFrmStatus()
    End Sub

    Private Sub CmdOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOff.Click
        ' Produces a string of 70 zeros, so every flag in grpSkipSubTag is set to "0".
        TransOgpData("grpSkipSubTag", "0".PadRight(70, "0"c))
    End Sub

    Private Sub CmdNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNeu.Click
        ' Defaults are loaded before the file name is cleared, so the new profile has no path
        ' until it is saved.
        InitProfile()
        ' Neues Profil:
        sOgpFile = ""
        txtGedProDatei.Text = ""
        ' The file list is rebuilt after the name is cleared, so it reflects the empty profile
        ' name.
        BuildListFiNa()
    End Sub

    ''' <summary>
    ''' Puts every profile setting back to its default. Flag groups get zero strings, the
    ''' standard-tag groups get fixed 0/1 patterns, and text fields get lFd entries or literal tags.
    ''' The skip lists are refilled from sTagSkip and sEtypeSkip.
    ''' </summary>
    Private Sub InitProfile()
        Dim itemCount, ind As Integer
        Dim myStr As String = ""
        ' SpezDefN zurücksetzen
        myStr = myStr.PadRight(27, CChar("0"))
        TransOgpData("grpSpezDefN", myStr)
        ' StdDef zurücksetzen
        TransOgpData("grpStdDef", "1110")
        TransOgpData("grpAdopMeth", "0")
        TransOgpData("txtElKiBez", "")
        TransOgpData("grpNameMeth", "10")
        ' The default patterns have 15, 18, 14 and 6 characters, one per standard tag in each
        ' group; sStdTagSel is passed along with them.
        TransOgpDataArr("StdIattr", "111111111111111", sStdTagSel)
        TransOgpDataArr("StdIeven", "111111111111111111", sStdTagSel)
        TransOgpDataArr("StdFeven", "11111111111111", sStdTagSel)
        TransOgpDataArr("StdLeven", "000000", sStdTagSel)
        ' Check boxes and radio buttons are reset before SetFrmStatus runs, because SetFrmStatus
        ' derives every Enabled state from them.
        chkRel1.Checked = False
        chkRel2.Checked = False
        chkRel3.Checked = False
        chkRel4.Checked = False
        chkRel5.Checked = False
        rdbBueOrt1.Checked = True
        rdbLebOrt1.Checked = True
        rdbHofNam1.Checked = True
        rdbHeirNam1.Checked = True
        rdbNonMar1.Checked = True
        rdbAddr1.Checked = True
        chkAddrNam.Checked = True
        rdbRuf1.Checked = True
        rdbDsSp1.Checked = True
        SetFrmStatus()
        ' Text defaults come after SetFrmStatus; they do not affect the enabled states.
        txtKartNr1.Text = "REFN"
        txtKartNr2.Text = ""
        txtRel2.Text = "_WTN"
        txtBueOrt1.Text = lFd(0)
        txtBueOrt2.Text = lFd(0)
        txtBueOrt3.Text = lFd(6)
        txtBueOrt4.Text = lFd(6)
        txtBueOrt5.Text = lFd(6)
        txtLebOrt1.Text = lFd(1)
        txtLebOrt2.Text = lFd(1)
        txtLebOrt3.Text = lFd(7)
        txtLebOrt4.Text = lFd(7)
        txtLebOrt5.Text = lFd(7)
        txtHofNam1.Text = lFd(14)
        txtHofNam2.Text = lFd(14)
        txtHofNam3.Text = lFd(15)
        txtHofNam4.Text = lFd(15)
        txtHofNam5.Text = lFd(15)
        txtHeirNam1.Text = lFd(2)
        txtHeirNam2.Text = "_MARN"
        txtHeirNam3.Text = lFd(8) ' maiden
        txtHeirNam4.Text = "married" ' Constant "married"
        txtNonMar1.Text = "_STAT PARTNER"
        txtNonMar2.Text = "_STAT MARRIED"
        txtNonMar3.Text = lFd(9) ' non-marraige-ind
        txtDiv1.Text = lFd(3)
        txtOccu2.Text = lFd(5)
        txtRuf1.Text = lFd(10)
        lblRuf21.Text = lFd(11)
        txtRuf21.Text = "_"
        txtRuf22.Text = "_"
        cmbRuf3.SelectedIndex = 0
        txtRuf3.Text = lFd(11)
        txtDsSp1.Text = lFd(12)
        txtDsSp2.Text = lFd(13)
        txtDsSp3.Text = lFd(13)
        txtDsSp4.Text = lFd(13)
        txtDsSp5.Text = lFd(13)
        txtDsSp51.Text = lFd(3)
        ' A reset SpGp group has empty field sets of ";;;" in txtSpGp1 to txtSpGp8.
        TransOgpData("grpSpGp", myStr)
        TransOgpData("txtSpGp1", ";;;")
        TransOgpData("txtSpGp2", ";;;")
        TransOgpData("txtSpGp3", ";;;")
        TransOgpData("txtSpGp4", ";;;")
        TransOgpData("txtSpGp5", ";;;")
        TransOgpData("txtSpGp6", ";;;")
        TransOgpData("txtSpGp7", ";;;")
        TransOgpData("txtSpGp8", ";;;")
        ' The twelve added-tag lists of both Tag1 and Tag2 are reset to the same empty pattern of
        ' eleven semicolons.
        TransOgpData("Tag1AddIattr", ";;;;;;;;;;;")
        TransOgpData("Tag1AddIeven", ";;;;;;;;;;;")
        TransOgpData("Tag1AddFam", ";;;;;;;;;;;")
        TransOgpData("Tag1AddNote", ";;;;;;;;;;;")
        TransOgpData("Tag1AddRepo", ";;;;;;;;;;;")
        TransOgpData("Tag1AddSour", ";;;;;;;;;;;")
        TransOgpData("Tag2AddStd", ";;;;;;;;;;;")
        TransOgpData("Tag2AddName", ";;;;;;;;;;;")
        TransOgpData("Tag2AddBCDB", ";;;;;;;;;;;")
        TransOgpData("Tag2AddMD", ";;;;;;;;;;;")
        TransOgpData("Tag2Add1Tg", ";;;;;;;;;;;")
        TransOgpData("Tag2AddSpec", ";;;;;;;;;;;")

        'Liste SkipTag
        itemCount = sTagSkip.Length
        ' The list is cleared first so repeated resets do not stack duplicate entries. The loop
        ' copies sTagSkip in array order.
        lstSkipTag.Items.Clear()
        If itemCount > 0 Then
            For ind = 0 To itemCount - 1
                lstSkipTag.Items.Add(sTagSkip(ind))
            Next
        End If
        'Liste SkipEtype
        itemCount = sEtypeSkip.Length
        lstSkipEtype.Items.Clear()
        If itemCount > 0 Then
            For ind = 0 To itemCount - 1
                lstSkipEtype.Items.Add(sEtypeSkip(ind))
            Next
        End If
        ' Skip-subtag flags are reset with the same 27 zeros.
        TransOgpData("grpSkipSubTag", myStr)

        'Optionale Profil-Parameter
        TransOgpData("grpOpt", "0110001001¤1001")

        ' The status line shows the message confirming the reset.
        WriteTss(Messages(10))
    End Sub

    ''' <summary>
    ''' Every sub-group follows the rule "own radio button or check box checked AndAlso parent
    ''' section enabled". Unchecking a section's check box therefore disables all of its sub-groups,
    ''' whatever their own selection is.
    ''' </summary>
    Private Sub SetFrmStatus()
        '--------------------------------------------------------------
        ' Setzt  Enabled oder Disabled in Abhängigkeit der 
        ' Selektions-Checkboxen 
        '  Abhängigkeiten
        '--------------------------------------------------------------
        ' grpKartNr ist unabh. enabled
        grpKartNr.Enabled = chkSpezKartNr.Checked
        ' grpKartNr.Enabled was set on the line before, so it can serve as the parent condition
        ' here.
        grpKartNr1.Enabled = rdbKartNr1.Checked AndAlso grpKartNr.Enabled
        grpKartNr2.Enabled = rdbKartNr2.Checked AndAlso grpKartNr.Enabled
        ' pnlRel enabled bei selektierten Relationszuordnungen
        pnlRel.Enabled = chkSpezRel.Checked
        ' Relation groups use independent check boxes, not radio buttons, so several can be
        ' enabled at once.
        grpRel1.Enabled = chkRel1.Checked AndAlso pnlRel.Enabled
        grpRel2.Enabled = chkRel2.Checked AndAlso pnlRel.Enabled
        grpRel3.Enabled = chkRel3.Checked AndAlso pnlRel.Enabled
        grpRel4.Enabled = chkRel4.Checked AndAlso pnlRel.Enabled
        grpRel5.Enabled = chkRel5.Checked AndAlso pnlRel.Enabled
        ' The remark is shown only while grpRel2 is active.
        lblRmrkRel.Visible = grpRel2.Enabled
        grpBueOrtMeth.Enabled = chkSpezBueOrt.Checked
        grpBueOrt1.Enabled = rdbBueOrt1.Checked AndAlso grpBueOrtMeth.Enabled
        grpBueOrt2.Enabled = rdbBueOrt2.Checked AndAlso grpBueOrtMeth.Enabled
        grpBueOrt3.Enabled = rdbBueOrt3.Checked AndAlso grpBueOrtMeth.Enabled
        grpBueOrt4.Enabled = rdbBueOrt4.Checked AndAlso grpBueOrtMeth.Enabled
        grpBueOrt5.Enabled = rdbBueOrt5.Checked AndAlso grpBueOrtMeth.Enabled
        grpLebOrtMeth.Enabled = chkSpezLebOrt.Checked
        grpLebOrt1.Enabled = rdbLebOrt1.Checked AndAlso grpLebOrtMeth.Enabled
        grpLebOrt2.Enabled = rdbLebOrt2.Checked AndAlso grpLebOrtMeth.Enabled
        grpLebOrt3.Enabled = rdbLebOrt3.Checked AndAlso grpLebOrtMeth.Enabled
        grpLebOrt4.Enabled = rdbLebOrt4.Checked AndAlso grpLebOrtMeth.Enabled
        grpLebOrt5.Enabled = rdbLebOrt5.Checked AndAlso grpLebOrtMeth.Enabled
        grpLebOrt6.Enabled = rdbLebOrt6.Checked AndAlso grpLebOrtMeth.Enabled
        ' This label behaves the other way round: it is visible while grpLebOrt6 is disabled.
        lblLebOrtRmrk.Visible = Not (grpLebOrt6.Enabled)
        grpHofNamMeth.Enabled = chkSpezHofNam.Checked
        grpHofNam1.Enabled = rdbHofNam1.Checked AndAlso grpHofNamMeth.Enabled
        grpHofNam2.Enabled = rdbHofNam2.Checked AndAlso grpHofNamMeth.Enabled
        grpHofNam3.Enabled = rdbHofNam3.Checked AndAlso grpHofNamMeth.Enabled
        grpHofNam4.Enabled = rdbHofNam4.Checked AndAlso grpHofNamMeth.Enabled
        grpHofNam5.Enabled = rdbHofNam5.Checked AndAlso grpHofNamMeth.Enabled
        grpMarNam.Enabled = chkSpezMarNam.Checked
        grpHeirNam1.Enabled = rdbHeirNam1.Checked AndAlso grpMarNam.Enabled
        grpHeirNam2.Enabled = rdbHeirNam2.Checked AndAlso grpMarNam.Enabled
        grpHeirNam3.Enabled = rdbHeirNam3.Checked AndAlso grpMarNam.Enabled
        grpHeirNam4.Enabled = rdbHeirNam4.Checked AndAlso grpMarNam.Enabled
        grpNonMar.Enabled = chkSpezNonMar.Checked
        grpNonMar1.Enabled = rdbNonMar1.Checked AndAlso grpNonMar.Enabled
        grpNonMar2.Enabled = rdbNonMar2.Checked AndAlso grpNonMar.Enabled
        grpNonMar3.Enabled = rdbNonMar3.Checked AndAlso grpNonMar.Enabled
        grpAddr.Enabled = chkSpezAddr.Checked
        grpAddr1.Enabled = rdbAddr1.Checked AndAlso grpAddr.Enabled
        grpAddr2.Enabled = rdbAddr2.Checked AndAlso grpAddr.Enabled

        ' pnlAdop enabled bei selektierten Adoptions-Methoden
        pnlAdop.Enabled = chkSpezAdop.Checked
        grpAdop1.Enabled = chkAdop1.Checked AndAlso pnlAdop.Enabled
        grpAdop2.Enabled = chkAdop2.Checked AndAlso pnlAdop.Enabled
        grpAdop3.Enabled = chkAdop3.Checked AndAlso pnlAdop.Enabled
        grpAdop4.Enabled = chkAdop4.Checked AndAlso pnlAdop.Enabled
        ' The child/parent naming panel needs the adoption section on and at least one of adoption
        ' methods 2 or 3 checked.
        pnlKiElBez.Enabled = chkSpezAdop.Checked AndAlso (chkAdop2.Checked OrElse chkAdop3.Checked)

        grpDiv1.Enabled = chkSpezDiv.Checked
        grpOccu.Enabled = chkSpezOccu.Checked
        grpOccu1.Enabled = rdbOccu1.Checked AndAlso grpOccu.Enabled
        grpOccu2.Enabled = rdbOccu2.Checked AndAlso grpOccu.Enabled
        grpRuf.Enabled = chkSpezRuf.Checked
        grpRuf1.Enabled = rdbRuf1.Checked AndAlso grpRuf.Enabled
        grpRuf2.Enabled = rdbRuf2.Checked AndAlso grpRuf.Enabled
        grpRuf3.Enabled = rdbRuf3.Checked AndAlso grpRuf.Enabled
        grpName.Enabled = chkSpezName.Checked
        grpDsSpMeth.Enabled = chkSpezDsSp.Checked
        grpDsSp1.Enabled = rdbDsSp1.Checked AndAlso grpDsSpMeth.Enabled
        grpDsSp2.Enabled = rdbDsSp2.Checked AndAlso grpDsSpMeth.Enabled
        grpDsSp3.Enabled = rdbDsSp3.Checked AndAlso grpDsSpMeth.Enabled
        grpDsSp4.Enabled = rdbDsSp4.Checked AndAlso grpDsSpMeth.Enabled
        grpDsSp5.Enabled = rdbDsSp5.Checked AndAlso grpDsSpMeth.Enabled
        ' SetFrmSpezGrp(0) runs after all the special groups are set and before the standard-tag
        ' groups.
        SetFrmSpezGrp(0)
        ' The four standard-tag groups depend only on their own check boxes.
        grpIattr.Enabled = chkStdIattr.Checked
        grpIeven.Enabled = chkStdIeven.Checked
        grpFeven.Enabled = chkStdFeven.Checked
        grpLeven.Enabled = chkStdLds.Checked
    End Sub

    ''' <summary>
    ''' Looks for the help file in sOfbIniDir first and in sAppDir second, and opens the first one
    ''' that exists with Process.Start. If neither exists, a warning names the file and the ini
    ''' directory.
    ''' </summary>
    Private Sub CmdHilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHilfe.Click
        ' Browser starten mit Hilfedatei
        Dim sHelpFile As String
        Dim f1, f2 As String
        ' The help file name comes from message template lMb(2), formatted by Base.InsDat with the
        ' argument 2.
        sHelpFile = Base.InsDat(lMb(2), 2, "", "", "")
        f1 = sAppDir & "\" & sHelpFile
        f2 = sOfbIniDir & "\" & sHelpFile
        If File.Exists(f2) Then
            System.Diagnostics.Process.Start(f2)
        ElseIf File.Exists(f1) Then
            System.Diagnostics.Process.Start(f1)
        Else
            ' The warning text is lMb(1) with the file name and sOfbIniDir inserted; lMb(0) is the
            ' title.
            MessageBox.Show(Base.InsDat(lMb(1), sHelpFile, sOfbIniDir, "", ""), lMb(0), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Shows only an information message (Messages(35)); nothing in the profile is changed.
    ''' </summary>
    Private Sub CmdElKiAdds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdElKiAdds.Click
        MessageBox.Show(Messages(35), "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Opens the project home page. Any exception from Process.Start is caught and shown with its
    ''' message, so a missing browser does not end the program.
    ''' </summary>
    Private Sub CmdHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHome.Click
        ' Browser starten mit Verweis auf Home-Page des Projektes
        Dim sHomePage As String
        ' The address is sHomeP followed by the page part held in lMb(4).
        sHomePage = sHomeP & lMb(4)
        Try
            System.Diagnostics.Process.Start(sHomePage)
        Catch Exp As Exception
            MessageBox.Show(Base.InsDat(lMb(6), "Browser", "Process.Start(" & sHomePage & ")", "", "") & Exp.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Closing goes ahead only when Check4Save returns False.
    ''' </summary>
    Private Sub CmdSchliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSchliessen.Click
        If Not Check4Save() Then
            ' The ini file is written before End, because End stops the process at once and
            ' nothing after it runs.
            PutIniFile()
            Me.Close()
            End
        End If
    End Sub

    ''' <summary>
    ''' First checks the child/parent names. If they were changed, the user is sent back to the form
    ''' (returns True). Otherwise the first differing slot of MskOld/MskNew (0 to 55) triggers one
    ''' Yes/No save prompt. Choosing No discards the changes and still returns False.
    ''' </summary>
    Private Function Check4Save() As Boolean
        ' Sendet False, wenn gespeichert wird oder nicht gespeichert werden soll
        ' Sendet True, wenn zum Formular zurückgekehrt werden soll
        Dim result As DialogResult
        ' When CheckElKiBez reports a change, the mask comparison is skipped entirely.
        Dim bCancel As Boolean = CheckElKiBez()
        If bCancel Then
            WriteTss(lMb(26))
            MessageBox.Show(Messages(39), Messages(38), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            'Zuerst Transmit der Daten von MskNew
            TransMaskOgpData(MskNew)
            Dim i As Byte = 0
            ' Slots 0 through 55 are compared, 56 in all.
            While i <= 55
                If MskOld(i) <> MskNew(i) Then
                    result = MessageBox.Show(Base.InsDat(lMb(11), "ogp", "", "", ""), lMb(10) + " ogp-" + lMb(9), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If result = DialogResult.Yes Then ' Speichern
                        GedProSpeicher()
                    End If
                    ' The loop stops at the first difference, so the user is asked at most once.
                    Exit While
                End If
                i += CByte(1)
            End While
        End If
        Return bCancel
    End Function

    ''' <summary>
    ''' Runs each non-empty child/parent name box through Base.ReduceMultiElKiBez, starting from
    ''' sElKiBezO. Returns True if any call reports a change, and then switches to the tab holding
    ''' those boxes.
    ''' </summary>
    Private Function CheckElKiBez() As Boolean
        ' Sicherung der Syntax bei Kindelternbezeichnungen
        ' Standard-Trennzeichen des Gedcom-Profiles: ";", ¤" und "_"
        Dim bModified As Boolean = False
        Dim result As String = sElKiBezO
        ' The non-short-circuit Or makes sure all four boxes are processed even after one has
        ' already reported a change.
        If txtKiElA.Text <> "" Then bModified = bModified Or Base.ReduceMultiElKiBez(result, txtKiElA.Text)
        If txtKiElB.Text <> "" Then bModified = bModified Or Base.ReduceMultiElKiBez(result, txtKiElB.Text)
        If txtKiElF.Text <> "" Then bModified = bModified Or Base.ReduceMultiElKiBez(result, txtKiElF.Text)
        If txtKiElU.Text <> "" Then bModified = bModified Or Base.ReduceMultiElKiBez(result, txtKiElU.Text)
        ' Tab 1 of tabBase and tab 0 of tabInterpret2 are selected so the user sees the boxes that
        ' were changed.
        If bModified = True Then
            tabBase.SelectTab(1)
            tabInterpret2.SelectTab(0)
        End If
        Return bModified
    End Function

    ''' <summary>
    ''' Overwrites sIniFile with a single line holding the current profile path, which may be empty
    ''' after CmdNeu. Any error is shown in a message box, not thrown.
    ''' </summary>
    Private Sub PutIniFile()
        ' Einschreiben der INI-Datei in das ofb-Verzeichnis
        Try
            ' Append is False, so earlier contents are replaced. Encoding.UTF8 writes a byte-order
            ' mark at the start of the file.
            oFiW = New StreamWriter(sIniFile, False, System.Text.Encoding.UTF8)
            oFiW.WriteLine(sOgpFile)
            oFiW.Close()
        Catch exp As Exception
            MessageBox.Show(Base.InsDat(lMb(6), "PutIniFile", "New Streamwriter", "", "") & exp.Message & lMb(7), lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The BCDB option panel is enabled exactly while its check box is checked.
    ''' </summary>
    Private Sub ChkOptBCDB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOptBCDB.CheckedChanged
        pnlOptBCDB.Enabled = chkOptBCDB.Checked
    End Sub
End Class

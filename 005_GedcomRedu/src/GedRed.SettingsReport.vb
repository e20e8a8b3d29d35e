' Writes a plain-text report of the current reduction settings to sListFile, in UTF-8. ListGrsd
' reads the states of this form's controls and of PaFrm. It builds each section as a block s of
' CR/LF-separated lines indented with the C1 to C4 constants, and hands each non-empty block with
' its heading to ListAus. A few headings and lines go straight to the shared writer oFiWl.
' Sections appear in a fixed order. Several are gated by a Green control colour, an enabled panel
' or a checked option. The writer is closed in Finally, and the closing status message via
' WriteTss is reached only when writing completed.
Imports System.IO
Imports System.Text

Partial Public Class GedRed
    Inherits Form

    '****************************************************************
    '*  Parameterliste schreiben                                    *
    '****************************************************************
    Private Sub ListGrsd()
        ' Indent steps for the report: C1 is three blanks, so C2, C3 and C4 give 6, 9 and 12
        ' blanks for nested headings and lines.
        Const C1 = "   "           'Basis-Blank-Anzahl bei der Ausgabe
        Const C2 = C1 & C1
        Const C3 = C1 & C1 & C1
        Const C4 = C1 & C1 & C1 & C1

        ' s collects the body of the section being built; t1 to t3 collect partial lines that are
        ' merged into s or, in the special data output, kept as separate subsections.
        Dim s, t1, t2, t3 As String

        If File.Exists(sListFile) Then File.Delete(sListFile)
        ' oFiWl is a class field opened without append, so the list is rebuilt on every call; all
        ' ListAus calls below happen while it is open.
        oFiWl = New StreamWriter(sListFile, False, Encoding.UTF8)
        Try

        oFiWl.WriteLine(Base.InsDat(lMb(36), CStr(Now), "", "", "") & "  -  GedcomRedu: " & PgmVer)
        ' Second line names the file chosen in cmbGrsdDatei with its last write time, using the
        ' combo text as the path.
        oFiWl.WriteLine(lMs(10) & Base.InsDat(lMb(83), cmbGrsdDatei.Text, CStr(File.GetLastWriteTime(cmbGrsdDatei.Text)), "", ""))
        s = RemoveCrLf(lblGxpdFile.Text)
        ' Keeps the flattened label up to the first '-' plus one more character, then adds
        ' sGxpdFiNa and its write time; e.g. 'Abc - xyz' has '-' at index 4, so Substring(0, 6)
        ' gives 'Abc - '. Without a '-', IndexOf returns -1 and only the first character is kept.
        oFiWl.WriteLine(s.Substring(0, 2 + s.IndexOf("-")) & sGxpdFiNa & " - " & CStr(File.GetLastWriteTime(sGxpdFiNa)))

        'Verknüpfungs-Optionen
        s = ""
        ' Each panel is read only when enabled, so a checked option of a disabled panel is left
        ' out of the report.
        If pnlOrtZus.Enabled Then
            ' The IIf(s.Length > 0, vbCrLf, "") idiom, used throughout, puts a line break before
            ' every entry except the first, so entries are separated without a leading break.
            If rdbOrtZus1.Checked Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & RemoveCrLf(rdbOrtZus1.Text)
            If rdbOrtZus2.Checked Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & RemoveCrLf(rdbOrtZus2.Text)
        End If
        If pnlOzPers.Enabled Then
            If rdbOzPers1.Checked Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & RemoveCrLf(rdbOzPers1.Text)
            If rdbOzPers2.Checked Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & RemoveCrLf(rdbOzPers2.Text)
        End If
        ' A heading is written only when at least one of its lines was collected; top-level
        ' sections pass True, while the nested data output subsections further down pass False and
        ' build their own indents.
        If s.Length > 0 Then ListAus(grpVerknuepf.Text, s, True)

        'Auswahl-Personen
        If cmdPersAusw.ForeColor.ToString = "Color [Green]" Then
            ' The person selection is reported only when cmdPersAusw is coloured Green;
            ' Color.ToString yields 'Color [Green]' for the named colour, so a green built from
            ' ARGB values would not match.
            s = ""
            ' For rows 0 to 2, a SelectedIndex at or above bIdxDat prints a from/to pair from the
            ' Vd and Bd fields, and lower indexes print operator and value; rows 3 and 4 and the W
            ' rows always use the operator form.
            If PaFrm.cmbDf0.Text.Length > 0 Then
                s = s & C1 & PaFrm.lblDf0.Text & " " & PaFrm.cmbDf0.Text
                If PaFrm.cmbDf0.SelectedIndex >= bIdxDat Then
                    ' Rows 0 to 2 add the shared lblTb text after a comma when their own chkTb box
                    ' is checked.
                    s = s & PaFrm.lblVd0.Text & " " & PaFrm.txtVd0.Text & " " & PaFrm.lblBd0.Text & " " & PaFrm.txtBd0.Text &
                            IIf(PaFrm.chkTb0.Checked, ", " & PaFrm.lblTb.Text, "")
                Else
                    s = s & Base.RemMultBlank(" " & PaFrm.cmbDv0.Text & " " & PaFrm.txtDf0.Text)
                End If
            End If
            If PaFrm.cmbDf1.Text.Length > 0 Then
                s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & PaFrm.lblDf1.Text & " " & PaFrm.cmbDf1.Text
                If PaFrm.cmbDf1.SelectedIndex >= bIdxDat Then
                    s = s & PaFrm.lblVd1.Text & " " & PaFrm.txtVd1.Text & " " & PaFrm.lblBd1.Text & " " & PaFrm.txtBd1.Text &
                            IIf(PaFrm.chkTb1.Checked, ", " & PaFrm.lblTb.Text, "")
                Else
                    s = s & Base.RemMultBlank(" " & PaFrm.cmbDv1.Text & " " & PaFrm.txtDf1.Text)
                End If
            End If
            If PaFrm.cmbDf2.Text.Length > 0 Then
                ' Unlike rows 0 and 1, row 2 adds a blank after the combo text before the range or
                ' operator part.
                s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & PaFrm.lblDf2.Text & " " & PaFrm.cmbDf2.Text & " "
                If PaFrm.cmbDf2.SelectedIndex >= bIdxDat Then
                    s = s & PaFrm.lblVd2.Text & " " & PaFrm.txtVd2.Text & " " & PaFrm.lblBd2.Text & " " & PaFrm.txtBd2.Text &
                            IIf(PaFrm.chkTb2.Checked, ", " & PaFrm.lblTb.Text, "")
                Else
                    s = s & Base.RemMultBlank(" " & PaFrm.cmbDv2.Text & " " & PaFrm.txtDf2.Text)
                End If
            End If
            If PaFrm.cmbDf3.Text.Length > 0 Then
                s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & PaFrm.lblDf3.Text & " " & PaFrm.cmbDf3.Text &
                        Base.RemMultBlank(" " & PaFrm.cmbDv3.Text & " " & PaFrm.txtDf3.Text)
            End If
            If PaFrm.cmbDf4.Text.Length > 0 Then
                s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & PaFrm.lblDf4.Text & " " & PaFrm.cmbDf4.Text &
                        Base.RemMultBlank(" " & PaFrm.cmbDv4.Text & " " & PaFrm.txtDf4.Text)
            End If
            ' The W rows pair a first combo, an operator combo and a second combo instead of a
            ' free text field.
            If PaFrm.cmbW10.Text.Length > 0 Then
                s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & PaFrm.lblWe0.Text & " " & PaFrm.cmbW10.Text &
                        Base.RemMultBlank(" " & PaFrm.cmbWv0.Text & " " & PaFrm.cmbW20.Text)
            End If
            If PaFrm.cmbW11.Text.Length > 0 Then
                s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & PaFrm.lblWe1.Text & " " & PaFrm.cmbW11.Text &
                        Base.RemMultBlank(" " & PaFrm.cmbWv1.Text & " " & PaFrm.cmbW21.Text)
            End If
            If PaFrm.cmbW12.Text.Length > 0 Then
                s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & PaFrm.lblWe2.Text & " " & PaFrm.cmbW12.Text &
                        Base.RemMultBlank(" " & PaFrm.cmbWv2.Text & " " & PaFrm.cmbW22.Text)
            End If
            If PaFrm.cmbW13.Text.Length > 0 Then
                s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & PaFrm.lblWe3.Text & " " & PaFrm.cmbW13.Text &
                        Base.RemMultBlank(" " & PaFrm.cmbWv3.Text & " " & PaFrm.cmbW23.Text)
            End If
            ' The '&' mnemonic marker is stripped from the button caption before it is used as
            ' heading.
            If s.Length > 0 Then ListAus(cmdPersAusw.Text.Replace("&", ""), s, True)
        End If

        'Auswahl-Orte
        If lblAuswOrt.ForeColor.ToString = "Color [Green]" Then
            s = ""
            ' Each checked place type adds ', ' plus its caption; Substring(2) below drops the
            ' leading separator, e.g. ', A, B' becomes 'A, B'.
            t1 = ""
            If chkOrtGeburt.Checked Then t1 = t1 & ", " & chkOrtGeburt.Text
            If chkOrtTauf.Checked Then t1 = t1 & ", " & chkOrtTauf.Text
            If chkOrtSterbe.Checked Then t1 = t1 & ", " & chkOrtSterbe.Text
            If chkOrtBestatt.Checked Then t1 = t1 & ", " & chkOrtBestatt.Text
            If chkOrtLeben.Checked Then t1 = t1 & ", " & chkOrtLeben.Text
            If chkOrtBuerger.Checked Then t1 = t1 & ", " & chkOrtBuerger.Text
            If t1.Length > 0 Then
                s = s & C1 & t1.Substring(2)
                ' Resetting t1 lets the second group of five boxes form its own line.
                t1 = ""
            End If
            If chkOrtResiI.Checked Then t1 = t1 & ", " & chkOrtResiI.Text
            If chkOrtEvenI.Checked Then t1 = t1 & ", " & chkOrtEvenI.Text
            If chkOrtHeirat.Checked Then t1 = t1 & ", " & chkOrtHeirat.Text
            If chkOrtResiF.Checked Then t1 = t1 & ", " & chkOrtResiF.Text
            If chkOrtEvenF.Checked Then t1 = t1 & ", " & chkOrtEvenF.Text
            ' The second line gets a break before it only when the first line exists.
            If t1.Length > 0 Then s = s & If(s.Length > 0, vbCrLf, "") & C1 & t1.Substring(2)
            If s.Length > 0 Then ListAus(tabLoc.Text.Trim, s, True)

            s = ""
            If rdbOrtNamInc.Checked Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & rdbOrtNamInc.Text
            If rdbOrtNamExc.Checked Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & rdbOrtNamExc.Text
            If s.Length > 0 Then ListAus(grpOrtFilt.Text, s, True)
            ' The filter text is written straight to the file in quotes right after the filter
            ' section, independent of whether that section had lines.
            If txtOrtFilt.Text.Length > 0 Then oFiWl.WriteLine(C1 & """" & txtOrtFilt.Text & """")

            s = ""
            ' The numeric value is reported only when above zero, printed before its label text.
            If nudOptPlac.Value > 0 Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & nudOptPlac.Value & " " & lblOptPlac.Text
            If s.Length > 0 Then ListAus(grpOptOth.Text, s, True)
        End If

        'Ausgewählte Zusatz-Daten
        s = ""
        If lblAuswZusatz.ForeColor.ToString = "Color [Green]" Then
            ' Each of the four add rows prints label, combo and first text, then each of the other
            ' three texts only if non-empty, each after one blank.
            If cmbAdd1.Text.Length > 0 Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & lblAdd1N.Text & " " & cmbAdd1.Text & " " & txtAddT11.Text &
                        IIf(txtAddT12.Text.Length > 0, " " & txtAddT12.Text, "") & IIf(txtAddT13.Text.Length > 0, " " & txtAddT13.Text, "") &
                        IIf(txtAddT1T.Text.Length > 0, " " & txtAddT1T.Text, "")
            If cmbAdd2.Text.Length > 0 Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & lblAdd2N.Text & " " & cmbAdd2.Text & " " & txtAddT21.Text &
                        IIf(txtAddT22.Text.Length > 0, " " & txtAddT22.Text, "") & IIf(txtAddT23.Text.Length > 0, " " & txtAddT23.Text, "") &
                        IIf(txtAddT2T.Text.Length > 0, " " & txtAddT2T.Text, "")
            If cmbAdd3.Text.Length > 0 Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & lblAdd3N.Text & " " & cmbAdd3.Text & " " & txtAddT31.Text &
                        IIf(txtAddT32.Text.Length > 0, " " & txtAddT32.Text, "") & IIf(txtAddT33.Text.Length > 0, " " & txtAddT33.Text, "") &
                        IIf(txtAddT3T.Text.Length > 0, " " & txtAddT3T.Text, "")
            If cmbAdd4.Text.Length > 0 Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & lblAdd4N.Text & " " & cmbAdd4.Text & " " & txtAddT41.Text &
                        IIf(txtAddT42.Text.Length > 0, " " & txtAddT42.Text, "") & IIf(txtAddT43.Text.Length > 0, " " & txtAddT43.Text, "") &
                        IIf(txtAddT4T.Text.Length > 0, " " & txtAddT4T.Text, "")

            ' The main-form Df and W rows repeat the PaFrm formatting without the chkTb suffix;
            ' only rows 0 and 1 have the bIdxDat range form, and there are three W rows here.
            If cmbDf0.Text.Length > 0 Then
                s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & lblDf0.Text & " " & cmbDf0.Text
                If cmbDf0.SelectedIndex >= bIdxDat Then
                    s = s & lblVd0.Text & " " & txtVd0.Text & " " & lblBd0.Text & " " & txtBd0.Text
                Else
                    s = s & Base.RemMultBlank(" " & cmbDv0.Text & " " & txtDf0.Text)
                End If
            End If
            If cmbDf1.Text.Length > 0 Then
                s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & lblDf1.Text & " " & cmbDf1.Text
                If cmbDf1.SelectedIndex >= bIdxDat Then
                    s = s & lblVd1.Text & " " & txtVd1.Text & " " & lblBd1.Text & " " & txtBd1.Text
                Else
                    s = s & Base.RemMultBlank(" " & cmbDv1.Text & " " & txtDf1.Text)
                End If
            End If
            If cmbDf2.Text.Length > 0 Then
                s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & lblDf2.Text & " " & cmbDf2.Text & Base.RemMultBlank(" " & cmbDv2.Text & " " & txtDf2.Text)
            End If
            If cmbDf3.Text.Length > 0 Then
                s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & lblDf3.Text & " " & cmbDf3.Text & Base.RemMultBlank(" " & cmbDv3.Text & " " & txtDf3.Text)
            End If
            If cmbW10.Text.Length > 0 Then
                s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & lblWe0.Text & " " & cmbW10.Text & Base.RemMultBlank(" " & cmbWv0.Text & " " & cmbW20.Text)
            End If
            If cmbW11.Text.Length > 0 Then
                s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & lblWe1.Text & " " & cmbW11.Text & Base.RemMultBlank(" " & cmbWv1.Text & " " & cmbW21.Text)
            End If
            If cmbW12.Text.Length > 0 Then
                s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & lblWe2.Text & " " & cmbW12.Text & Base.RemMultBlank(" " & cmbWv2.Text & " " & cmbW22.Text)
            End If
            ' All add rows and filter rows share one heading made from the tab and group captions.
            If s.Length > 0 Then ListAus(tabAddSel.Text.Trim & " - " & grpAddSel.Text, s, True)
        End If

        'Zusätzlich ausgewählte Person
        s = ""
        If boZusEliPers Then
            ' The first line is always added, so s is non-empty and the heading always appears
            ' when boZusEliPers is set; the second line needs a non-empty lblEliT2.
            s = C1 & lblEliT1.Text & ": " & txtEliT11.Text
            If lblEliT2.Text.Length > 0 Then s = s & vbCrLf & C1 & lblEliT2.Text & ": " & txtEliT12.Text
            If s.Length > 0 Then ListAus(grpEliSel.Text, s, True)
        End If

        'Generationen-Optionen und eingefügten Optionen
        s = ""
        If chkVorF.Checked Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & chkVorF.Text & " -> " & lblGeneratVorF.Text & " " & nudGeneratVorF.Value
        If chkNachK.Checked Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & chkNachK.Text & " -> " & lblGeneratNachK.Text & " " & nudGeneratNachK.Value
        If s.Length > 0 Then ListAus(grpAnceDesc.Text, s, True)

        s = ""
        t1 = ""
        ' Relatives are joined by ', ' into one line; the three groups, with t1 cleared between
        ' them, become up to three lines of s.
        If chkPartner.Checked Then t1 = t1 & IIf(t1.Length > 0, ", ", "") & chkPartner.Text
        If chkKind.Checked Then t1 = t1 & IIf(t1.Length > 0, ", ", "") & chkKind.Text
        If chkParent.Checked Then t1 = t1 & IIf(t1.Length > 0, ", ", "") & chkParent.Text
        If chkGeschw.Checked Then t1 = t1 & IIf(t1.Length > 0, ", ", "") & chkGeschw.Text
        If chkAsso.Checked Then t1 = t1 & IIf(t1.Length > 0, ", ", "") & chkAsso.Text
        If t1.Length > 0 Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & t1

        t1 = ""
        ' These boxes count only when both checked and enabled, so a box disabled by another
        ' choice is not reported even if still ticked.
        If chkElternPartn.Checked AndAlso chkElternPartn.Enabled Then t1 = t1 & IIf(t1.Length > 0, ", ", "") & chkElternPartn.Text
        If chkPartPart.Checked AndAlso chkPartPart.Enabled Then t1 = t1 & IIf(t1.Length > 0, ", ", "") & chkPartPart.Text
        If t1.Length > 0 Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & t1

        t1 = ""
        If chkPartKind.Checked AndAlso chkPartKind.Enabled Then t1 = t1 & IIf(t1.Length > 0, ", ", "") & chkPartKind.Text
        If chkEltPartKind.Checked AndAlso chkEltPartKind.Enabled Then t1 = t1 & IIf(t1.Length > 0, ", ", "") & chkEltPartKind.Text
        If chkPartPartKind.Checked AndAlso chkPartPartKind.Enabled Then t1 = t1 & IIf(t1.Length > 0, ", ", "") & chkPartPartKind.Text
        If t1.Length > 0 Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & t1

        If pnlHauptEltern.Enabled Then
            If chkElternU.Checked Then
                ' lblEltern loses its last 4 characters and gets the chkElternU caption, or loses
                ' its last 8 characters when unchecked; the label must be at least 8 characters
                ' long for Substring to succeed.
                s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & lblEltern.Text.Substring(0, lblEltern.Text.Length - 4) & chkElternU.Text
            Else
                s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & lblEltern.Text.Substring(0, lblEltern.Text.Length - 8)
            End If
        End If

        If pnlNebEltern.Enabled Then
            t1 = ""
            If chkNebElternU.Checked Then t1 = t1 & chkNebElternU.Text
            If chkNebElternA.Checked Then t1 = t1 & IIf(t1.Length > 0, ", ", "") & chkNebElternA.Text
            If chkNebElternP.Checked Then t1 = t1 & IIf(t1.Length > 0, ", ", "") & chkNebElternP.Text
            If chkNebElternS.Checked Then t1 = t1 & IIf(t1.Length > 0, ", ", "") & chkNebElternS.Text
            If t1.Length > 0 Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & lblNebEltern.Text & " " & t1
        End If

        If chkObje.Checked Then
            s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & chkObje.Text
            ' With copying on, three more lines follow: source path, target (a radio caption or,
            ' for rdbObjeT3, the free text path) and the tag choice.
            If chkObjeCopy.Checked Then
                s = s & " -> " & chkObjeCopy.Text
                s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & lblObjePathF.Text & " " & txtObjePathF.Text
                s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & lblObjePathT.Text & " "
                If rdbObjeT0.Checked Then s = s & rdbObjeT0.Text
                If rdbObjeT1.Checked Then s = s & rdbObjeT1.Text
                If rdbObjeT2.Checked Then s = s & rdbObjeT2.Text
                If rdbObjeT3.Checked Then s = s & txtObjePathT.Text
                s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & lblObjeTag.Text & " "
                If rdbObjeTag1.Checked Then s = s & rdbObjeTag1.Text
                If rdbObjeTag2.Checked Then s = s & rdbObjeTag2.Text
                If rdbObjeTag3.Checked Then s = s & rdbObjeTag3.Text
                If rdbObjeTag4.Checked Then s = s & rdbObjeTag4.Text
            End If
        End If
        If s.Length > 0 Then ListAus(grpOptSel.Text, s, True)

        'Daten-Auswahl von Familien
        If rdbDataSel1.Checked Then
            ' rdbDataSel1 selects the family data options; otherwise the individual data options
            ' are listed.
            s = ""
            If chkFamDatAll.Checked Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & chkFamDatAll.Text
            If chkFamDatMin.Checked Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & chkFamDatMin.Text
            If chkAssoDat.Enabled AndAlso chkAssoDat.Checked Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & chkAssoDat.Text
            If s.Length > 0 Then ListAus(grpFamAsso.Text, s, True)

        Else    'Daten-Auswahl von individuellen Daten
            s = ""
            ' Remove(4) keeps only the first four characters of each record caption; these are
            ' comma-joined into one line.
            If chkRecNote.Checked AndAlso chkRecNote.Enabled Then s = s & IIf(s.Length > 0, ", ", "") & chkRecNote.Text.Remove(4)
            If chkRecSour.Checked AndAlso chkRecSour.Enabled Then s = s & IIf(s.Length > 0, ", ", "") & chkRecSour.Text.Remove(4)
            If chkRecRepo.Checked AndAlso chkRecRepo.Enabled Then s = s & IIf(s.Length > 0, ", ", "") & chkRecRepo.Text.Remove(4)
            If chkRecLoc.Checked AndAlso chkRecLoc.Enabled Then s = s & IIf(s.Length > 0, ", ", "") & chkRecLoc.Text.Remove(4)
            If chkRecAsso.Checked AndAlso chkRecAsso.Enabled Then s = s & IIf(s.Length > 0, ", ", "") & chkRecAsso.Text.Remove(4)
            ' The record line gets the label as prefix but no C1 indent; line breaks inside the
            ' label become blanks.
            If s.Length > 0 Then s = lblTagRec.Text.Replace(vbCrLf, " ") & ": " & s

            ' Any ';' in the result of GetClbItemsChecked is shown as ', '.
            t1 = GetClbItemsChecked(clbLvl1Tag).Replace(";", ", ")
            If t1.Length > 0 Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & lblLvl1Tag.Text & ": " & t1
            t1 = GetClbItemsChecked(clbLvl2Tag).Replace(";", ", ")
            If t1.Length > 0 Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & lblLvl2Tag.Text & ": " & t1
            t1 = GetClbItemsChecked(clbTypeTxt).Replace(";", ", ")
            If t1.Length > 0 Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & lblTypeTxt.Text & ": " & t1
            ' C1 is added only when s does not start with it: with a record line s begins with the
            ' label and gets the indent; without one s already begins with C1 from a tag line.
            If s.Length > 0 Then ListAus(grpDatSel.Text, IIf(s.StartsWith(C1), "", C1) & s, True)
        End If

        'Optionen-Ausgabe
        s = ""
        If chkOut.Checked Then
            ' The chkOut caption is cut to its first 25 characters plus '...'; the sort line shows
            ' the rdbSortOut1 caption if checked, else the rdbSortOut2 caption.
            s = C1 & chkOut.Text.Substring(0, 25) & "..." & vbCrLf & C1 & lblSortOut.Text & " " & IIf(rdbSortOut1.Checked, rdbSortOut1.Text, rdbSortOut2.Text)
            If chkOutLen.Checked Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & chkOutLen.Text
        End If
        If chkDateListTxt.Checked Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & chkDateListTxt.Text
        ' The warning label is likewise cut to 25 characters, and the value is taken from
        ' nudWarn.Text.
        If nudWarn.Value > 0 Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & lblWarn.Text.Substring(0, 25) & "...: " & nudWarn.Text
        If s.Length > 0 Then ListAus(tabOpt.Text & " - " & grpOut.Text, s, True)

        'Notizen- und Quellen-Ausgabe
        s = ""
        ' Notes and sources share one comma-joined line; the C1 indent is added at the call.
        If chkNoteSel.Checked Then s = chkNoteSel.Text
        If chkSourSel.Checked Then s = s & IIf(s.Length > 0, ", ", "") & chkSourSel.Text
        If s.Length > 0 Then ListAus(tabOpt.Text & " - " & grpNoSo.Text, C1 & s, True)

        'spezielle Reduzier-Funktion
        s = ""
        ' t1 must be empty here because the reserved-record part below assigns it only when
        ' chkResnConf is checked and otherwise appends to it.
        t1 = ""
        If chkTransCode.Checked AndAlso chkTransCode.Enabled Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & chkTransCode.Text
        If chk1PersFam.Checked Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & chk1PersFam.Text
        If chkOutChan.Checked Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & chkOutChan.Text
        If chkOutUnkown.Checked Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & chkOutUnkown.Text
        If chkOutYYYY.Checked Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & chkOutYYYY.Text
        If chkListYYYY.Checked Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & chkListYYYY.Text
        If nudAusPlac.Value > 0 Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & nudAusPlac.Value & " " & lblAusPlac.Text

        If chkSupVoidHWC.Checked Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & chkSupVoidHWC.Text

        'Ausgenommene Personen
        If chkResnConf.Checked Then t1 = chkResnConf.Text.Substring(4)
        ' Substring(4) drops the first four characters of these captions, while chkResnNote keeps
        ' its full text.
        If chkResnLock.Checked Then t1 = t1 & IIf(t1.Length > 0, ", ", "") & chkResnLock.Text.Substring(4)
        If chkResnPriv.Checked Then t1 = t1 & IIf(t1.Length > 0, ", ", "") & chkResnPriv.Text.Substring(4)
        If chkResnNote.Checked Then t1 = t1 & IIf(t1.Length > 0, ", ", "") & chkResnNote.Text
        ' The joined list is prefixed with the first 25 characters of lblResn and becomes one more
        ' line of the reduction section.
        If t1.Length > 0 Then t1 = C1 & lblResn.Text.Substring(0, 25) & " - " & t1
        If t1.Length > 0 Then s = s & IIf(s.Length > 0, vbCrLf, "") & t1

        If s.Length > 0 Then ListAus(tabOpt.Text & " - " & grpOutRed.Text, s, True)

        s = ""
        If chkDateInD.Checked Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & chkDateInD.Text
        If chkDateInM.Checked Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & chkDateInM.Text
        If chkDateInY.Checked Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & chkDateInY.Text
        If s.Length > 0 Then ListAus(grpDateIn.Text, s, True)

        'Daten-Ausgabe
        s = ""
        ' All checked data output options form one comma-joined line; the whole block below,
        ' including special output and the Indi section, is written only when this line is
        ' non-empty.
        If chkDprReplLoc.Checked Then s = s & IIf(s.Length > 0, ", ", "") & chkDprReplLoc.Text
        If chkDprSuprLoc.Checked Then s = s & IIf(s.Length > 0, ", ", "") & chkDprSuprLoc.Text
        If chkDprSupDate.Checked Then s = s & IIf(s.Length > 0, ", ", "") & chkDprSupDate.Text
        If chkDprDateYr.Checked Then s = s & IIf(s.Length > 0, ", ", "") & chkDprDateYr.Text
        If chkDprRepVnam.Checked Then s = s & IIf(s.Length > 0, ", ", "") & chkDprRepVnam.Text
        If chkDpr1Vnam.Checked Then s = s & IIf(s.Length > 0, ", ", "") & chkDpr1Vnam.Text
        If chkDprBaseDat.Checked Then s = s & IIf(s.Length > 0, ", ", "") & chkDprBaseDat.Text
        If chkDprSupIndi.Checked Then s = s & IIf(s.Length > 0, ", ", "") & chkDprSupIndi.Text

        If s.Length > 0 Then
            ' Inside this block the tab caption is written directly and each subsection supplies
            ' its own indent: heading with C1, body with C2, and False as last argument.
            oFiWl.WriteLine(tabDs1.Text.Trim)
            ListAus(C1 & grpDsOption.Text, C2 & s, False)

            s = ""
            ' Year limits are listed only for values above zero; the first four characters of each
            ' label are dropped and the NumericUpDown text is shown.
            If nudTod.Value > 0 Then s = lblJahrTod.Text.Substring(4) & ": " & nudTod.Text
            If nudHeirat.Value > 0 Then s = s & IIf(s.Length > 0, ", ", "") & lblJahrHeirat.Text.Substring(4) & ": " & nudHeirat.Text
            If nudGeburt.Value > 0 Then s = s & IIf(s.Length > 0, ", ", "") & lblJahrGeburt.Text.Substring(4) & ": " & nudGeburt.Text
            If s.Length > 0 Then ListAus(C1 & grpDsJahre.Text, C2 & s, False)

            s = ""
            ' Only the first method line carries the C2 indent given at the call.
            If rdbDs1.Checked Then s = s & IIf(s.Length > 0, vbCrLf, "") & rdbDs1.Text
            If rdbDs2.Checked Then s = s & IIf(s.Length > 0, vbCrLf, "") & rdbDs2.Text
            If rdbDs3.Checked Then s = s & IIf(s.Length > 0, vbCrLf, "") & rdbDs3.Text
            If s.Length > 0 Then ListAus(C1 & grpDsMethode.Text, C2 & s, False)

            s = ""
            ' Replacement texts appear quoted, and only when their option is on and the text is
            ' non-empty.
            If chkDprReplLoc.Checked AndAlso txtRepLoc.Text.Length > 0 Then s = s & IIf(s.Length > 0, ", ", "") & lblRepLoc.Text & " """ & txtRepLoc.Text & """"
            If chkDprRepVnam.Checked AndAlso txtRepVn.Text.Length > 0 Then s = s & IIf(s.Length > 0, ", ", "") & lblRepVn.Text & " """ & txtRepVn.Text & """"
            If s.Length > 0 Then ListAus(C1 & grpRepTxt.Text, C2 & s, False)

            'spezielle Daten-Ausgabe
            s = ""
            t1 = ""
            t2 = ""
            t3 = ""
            ' Captions here have their line breaks turned into blanks so each entry stays on one
            ' C3-indented line.
            If chkDprSfDeat.Enabled AndAlso chkDprSfDeat.Checked Then s = C3 & chkDprSfDeat.Text.Replace(vbCrLf, " ")

            If chkDprSfAftAll.Checked Then t1 = C3 & chkDprSfAftAll.Text
            If chkDprSfAftDate.Checked Then
                t1 = t1 & IIf(t1.Length > 0, vbCrLf, "") & C3 & chkDprSfAftDate.Text
                ' The B sub-option is indented with C4 and read only when chkDprSfAftDate is
                ' checked.
                If chkDprSfAftDateB.Checked Then t1 = t1 & IIf(t1.Length > 0, vbCrLf, "") & C4 & chkDprSfAftDateB.Text.Replace(vbCrLf, " ")
            End If

            If chkDprSfAddEltKi.Checked Then t2 = C3 & chkDprSfAddEltKi.Text
            If chkDprSfPaddP.Checked Then t2 = t2 & IIf(t2.Length > 0, vbCrLf, "") & C3 & chkDprSfPaddP.Text
            If chkDprSfAddNoDate.Checked Then
                t2 = t2 & IIf(t2.Length > 0, vbCrLf, "") & C3 & chkDprSfAddNoDate.Text
                ' The four removal options in t3 are read only when chkDprSfAddNoDate is checked,
                ' so they are omitted when it is off even if still ticked.
                If chkDprSfRemKiElt.Checked Then t3 = C3 & chkDprSfRemKiElt.Text.Replace(vbCrLf, " ")
                If chkDprSfRemPP.Checked Then t3 = t3 & IIf(t3.Length > 0, vbCrLf, "") & C3 & chkDprSfRemPP.Text.Replace(vbCrLf, " ")
                If chkDprSfRemEltKi.Checked Then t3 = t3 & IIf(t3.Length > 0, vbCrLf, "") & C3 & chkDprSfRemEltKi.Text.Replace(vbCrLf, " ")
                If chkDprSfRemNoDE.Checked Then t3 = t3 & IIf(t3.Length > 0, vbCrLf, "") & C3 & chkDprSfRemNoDE.Text.Replace(vbCrLf, " ")
            End If

            ' s and t1 form the first subpage and t2 and t3 the second; each writes its tab and
            ' group captions only when one of its parts is non-empty, e.g. only t2 set writes the
            ' second headings and skips the first.
            If s & t1 & t2 & t3 <> "" Then
                If s & t1 <> "" Then
                    oFiWl.WriteLine(tabDs1Sf.Text.Trim)
                    oFiWl.WriteLine(C1 & grpDprSf1.Text.Trim)
                    If s.Length > 0 Then ListAus(C2 & grpDprSfEven.Text, s, False)
                    If t1.Length > 0 Then ListAus(C2 & grpDprSfAft.Text, t1, False)
                End If
                If t2 & t3 <> "" Then
                    oFiWl.WriteLine(tabDs1Sf2.Text.Trim)
                    oFiWl.WriteLine(C1 & grpDprSf2.Text.Trim)
                    If t2.Length > 0 Then ListAus(C2 & grpDprSfPersElt.Text, t2, False)
                    If t3.Length > 0 Then ListAus(C2 & grpDprSfKind.Text, t3, False)
                End If
            End If

            ' The Indi record section needs chkDsIndi enabled and checked and, being inside this
            ' block, at least one data output option.
            If chkDsIndi.Enabled AndAlso chkDsIndi.Checked Then 'Indi-Datensatz
                s = ""
                If chkDsSpCod1.Checked Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & lblDsSpCod1.Text & " " & chkDsSpCod1.Text
                If chkDsSpCod2.Checked Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & lblDsSpCod2.Text & " " & chkDsSpCod2.Text
                If chkDsSpCod3.Checked Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & lblDsSpCod3.Text & " " & chkDsSpCod3.Text
                If chkDsSpCod4.Checked Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & lblDsSpCod4.Text & " " & chkDsSpCod4.Text

                ' The name replacement text is listed, quoted, whenever non-empty, regardless of
                ' the special code boxes.
                If txtRepNam.Text.Length > 0 Then s = s & IIf(s.Length > 0, vbCrLf, "") & C1 & grpRepTxtI.Text & " " & lblRepNam.Text & " """ & txtRepNam.Text & """"
                If s.Length > 0 Then ListAus(tabDs2.Text, s, True)
            End If
        End If

        ' Five asterisks mark the end of the list.
        oFiWl.WriteLine("*****")
        Finally
            oFiWl.Close()
        End Try
        ' An exception inside the Try skips this line, so the status message naming the list file
        ' appears only after a complete write.
        WriteTss(Base.InsDat(lMb(84), sListFile, "", "", ""))
    End Sub

End Class

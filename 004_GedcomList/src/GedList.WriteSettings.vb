' Writes a plain-text report of the form's current selection and output settings to the file named
' by sListFile. The old file is deleted and the shared writer field oFiWl is opened before any
' output, so every later write and ListAus call runs against an open file. ListGlsd then walks the
' control groups in a fixed order. For each group it builds a multi-line block in sB1 (sB2
' collects comma-joined pieces) and hands it to ListAus with the group's caption, but only when
' the block is not empty. The Finally closes the writer, and WriteTss is reached only when no
' exception occurred.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Text.Encoding
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports GedcomBase
Imports System.Runtime.InteropServices

Partial Public Class GedList
    Inherits System.Windows.Forms.Form

    Private Sub ListGlsd()
        ' == Output von Auswahlkriterien: INDI, Gruppen, Unterpunkte
        Dim sB As String = "   " ' Blank für Tab
        ' Any earlier list file is removed, and the writer is opened with append set to False in
        ' the platform default encoding; the writer is created before the Try, so if opening fails
        ' there is nothing for the Finally to close.
        If File.Exists(sListFile) Then File.Delete(sListFile)
        oFiWl = New StreamWriter(sListFile, False, System.Text.Encoding.Default)
        Try
        ' First header line: the message lMb(36) passed through InsDat with the current time,
        ' followed by the program name and PgmVer.
        oFiWl.WriteLine(InsDat(lMb(36), Now, "", "", "") & "  -  GedcomList: " & PgmVer)
        ' Second header line names the file chosen in cmbGlsdDatei together with that file's last
        ' write time.
        oFiWl.WriteLine(lMs(10) & InsDat(lMb(83), cmbGlsdDatei.Text, File.GetLastWriteTime(cmbGlsdDatei.Text), "", ""))
        ' sB1 is reused as scratch here, before it becomes the block buffer for each group below.
        Dim sB1 As String = RemoveCrLf(lblGxpdFile.Text) ' Kann getrimmt sein
        If File.Exists(sGxpdFiNa) Then
            ' Keeps the label text up to the first "-" plus one more character, then adds the gxpd
            ' file name and its write time; for "Datei - x", IndexOf gives 6, so the first 8
            ' characters "Datei - " are kept; without any "-", IndexOf gives -1 and only the first
            ' character remains.
            oFiWl.WriteLine(sB1.Substring(0, 2 + sB1.IndexOf("-")) & sGxpdFiNa & " - " & File.GetLastWriteTime(sGxpdFiNa))
        End If
        ' The ancestor/descendant block is considered only while its group box is enabled.
        If grpAnceDesc.Enabled Then ' Ahnen / Nachfahren
            sB1 = ""
            ' Recurring idiom: a CrLf is inserted only when sB1 already holds text, and every
            ' entry is indented by the three blanks in sB; with both directions checked the block
            ' becomes "   A -> ...\r\n   B -> ...", with no leading or trailing line break.
            If chkVorF.Checked Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & chkVorF.Text & " -> " & lblGeneratVorF.Text & " " & nudGeneratVorF.Value
            If chkNachK.Checked Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & chkNachK.Text & " -> " & lblGeneratNachK.Text & " " & nudGeneratNachK.Value
            ' lblWarn.Text must hold at least 25 characters, or Substring throws and the list file
            ' stays incomplete. The warning line is added only when a direction was
            ' chosen and nudWarn is above 0.
            If sB1.Length > 0 AndAlso nudWarn.Value > 0 Then sB1 &= vbCrLf & sB & lblWarn.Text.Substring(0, 25) & "...: " & nudWarn.Text ' nur 25 Buchstaben ab lblWarn
            ' Nothing is written for this group when neither direction is checked, even if nudWarn
            ' is above 0.
            If sB1.Length > 0 Then ListAus(grpAnceDesc.Text, sB1)
        End If
        ' Optionale Personen
        sB1 = ""
        ' sB2 gathers the checked optional-person kinds on one comma-separated line, and that line
        ' becomes a single entry of sB1.
        Dim sB2 As String = ""
        If chkPartner.Checked Then sB2 &= IIf(sB2.Length > 0, ", ", "") & chkPartner.Text
        If chkChild.Checked Then sB2 &= IIf(sB2.Length > 0, ", ", "") & chkChild.Text
        If chkParent.Checked Then sB2 &= IIf(sB2.Length > 0, ", ", "") & chkParent.Text
        If chkAsso.Checked Then sB2 &= IIf(sB2.Length > 0, ", ", "") & chkAsso.Text
        If sB2.Length > 0 Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & sB2
        If pnlHauptEltern.Enabled Then
            If chkElternU.Checked Then
                ' lblEltern.Text must be at least 8 characters long; the checked branch drops its
                ' last 4 characters and adds the checkbox caption, while the unchecked branch
                ' drops 8.
                sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & lblEltern.Text.Substring(0, lblEltern.Text.Length - 4) & chkElternU.Text
            Else
                sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & lblEltern.Text.Substring(0, lblEltern.Text.Length - 8)
            End If
        End If
        ' The secondary-parents entry is added only when the panel is enabled and at least one of
        ' its four boxes is checked; the first box never needs a leading comma because sB2 was
        ' just cleared.
        If pnlNebEltern.Enabled Then
            sB2 = ""
            If chkNebElternU.Checked Then sB2 &= chkNebElternU.Text
            If chkNebElternA.Checked Then sB2 &= IIf(sB2.Length > 0, ", ", "") & chkNebElternA.Text
            If chkNebElternP.Checked Then sB2 &= IIf(sB2.Length > 0, ", ", "") & chkNebElternP.Text
            If chkNebElternS.Checked Then sB2 &= IIf(sB2.Length > 0, ", ", "") & chkNebElternS.Text
            If sB2.Length > 0 Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & lblNebEltern.Text & " " & sB2
        End If
        ' All optional-person entries collected since sB1 was cleared go out under the grpOptSel
        ' caption.
        If sB1.Length > 0 Then ListAus(grpOptSel.Text, sB1)
        ' Zeitspanne "von bis"
        sB1 = ""
        ' Each checked date-in box gives its own indented line in the date group.
        If chkDateInD.Checked Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & chkDateInD.Text
        If chkDateInM.Checked Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & chkDateInM.Text
        If chkDateInY.Checked Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & chkDateInY.Text
        If sB1.Length > 0 Then ListAus(grpDateIn.Text, sB1)
        ' Auswahl Optionale Personen > Ortsauswahl
        sB1 = ""
        ' The radio captions can hold line breaks, so RemoveCrLf keeps each entry on one report
        ' line.
        If pnlOrtZus.Enabled Then
            If rdbOrtZus1.Checked Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & RemoveCrLf(rdbOrtZus1.Text)
            If rdbOrtZus2.Checked Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & RemoveCrLf(rdbOrtZus2.Text)
        End If
        If pnlOzPers.Enabled Then
            If rdbOzPers1.Checked Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & RemoveCrLf(rdbOzPers1.Text)
            If rdbOzPers2.Checked Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & RemoveCrLf(rdbOzPers2.Text)
        End If
        If sB1.Length > 0 Then ListAus(grpVerknuepf.Text, sB1)
        ' The extra criteria held on PaFrm are listed only when cmdPersAusw is painted with the
        ' named colour Green, whose Color.ToString text is exactly "Color [Green]"; a colour built
        ' from ARGB values would print differently and would not match.
        If cmdPersAusw.ForeColor.ToString = "Color [Green]" Then
            ' Auswahl Optionale Personen > weitere Kriterien
            sB1 = ""
            If PaFrm.cmbDf0.Text.Length > 0 Then
                sB1 &= sB & PaFrm.lblDf0.Text & " " & PaFrm.cmbDf0.Text
                ' Criteria whose selected index is at or above bIdxDat are shown as a from/to pair
                ' taken from the Vd and Bd fields; lower indices are shown as operator plus value,
                ' passed through RemMultBlank.
                If PaFrm.cmbDf0.SelectedIndex >= bIdxDat Then
                    sB1 &= PaFrm.lblVd0.Text & " " & PaFrm.txtVd0.Text & " " & PaFrm.lblBd0.Text & " " & PaFrm.txtBd0.Text
                Else
                    sB1 &= RemMultBlank(" " & PaFrm.cmbDv0.Text & " " & PaFrm.txtDf0.Text)
                End If
            End If
            ' Same layout as criterion 0 but on slot 1; from here on, a criterion only gets a line
            ' break in front when earlier criteria already produced text.
            If PaFrm.cmbDf1.Text.Length > 0 Then
                sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & PaFrm.lblDf1.Text & " " & PaFrm.cmbDf1.Text
                If PaFrm.cmbDf1.SelectedIndex >= bIdxDat Then
                    sB1 &= PaFrm.lblVd1.Text & " " & PaFrm.txtVd1.Text & " " & PaFrm.lblBd1.Text & " " & PaFrm.txtBd1.Text
                Else
                    sB1 &= RemMultBlank(" " & PaFrm.cmbDv1.Text & " " & PaFrm.txtDf1.Text)
                End If
            End If
            If PaFrm.cmbDf2.Text.Length > 0 Then
                ' Unlike slots 0 and 1, this line already ends with a blank before the range or
                ' operator text is appended.
                sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & PaFrm.lblDf2.Text & " " & PaFrm.cmbDf2.Text & " "
                If PaFrm.cmbDf2.SelectedIndex >= bIdxDat Then
                    sB1 &= PaFrm.lblVd2.Text & " " & PaFrm.txtVd2.Text & " " & PaFrm.lblBd2.Text & " " & PaFrm.txtBd2.Text
                Else
                    sB1 &= RemMultBlank(" " & PaFrm.cmbDv2.Text & " " & PaFrm.txtDf2.Text)
                End If
            End If
            ' Slots 3 and 4 have no range form and always use operator plus value.
            If PaFrm.cmbDf3.Text.Length > 0 Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & PaFrm.lblDf3.Text & " " & PaFrm.cmbDf3.Text & RemMultBlank(" " & PaFrm.cmbDv3.Text & " " & PaFrm.txtDf3.Text)
            If PaFrm.cmbDf4.Text.Length > 0 Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & PaFrm.lblDf4.Text & " " & PaFrm.cmbDf4.Text & RemMultBlank(" " & PaFrm.cmbDv4.Text & " " & PaFrm.txtDf4.Text)
            ' bewegliche Kriterien
            If PaFrm.cmbW10.Text.Length > 0 Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & PaFrm.lblWe0.Text & " " & PaFrm.cmbW10.Text & RemMultBlank(" " & PaFrm.cmbWv0.Text & " " & PaFrm.cmbW20.Text)
            ' The movable criteria W1x/Wv/W2x follow the same pattern and are listed only when
            ' their first combo holds text.
            If PaFrm.cmbW11.Text.Length > 0 Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & PaFrm.lblWe1.Text & " " & PaFrm.cmbW11.Text & RemMultBlank(" " & PaFrm.cmbWv1.Text & " " & PaFrm.cmbW21.Text)
            If PaFrm.cmbW12.Text.Length > 0 Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & PaFrm.lblWe2.Text & " " & PaFrm.cmbW12.Text & RemMultBlank(" " & PaFrm.cmbWv2.Text & " " & PaFrm.cmbW22.Text)
            If PaFrm.cmbW13.Text.Length > 0 Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & PaFrm.lblWe3.Text & " " & PaFrm.cmbW13.Text & RemMultBlank(" " & PaFrm.cmbWv3.Text & " " & PaFrm.cmbW23.Text)
            ' Any "&" in the button caption is removed before the caption is used as the heading.
            If sB1.Length > 0 Then ListAus(cmdPersAusw.Text.Replace("&", ""), sB1)
        End If
        ' OrtsAnmerkung: Kriterien nur für Ereignisse, Personen bzw. Ehen ausgewählt
        If lblAuswOrt.ForeColor.ToString = "Color [Green]" Then
            ' The location block applies only while lblAuswOrt shows the named colour Green, in
            ' the same way as the PaFrm check above.
            sB1 = ""
            sB2 = ""
            ' Kriterien für Ereignisse
            If chkOrtGeburt.Checked Then sB2 &= ", " & chkOrtGeburt.Text
            If chkOrtTauf.Checked Then sB2 &= ", " & chkOrtTauf.Text
            If chkOrtSterbe.Checked Then sB2 &= ", " & chkOrtSterbe.Text
            If chkOrtBestatt.Checked Then sB2 &= ", " & chkOrtBestatt.Text
            If chkOrtLeben.Checked Then sB2 &= ", " & chkOrtLeben.Text
            If chkOrtBuerger.Checked Then sB2 &= ", " & chkOrtBuerger.Text
            ' sB2 is cleared after use so that the person and marriage kinds start a fresh line.
            If sB2.Length > 0 Then
                sB1 &= sB & sB2.Substring(2)
                sB2 = ""
            End If
            ' Kriterien für Personen
            If chkOrtResiI.Checked Then sB2 &= ", " & chkOrtResiI.Text
            ' Person and marriage kinds are gathered into the same sB2, so together they form one
            ' second line.
            If chkOrtEvenI.Checked Then sB2 &= ", " & chkOrtEvenI.Text
            ' Kriterien für Ehen
            If chkOrtHeirat.Checked Then sB2 &= ", " & chkOrtHeirat.Text
            If chkOrtResiF.Checked Then sB2 &= ", " & chkOrtResiF.Text
            If chkOrtEvenF.Checked Then sB2 &= ", " & chkOrtEvenF.Text
            If sB2.Length > 0 Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & sB2.Substring(2)
            ' The tab caption is trimmed before it serves as the heading.
            If sB1.Length > 0 Then ListAus(tabLoc.Text.Trim, sB1)
            ' OrtsFilter
            sB1 = ""
            If rdbOrtNamInc.Checked Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & rdbOrtNamInc.Text
            If rdbOrtNamExc.Checked Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & rdbOrtNamExc.Text
            If sB1.Length > 0 Then ListAus(grpOrtFilt.Text, sB1)
            ' The filter text is written directly to oFiWl in double quotes whenever it is
            ' non-empty, whether or not an include or exclude button produced a block.
            If txtOrtFilt.Text.Length > 0 Then oFiWl.WriteLine(sB & Chr(34) & txtOrtFilt.Text & Chr(34))
            ' Weitere Optionen
            sB1 = ""
            ' A count of 0 suppresses the further-options block entirely.
            If nudOptPlac.Value > 0 Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & nudOptPlac.Value & " " & lblOptPlac.Text
            If sB1.Length > 0 Then ListAus(grpOptOth.Text, sB1)
        End If
        ' == AuswZusatz
        sB1 = ""
        ' The additional-selection block requires lblAuswZusatz to be painted in the named colour
        ' Green.
        If lblAuswZusatz.ForeColor.ToString = "Color [Green]" Then
            ' After the first text field, each of the three optional text fields is added with a
            ' leading blank only when it has content, so empty fields leave no double blanks.
            If cmbAdd1.Text.Length > 0 Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & lblAdd1N.Text & " " & cmbAdd1.Text & " " & txtAddT11.Text & IIf(txtAddT12.Text.Length > 0, " " & txtAddT12.Text, "") & IIf(txtAddT13.Text.Length > 0, " " & txtAddT13.Text, "") & IIf(txtAddT1T.Text.Length > 0, " " & txtAddT1T.Text, "")
            If cmbAdd2.Text.Length > 0 Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & lblAdd2N.Text & " " & cmbAdd2.Text & " " & txtAddT21.Text & IIf(txtAddT22.Text.Length > 0, " " & txtAddT22.Text, "") & IIf(txtAddT23.Text.Length > 0, " " & txtAddT23.Text, "") & IIf(txtAddT2T.Text.Length > 0, " " & txtAddT2T.Text, "")
            If cmbAdd3.Text.Length > 0 Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & lblAdd3N.Text & " " & cmbAdd3.Text & " " & txtAddT31.Text & IIf(txtAddT32.Text.Length > 0, " " & txtAddT32.Text, "") & IIf(txtAddT33.Text.Length > 0, " " & txtAddT33.Text, "") & IIf(txtAddT3T.Text.Length > 0, " " & txtAddT3T.Text, "")
            If cmbAdd4.Text.Length > 0 Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & lblAdd4N.Text & " " & cmbAdd4.Text & " " & txtAddT41.Text & IIf(txtAddT42.Text.Length > 0, " " & txtAddT42.Text, "") & IIf(txtAddT43.Text.Length > 0, " " & txtAddT43.Text, "") & IIf(txtAddT4T.Text.Length > 0, " " & txtAddT4T.Text, "")
            ' These criteria use the form's own cmbDf/txtVd/txtBd controls, not the ones on PaFrm,
            ' with the same bIdxDat split between range and operator form.
            If cmbDf0.Text.Length > 0 Then
                sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & lblDf0.Text & " " & cmbDf0.Text
                If cmbDf0.SelectedIndex >= bIdxDat Then
                    sB1 &= lblVd0.Text & " " & txtVd0.Text & " " & lblBd0.Text & " " & txtBd0.Text
                Else
                    sB1 &= RemMultBlank(" " & cmbDv0.Text & " " & txtDf0.Text)
                End If
            End If
            If cmbDf1.Text.Length > 0 Then
                sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & lblDf1.Text & " " & cmbDf1.Text
                If cmbDf1.SelectedIndex >= bIdxDat Then
                    sB1 &= lblVd1.Text & " " & txtVd1.Text & " " & lblBd1.Text & " " & txtBd1.Text
                Else
                    sB1 &= RemMultBlank(" " & cmbDv1.Text & " " & txtDf1.Text)
                End If
            End If
            ' Slots 2 and 3 on this form always use operator plus value.
            If cmbDf2.Text.Length > 0 Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & lblDf2.Text & " " & cmbDf2.Text & RemMultBlank(" " & cmbDv2.Text & " " & txtDf2.Text)
            If cmbDf3.Text.Length > 0 Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & lblDf3.Text & " " & cmbDf3.Text & RemMultBlank(" " & cmbDv3.Text & " " & txtDf3.Text)
            ' bewegliche Kriterien
            If cmbW10.Text.Length > 0 Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & lblWe0.Text & " " & cmbW10.Text & RemMultBlank(" " & cmbWv0.Text & " " & cmbW20.Text)
            If cmbW11.Text.Length > 0 Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & lblWe1.Text & " " & cmbW11.Text & RemMultBlank(" " & cmbWv1.Text & " " & cmbW21.Text)
            If cmbW12.Text.Length > 0 Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & lblWe2.Text & " " & cmbW12.Text & RemMultBlank(" " & cmbWv2.Text & " " & cmbW22.Text)
            ' The heading combines the trimmed tab caption and the group caption.
            If sB1.Length > 0 Then ListAus(tabAddSel.Text.Trim & " - " & grpAddSel.Text, sB1)
        End If
        ' AddSpec
        sB2 = ""
        ' The sub-options are read only while the chkUnehe master box is checked, so sub-boxes
        ' left checked are ignored once it is cleared.
        If chkUnehe.Checked Then
            If chkUneheE.Checked Then sB2 &= IIf(sB2.Length > 0, ", ", "") & chkUneheE.Text
            If chkUneheM.Checked Then sB2 &= IIf(sB2.Length > 0, ", ", "") & chkUneheM.Text
            If chkUneheV.Checked Then sB2 &= IIf(sB2.Length > 0, ", ", "") & chkUneheV.Text
            If chkUneheBvM.Checked Then sB2 &= IIf(sB2.Length > 0, ", ", "") & chkUneheBvM.Text
            If chkUnehePnM.Checked Then sB2 &= IIf(sB2.Length > 0, ", ", "") & chkUnehePnM.Text
        End If
        ' The indent sB is added once in front of the whole comma-joined line.
        If sB2.Length > 0 Then ListAus(tabAddSpec.Text.Trim & " - " & chkUnehe.Text, sB & sB2)
        ' Optionen: Ausgabe
        sB1 = ""
        If chkOut.Checked Then
            ' sB1 is assigned here rather than appended, because this is the first entry of the
            ' block; chkOut.Text must have at least 25 characters, and only the first 25 are
            ' printed, followed by "...", with the sort choice on the next line.
            sB1 = sB & chkOut.Text.Substring(0, 25) & "..." & vbCrLf & sB & lblSrt.Text & " " & cmbSrt.Text
            If chkOutLen.Checked Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & chkOutLen.Text
        End If
        ' The date-list option can appear even when chkOut is unchecked; in that case it becomes
        ' the only line.
        If chkDateListTxt.Checked Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & chkDateListTxt.Text
        If sB1.Length > 0 Then ListAus(tabOpt.Text & " - " & grpOut.Text, sB1)
        ' Optionen: Notizen und Quellen
        sB1 = ""
        ' No indent is added here, because sB is prefixed once when the block is written.
        If chkNoteSel.Checked Then sB1 = chkNoteSel.Text
        If chkSourSel.Checked Then sB1 &= IIf(sB1.Length > 0, ", ", "") & chkSourSel.Text
        If sB1.Length > 0 Then ListAus(tabOpt.Text & " - " & grpNoSo.Text, sB & sB1)
        ' Optionen: Auszulassende Sätze im gxpd-File
        sB1 = ""
        sB2 = ""
        ' Substring(4) drops the first four characters of each of the three reason captions, so
        ' each caption needs at least four; the note caption is used in full.
        If chkResnConf.Checked Then sB2 = chkResnConf.Text.Substring(4)
        If chkResnLock.Checked Then sB2 &= IIf(sB2.Length > 0, ", ", "") & chkResnLock.Text.Substring(4)
        If chkResnPriv.Checked Then sB2 &= IIf(sB2.Length > 0, ", ", "") & chkResnPriv.Text.Substring(4)
        If chkResnNote.Checked Then sB2 &= IIf(sB2.Length > 0, ", ", "") & chkResnNote.Text
        ' lblResn.Text must have at least 25 characters, and only those 25 introduce the
        ' comma-joined list.
        If sB2.Length > 0 Then sB2 = sB & lblResn.Text.Substring(0, 25) & " - " & sB2
        If sB2.Length > 0 Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB2
        If sB1.Length > 0 Then ListAus(tabOpt.Text & " - " & grpOutRed.Text, sB1)
        ' Optionen: voreingestellte Formate
        sB1 = ""
        sB2 = ""
        ' For each of the ten output slots, a standard format in cmbStdN wins over a custom
        ' cmbSelN, and a slot with neither is skipped.
        If cmbStd1.Text.Length > 0 Then
            sB2 &= cmbStd1.Text
        ElseIf cmbSel1.Text.Length > 0 Then
            ' The custom form lists the three text fields as 1:, 2: and 3:, adds T: only while
            ' txtSelNT is enabled, and finishes with the quoted B field.
            sB2 &= cmbSel1.Text & " 1:" & txtSelT11.Text & " 2:" & txtSelT12.Text & " 3:" & txtSelT13.Text & IIf(txtSelT1T.Enabled, " T:" & txtSelT1T.Text, "") & ", " & Chr(34) & txtSelT1B.Text & Chr(34)
        End If
        ' Each used slot becomes one line of label, format and width; slot 1 with standard format
        ' X and width 30 gives "   <lblNo1> X, 30 mm".
        If sB2.Length > 0 Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & lblNo1.Text & " " & sB2 & ", " & nudOut1.Text & " mm"
        ' sB2 is cleared between slots so that one slot's text never carries over to the next.
        sB2 = ""
        If cmbStd2.Text.Length > 0 Then
            sB2 &= cmbStd2.Text
        ElseIf cmbSel2.Text.Length > 0 Then
            sB2 &= cmbSel2.Text & " 1:" & txtSelT21.Text & " 2:" & txtSelT22.Text & " 3:" & txtSelT23.Text & IIf(txtSelT2T.Enabled, " T:" & txtSelT2T.Text, "") & ", " & Chr(34) & txtSelT2B.Text & Chr(34)
        End If
        If sB2.Length > 0 Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & lblNo2.Text & " " & sB2 & ", " & nudOut2.Text & " mm"
        sB2 = ""
        If cmbStd3.Text.Length > 0 Then
            sB2 &= cmbStd3.Text
        ElseIf cmbSel3.Text.Length > 0 Then
            sB2 &= cmbSel3.Text & " 1:" & txtSelT31.Text & " 2:" & txtSelT32.Text & " 3:" & txtSelT33.Text & IIf(txtSelT3T.Enabled, " T:" & txtSelT3T.Text, "") & ", " & Chr(34) & txtSelT3B.Text & Chr(34)
        End If
        If sB2.Length > 0 Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & lblNo3.Text & " " & sB2 & ", " & nudOut3.Text & " mm"
        sB2 = ""
        If cmbStd4.Text.Length > 0 Then
            sB2 &= cmbStd4.Text
        ElseIf cmbSel4.Text.Length > 0 Then
            sB2 &= cmbSel4.Text & " 1:" & txtSelT41.Text & " 2:" & txtSelT42.Text & " 3:" & txtSelT43.Text & IIf(txtSelT4T.Enabled, " T:" & txtSelT4T.Text, "") & ", " & Chr(34) & txtSelT4B.Text & Chr(34)
        End If
        If sB2.Length > 0 Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & lblNo4.Text & " " & sB2 & ", " & nudOut4.Text & " mm"
        sB2 = ""
        If cmbStd5.Text.Length > 0 Then
            sB2 &= cmbStd5.Text
        ElseIf cmbSel5.Text.Length > 0 Then
            sB2 &= cmbSel5.Text & " 1:" & txtSelT51.Text & " 2:" & txtSelT52.Text & " 3:" & txtSelT53.Text & IIf(txtSelT5T.Enabled, " T:" & txtSelT5T.Text, "") & ", " & Chr(34) & txtSelT5B.Text & Chr(34)
        End If
        If sB2.Length > 0 Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & lblNo5.Text & " " & sB2 & ", " & nudOut5.Text & " mm"
        sB2 = ""
        If cmbStd6.Text.Length > 0 Then
            sB2 &= cmbStd6.Text
        ElseIf cmbSel6.Text.Length > 0 Then
            sB2 &= cmbSel6.Text & " 1:" & txtSelT61.Text & " 2:" & txtSelT62.Text & " 3:" & txtSelT63.Text & IIf(txtSelT6T.Enabled, " T:" & txtSelT6T.Text, "") & ", " & Chr(34) & txtSelT6B.Text & Chr(34)
        End If
        If sB2.Length > 0 Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & lblNo6.Text & " " & sB2 & ", " & nudOut6.Text & " mm"
        sB2 = ""
        If cmbStd7.Text.Length > 0 Then
            sB2 &= cmbStd7.Text
        ElseIf cmbSel7.Text.Length > 0 Then
            sB2 &= cmbSel7.Text & " 1:" & txtSelT71.Text & " 2:" & txtSelT72.Text & " 3:" & txtSelT73.Text & IIf(txtSelT7T.Enabled, " T:" & txtSelT7T.Text, "") & ", " & Chr(34) & txtSelT7B.Text & Chr(34)
        End If
        If sB2.Length > 0 Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & lblNo7.Text & " " & sB2 & ", " & nudOut7.Text & " mm"
        sB2 = ""
        If cmbStd8.Text.Length > 0 Then
            sB2 &= cmbStd8.Text
        ElseIf cmbSel8.Text.Length > 0 Then
            sB2 &= cmbSel8.Text & " 1:" & txtSelT81.Text & " 2:" & txtSelT82.Text & " 3:" & txtSelT83.Text & IIf(txtSelT8T.Enabled, " T:" & txtSelT8T.Text, "") & ", " & Chr(34) & txtSelT8B.Text & Chr(34)
        End If
        If sB2.Length > 0 Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & lblNo8.Text & " " & sB2 & ", " & nudOut8.Text & " mm"
        sB2 = ""
        If cmbStd9.Text.Length > 0 Then
            sB2 &= cmbStd9.Text
        ElseIf cmbSel9.Text.Length > 0 Then
            sB2 &= cmbSel9.Text & " 1:" & txtSelT91.Text & " 2:" & txtSelT92.Text & " 3:" & txtSelT93.Text & IIf(txtSelT9T.Enabled, " T:" & txtSelT9T.Text, "") & ", " & Chr(34) & txtSelT9B.Text & Chr(34)
        End If
        If sB2.Length > 0 Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & lblNo9.Text & " " & sB2 & ", " & nudOut9.Text & " mm"
        sB2 = ""
        If cmbStd10.Text.Length > 0 Then
            sB2 &= cmbStd10.Text
        ElseIf cmbSel10.Text.Length > 0 Then
            sB2 &= cmbSel10.Text & " 1:" & txtSelT101.Text & " 2:" & txtSelT102.Text & " 3:" & txtSelT103.Text & IIf(txtSelT10T.Enabled, " T:" & txtSelT10T.Text, "") & ", " & Chr(34) & txtSelT10B.Text & Chr(34)
        End If
        If sB2.Length > 0 Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & lblNo10.Text & " " & sB2 & ", " & nudOut10.Text & " mm"
        ' The ten slot lines are written together under the output-definition tab caption.
        If sB1.Length > 0 Then ListAus(tabListOutDef.Text, sB1)
        ' StandardOutputColumns
        sB1 = ""
        ' ausgelagerte Kopfzeile schreiben
        ListAus(tabListOut.Text.Trim & " - " & RemoveCrLf(grpOutStdCol.Text), sB & "1: " & lblColLnr.Text & " " & nudColLnr.Text _
                & " mm, 2: " & lblColNam.Text & " " & nudColNam.Text _
                & " mm, 3: " & lblColIdI.Text & " " & nudColIdI.Text _
                & " mm, " & lblOutColSum1T.Text & " " & lblOutColSum1N.Text _
                & " mm" & IIf(chkNameVN.Checked AndAlso chkNameVN.Enabled, vbCrLf & sB & chkNameVN.Text.Replace(vbCrLf, " "), ""))
        ' OutputIndexSorting
        If chkNoSort.Checked Then
            ' With sorting switched off, only the no-sort caption is written, and the sort-field
            ' and elimination settings are left out.
            ListAus(tabListOut.Text.Trim & " - " & grpSrtIdx.Text, sB & chkNoSort.Text)
        Else
            ' All four priorities are always appended with a leading ", ", so the length test that
            ' follows always holds; Substring(2) removes the first separator.
            sB1 &= ", " & lblSrtPri1.Text & " " & cmbSrt1.Text
            sB1 &= ", " & lblSrtPri2.Text & " " & cmbSrt2.Text
            sB1 &= ", " & lblSrtPri3.Text & " " & cmbSrt3.Text
            sB1 &= ", " & lblSrtPri4.Text & " " & cmbSrt4.Text
            If sB1.Length > 0 Then ListAus(tabListOut.Text.Trim & " - " & grpSrtIdx.Text, sB & sB1.Substring(2))
            sB1 = ""
            ' The date and sort-field settings form their own block under a separate caption,
            ' built with the same leading-comma scheme.
            sB1 &= ", " & lblSortDate.Text & " " & cmbSortDate.Text
            sB1 &= ", " & lblSortSoFe.Text & " " & cmbSortSoFe.Text
            If sB1.Length > 0 Then ListAus(tabListOut.Text.Trim & " - " & grpSortFeld.Text, sB & sB1.Substring(2))
            sB1 = ""
            ' Only non-empty elimination texts are listed, each in quotes.
            If txtEliSoZeiNN.Text.Length > 0 Then sB1 &= ", " & lblEliSoZeiNN.Text & ": " & Chr(34) & txtEliSoZeiNN.Text & Chr(34)
            If txtEliSoZeiVN.Text.Length > 0 Then sB1 &= ", " & lblEliSoZeiVN.Text & ": " & Chr(34) & txtEliSoZeiVN.Text & Chr(34)
            If txtEliSoZeiSF.Text.Length > 0 Then sB1 &= ", " & lblEliSoZeiSF.Text & ": " & Chr(34) & txtEliSoZeiSF.Text & Chr(34)
            If sB1.Length > 0 Then ListAus(tabListOut.Text.Trim & " - " & RemoveCrLf(grpEliSoZei.Text), sB & sB1.Substring(2))
        End If
        ' Outputoptionen - generell
        sB1 = ""
        ' The title line appears only when a title is entered.
        If txtNameTitl.Text.Length > 0 Then sB1 = sB & lblNameTitl.Text & ": " & Chr(34) & txtNameTitl.Text & Chr(34)
        ' This line is always added, showing the left button's caption when it is checked and
        ' otherwise the right one's, so the general-options block below is never empty.
        sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & lblColLiRe.Text & ": " & IIf(rdbColLi.Checked, rdbColLi.Text, rdbColRe.Text)
        If cmbOutRedPx.Text.Length > 0 Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & lblOutRedPx.Text & ": " & cmbOutRedPx.Text
        If chkCsvList.Checked Then
            sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & chkCsvList.Text
            ' The CSV file name is added to the same line as the CSV caption, but only when it is
            ' non-empty.
            If txtCsvList.Text.Length > 0 Then sB1 &= " - " & RemoveCrLf(lblCsvList.Text) & ": " & Chr(34) & txtCsvList.Text & Chr(34)
        End If
        If chkLinCo.Checked Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & chkLinCo.Text
        If chkSupEmptCol.Checked Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & chkSupEmptCol.Text
        If chkSupEmptLin.Checked Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & chkSupEmptLin.Text
        If chkWidth100.Checked Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & chkWidth100.Text
        If chkPrepDate.Checked Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & chkPrepDate.Text
        ' The place-preparation line combines the checkbox caption, the chosen combo value and the
        ' trailing label text.
        If chkPrepPlac.Checked Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & chkPrepPlac.Text & " " & cmbPrepPlac.Text & lblPrepPlac.Text
        If chkTaufeErs.Checked Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & chkTaufeErs.Text
        If chkAddId.Checked Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & chkAddId.Text
        If chkCopyR.Checked Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & chkCopyR.Text
        If chkSetAus.Checked Then sB1 &= IIf(sB1.Length > 0, vbCrLf, "") & sB & chkSetAus.Text
        ' Because of the line added above, this block is always written.
        If sB1.Length > 0 Then ListAus(tabListOutOpt.Text.Trim & " - " & grpOutOpt.Text, sB1)
        ' The five asterisks close the settings report.
        oFiWl.WriteLine("*****")
        Finally
            ' The writer is closed even when a Substring or any other call above throws; the
            ' exception still propagates, so the status message below is then skipped.
            oFiWl.Close()
        End Try
        ' After a successful write, WriteTss receives the message lMb(84) with the list file name
        ' inserted by InsDat.
        WriteTss(InsDat(lMb(84), sListFile, "", "", ""))
    End Sub

End Class

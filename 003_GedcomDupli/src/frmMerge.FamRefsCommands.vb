' Handles the merge form's family-reference upkeep, its command buttons, the merge log and the
' writing of the merged GEDCOM file. Records are held in aBuffDat/aBuffIdx and in aIndiDat/aFamDat
' as single strings whose lines are joined by "¤". List boxes 1 and 2 show the two compared
' records, and the N boxes show the merged one. Reference edits change both the buffered strings
' and the visible list boxes, so the two stay in step. ReadWriteGedData streams the original file
' to the output and puts the in-memory INDI and FAM records in place of the original ones,
' counting lines through GedAus. The merge log is opened on first use by MergeLiOut via
' MergeLiKopf and closed by MergeLiFuss; boMergeFile is False only while it is open.
Imports System.IO
Partial Public Class frmMerge
  Inherits System.Windows.Forms.Form
  ''' <summary>
  ''' Looks for a line of lstFam2, after the record header, that starts with the pointer text
  ''' sPtrF(grp). That line goes to CheckAndCopy_Pointer with the last index of lstFamN as target
  ''' and "F" as record type, and boMoveHWC is True only during that call. A True result writes
  ''' status lMs(202). A False result, including when no line matches, marks the N and 2 buffers as
  ''' modified for both INDI and FAM and recolours both sides.
  ''' </summary>
  Private Function FamReferenzHwcMove(grp As Byte) As Boolean
    ' Verweise in SätzeN (Hochgestuft) überprüfen und ggf. auf Fam_2 3 (weiteren) verschieben
    ' da die Info aus FamN entnommen wird, entfallen die DaFa-Änderungen
    ' das HWC wird in beiden Listboxen in jedem Fall entfernt -> RemoveItemBlock
    '        In der Quellen-Listbox       wird das BASIS-Pointer verwendet
    'In der In der Quellen-Listbox mit dem Ziel-Pointer ersetzt
    ' der neue Pointer wird an einer definierten Stelle eingefügt
    Dim lSub As Integer
    Dim lBu As Integer
    Dim lSrc As Integer
    Dim sF As String = sPtrF(grp)
    FamReferenzHwcMove = False
    ' For group 0 the search goes on to further matching lines while CheckAndCopy_Pointer returns
    ' False; for any other group only the first matching line is tried.
    If grp = 0 Then
      ' Index 0 is the record's own header line, so the scan starts at 1.
      For lSrc = 1 To lstFam2.Items.Count - 1
        If lstFam2.Items(lSrc).ToString.StartsWith(sF) Then
          lBu = lstFamN.Items.Count - 1 'das HWC wird in der FamN-Listbox eingefügt
          boMoveHWC = True
          FamReferenzHwcMove = CheckAndCopy_Pointer(lBu, lSrc, "F")
          boMoveHWC = False
          If FamReferenzHwcMove Then Exit For
        End If
      Next
    Else
      For lSrc = 1 To lstFam2.Items.Count - 1
        If lstFam2.Items(lSrc).ToString.StartsWith(sF) Then
          lBu = lstFamN.Items.Count - 1
          boMoveHWC = True
          FamReferenzHwcMove = CheckAndCopy_Pointer(lBu, lSrc, "F")
          boMoveHWC = False
          Exit For
        End If
      Next
    End If
    If FamReferenzHwcMove Then
      WriteTss(lMs(202)) 'Verweisfehler
    Else
      BufferModify("N"c, "F"c) : BufferModify("2"c, "F"c)
      BufferModify("N"c, "I"c) : BufferModify("2"c, "I"c)
      SetColor_N_2("F"c)
      SetColor_N_2("I"c)
    End If
  End Function
  ''' <summary>
  ''' sId holds INDI record IDs joined by "¤". For each one, the block introduced by sTag is removed
  ''' from its buffered record. It is also removed from lstIndi2 when that record is shown there (ID
  ''' from item 0), and from lstIndiN when it is shown there (ID from lblIndiN1). An empty sId
  ''' changes nothing.
  ''' </summary>
  Private Sub FamReferenzDelete(sTag As String, sId As String)
    Dim lId As Integer
    Dim lPtr As Integer
    Dim lSub As Integer
    Dim saId() As String
    Dim sn1 As String = lblIndiN1.Text
    Dim sAdp As String = GetIdNo(lstIndi2.Items(0))
    Dim sHWC As String = GetIdNo(sTag)
    If sId.Length > 0 Then
      saId = sId.Split("¤"c)
      For lId = 0 To saId.Length - 1
        lPtr = BufferCheckAndAdd(saId(lId), "I"c)
        ' BufferCheckAndAdd returns -1 when the record has no buffer slot; the list boxes are
        ' still checked after that.
        If -1 < lPtr Then aBuffDat(lPtr) = RemoveItemBlock_Pointer(aBuffDat(lPtr), sTag)
        If sAdp = saId(lId) Then
          For lPtr = 1 To lstIndi2.Items.Count - 1
            ' Only the first line holding the pointer ID is removed, as a block sized from
            ' GetSubTags_Pointer_LiBo plus one; the loop then stops.
            If -1 < lstIndi2.Items(lPtr).ToString.IndexOf(sHWC) Then
              lSub = GetSubTags_Pointer_LiBo(lPtr, "I"c, "2"c)
              RemoveItemBlock(lSub + 1, lPtr, "I"c, "2"c)
              Exit For
            End If
          Next
        End If
        If sn1 = saId(lId) Then
          For lPtr = 1 To lstIndiN.Items.Count - 1
            If -1 < lstIndiN.Items(lPtr).ToString.IndexOf(sHWC) Then
              lSub = GetSubTags_Pointer_LiBo(lPtr, "I"c, "N"c)
              RemoveItemBlock(lSub + 1, lPtr, "I"c, "N"c)
              Exit For
            End If
          Next
        End If
      Next
    End If
  End Sub
  ''' <summary>
  ''' Rewrites references from family pointer sF2 to the merged family's pointer (the ID of lstFamN
  ''' item 0) in every INDI record listed in sId. Buffered strings get a plain text replace.
  ''' lstIndi2 and lstIndiN are changed line by line when they show one of those records, so every
  ''' matching line is changed, not just the first.
  ''' </summary>
  Private Sub FamReferenzMove(sF2 As String, sId As String)
    ' Verweise in zugeundeliegenden Daten anpassen / SätzeN (Hochgestuft) überprüfen und ggf. auf Fam_2 3 (weiteren) verschieben
    ' da die Info aus FamN entnommen wird, entfallen die DaFa-Änderungen
    Dim lId As Integer
    Dim lPtr As Integer
    Dim lSub As Integer
    Dim saId() As String
    Dim sn As String = lblIndiN1.Text
    Dim sa As String = GetIdNo(lstIndi2.Items(0))
    Dim sf As String = GetIdNo(lstFamN.Items(0))
    If sId.Length > 0 Then
      saId = sId.Split("¤"c)
      For lId = 0 To saId.Length - 1
        lPtr = BufferCheckAndAdd(saId(lId), "I"c)
        ' String.Replace changes every occurrence, e.g. with sF2 "@F12@" and sf "@F3@", "1 FAMS
        ' @F12@" becomes "1 FAMS @F3@".
        If -1 < lPtr Then aBuffDat(lPtr) = aBuffDat(lPtr).ToString.Replace(sF2, sf) 'mod-Tag wird nicht gesetzt da Info aus N kommt
        If sa = saId(lId) Then
          'Indi_2 enthält zusätzliche Zeilen deshalb einzeln abarbeiten
          For lPtr = 1 To lstIndi2.Items.Count - 1
            If -1 < lstIndi2.Items(lPtr).ToString.IndexOf(sF2) Then lstIndi2.Items(lPtr) = lstIndi2.Items(lPtr).ToString.Replace(sF2, sf)
          Next
        End If
        If sn = saId(lId) Then
          'IndiN enthält zusätzliche Zeilen deshalb einzeln abarbeiten
          For lPtr = 1 To lstIndiN.Items.Count - 1
            If -1 < lstIndiN.Items(lPtr).ToString.IndexOf(sF2) Then lstIndiN.Items(lPtr) = lstIndiN.Items(lPtr).ToString.Replace(sF2, sf)
          Next
        End If
      Next
    End If
  End Sub
  ''' <summary>
  ''' Copies the merged record, INDI or FAM according to boProcI, into the editor dialog one list
  ''' line per text line, in a fixed-width font sized like lstIndi1.
  ''' </summary>
  Private Sub CmdEditNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditNeu.Click
    Dim sDat As String = ""
    Dim idx As Integer
    Dim sa() As String
    WriteTss("")
    Medit.rtfEdit.Text = ""
    Medit.rtfEdit.Font = New Font("Courier New", lstIndi1.Font.Size)
    If boProcI Then
      For idx = 0 To lstIndiN.Items.Count - 1
        Medit.rtfEdit.AppendText(lstIndiN.Items(idx) & vbCrLf)
      Next
      Medit.lblEditId.Text = lblIndiN1.Text
    Else
      For idx = 0 To lstFamN.Items.Count - 1
        Medit.rtfEdit.AppendText(lstFamN.Items(idx) & vbCrLf)
      Next
      Medit.lblEditId.Text = lblFamN1.Text
    End If
    Select Case Medit.ShowDialog
      Case Windows.Forms.DialogResult.OK
        ' On OK the text is split at line feeds, and only lines matching "# *" are kept: one
        ' digit, a space, then anything. For example, "1 NAME Anna" is kept, while "NAME Anna" and
        ' "" are dropped.
        sa = Medit.rtfEdit.Text.Replace(vbLf, "¤").Split("¤"c)
        For idx = 0 To sa.Length - 1
          If sa(idx) Like "# *" Then
            sDat &= sa(idx) & "¤"
          End If
        Next
        If boProcI Then
          ' Kept lines are rejoined with "¤", the trailing separator is trimmed, and the record is
          ' re-sorted before it is shown.
          sDat = Ged.SortGedDataI(sDat.TrimEnd("¤"c))
        Else
          sDat = Ged.SortGedDataF(sDat.TrimEnd("¤"c))
        End If
        ' After the loop idx equals sa.Length, and that value is what FillListBox_N receives.
        FillListBox_N(sDat, idx, IIf(boProcI, "I"c, "F"c))
        BufferModify("N"c, IIf(boProcI, "I"c, "F"c))
        WriteTss(lMs(148))
        StateRecChange()
    End Select
    ' The editor text is cleared whatever the dialog result.
    Medit.rtfEdit.Text = ""
  End Sub
  Private Sub CmdSaveRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveRec.Click
    ' The record is saved only while boSaveRec is set.
    If boSaveRec Then BufferSave()
  End Sub
  Private Sub CmdEditGed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditGed.Click
    EditFile(sGedFiNaN, sGedTxtEdit, lMb(5), lMb(6))
  End Sub
  Private Sub CmdSaveFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveFile.Click
    ' BufferCheckSave runs first so pending record changes are handled before the file flag is
    ' tested.
    BufferCheckSave()
    If boSaveFile Then
      ' Writes the whole merged GEDCOM to sGedFiNaN and resets the highlight colours. The
      ' temp-copy button is enabled only when iTempGed is positive, and boSaveFile is cleared so a
      ' second click writes nothing.
      ReadWriteGedData(sGedFiNaN, True)
      cmdSaveFile.ForeColor = SystemColors.ControlText
      cmdReturn.ForeColor = SystemColors.ControlText
      lblGedNew.ForeColor = Color.Green
      cmdGedTmp.Enabled = iTempGed > 0
      cmdEditGed.Enabled = True
      boSaveFile = False
    End If
  End Sub
  Private Sub CmdGedTmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGedTmp.Click
    '### Wenn schon Dateien abgespeichert bitte die letzte laden ###
    If File.Exists(sGedFiNaN) Then
      GetTempMergeFiNa()
      If iTempGed > 0 Then
        ' File.Copy without the overwrite flag throws when the target exists, so an older copy is
        ' deleted first.
        If File.Exists(sGedFiNaT) Then File.Delete(sGedFiNaT)
        File.Copy(sGedFiNaN, sGedFiNaT)
        WriteTss(InsDat(lMs(153), sGedFiNaT))
      End If
    End If
  End Sub
  Private Sub CmdReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReturn.Click
    ' im FrmMerge wird der Status ermittelt und an FrmGedDup weitergegeben
    ' als nächstes werden die ggf. erstellten merge-log Einträge abgeschlossen
    'FrmGedDup liest bei Bedarf die Daten neu ein
    BufferCheckSave() ' Wenn noch etwas gespeichert werden muß
    ' There are three outcomes for the GedDup status line. Either the file is written and both
    ' line counts are reported, or lMs(151) is shown when boSaveMerge is set, or lMs(152) is
    ' appended unless the text already ends with it, so repeated returns do not stack it.
    If boSaveFile Then
      ReadWriteGedData(sGedFiNaN, True) ' wieder in die temp-Datei zurück schreiben
      My.Forms.GedDup.WriteTss("Merge:" & InsDat(lMs(150), iCntGed, iCntGedN, , ))
    ElseIf boSaveMerge Then
      My.Forms.GedDup.WriteTss(lMs(151)) 'Es gibt nichts zum Speichern
    Else
      If Not My.Forms.GedDup.tssLabel.Text.EndsWith(lMs(152)) Then My.Forms.GedDup.WriteTss(My.Forms.GedDup.tssLabel.Text & lMs(152))
    End If
    ' boMergeFile is False only while the merge log is open, so the footer is written only for a
    ' log that was started.
    If Not boMergeFile Then MergeLiFuss()
    Me.Close()
  End Sub
  Private Sub CmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
    ' Any answer other than No closes the form without writing the GEDCOM file; the status
    ' handling is that of CmdReturn_Click minus its save branch.
    Dim iResult As DialogResult = MessageBox.Show(lMs(210), lMs(157), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
    If Not iResult = Windows.Forms.DialogResult.No Then
      If boSaveMerge Then
        My.Forms.GedDup.WriteTss(lMs(151)) 'Es gibt nichts zum Speichern
      ElseIf Not My.Forms.GedDup.tssLabel.Text.EndsWith(lMs(152)) Then
        My.Forms.GedDup.WriteTss(My.Forms.GedDup.tssLabel.Text & lMs(152))
      End If
      If Not boMergeFile Then MergeLiFuss()
      Me.Close()
    End If
  End Sub
  ''' <summary>
  ''' Writes one buffered entry to the merge log: i indexes aBuffDat, and aBuffIdx(i) gives the
  ''' position of the original text in aIndiDat or aFamDat, chosen by cIF.
  ''' </summary>
  Private Sub MergeLiOut(i As Integer, cIF As Char, ByRef bo1st As Boolean)
    '### ausgabe der Daten ###
    Dim sArr As New ArrayList
    ' The log is opened and gets its header on first use.
    If boMergeFile Then MergeLiKopf()
    ' bo1st is ByRef, so the caller's flag is cleared and the separator naming the target
    ' duplicate is written once per run of calls. PadRight fills with asterisks up to 35
    ' characters, e.g. a 20-character text gets 15 asterisks.
    If bo1st Then
      oFiMer.WriteLine("")
      oFiMer.WriteLine((lMs(34) & txtZielDup.Text & " ").PadRight(35, "*"c))
      bo1st = False
    End If
    ' Unchecked, the original record and the new buffer state are each written as one "¤"-joined
    ' line, with lMs(198) in place of an empty buffer string. Checked, both are split by
    ' MergeLiOutPrep into one line per level-1 block.
    If Not Mopt.chkMergeLiOut.Checked Then
      If cIF = "I"c Then
        oFiMer.WriteLine(lMs(199) & aIndiDat(aBuffIdx(i)))
      Else
        oFiMer.WriteLine(lMs(199) & aFamDat(aBuffIdx(i)))
      End If
      oFiMer.WriteLine(lMs(200) & IIf(aBuffDat(i) <> "", aBuffDat(i), lMs(198)))
    Else
      'PUR
      ' aber erst die felder passend formatieren und dann den Satz und SubSätze einrücken
      'Formatieren\Einrücken der felder vom Buffer erledigt die Funktion PrepListBox_1_2
      If cIF = "I"c Then
        MergeLiOutPrep(aIndiDat(aBuffIdx(i)), sArr)
      Else
        MergeLiOutPrep(aFamDat(aBuffIdx(i)), sArr)
      End If
      oFiMer.WriteLine("")
      oFiMer.WriteLine(lMs(199))
      For j = 0 To sArr.Count - 1
        oFiMer.WriteLine(sArr(j))
      Next
      If aBuffDat(i) <> "" Then
        oFiMer.WriteLine(lMs(200))
        MergeLiOutPrep(aBuffDat(i), sArr)
        For j = 0 To sArr.Count - 1
          oFiMer.WriteLine(sArr(j))
        Next
      Else
        oFiMer.WriteLine(lMs(200) & lMs(198))
      End If
    End If
  End Sub
  Private Sub MergeLiOutPrep(sDat As String, ByRef sArr As ArrayList)
    ' Déklassierte Daten als array zurückgeben
    Dim i As Integer = sDat.IndexOf("¤1")
    sArr.Clear()
    Do Until i = -1
      sArr.Add(sDat.Substring(0, i))
      ' Skipping to i + 1 drops only the separator, so the next chunk starts with the level digit.
      sDat = sDat.Substring(i + 1)
      i = sDat.IndexOf("¤1")
    Loop
    sArr.Add(sDat.TrimEnd("¤"c))
  End Sub
  ''' <summary>
  ''' Opens sMergeFile in the encoding chosen by boGedUtf8(0) with AutoFlush on, so each log line
  ''' reaches the file as it is written.
  ''' </summary>
  Private Sub MergeLiKopf()
    '### Header Merge.log erstellen
    Try
      oFiMer = FileOpen4Write(sMergeFile, boGedUtf8(0))
      oFiMer.AutoFlush = True
      boMergeFile = False
      cmdMergeLog.Enabled = True
    Catch ex As Exception
      boMergeFile = True
      MessageBox.Show(InsDat(lMb(6), "MergeLiKopf", sMergeFile) & ex.Message & lMb(7), lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Hand)
      End
    End Try
    ' The header holds the title and a timestamp, then the source file from the GedDup form, then
    ' the merged output file.
    oFiMer.WriteLine(lMs(18))
    oFiMer.WriteLine("")
    oFiMer.WriteLine(InsDat(lMs(196), Now))
    oFiMer.WriteLine("")
    oFiMer.WriteLine(lMs(199) & My.Forms.GedDup.txtGed1.Text)
    oFiMer.WriteLine(lMs(200) & sGedFiNaN)
  End Sub
  Public Sub MergeLiFuss()
    ' Writes the footer with a timestamp and closes the log. Any exception, e.g. when no log was
    ' opened, is swallowed, and boMergeFile then stays unchanged.
    Try
      oFiMer.WriteLine("")
      oFiMer.WriteLine(lMs(137))
      oFiMer.WriteLine(InsDat(lMs(197), Now))
      oFiMer.Close()
      boMergeFile = True
    Catch ex As Exception
    End Try
  End Sub
  Private Sub ReadWriteGedData(sFiNaOut As String, boMod As Boolean)
    'a        Einlesen der Originalen Gedcom-Datei in sFiNaIn
    'b        Ausgabe in die modifizierte Datei sFiNaOut (inkl. Header und Vorlauf)
    '         evtl. Sortieren der Tags und mod-Tag entfernen
    Dim sa As String
    Dim cGroup As Char
    Dim boVo As Boolean = True 'Vorlauf vor 0 INDI\FAM
    Dim aHeaderRows As New ArrayList
    oFiR = FileOpen4Read(sGedFiNaO, boGedUtf8(0))
    oFiW = FileOpen4Write(sFiNaOut, boGedUtf8(0))
    aHeaderRows.Clear()
    iCntGedN = 0
    'UTF-8 fehlt in vielen Dateien, sollte aber gegebenenfalls geprüft werden
    'Start Einlesen Gedcom-Daten
    sa = oFiR.ReadLine.TrimStart()
    cGroup = "H"c
    GedAus(sa)
    sa = oFiR.ReadLine
    iCntGed = 1
    Do Until sa Is Nothing
      sa = sa.TrimStart()
      iCntGed += 1
      ' Blank lines are not written.
      If sa.Length > 0 Then
        '### Status der Daten bestimmen ###
        If sa.StartsWith("0") Then
          ' The first level-0 line after the header ends group H. The header rows collected so
          ' far, plus the program and source lines from HeaderAddInfoA, are then written once,
          ' before that line is handled.
          If cGroup = "H" Then
            HeaderAddInfoA(aHeaderRows, InsDat(lMb(51), TextBreak(My.Forms.GedDup.Text, "  - ").Insert(TextBreak(My.Forms.GedDup.Text, "  - ").IndexOf("  - "), " V 5.1.3"), , , ), _
                           InsDat(lMb(52), sGedFiNaO, My.Forms.GedDup.cmbGdsdDatei.Text))  'VERSION, CHARSET
            For i = 0 To aHeaderRows.Count - 1
              GedAus(aHeaderRows(i))
            Next
          End If
          '### Wenn INDI oder FAM verlassen alle Daten wegschreiben ###
          If sa Like "0 @*@ INDI*" Then
            cGroup = "I"c
            ' At the first INDI or FAM record, all in-memory records are written, persons before
            ' families. boVo limits this to once, and no original INDI or FAM line is ever copied.
            If boVo Then
              WriteIndiFam()
              boVo = False
            End If
          ElseIf sa Like "0 @*@ FAM*" Then
            cGroup = "F"c
            If boVo Then
              WriteIndiFam()
              boVo = False
            End If
          Else
            ' Any other level-0 record, such as the trailer, is copied together with its
            ' sub-lines.
            cGroup = "X"c
            GedAus(sa)
          End If
        Else
          Select Case cGroup
            ' INDI and FAM sub-lines are skipped because their content comes from aIndiDat and
            ' aFamDat; header sub-lines are held back until the header ends.
            Case "F"c
            Case "I"c
            Case "H"c
              aHeaderRows.Add(sa)
            Case Else
              GedAus(sa)
          End Select
        End If
      End If
      sa = oFiR.ReadLine
    Loop
    WriteTss(InsDat(lMs(150), iCntGed, iCntGedN))
    ' boMod sets boSaveMerge, which the status logic of CmdReturn_Click and CmdCancel_Click reads.
    If boMod Then boSaveMerge = True
    oFiR.Close()
    oFiW.Close()
  End Sub
  Private Sub GedAus(sTxt As String)
    ' Every output line passes through here, so iCntGedN matches the number of lines written.
    oFiW.WriteLine(sTxt)
    iCntGedN += 1
  End Sub
  ''' <summary>
  ''' Each non-empty entry of aIndiDat, then of aFamDat, has its trailing "¤" trimmed and is split
  ''' and written line by line; empty entries produce no output.
  ''' </summary>
  Private Sub WriteIndiFam()
    Dim i As Integer
    Dim l As Integer
    Dim sa() As String
    If aIndiDat.Count > 0 Then
      For i = 0 To aIndiDat.Count - 1
        If aIndiDat(i) <> "" Then
          sa = aIndiDat(i).ToString.TrimEnd("¤"c).Split("¤"c)
          For l = 0 To sa.Length - 1
            GedAus(sa(l))
          Next
        End If
      Next
    End If
    If aFamDat.Count > 0 Then
      For i = 0 To aFamDat.Count - 1
        If aFamDat(i) <> "" Then
          sa = aFamDat(i).ToString.TrimEnd("¤"c).Split("¤"c)
          For l = 0 To sa.Length - 1
            GedAus(sa(l))
          Next
        End If
      Next
    End If
  End Sub
  ''' <summary>
  ''' Empties all six list boxes and both family combos, then posts status lMs(164).
  ''' </summary>
  Private Sub ClearListBox_1N2()
    lstIndi1.Items.Clear()
    lstIndi2.Items.Clear()
    lstIndiN.Items.Clear()
    lstFam1.Items.Clear()
    lstFam2.Items.Clear()
    lstFamN.Items.Clear()
    cmbFam1.Items.Clear()
    cmbFam2.Items.Clear()
    cmbFam1.Text = ""
    cmbFam2.Text = ""
    WriteTss(lMs(164))
  End Sub
  ''' <summary>
  ''' Fills the compare boxes from the buffer: the two person records for cIF "I", and the families
  ''' picked in cmbFam1 and cmbFam2 for "F" or when boPrepFam is set. An empty buffer clears
  ''' everything instead.
  ''' </summary>
  Private Sub FillListBox_1_2(cIF As Char, Optional boPrepFam As Boolean = False)
    Dim i As Integer
    If aBuffDat.Count = 0 Then
      ClearListBox_1N2()
    Else
      '### welche Seite? ###
      If cIF = "I"c Then  '##### INDI #####
        lstIndi1.BeginUpdate()
        lstIndi2.BeginUpdate()
        lstIndi1.Items.Clear()
        lstIndi2.Items.Clear()
        If boPrepFam Then
          cmbFam1.Items.Clear()
          cmbFam2.Items.Clear()
          cmbFam1.Text = ""
          cmbFam2.Text = ""
        End If
        ' aBuffDat(0) goes to side 1 and aBuffDat(1) to side 2, swapped when boSwitch is set.
        i = IIf(boSwitch, 1, 0)
        PrepListBox_1_2(aBuffDat(i).TrimEnd("¤").Split("¤"), boPrepFam, "I"c, 1)
        i = IIf(boSwitch, 0, 1)
        PrepListBox_1_2(aBuffDat(i).TrimEnd("¤").Split("¤"), boPrepFam, "I"c, 2)
        ' iShow counts from zero, the shown number from one.
        txtZielDup.Text = iShow + 1
        lstIndi1.EndUpdate()
        lstIndi2.EndUpdate()
        aColI2.Clear()
        For i = 0 To lstIndi2.Items.Count - 1
          If i = 0 OrElse lstIndi2.Items(i).ToString.StartsWith("  ") Then
            aColI2.Add(4) 'nur HWC
          Else
            aColI2.Add(0)
          End If
        Next
        ' The combos were cleared before the records were prepared; a first entry is selected only
        ' if they hold items now, which decides what the family part below shows.
        If boPrepFam Then
          If cmbFam1.Items.Count > 0 Then cmbFam1.SelectedIndex = 0
          If cmbFam2.Items.Count > 0 Then cmbFam2.SelectedIndex = 0
        End If
      End If
      If cIF = "F"c OrElse boPrepFam Then '##### FAM #####
        lstFam1.BeginUpdate()
        lstFam2.BeginUpdate()
        lstFam1.Items.Clear()
        lstFam2.Items.Clear()
        ' A family is found, or added to the buffer, by its combo text; -1 leaves that side empty.
        If cmbFam1.SelectedIndex > -1 Then
          i = BufferCheckAndAdd(cmbFam1.Text, "F"c)
          If Not -1 = i Then
            PrepListBox_1_2(aBuffDat(i).TrimEnd("¤").Split("¤"), False, "F"c, 1)
          End If
        End If
        lstFam1.EndUpdate()
        ' With no family on side 1, the merged family list is emptied too.
        If lstFam1.Items.Count = 0 Then
          lstFamN.Items.Clear()
        End If
        If cmbFam2.SelectedIndex > -1 Then
          i = BufferCheckAndAdd(cmbFam2.Text, "F"c)
          If Not -1 = i Then
            PrepListBox_1_2(aBuffDat(i).TrimEnd("¤").Split("¤"), False, "F"c, 2)
          End If
        End If
        lstFam2.EndUpdate()
        aColF2.Clear()
        For i = 0 To lstFam2.Items.Count - 1
          'alle sätze bis auf den 1. sind mit aColI1 gefärbt
          If i = 0 Then
            aColF2.Add(4) 'Hwc/verlassen
          Else
            aColF2.Add(0) 'schreiben
          End If
        Next
        ' When preparing families and only side 2 holds a family with lines beyond its header, the
        ' N and 2 family colours are set.
        If boPrepFam AndAlso lstFam1.Items.Count = 0 AndAlso 1 < lstFam2.Items.Count Then
          SetColor_N_2("F"c)
        End If
      End If
    End If
  End Sub
  ''' <summary>
  ''' Rebuilds the compare boxes from their own current lines rather than from the buffer, with the
  ''' same colour arrays and combo handling as FillListBox_1_2.
  ''' </summary>
  Private Sub ModListBox_1_2(cIF As Char, Optional boPrepFam As Boolean = False)
    Dim i As Integer
    Dim al1 As New ArrayList
    Dim al2 As New ArrayList
    Dim al3 As New ArrayList
    Dim al4 As New ArrayList
    ' Family lines are captured before the INDI part runs, because with boPrepFam that part clears
    ' and reselects the family combos.
    If cIF = "F"c OrElse boPrepFam Then
      GetListBoxData_X(lstFam1, al3)
      GetListBoxData_X(lstFam2, al4)
    End If
    If cIF = "I"c Then
      '##### INDI 1 (oben) #####
      GetListBoxData_X(lstIndi1, al1)
      GetListBoxData_X(lstIndi2, al2)
      lstIndi1.BeginUpdate()
      lstIndi2.BeginUpdate()
      lstIndi1.Items.Clear()
      lstIndi2.Items.Clear()
      If boPrepFam Then
        cmbFam1.Items.Clear()
        cmbFam2.Items.Clear()
        cmbFam1.Text = ""
        cmbFam2.Text = ""
      End If
      PrepListBox_1_2(ConvAL2SA(al1), boPrepFam, "I"c, 1)
      PrepListBox_1_2(ConvAL2SA(al2), boPrepFam, "I"c, 2)
      lstIndi1.EndUpdate()
      lstIndi2.EndUpdate()
      '### Array mit Farben aktualisieren ###
      aColI2.Clear()
      For i = 0 To lstIndi2.Items.Count - 1
        'alle sätze bis auf den 1. sind mit aColI1 gefärbt
        If i = 0 OrElse lstIndi2.Items(i).ToString.StartsWith("  ") Then
          aColI2.Add(4) 'nur HWC
        Else
          aColI2.Add(0) 'Default
        End If
      Next
      If boPrepFam Then
        If cmbFam1.Items.Count > 0 Then cmbFam1.SelectedIndex = 0
        If cmbFam2.Items.Count > 0 Then cmbFam2.SelectedIndex = 0
      End If
    End If
    If cIF = "F"c OrElse boPrepFam Then
      '##### FAM 1 #####
      lstFam1.BeginUpdate()
      lstFam2.BeginUpdate()
      lstFam1.Items.Clear()
      lstFam2.Items.Clear()
      If cmbFam1.SelectedIndex > -1 Then
        i = BufferCheckAndAdd(cmbFam1.Text, "F"c)
        ' The buffer index only decides whether a side is filled; the lines shown come from the
        ' captured al3 and al4.
        If Not -1 = i Then PrepListBox_1_2(ConvAL2SA(al3), False, "F"c, 1)
      End If
      lstFam1.EndUpdate()
      '### FAM 2 ###
      If cmbFam2.SelectedIndex > -1 Then
        i = BufferCheckAndAdd(cmbFam2.Text, "F"c)
        If Not -1 = i Then PrepListBox_1_2(ConvAL2SA(al4), False, "F"c, 2)
      End If
      lstFam2.EndUpdate()
      '### Array mit Farben aktualisieren ###
      aColF2.Clear()
      For i = 0 To lstFam2.Items.Count - 1
        'alle sätze bis auf den 1. sind mit aColI1 gefärbt
        If i = 0 Then
          aColF2.Add(4) 'Hwc/verlassen
        Else
          aColF2.Add(0) 'schreiben
        End If
      Next
    End If
  End Sub
End Class

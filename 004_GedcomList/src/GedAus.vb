' Builds an HTML table from the filtered persons held in the shared GEDCOM arrays, and can also
' write a semicolon-separated CSV file. AusGedListe is the entry point. Prep_Liste fills the sort
' table sSortO from iFndI, sDaI and sOutIF and sorts it. SuppEmptyCols can then zero the width of
' any column that no listed person fills, and Aus_Liste writes the rows in sSortO order. The HTML
' writer oFiOut is opened in Kopfzeilen and closed in Fusszeilen, so every HTML write must fall
' between those two calls; Aus_CsvFile uses a writer of its own afterwards.
Imports System.IO
Imports System.Net
Imports System.Text
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports GedcomList.GedList

Public Class GedAus
''' <summary>
''' sCsvFiNa is the HTML output name with ".html" swapped for ".csv"; it is later appended to
''' sOutPath.
''' </summary>
Private oFiOut As StreamWriter, sCsvFiNa As String                      ' File-Handle
''' <summary>
''' Index i matches output column i of sOutIF and is set by Check4Date from cmbStd1 to cmbStd10.
''' </summary>
Private boOutDate(9) As Boolean                                         ' Ausgabe ist ein Date
Private boOutPlac(9) As Boolean                                         ' Ausgabe ist ein PLAC
''' <summary>
''' iColWi slot 0 is the running number, slots 1 and 2 are the record number columns from sDaI(27)
''' and sDaI(26), and slot iO+3 is output column iO; a width of 0 hides the column in both HTML and
''' CSV. sLzT closes the width-setting cells with a tiny span so they keep their width.
''' </summary>
Private iColWi(10) As Integer, sLzT As String = "<span class=""lzt"">&nbsp;</span></td>", sLsp As String = "<td>&nbsp;</td>", sDat9 As String = "9999.99.99"
''' <summary>
''' Background colour for every second data row when chkLinCo is checked.
''' </summary>
Private sTrColO As String = "<tr bgcolor=""whitesmoke"">"
Private sTrCol As String, boLinCo As Boolean                            ' Akt. Zeilen-Hintergrundfarbe
Private sBorder As String = ""
''' <summary>
''' In sSortO, row 0 holds the person index, rows 1 and 2 surname and first name, row 3 the date key
''' and row 4 the chosen sort column, with one column per listed person. bSoI names which of these
''' rows act as the 1st to 4th sort keys.
''' </summary>
Private sSortO(4, 0) As String, bSoI(3) As Integer
Private boSrtDat4 As Boolean
''' <summary>
''' Positions in cmbStd1..10 that stand for date columns; position 0 means a free tag typed into the
''' matching text box.
''' </summary>
Private bIdxOutDate() As Integer = {18, 19, 20}                         ' Index der Date-Spalten (s. a. sStdNam())
Private bIdxOutPlac() As Integer = {12, 13, 14}                         ' Index der Plac-Spalten (s. a. sStdNam())
''' <summary>
''' Largest number of comma-separated place parts that BuildPlac keeps, read from cmbPrepPlac.
''' </summary>
Private iPlacKomma As Integer
''' <summary>
''' Group 0 is used for first names, group 1 for surnames and group 2 for the sort column. Each
''' string is a set of single characters to delete, and iEliSpChar holds its length.
''' </summary>
Private sEliSpChar(2) As String, iEliSpChar(2) As Integer
''' <summary>
''' Index of the last listed person, that is the count minus one; it is -1 when nothing was found.
''' </summary>
Private iP As Integer
Private Const cErsC As Char = "_"
Private Const sBr As String = "<br>"
''' <summary>
''' Marker inside stored values that stands for a line break; HtmlText turns it into sBr, and the
''' CSV writer turns it into a replacement text.
''' </summary>
Private Const sBr0 As Char = "¤"                                        ' Replaces sBr
Private boSrtOut As Boolean                                             ' Sortieren ja/nein
'
Public Sub AusGedListe()                                        ' Erzeugt Listen aus "sGedOutI"
'
Try
' A writer left open by an earlier run is closed first; the empty Catch also covers the case where
' no writer exists yet.
oFiOut.Close()                                              ' Falls geöffnet
Catch ex As Exception

End Try
' Missing header names become "" so that the later Length tests on sOutNam do not fail.
For i As Integer = 0 To sOutNam.Length - 1
If sOutNam(i) Is Nothing Then sOutNam(i) = ""
Next
' The widths are copied, so suppressing empty columns leaves the widths stored in GedList
' untouched.
iColWi = GedList.iColWi.Clone
iP = iAnzI - 1                                                  ' Anzahl FamInd
' Nothing is written when no person was found.
If iP >= 0 Then
boSrtOut = Not GedList.chkNoSort.Checked
boSrtDat4 = GedList.cmbSrt4.SelectedIndex > 0
' HTML-File
sCsvFiNa = sOutFiNa.Replace(".html", ".csv")
' Prep_Liste must run before SuppEmptyCols, because that method walks the person indexes stored in
' sSortO row 0.
Prep_Liste()
If GedList.chkSupEmptCol.Checked Then SuppEmptyCols()       ' Create lsit of emty Columns and set iColWi(x)=0
Aus_Liste()
'
End If
End Sub
'
Private Sub Check4Date()
' If the Output column, selected by cmbStdx is a DATE column
' Then return true
boOutDate(0) = (GedList.cmbStd1.SelectedIndex = 0 AndAlso GedList.txtSelT12.Text = "DATE") OrElse Array.IndexOf(bIdxOutDate, GedList.cmbStd1.SelectedIndex) >= 0
' Every line applies the same rule: a column is a date if its combo is at position 0 and the tag
' text is exactly "DATE", or if the combo position is in bIdxOutDate. For example, position 19
' gives True whatever the tag text says.
boOutDate(1) = (GedList.cmbStd2.SelectedIndex = 0 AndAlso GedList.txtSelT22.Text = "DATE") OrElse Array.IndexOf(bIdxOutDate, GedList.cmbStd2.SelectedIndex) >= 0
boOutDate(2) = (GedList.cmbStd3.SelectedIndex = 0 AndAlso GedList.txtSelT32.Text = "DATE") OrElse Array.IndexOf(bIdxOutDate, GedList.cmbStd3.SelectedIndex) >= 0
boOutDate(3) = (GedList.cmbStd4.SelectedIndex = 0 AndAlso GedList.txtSelT42.Text = "DATE") OrElse Array.IndexOf(bIdxOutDate, GedList.cmbStd4.SelectedIndex) >= 0
boOutDate(4) = (GedList.cmbStd5.SelectedIndex = 0 AndAlso GedList.txtSelT52.Text = "DATE") OrElse Array.IndexOf(bIdxOutDate, GedList.cmbStd5.SelectedIndex) >= 0
boOutDate(5) = (GedList.cmbStd6.SelectedIndex = 0 AndAlso GedList.txtSelT62.Text = "DATE") OrElse Array.IndexOf(bIdxOutDate, GedList.cmbStd6.SelectedIndex) >= 0
boOutDate(6) = (GedList.cmbStd7.SelectedIndex = 0 AndAlso GedList.txtSelT72.Text = "DATE") OrElse Array.IndexOf(bIdxOutDate, GedList.cmbStd7.SelectedIndex) >= 0
boOutDate(7) = (GedList.cmbStd8.SelectedIndex = 0 AndAlso GedList.txtSelT82.Text = "DATE") OrElse Array.IndexOf(bIdxOutDate, GedList.cmbStd8.SelectedIndex) >= 0
boOutDate(8) = (GedList.cmbStd9.SelectedIndex = 0 AndAlso GedList.txtSelT92.Text = "DATE") OrElse Array.IndexOf(bIdxOutDate, GedList.cmbStd9.SelectedIndex) >= 0
boOutDate(9) = (GedList.cmbStd10.SelectedIndex = 0 AndAlso GedList.txtSelT102.Text = "DATE") OrElse Array.IndexOf(bIdxOutDate, GedList.cmbStd10.SelectedIndex) >= 0
End Sub
'
Private Sub Check4Plac()
' If the Output column, selected by cmbStdx is a PLAC column
' Then return true
boOutPlac(0) = (GedList.cmbStd1.SelectedIndex = 0 AndAlso GedList.txtSelT12.Text = "PLAC") OrElse Array.IndexOf(bIdxOutPlac, GedList.cmbStd1.SelectedIndex) >= 0
' Same rule as for dates, but with the tag "PLAC" and the positions in bIdxOutPlac.
boOutPlac(1) = (GedList.cmbStd2.SelectedIndex = 0 AndAlso GedList.txtSelT22.Text = "PLAC") OrElse Array.IndexOf(bIdxOutPlac, GedList.cmbStd2.SelectedIndex) >= 0
boOutPlac(2) = (GedList.cmbStd3.SelectedIndex = 0 AndAlso GedList.txtSelT32.Text = "PLAC") OrElse Array.IndexOf(bIdxOutPlac, GedList.cmbStd3.SelectedIndex) >= 0
boOutPlac(3) = (GedList.cmbStd4.SelectedIndex = 0 AndAlso GedList.txtSelT42.Text = "PLAC") OrElse Array.IndexOf(bIdxOutPlac, GedList.cmbStd4.SelectedIndex) >= 0
boOutPlac(4) = (GedList.cmbStd5.SelectedIndex = 0 AndAlso GedList.txtSelT52.Text = "PLAC") OrElse Array.IndexOf(bIdxOutPlac, GedList.cmbStd5.SelectedIndex) >= 0
boOutPlac(5) = (GedList.cmbStd6.SelectedIndex = 0 AndAlso GedList.txtSelT62.Text = "PLAC") OrElse Array.IndexOf(bIdxOutPlac, GedList.cmbStd6.SelectedIndex) >= 0
boOutPlac(6) = (GedList.cmbStd7.SelectedIndex = 0 AndAlso GedList.txtSelT72.Text = "PLAC") OrElse Array.IndexOf(bIdxOutPlac, GedList.cmbStd7.SelectedIndex) >= 0
boOutPlac(7) = (GedList.cmbStd8.SelectedIndex = 0 AndAlso GedList.txtSelT82.Text = "PLAC") OrElse Array.IndexOf(bIdxOutPlac, GedList.cmbStd8.SelectedIndex) >= 0
boOutPlac(8) = (GedList.cmbStd9.SelectedIndex = 0 AndAlso GedList.txtSelT92.Text = "PLAC") OrElse Array.IndexOf(bIdxOutPlac, GedList.cmbStd9.SelectedIndex) >= 0
boOutPlac(9) = (GedList.cmbStd10.SelectedIndex = 0 AndAlso GedList.txtSelT102.Text = "PLAC") OrElse Array.IndexOf(bIdxOutPlac, GedList.cmbStd10.SelectedIndex) >= 0
End Sub
'
Private Sub SuppEmptyCols()                     ' Create list of emty Columns and set iColWi(x)=0
Dim idxOut As Integer
Dim ix As Integer, iC As Integer, iO As Integer
Dim ia(GedList.iOutIdxMax) As Integer
' ia(iO) counts how many listed persons have a non-empty value in output column iO.
For iO = 0 To GedList.iOutIdxMax
ia(iO) = 0
Next
' Only persons in the list are counted, because the person index is taken from sSortO row 0.
For ix = 0 To iP
idxOut = sSortO(0, ix)                                          ' get index to sGedOutI
For iO = 0 To GedList.iOutIdxMax
If sOutIF(iO, idxOut) <> "" Then ia(iO) += 1
Next
Next
For iO = 0 To GedList.iOutIdxMax
' Output column iO uses width slot iO+3. If column 2 is empty for everyone, iColWi(5) becomes 0,
' and both Aus_Liste and Aus_CsvFile skip that column.
If ia(iO) = 0 Then iColWi(iO + 3) = 0                           ' Suppress Columnes with Charwidth=0
Next
End Sub
'
Private Sub Prep_Liste()
Dim sAtt As String, ix As Integer, iO As Integer, idxOut As Integer
' ReDim without Preserve gives five rows by iP+1 persons and drops the sort data of the previous
' run.
ReDim sSortO(4, iP)
' The date and place flags must be set before row 4 is filled, because they decide how the sort
' column value is converted.
Check4Date()                                                        ' If there columns with dates
Check4Plac()                                                        ' If there columns with Places
' CInt needs the combo text to be a number.
iPlacKomma = CInt(GedList.cmbPrepPlac.Text)
For ix = 0 To iP
' iFndI maps a list position to a person index; the index is stored as text in row 0 and converted
' back wherever it is read.
idxOut = iFndI(ix)
sSortO(0, ix) = idxOut
'
sSortO(1, ix) = sDaI(1, idxOut)                                 ' Nachname updated
sSortO(2, ix) = sDaI(0, idxOut)                                 ' Vorname updated
' cmbSortDate picks the date key: position 1 takes sDaI(37), position 2 the part of sDaI(40)
' before the first ¤, and any other position sDaI(34).
Select Case GedList.cmbSortDate.SelectedIndex
Case 1
sSortO(3, ix) = sDaI(37, idxOut)                        ' 1. valid date (Es wird immer nach der ersten gültigen Date sortiert
Case 2
sSortO(3, ix) = sDaI(40, idxOut).Split("¤")(0)          ' Sort by the first of all children's birthdays
Case Else
sSortO(3, ix) = sDaI(34, idxOut)                        ' Birth- marriage- shch date
End Select
' Position 0 of cmbSortSoFe means no sort column. Position n selects output column n-1, converted
' with Convert1Date for date columns or BuildPlac for place columns, so the key matches what the
' list prints.
iO = GedList.cmbSortSoFe.SelectedIndex
If iO > 0 Then
If boOutDate(iO - 1) Then                                   ' get OutPutIdxMax of Sort-colum, should be converted
sAtt = Gein.Convert1Date(sOutIF(iO - 1, idxOut))        '
ElseIf boOutPlac(iO - 1) Then
sAtt = BuildPlac(sOutIF(iO - 1, idxOut))                '
Else
sAtt = sOutIF(iO - 1, idxOut)
End If
Else
sAtt = "" : sSortO(4, ix) = sAtt                            ' no Spaltenselection (=Beruf) -> für Bestandsbüddelung
End If
sSortO(4, ix) = sAtt                                            ' Spaltenselection (=Beruf) -> für Bestandsbüddelung
Next
' iSoO maps combo positions to sSortO rows one to one, and Math.Max turns an empty selection (-1)
' into row 0.
Dim iSoO() As Integer = {0, 1, 2, 3, 4}
bSoI(0) = iSoO(Math.Max(0, GedList.cmbSrt1.SelectedIndex))          ' Use Index of Array wih Sort..-Strings
bSoI(1) = iSoO(Math.Max(0, GedList.cmbSrt2.SelectedIndex))
bSoI(2) = iSoO(Math.Max(0, GedList.cmbSrt3.SelectedIndex))
bSoI(3) = iSoO(Math.Max(0, GedList.cmbSrt4.SelectedIndex))
' Sorting happens only with at least two persons and chkNoSort unchecked; otherwise the order from
' iFndI is kept.
If iP > 0 AndAlso boSrtOut Then SortPerson()
'
End Sub
'
Private Function BuildPlac(att As String) As String
' Replaces "," by Bank and shorten the sting to iPlacKomma Substrings seperated by ","
Dim cnt1 As Integer = 0, cnt2 As Integer = 0, val As String = ""
' A value is shortened only when chkPrepPlac is checked and the value contains a comma; anything
' else is returned unchanged.
If GedList.chkPrepPlac.Checked AndAlso att.IndexOf(",") > -1 Then
' Trimming the outer commas keeps the first and last parts from being empty.
att = att.Trim(",")
Dim sPla() As String = att.Split(",")
' Blank parts are skipped and do not count toward iPlacKomma, and kept parts are not trimmed. With
' iPlacKomma 2, "A, , B, C" gives "A,  B", since the space before B stays. With iPlacKomma 0 the
' result is "".
While iPlacKomma > cnt2 AndAlso cnt1 < sPla.Length
If sPla(cnt1).Trim.Length > 0 Then
val &= IIf(val.Length = 0, "", ", ") & sPla(cnt1)
cnt2 += 1
End If
cnt1 += 1
End While
Else
val = att
End If
Return val
End Function
'
Private Sub SortPerson()
'
' 1. Make Array sSortO
' 2. convert  Nachname und Vorname in String
'                       d.h. umwandeln in Großschrihft, ersetzen von ü, ä, etc. durch ue und ae und nur Vor- und Nachnamen sortieren
'                       d.h. umwandeln in Großschrihft
' 3. Sort R -> L
'
sEliSpChar(0) = GedList.txtEliSoZeiVN.Text.Replace(" ", "") : iEliSpChar(0) = sEliSpChar(0).Length
sEliSpChar(1) = GedList.txtEliSoZeiNN.Text.Replace(" ", "") : iEliSpChar(1) = sEliSpChar(1).Length
sEliSpChar(2) = GedList.txtEliSoZeiSF.Text.Replace(" ", "") : iEliSpChar(2) = sEliSpChar(2).Length
' Strips the configured characters from the name rows when any character set is given, then
' converts umlauts to text and upper case in rows 1, 2 and 4, so comparisons ignore case and
' umlaut spelling.
Convert_sSortO({1, 2, 4},
    0 < iEliSpChar(0) + iEliSpChar(1) + iEliSpChar(1), True)
' For the sort only, entries equal to sDat0 get sDat9, the largest date string; the loop after the
' sort puts sDat0 back, so the printed data is unchanged.
If GedList.rdbDatSrt2.Checked Then      ' Bei abwärts-Sortierung muss 0000 ignoriert werden, damit es nicht
For ix As Integer = 0 To iP         '       vor der jüngsten kommt, sondert immer ans Ende der Liste
If sSortO(3, ix) = sDat0 Then sSortO(3, ix) = sDat9
Next
End If
' With cmbSrt4 above position 0, all four keys in bSoI are used; otherwise only the first three
' are.
If boSrtDat4 Then
Base.SortString_4Z(sSortO, 0, iP, bSoI(0), bSoI(1), bSoI(2), bSoI(3), True)
Else
Base.SortString_3Z(sSortO, 0, iP, bSoI(0), bSoI(1), bSoI(2), True)
End If
If GedList.rdbDatSrt2.Checked Then      ' Bei aufwärts-Sortierung muss 0000 ignoriert werden, sondert immer ans Ende der Liste
For ix As Integer = 0 To iP
If sSortO(3, ix) = sDat9 Then sSortO(3, ix) = sDat0
Next
End If
End Sub
'
Private Sub Convert_sSortO(idx() As Integer, boEli As Boolean, boUml As Boolean)        ' Creates: sSortA(iO, 0 To iAnzI-1) = Sortier-String zurück
' eliminate trenning- and blanks
' Blanks will be reduced to 1 blank
'
' Convert Umlauts in sSortO
'
If boEli Then
' Surnames are stripped with group 1 and first names with group 0; the result is trimmed and runs
' of blanks shrink to one.
For ix As Integer = 0 To iP
sSortO(1, ix) = Base.RemMultBlank(EliSpecChars(sSortO(1, ix), 1).Trim)
' An empty surname becomes "_", so no person's surname key is left empty.
If sSortO(1, ix) = "" Then sSortO(1, ix) = cErsC
sSortO(2, ix) = Base.RemMultBlank(EliSpecChars(sSortO(2, ix), 0).Trim)
Next
End If
If boUml Then
' Umlaut conversion and upper casing touch only the sSortO rows listed in idx.
For i As Integer = 0 To idx.Length - 1
For ix As Integer = 0 To iP
sSortO(idx(i), ix) = Base.Umlaut2Text(sSortO(idx(i), ix)).ToUpper
Next
Next
End If
End Sub
'
Public Function EliSpecChars(att As String, grp As Integer) As String
' Each character in the group's set is removed from att in turn; the set "-." turns "Ab-c." into
' "Abc". An empty att or an empty set returns att unchanged.
If iEliSpChar(grp) > 0 AndAlso att.Length > 0 Then
For ix As Integer = 0 To iEliSpChar(grp) - 1
att = att.Replace(sEliSpChar(grp)(ix), "")
Next
End If
Return att
End Function
'
Private Sub Aus_Liste()
   ' Sort Array und schreibt "*.html"
Dim i As Integer, ix As Integer, iO As Integer, idxOut As Integer
Dim iColRed As Integer   ' Reduziert die Spaltenbreiten [zwischen 0 bis 2px]
' iColRed is 0, -1, -2 and so on from cmbOutRedPx and serves as the width of the spacer column
' written before each visible column.
iColRed = -Math.Max(0, GedList.cmbOutRedPx.SelectedIndex)
' If a file _border.txt exists next to the GEDCOM file, its single line is added to the table tag
' as extra attributes.
Dim sBorFi As String = Path.GetDirectoryName(sGedFiNaO) & "\_border.txt"
Dim sTabliBr As String = IIf(GedList.chkWidth100.Checked, " width=""100%""", ""), boLin As Boolean
Dim iSupLin As Integer = 0
If File.Exists(sBorFi) Then                     ' File _border.txt existiert ->
sBorder = Base.Get1LineIniFile(sBorFi, "", False)      '       read Border-Text
Else
sBorder = ""
End If
' rdbColRe right-aligns the text of the whole table; chkWidth100 stretches the table to full
' width.
Dim sColAl As String = IIf(GedList.rdbColRe.Checked, "style=""text-align:right""", "")
If Not Directory.Exists(sOutPath) Then Directory.CreateDirectory(sOutPath)

Dim sColA As String, sFirC As String, sTitC As String, sFinl As String, sTitl As String
InitColLin()
' sColA collects the col tags, sFirC a first row of narrow cells that fixes each width, and sTitC
' the header row. Each visible column adds a spacer-plus-content pair to all three.
sColA = "<col width=""" & iColWi(0) & "px"">"                       ' Spalte für "<laufende Nummer"
sFirC = "<td style=""width:" & iColWi(0) & "px"">" & sLzT           ' Erste Testspalte ist die laufende Nummer
sTitC = "<tr style=""font-weight:bold""><td>" & sOutNam(0) & "</td>"
' Slots 1 to 3+iOutIdxMax cover the two record number columns and every output column.
For i = 1 To 3 + GedList.iOutIdxMax                                 ' Bis zur Anzahl der Ausgabespalten (+3, da pro Datencoolumn drei Header-Namen)
If iColWi(i) > 0 Then                                           ' Column width > 0 ?
sColA &= "<col width=""" & iColRed & "px"">" &
    "<col width=""" & iColWi(i) & "px"">"              ' Sp0alten für Space und Inhalt
sFirC &= "<td style=""width:" & iColRed & "px"">" & sLzT &
    "<td style=""width:" & iColWi(i) & "px"">" & sLzT  ' Space und Inhalt
If sOutNam(i).Length > 0 Then                               ' Header hat einen Wert
sTitC &= sLsp & "<td>" & sOutNam(i) & "</td>"           '        im Kopf
Else                                                        ' sonst leer
sTitC &= sLsp & "<td>&nbsp;</td>"                       '        im Kopf
End If
End If
Next
' Die drei Kopf- und Titelzeilen ausgeben:
Kopfzeilen(sOutFiNa)
Titelzeilen()
sColA = "<colgroup>" & sColA & "</colgroup>"
sFirC = "<tr>" & sFirC & "</tr>"
' The table may only be started after Kopfzeilen has opened oFiOut; the sizing row goes first
' because the fixed table layout takes its widths from the first row.
oFiOut.WriteLine("<table " & sColAl & sTabliBr & sBorder & ">")
oFiOut.WriteLine(sColA)
oFiOut.WriteLine(sFirC)
oFiOut.WriteLine(sTitC & "</tr>")
GedList.prbMain.Maximum = iP
For i = 0 To iP                                                     ' Die Fam-Ind-Arrays ausgeben
' Every 100 rows the status text and the progress bar are updated, and DoEvents lets the window
' repaint.
If i Mod 100 = 0 Then
GedList.WriteTss(lMs(72) & "html (=> " & i.ToString("#,##0") & " )")
GedList.prbMain.Value = Math.Min(i, GedList.prbMain.Maximum)
Application.DoEvents()
End If
idxOut = sSortO(0, i)                                           ' get index to sGedOutI
' With chkSupEmptLin, a person whose output columns are all empty is skipped and counted in
' iSupLin. The running number still uses i+1, so the numbering shows gaps.
If GedList.chkSupEmptLin.Checked Then                           ' Should empty lines be supressed
boLin = IsLineUsed(idxOut)                                  '       check if line has output
If Not boLin Then iSupLin += 1                              '       No -> count them
Else
boLin = True
End If
If boLin Then                                                   ' Print this line?
sFinl = "<td>" & (i + 1).ToString.PadLeft(5) & "</td>"      ' Linien-Nummer
' The record number cells are added only when their widths are above 0, the same test that built
' the header and the sizing row, so the cells stay aligned.
If iColWi(1) > 0 Then                                       ' Column width > 0 ?
sFinl &= sLsp & "<td>" & HtmlText(sDaI(27, idxOut)) & "</td>"     ' Satz lfd-Num
End If
If iColWi(2) > 0 Then                                       ' Column width > 0 ?
sFinl &= sLsp & "<td>" & HtmlText(sDaI(26, idxOut).Trim("@")) & "</td>"    ' Satz lfd-Num
End If
For iO = 0 To GedList.iOutIdxMax
If iColWi(iO + 3) > 0 Then                              ' Spalte wird ausgegeben?
   ' Date and place conversion happens only when the column is flagged and its prepare checkbox is
   ' on; otherwise the raw value is encoded. An empty value writes &nbsp; so the cell is not left
   ' empty.
   If boOutDate(iO) AndAlso GedList.chkPrepDate.Checked Then
       ' An empty value writes &nbsp; so the cell is not left empty.
       sFinl &= sLsp & "<td>" & IIf(sOutIF(iO, idxOut) = "", "&nbsp;",
           HtmlText(Gein.Convert1Date(sOutIF(iO, idxOut)))) & "</td>"
   ElseIf boOutPlac(iO) AndAlso GedList.chkPrepPlac.Checked Then
       sFinl &= sLsp & "<td>" & IIf(sOutIF(iO, idxOut) = "", "&nbsp;",
           HtmlText(BuildPlac(sOutIF(iO, idxOut)))) & "</td>"
   Else
       sFinl &= sLsp & "<td>" & IIf(sOutIF(iO, idxOut) = "", "&nbsp;", HtmlText(sOutIF(iO, idxOut))) & "</td>"
   End If
End If
Next
' Rows are written through OfbAusColLin so the background alternates.
OfbAusColLin(sFinl)                               ' Set alternating colors
End If
Next
oFiOut.WriteLine("</table></div>")
' The number of skipped rows is printed below the table, followed by the text lMs(90).
If iSupLin > 0 Then oFiOut.WriteLine(iSupLin & lMs(90))
' Fusszeilen closes oFiOut, so no HTML can be written after it; the CSV file follows with its own
' writer.
Fusszeilen()
If GedList.chkCsvList.Checked Then Aus_CsvFile()
End Sub
'
Private Function HtmlText(att As String) As String
' Encodes text for HTML output; sBr0 becomes a line break
Dim sPart() As String = att.Split(sBr0)
' Each part between ¤ markers is HTML-encoded on its own and the parts are joined with <br>, so
' the tag itself is not encoded. For example, "a<b¤c" becomes "a&lt;b<br>c".
For ix As Integer = 0 To sPart.Length - 1
sPart(ix) = WebUtility.HtmlEncode(sPart(ix))
Next
Return String.Join(sBr, sPart)
End Function
'
Private Sub InitColLin()
' Resets the alternation so the first data row always gets sTrCol.
If GedList.chkLinCo.Checked Then
sTrCol = sTrColO
Else
sTrCol = "<tr>"
End If
boLinCo = True                                                      ' Change bit
End Sub
Private Function IsLineUsed(idx As Integer) As Boolean
' Determins if line has output data
Dim boIsOut As Boolean, i As Integer = 0
' Checks output columns from 0 upward and stops at the first non-empty one; column 0 is always
' checked.
Do
boIsOut = sOutIF(i, idx).Length > 0
i += 1
Loop Until boIsOut OrElse i > iOutIdxMax
Return boIsOut
End Function
'
Public Sub OfbAusColLin(sTxt As String)
' Rows alternate between sTrCol and a plain <tr>. boLinCo flips on every call, so the pattern
' follows the rows actually written, not the skipped persons.
oFiOut.WriteLine(IIf(boLinCo, sTrCol, "<tr>") & sTxt & "</tr>")
boLinCo = Not boLinCo
End Sub
'
Private Sub Aus_CsvFile()
'Write CSV-File
Dim sWriTxt As String, oFiOutLoc As StreamWriter, sInfTxt As String, boRetr As Boolean
Dim i As Integer, iO As Integer, ix As Integer, boLin As Boolean, sRepl As String, iZ As Integer = 1
' First-name and last-name columns are added only when chkNameVN is both checked and enabled.
Dim boVorN As Boolean = GedList.chkNameVN.Checked AndAlso GedList.chkNameVN.Enabled, iSupLin As Integer = 0
'
sRepl = IIf(GedList.txtCsvList.Text = "", " ", GedList.txtCsvList.Text) ' replace some characters
If Not Directory.Exists(sOutPath) Then Directory.CreateDirectory(sOutPath)
' The CSV file is written only when at least two persons are listed.
If iP > 0 Then
' Any exception while writing shows a retry/cancel box. Retry rewrites the whole file from the
' start, and Cancel ends the application.
Do
boRetr = False
Try
oFiOutLoc = New StreamWriter(sOutPath & sCsvFiNa, False, Encoding.UTF8)
sWriTxt = """" & sOutNam(0) & """"                          ' Lfd-Num
If boVorN Then                                          ' 1. Vorname, Nachname 
   sWriTxt &= ";""" & GedList.lblEliSoZeiVN.Text & """" &
           ";""" & GedList.lblEliSoZeiNN.Text & """"
   ' With names included, iZ is 2, so header slot 1 and its data column sDaI(27) give way to the
   ' two name columns.
   iZ = 2
End If
For i = iZ To 3 + GedList.iOutIdxMax
   ' A header name is written only for columns with width above 0, matching the data test below.
   If iColWi(i) > 0 Then sWriTxt &= ";""" & sOutNam(i) & """"
Next
oFiOutLoc.WriteLine(sWriTxt)
'
GedList.prbMain.Maximum = iP
For i = 0 To iP
   If i Mod 100 = 0 Then
       GedList.WriteTss(lMs(72) & "csv (=> " & i.ToString("#,##0") & " )")
       GedList.prbMain.Value = Math.Min(i, GedList.prbMain.Maximum)
       Application.DoEvents()
   End If
   ix = sSortO(0, i)                                   ' get index to sGedOutI
   If GedList.chkSupEmptLin.Checked Then               ' Should empty lines be supressed
       boLin = IsLineUsed(ix)                          '       check if line has output
       If boLin Then iSupLin += 1                      '       No -> count them
   Else
       boLin = True
   End If
   If boLin Then
       ' Every field is wrapped in double quotes and separated by ";".
       sWriTxt = """" & (i + 1) & """"                 ' Lfd-Num`
       If boVorN Then                                  ' 1. Vorname, Nachname 
           sWriTxt &= ";""" & sDaI(0, ix) & """" &
                   ";""" & sDaI(1, ix) & """"
       End If
       ' iO runs from iZ-1 to 1. When iZ is 1, both record number columns are written; when iZ is
       ' 2, only the sDaI(26) column is. Width slot iO+1 decides each one, and "@" is trimmed from
       ' both ends.
       For iO = iZ - 1 To 1                            ' PerNum
           If iColWi(iO + 1) > 0 Then sWriTxt &= ";""" & sDaI(({27, 26})(iO), ix).Trim("@") & """"
       Next
       For iO = 0 To GedList.iOutIdxMax
           If iColWi(iO + 3) > 0 Then
               ' The conversions match the HTML list, but values are not HTML-encoded, and ¤
               ' becomes sRepl.
               If boOutDate(iO) AndAlso GedList.chkPrepDate.Checked Then
                   sWriTxt &= ";""" & Gein.Convert1Date(sOutIF(iO, ix)).Replace(sBr0, sRepl) & """"
               ElseIf boOutPlac(iO) AndAlso GedList.chkPrepPlac.Checked Then
                   sWriTxt &= ";""" & BuildPlac(sOutIF(iO, ix)).Replace(sBr0, sRepl) & """"
               Else
                   sWriTxt &= ";""" & sOutIF(iO, ix).Replace(sBr0, sRepl) & """"
               End If
           End If
       Next
       oFiOutLoc.WriteLine(sWriTxt)
   End If
Next
oFiOutLoc.Close()
Catch ex As Exception
sInfTxt = Base.InsDat(lMb(6), "AusCsvFiles", sOutPath & sCsvFiNa, "", "") & ex.Message &
lMb(7) & lMb(8)
Dim iAntw As DialogResult = MessageBox.Show(sInfTxt, lMb(5), MessageBoxButtons.RetryCancel, MessageBoxIcon.Error)
If iAntw = DialogResult.Cancel Then End
boRetr = True
End Try
Loop While boRetr
End If

End Sub
'
Private Sub Aus_SelKriterien()
'Ausgabe der eingestellten Kriterien
Dim s1 As String = lMs(180),                                        ' Title
sL As String = "<br>&nbsp;&nbsp;&nbsp;&nbsp;",                  ' Einrückung
sS As String = "&nbsp;&nbsp;", i As Integer, s2 As String, s3 As String,
boAlleTrue As Boolean, boDone As Boolean = False
'Ort:
If GedList.lblAuswOrt.ForeColor.ToString = "Color [Green]" Then
' This section is reached only when lblAuswOrt is shown in green, tested through the
' Color.ToString text. Each section starts with "<br>*** " and its tab name.
s1 &= "<br>*** " & GedList.tabLoc.Text.Trim & sL & GedList.grpOrtFeld.Text & ": "
' When all seven boOrt flags and all four event and residence boxes are set, the short text
' lMs(179) replaces the list of names.
boAlleTrue = True : i = 0
Do
boAlleTrue = boAlleTrue AndAlso boOrt(i)
i += 1
Loop While i <= 6
If boAlleTrue Then boAlleTrue = boAlleTrue AndAlso
GedList.chkOrtEvenI.Checked AndAlso GedList.chkOrtResiI.Checked AndAlso GedList.chkOrtEvenF.Checked AndAlso GedList.chkOrtResiF.Checked
If boAlleTrue Then
s1 &= lMs(179)
Else
s2 = ""
If boOrt(0) Then s2 &= ", " & GedList.chkOrtGeburt.Text
If boOrt(1) Then s2 &= ", " & GedList.chkOrtTauf.Text
If boOrt(2) Then s2 &= ", " & GedList.chkOrtLeben.Text
If boOrt(3) Then s2 &= ", " & GedList.chkOrtSterbe.Text
If boOrt(4) Then s2 &= ", " & GedList.chkOrtBestatt.Text
If boOrt(5) Then s2 &= ", " & GedList.chkOrtBuerger.Text
If boOrt(6) Then s2 &= ", " & GedList.chkOrtHeirat.Text
If GedList.chkOrtEvenI.Checked Then s2 &= ", " & GedList.chkOrtEvenI.Text
If GedList.chkOrtResiI.Checked Then s2 &= ", " & GedList.chkOrtResiI.Text
If GedList.chkOrtEvenF.Checked Then s2 &= ", " & GedList.chkOrtEvenF.Text
If GedList.chkOrtResiF.Checked Then s2 &= ", " & GedList.chkOrtResiF.Text
' Every name was added with a leading ", ", so the first two characters are cut off.
s1 &= s2.Substring(2)
End If
'
If sOrtFilt <> "" Then
' The place filter is printed with its include or exclude mode and the filter text in quotes.
s2 = GedList.grpOrtFilt.Text & ": " & IIf(boOrtNamInc, GedList.rdbOrtNamInc.Text, GedList.rdbOrtNamExc.Text) &
" """ & sOrtFilt & """"
s1 &= sL & s2
End If
'
If GedList.nudOptPlac.Value > 0 Then
s2 = GedList.grpOptOth.Text & ": "
s2 &= GedList.nudOptPlac.Value & " " & GedList.lblOptPlac.Text
s1 &= sL & s2
End If
' boDone records that an earlier section was written, so later sections print the link mode from
' grpVerknuepf.
boDone = True
End If
' Verknüpfte Kriterien:
If GedList.lblAuswZusatz.ForeColor.ToString = "Color [Green]" Then
s1 &= "<br>*** " & GedList.tabAddSel.Text.Trim
'Beziehung zu den Orten
If boDone Then
s2 = GedList.grpVerknuepf.Text & ": " &
IIf(GedList.rdbOrtZus1.Checked, GedList.rdbOrtZus1.Text, GedList.rdbOrtZus2.Text)
s1 &= sL & s2
End If
s1 &= sL & GedList.grpAddSel.Text
If GedList.cmbAdd1.SelectedIndex > 0 Then
s2 = GedList.cmbAdd1.Text & "; " & GedList.txtAddT11.Text & "; " & GedList.txtAddT12.Text & "; " &
GedList.txtAddT13.Text & "; " & GedList.txtAddT1T.Text
s1 &= sL & sS & GedList.lblAdd1N.Text & " " & s2
End If
If GedList.cmbAdd2.SelectedIndex > 0 Then
s2 = GedList.cmbAdd2.Text & "; " & GedList.txtAddT21.Text & "; " & GedList.txtAddT22.Text & "; " &
GedList.txtAddT23.Text & "; " & GedList.txtAddT2T.Text
s1 &= sL & sS & GedList.lblAdd2N.Text & " " & s2
End If
If GedList.cmbAdd3.SelectedIndex > 0 Then
s2 = GedList.cmbAdd3.Text & "; " & GedList.txtAddT31.Text & "; " & GedList.txtAddT32.Text & "; " &
GedList.txtAddT33.Text & "; " & GedList.txtAddT3T.Text
s1 &= sL & sS & GedList.lblAdd3N.Text & " " & s2
End If
If GedList.cmbAdd4.SelectedIndex > 0 Then
s2 = GedList.cmbAdd4.Text & "; " & GedList.txtAddT41.Text & "; " & GedList.txtAddT42.Text & "; " &
GedList.txtAddT43.Text & "; " & GedList.txtAddT4T.Text
s1 &= sL & sS & GedList.lblAdd4N.Text & " " & s2
End If
'
'Verlgeich
s1 &= sL & GedList.grpVergleich.Text
If GedList.cmbDf0.SelectedIndex > 0 Then
' boZusDate for the chosen field decides between a from/to date range and an operator with a
' quoted text.
If boZusDate(GedList.cmbDf0.SelectedIndex - 1) Then
s2 = GedList.lblVd0.Text & " " & GedList.txtVd0.Text & " " & GedList.lblBd0.Text & " " & GedList.txtBd0.Text
Else
s2 = GedList.cmbDv0.Text & " """ & GedList.txtDf0.Text & """"
End If
s1 &= sL & sS & GedList.lblDf0.Text & " " & GedList.cmbDf0.Text & " " & s2
End If
If GedList.cmbDf1.SelectedIndex > 0 Then
If boZusDate(GedList.cmbDf1.SelectedIndex - 1) Then
s2 = GedList.lblVd1.Text & " " & GedList.txtVd1.Text & " " & GedList.lblBd1.Text & " " & GedList.txtBd1.Text
Else
s2 = GedList.cmbDv1.Text & " """ & GedList.txtDf1.Text & """"
End If
s1 &= sL & sS & GedList.lblDf1.Text & " " & GedList.cmbDf1.Text & " " & s2
End If
If GedList.cmbDf2.SelectedIndex > 0 Then
s2 = GedList.cmbDv2.Text & " """ & GedList.txtDf2.Text & """"
s1 &= sL & sS & GedList.lblDf2.Text & " " & GedList.cmbDf2.Text & " " & s2
End If
If GedList.cmbDf3.SelectedIndex > 0 Then
s2 = GedList.cmbDv3.Text & " """ & GedList.txtDf3.Text & """"
s1 &= sL & sS & GedList.lblDf3.Text & " " & GedList.cmbDf3.Text & " " & s2
End If
' Logic lines are printed only when their first operand combo is set; the group title appears only
' with the first line.
If GedList.cmbW10.SelectedIndex > 0 Then                        ' 1. Logik-Zeile
s1 &= sL & GedList.grpLogik.Text
s1 &= sL & sS & GedList.lblWe0.Text & " " &
GedList.cmbW10.Text & " " & GedList.cmbWv0.Text & " " & GedList.cmbW20.Text
End If
If GedList.cmbW11.SelectedIndex > 0 Then                        ' 2. Logik-Zeile
s1 &= sL & sS & GedList.lblWe1.Text & " " &
GedList.cmbW11.Text & " " & GedList.cmbWv1.Text & " " & GedList.cmbW21.Text
End If
If GedList.cmbW12.SelectedIndex > 0 Then
s1 &= sL & sS & GedList.lblWe2.Text & " " &
GedList.cmbW12.Text & " " & GedList.cmbWv2.Text & " " & GedList.cmbW22.Text
End If
boDone = True
End If
'Angehörige Auswahl (Pers);
If GedList.cmdPersAusw.ForeColor.ToString = "Color [Green]" Then   ' gruen -> Suchbereiche vorhanden
s1 &= "<br>*** " & lMs(178)
'Beziehung zu den Personen
If boDone Then
s2 = GedList.grpVerknuepf.Text & ": " &
IIf(GedList.rdbOzPers1.Checked, GedList.rdbOzPers1.Text, GedList.rdbOzPers2.Text)
s1 &= sL & s2
End If
'
'Vergleichen (df)
s1 &= sL & PaFrm.grpVergleich.Text                              ' Beziehung;
If PaFrm.cmbDf0.SelectedIndex > 0 Then
' In the person form, fields at or above bIdxDat are dates and are shown as a from/to range.
If PaFrm.cmbDf0.SelectedIndex >= bIdxDat Then               ' Datum Beziehung;
s2 = PaFrm.lblVd0.Text & " " & PaFrm.txtVd0.Text & " " & PaFrm.lblBd0.Text & " " & PaFrm.txtBd0.Text
Else                                                        ' Text
s2 = PaFrm.cmbDv0.Text & " """ & PaFrm.txtDf0.Text & """" ' Beziehung;
End If
s1 &= sL & sS & PaFrm.lblDf0.Text & " " & PaFrm.cmbDf0.Text & " " & s2      ' beginnt mit;beinhaltet;
End If
If PaFrm.cmbDf1.SelectedIndex > 0 Then
If PaFrm.cmbDf1.SelectedIndex >= bIdxDat Then               ' Datum Beziehung:
s2 = PaFrm.lblVd1.Text & " " & PaFrm.txtVd1.Text & " " & PaFrm.lblBd1.Text & " " & PaFrm.txtBd1.Text
Else
s2 = PaFrm.cmbDv1.Text & " """ & PaFrm.txtDf1.Text & """"   ' Beziehung:
End If
s1 &= sL & sS & PaFrm.lblDf1.Text & " " & PaFrm.cmbDf1.Text & " " & s2      ' hat ;beginnt mit;nicht;
End If
If PaFrm.cmbDf2.SelectedIndex > 0 Then
If PaFrm.cmbDf2.SelectedIndex >= bIdxDat Then               ' Datum:
s2 = PaFrm.lblVd2.Text & " " & PaFrm.txtVd2.Text & " " & PaFrm.lblBd2.Text & " " & PaFrm.txtBd2.Text
Else                                                        ' Text
s2 = PaFrm.cmbDv2.Text & " """ & PaFrm.txtDf2.Text & """" ' Beziehung;
End If
s1 &= sL & sS & PaFrm.lblDf2.Text & " " & PaFrm.cmbDf2.Text & " " & s2      ' hat ;beginnt mit;nicht;
End If
If PaFrm.cmbDf3.SelectedIndex > 0 Then
s2 = PaFrm.cmbDv3.Text & " """ & PaFrm.txtDf3.Text & """"   ' geburt
s1 &= sL & sS & PaFrm.lblDf3.Text & " " & PaFrm.cmbDf3.Text & " " & s2  ' hat ;beinhaltet;
End If
If PaFrm.cmbDf4.SelectedIndex > 0 Then
s2 = PaFrm.cmbDv4.Text & " """ & PaFrm.txtDf4.Text & """"   ' geburt
s1 &= sL & sS & PaFrm.lblDf4.Text & " " & PaFrm.cmbDf4.Text & " " & s2  ' hat ;beinhaltet;
End If
'Logikspalten
If PaFrm.cmbW10.SelectedIndex > 0 Then                        ' 1. Logik-Zeile
s1 &= sL & PaFrm.grpLogik.Text
s1 &= sL & sS & PaFrm.lblWe0.Text & " " &
PaFrm.cmbW10.Text & " " & PaFrm.cmbWv0.Text & " " & PaFrm.cmbW20.Text
End If
If PaFrm.cmbW11.SelectedIndex > 0 Then                        ' 2. Logik-Zeile
s1 &= sL & sS & PaFrm.lblWe1.Text & " " &
PaFrm.cmbW11.Text & " " & PaFrm.cmbWv1.Text & " " & PaFrm.cmbW21.Text
End If
If PaFrm.cmbW12.SelectedIndex > 0 Then
s1 &= sL & sS & PaFrm.lblWe2.Text & " " &
PaFrm.cmbW12.Text & " " & PaFrm.cmbWv2.Text & " " & PaFrm.cmbW22.Text
End If
If PaFrm.cmbW13.SelectedIndex > 0 Then
s1 &= sL & sS & PaFrm.lblWe3.Text & " " &
PaFrm.cmbW13.Text & " " & PaFrm.cmbWv3.Text & " " & PaFrm.cmbW23.Text
End If
End If
' Persönliche Opitonen:
'
s2 = ""
' The personal options list the checked ancestor and descendant boxes, joined by ", " without a
' leading separator.
If boVN Then
s2 = IIf(boVorF, GedList.chkVorF.Text, "")
s2 &= IIf(boNachK, IIf(s2 = "", "", ", ") & GedList.chkNachK.Text, "")
s2 = GedList.grpAnceDesc.Text & ": " & s2                   ' Kinder:
End If
'
s3 = ""
' Partner, child, parent and associate choices form one comma-separated line under grpOptSel.
If boPartner OrElse boChild OrElse boParent OrElse boAsso Then
s3 = IIf(boPartner, GedList.chkPartner.Text, "")                ' "Partner"
s3 &= IIf(boChild, IIf(s3 = "", "", ", ") & GedList.chkChild.Text, "") ' "Kind(er)"
s3 &= IIf(boParent, IIf(s3 = "", "", ", ") & GedList.chkParent.Text, "") ' "Elternteil(e)"
s3 &= IIf(boAsso, IIf(s3 = "", "", ", ") & GedList.chkAsso.Text, "") ' "Nebenstehende"
s3 = GedList.grpOptSel.Text & ": " & s3                         ' "Optionale Auswahl; Partner, Kinder, Elternteile, Nebenstehende"
End If
' s2 gathers the personal option lines, each led by the indent sL; the section heading is written
' only when something was gathered.
If s2 <> "" Then s2 = sL & s2
If s3 <> "" Then s2 &= sL & s3
If GedList.chkDateInD.Checked OrElse GedList.chkDateInM.Checked OrElse GedList.chkDateInY.Checked Then
s3 = IIf(GedList.chkDateInD.Checked, sL & sS & GedList.chkDateInD.Text, "")
s3 &= IIf(GedList.chkDateInM.Checked, sL & sS & GedList.chkDateInM.Text, "")
s3 &= IIf(GedList.chkDateInY.Checked, sL & sS & GedList.chkDateInY.Text, "")
s2 &= sL & GedList.grpDateIn.Text & s3
End If
If s2 <> "" Then
s1 &= "<br>*** " & GedList.tabPers.Text.Trim & s2                 ' add * first
End If
'Notizen/Quellen (nac,soc)
s2 = ""
If boNoSel OrElse boSoSel Then
s3 = GedList.lblNoSoExpl.Text
s2 = IIf(boNoSel, GedList.chkNoteSel.Text, "")
s2 &= IIf(boSoSel, IIf(s2 = "", "", ", ") & GedList.chkSourSel.Text, "")
' The explanation label is cut just after "..." plus one more character; for example, "Abc... x"
' keeps "Abc... ".
s2 = GedList.grpNoSo.Text & ": " & s3.Substring(0, 4 + s3.IndexOf("...")) & s2
End If

' Restriction boxes add an indented line each below lblResn, within the same options section as
' notes and sources.
If GedList.chkResnConf.Checked OrElse GedList.chkResnLock.Checked OrElse
GedList.chkResnPriv.Checked OrElse GedList.chkResnNote.Checked Then
s2 &= sL & GedList.lblResn.Text
If GedList.chkResnConf.Checked Then s2 &= sL & sS & GedList.chkResnConf.Text
If GedList.chkResnLock.Checked Then s2 &= sL & sS & GedList.chkResnLock.Text
If GedList.chkResnPriv.Checked Then s2 &= sL & sS & GedList.chkResnPriv.Text
If GedList.chkResnNote.Checked Then s2 &= sL & sS & GedList.chkResnNote.Text
End If
If s2 <> "" Then
s1 &= "<br>*** " & GedList.tabOpt.Text.Trim & s2
End If
' All criteria go out as one HTML line, using <br> for its inner lines.
oFiOut.WriteLine(s1)
End Sub
'
Public Sub Kopfzeilen(FiNa As String, Optional TitZus As String = "")
Dim boRetr As Boolean
' FormatSize has rows for body text, h1 and h2 and five columns of shrinking sizes. Screen styles
' use column iRedOut and print styles column iRedOut+1, so cmbOutRedPx must stay at position 3 or
' below for the print column to exist.
Dim FormatSize(3, 4) As String,
iRedOut As Byte = Math.Max(0, GedList.cmbOutRedPx.SelectedIndex)
'Faktor 0.75 für Umrechnung der px in pt
'Faktor 1.1333 für Sichtschrift in Windows
FormatSize = New String(,) {
{"9.75", "9", "8.25", "6.75", "6"},                                 ' Regular text
{"14.75", "12.75", "11.25", "9.75", "9"},                           ' h1
{"12.75", "12", "9.75", "9", "8.25"}                                ' h2 & h3
}
'
Do
boRetr = False
Try
' The file is created anew in UTF-8, replacing any earlier file. On failure the user may retry or
' cancel, and Cancel ends the whole application.
oFiOut = New StreamWriter(sOutPath & FiNa, False, Encoding.UTF8)
Catch ex As Exception
Dim sInfTxt As String = Base.InsDat(lMb(6), "KopfZeilen", sOutPath & FiNa, "", "") & ex.Message &
lMb(7) & lMb(8)
Dim iAntw As DialogResult = MessageBox.Show(sInfTxt, lMb(5), MessageBoxButtons.RetryCancel, MessageBoxIcon.Error)
If iAntw = DialogResult.Cancel Then End                     ' End Sub if end-user stops process
boRetr = True
End Try
Loop While boRetr
'
oFiOut.WriteLine("<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.01 Transitional//EN"">")
' The title gets " - " and TitZus only when TitZus is not empty.
oFiOut.WriteLine("<html><head><title>" & GedList.txtNameTitl.Text & IIf(TitZus.Length = 0, "", " - ") & TitZus & "</title>")
oFiOut.WriteLine("<meta http-equiv=""content-type"" content=""text/html; charset=UTF-8"">")
oFiOut.WriteLine("<style type=""text/css"">")
oFiOut.WriteLine("body  { font-size:" & FormatSize(0, iRedOut) & "pt; font-family:Microsoft Sans Serif, Garamond, Serif; }")
oFiOut.WriteLine("h1    { font-size:" & FormatSize(1, iRedOut) & "pt; font-family:Microsoft Sans Serif, Garamond, Serif; }")
oFiOut.WriteLine("h2    { font-size:" & FormatSize(2, iRedOut) & "pt; font-family:Microsoft Sans Serif, Garamond, Serif; }")
oFiOut.WriteLine("td    { font-size:" & FormatSize(0, iRedOut) & "pt; vertical-align:top; overflow:hidden; }")
' With the fixed table layout, the browser takes column widths from the first row, which is why
' Aus_Liste writes a sizing row first.
oFiOut.WriteLine("table { table-layout:fixed; border-spacing:0px }")
oFiOut.WriteLine(".lzt  { font-size:4pt; }")
oFiOut.WriteLine("</style>")
oFiOut.WriteLine("<style type=""text/css"" media=""print"">")
oFiOut.WriteLine("body  { font-size:" & FormatSize(0, iRedOut + 1) & "pt; }")
oFiOut.WriteLine("h1    { font-size:" & FormatSize(1, iRedOut + 1) & "pt; }")
oFiOut.WriteLine("h2    { font-size:" & FormatSize(2, iRedOut + 1) & "pt; }")
oFiOut.WriteLine("td    { font-size:" & FormatSize(0, iRedOut + 1) & "pt; vertical-align:top; overflow:hidden; }")
oFiOut.WriteLine(".lzt  { font-size:3pt; }")
oFiOut.WriteLine("</style>")
oFiOut.WriteLine("</head><body><div align=""center"">")
End Sub
'
Public Sub Titelzeilen(Optional sSubTit As String = "", Optional boTit As Boolean = True)
' The anchor "top" lets links jump to the start of the page.
If boTit Then oFiOut.WriteLine("<h1><a name=""top""></a>" & GedList.txtNameTitl.Text & "</h1>")
If sSubTit.Length > 0 Then oFiOut.WriteLine("<h2>" & sSubTit & "</h2>")
oFiOut.WriteLine("")
End Sub
'
Public Sub Fusszeilen()
Dim iPos As Integer, sVon As String

' The name shown in the footer is the window title text after the first " - ".
iPos = GedList.Text.IndexOf(" - ")

oFiOut.WriteLine("<hr size=""4"" width=""80%"">")
' The program version is written as an HTML comment, visible only in the source.
oFiOut.WriteLine("<!-- V: " & PgmVer & " -->")
oFiOut.WriteLine("<div align=""center""><a name=""bot""></a>")
If GedList.chkCopyR.Checked Then
oFiOut.WriteLine(Base.InsDat(lMs(88), "<b>" & GedList.Text.Substring(iPos + 3) & "</b>", "", "", ""))
Else                                                        ' CopyRight © 
oFiOut.WriteLine(lMs(80) & "<b>" & GedList.Text.Substring(iPos + 3) & "</b>")
End If
oFiOut.WriteLine("<p><span style=""font-size:xx-small; font-style:italic; line-height:95%"">")
' The creation date is built as dd.mm.yyyy, with day and month padded to two digits.
sVon = DateTime.Now.Day.ToString.PadLeft(2, "0") & "." & DateTime.Now.Month.ToString.PadLeft(2, "0") & "." & DateTime.Now.Year
oFiOut.WriteLine(Base.InsDat(lMs(81), sVon,
                "<a href=""" & sHomeP & "gedcom"" target=""_blank"">" & PgmName & "</a> &copy; V: " & PgmVer,
                "Jan Beispiel", ""))
' The GEDCOM file name is always shown, and the data file name is added when boGdz is set.
oFiOut.WriteLine(Base.InsDat(lMs(82), Path.GetFileName(sGedFiNaO), "", "", "") &
    IIf(boGdz, Base.InsDat(lMs(83), Path.GetFileName(sDatFile), "", "", ""), "") & "</span></p></div>")
' The selection criteria must be written here, because Aus_SelKriterien writes to oFiOut, which is
' closed just below.
If GedList.chkSetAus.Checked Then Aus_SelKriterien()
oFiOut.WriteLine("</body></html>")
oFiOut.Close()                                              ' Akt. HTML-Datei schließen
End Sub
'
End Class

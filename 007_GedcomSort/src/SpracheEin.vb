Option Explicit On
Option Strict On
Option Infer Off

Imports System.IO
Imports System.Windows.Forms

''' <summary>
''' Reads the language file and puts its texts into the arrays and the main window of GedSor.
''' </summary>
Public Class SpracheEin

#Region "Felder/Fields"
    ''' <summary>
    ''' Scratch array shared by the list names in LngFrmTextBuild. Its contents are only meaningful
    ''' until the next String2Arr call.
    ''' </summary>
    Private arrFrm() As String
#End Region

#Region "Lng / Read Language"
    ''' <summary>
    ''' Reads the language file line by line. A "[Name]" header picks the section, and the lines
    ''' below it go to that section's build routine. It must run after GedSor's controls exist,
    ''' because FormTextS and FormToolTipS write to them directly.
    ''' </summary>
    Public Sub GetLngData()
        Dim SpLng As StreamReader
        Dim sLine As String
        Dim Nme As String
        Dim p1 As Integer
        Dim n As Integer
        ' 0 means no known section yet, so lines before the first known header are ignored.
        Dim TextTyp As Short = 0
        Dim numb As String
        Dim sMessage As String

        'Languange file name and path
        Dim sLngFileToRead As String = GedSor.sLngDir & GedSor.sGedLng(0)

        'Nur weitermachen, wenn Dateiname und Pfad in Ordnung sind. Verhindert Fehler wenn ini-Datei fehlt oder falsches Verzeichnis.
        'Continue only if Path and filename are okay. Avoids errors if ini file is missing or wrong directory.
        If Not File.Exists(sLngFileToRead) Then

            ' The German text names sLngDir and the English text names sAppDir & "\lng". Both show
            ' the same folder only when sLngDir is that path.
            sMessage = "Keine Sprachdatei im Verzeichnis """ & GedSor.sLngDir & _
                       """ gefunden !    " & vbNewLine & _
                       "Datei """ & GedSor.sGedLng(0) & _
                       """ in das Verzeichnis kopieren, danach Programm neu starten.    "
            Dim sMessage2 As String = vbNewLine & vbNewLine & _
                                      "Language file not found in folder """ & GedSor.sAppDir & "\lng"" !" & vbNewLine & _
                                      "Copy file """ & GedSor.sGedLng(0) & """ into folder and restart program."

            ' End stops the program at once after the message; nothing after this check runs.
            MessageBox.Show(sMessage & sMessage2, "Sprachdatei Fehler / Language File Error", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If

        'Einlesen Sprachdatei
        'Read in language file
        SpLng = New StreamReader(sLngFileToRead, System.Text.Encoding.Default)
        Try

        ' Without a byte order mark the file is read in the system's ANSI code page, so a file
        ' saved in another encoding shows wrong non-ASCII characters.
        Do
            'Zeile einlesen / Read line
            sLine = SpLng.ReadLine()

            If sLine Is Nothing Then
                'Ende
                'End
                Exit Do
            End If

            'Nicht verarbeiten wenn Zeile mit "//", " " oder "" startet.
            'Do not proceed if line starts with "//", " " or "".
            If sLine.StartsWith("//") Then Continue Do    'Kommentarzeile mit "//" am Zeilenanfang
            ' Only a leading space skips the line; a line starting with a tab goes on to be
            ' processed.
            If sLine.StartsWith(" ") Then Continue Do      'Zeile, die mit Leerschlag oder Tab beginnt
            If sLine.Length = 0 Then Continue Do           'Leerzeile (Länge=0)

            'Gruppenname, Hex
            'Group name, Hex
            If sLine.StartsWith("[") Then
                'Positionen von "(" und ")" ermitteln
                'Determine positions of "(" and ")"
                p1 = sLine.IndexOf("(")       'Beginn
                ' This is the length of the text between the first "(" and the first ")". Example:
                ' "[MessagesS](150)" gives p1 = 11 and ")" at 15, so n = 15 - 11 - 1 = 3 and numb
                ' = "150". If "(" is missing or ")" comes before "(", the check below fails and
                ' the default is used.
                n = sLine.IndexOf(")") - p1 - 1   'Länge
                'Wenn p1 und n >0, dann neue Nummer / if p1 and n >0, then new number.
                'Derzeit nicht verwendet / Currently not in use. Einfach fortlaufend wie in Datei erstellt einlesen.
                'Siehe auch Base:LngTxtBuild(). / See also Base:LngTxtBuild().
                If p1 > 0 AndAlso n > 0 Then
                    numb = sLine.Substring(p1 + 1, n)
                Else
                    ' Default upper bound when the header carries no number: ReDim then gives
                    ' indices 0 to 200.
                    numb = "200"
                End If

                'Welchen Textabschnitt wollen wir lesen - welcher Name neu setzen?
                'Which text section do we read - which name to reset?
                If sLine.StartsWith("[MessagesS]") Then
                    TextTyp = 1    'MessagesS
                    ' ReDim without Preserve empties lMs, so a second [MessagesS] header drops
                    ' every text read before it. The upper bound is numb, giving numb + 1 slots. A
                    ' non-numeric number such as "(abc)" makes CInt throw and ends reading.
                    ReDim GedSor.lMs(CInt(numb))
                ElseIf sLine.StartsWith("[FormDataS]") Then
                    TextTyp = 2    'FormDataS
                    ReDim GedSor.lFd(CInt(numb))

                ElseIf sLine.StartsWith("[FormTextS]") Then
                    ' FormTextS and FormToolTipS have no array to size; their lines go straight to
                    ' the controls of the main window.
                    TextTyp = 3    'FormTextS

                ElseIf sLine.StartsWith("[FormToolTipS]") Then
                    TextTyp = 4    'FormToolTipS

                ElseIf sLine.StartsWith("[BaseMessages]") Then
                    TextTyp = 5    'BaseMessages
                    ReDim GedSor.lMb(CInt(numb))

                Else  'unbekannt
                    ' An unknown header sets TextTyp to 0, so all lines up to the next known
                    ' header are skipped.
                    TextTyp = 0
                End If

            Else

                'Sprachtext erst bei TextTyp > 0
                'Language text only if TextTyp > 0
                If TextTyp > 0 Then
                    'Kommentar aus Zeile entfernen
                    'Remove comment from line.
                    p1 = sLine.IndexOf("%//")        'Position der Kommentarzeichen "%//" suchen
                    If p1 > -1 Then                  'Kommentarzeichen gefunden
                        ' A line holding only a "%//" comment becomes empty here. The Length check
                        ' in LngFrmTextBuild and LngToolTipBuild then ignores it.
                        sLine = sLine.Substring(0, p1).TrimEnd()    'Kommentar abschneiden, Leerschläge löschen
                    End If

                    'Bei Bedarf Sonderzeichen auflösen
                    'If necessary resolve special characters
                    sLine = sLine.Replace("%b", " ")        'Blank
                    ' "%s" and "%r" produce HTML markup, which only shows as intended where the
                    ' text is rendered as HTML.
                    sLine = sLine.Replace("%s", "&nbsp;")   'Space (geschütztes Leerzeichen) 
                    sLine = sLine.Replace("%n", vbNewLine)  'Neue Zeile / New line
                    sLine = sLine.Replace("%r", "<br>")     'Neue Zeile für FeedbackHtml / New line for FeedbackHtml ("Return")

                    Select Case TextTyp

                        Case 1 'MessagesS
                            GedSor.Base.LngTxtBuild(sLine, GedSor.lMs)
                        Case 2 'FormDataS
                            GedSor.Base.LngTxtBuild(sLine, GedSor.lFd)
                        Case 3 'FormTextS
                            LngFrmTextBuild(sLine)
                        Case 4 'FormToolTipS
                            LngToolTipBuild(sLine)
                        Case 5 'BaseMessages
                            GedSor.Base.LngTxtBuild(sLine, GedSor.lMb)
                        Case Else
                            'nichts tun
                    End Select

                End If ' TextTyp > 0
            End If ' sLine.StartsWith("[")

        Loop Until sLine Is Nothing

        Finally
            SpLng.Close()
        End Try

    End Sub 'GetLngData

    'Tabpages, Controls, Menupunkte etc
    Private Sub LngFrmTextBuild(ByVal s As String)

        Dim sName As String = ""   'Formularname
        Dim sTxt As String = ""    'Text neu

        'Wenn neues Datensatzpaar, am Anfang oder im Haupttext Blanks löschen,
        'Sonderzeichen auflösen, Vergleichstring bilden.
        If s.Length > 0 Then
            GedSor.Base.SplitNameText(sName, sTxt, s, "="c)

            'Wenn noch kein neuer Name definiert, abbrechen und weiterlesen.
            '(Da EOF vorher überprüft und Zeile = "" möglich.)
            If sName = "" Then Exit Sub

            'In Satzarten verarbeiten.
            'Hier erst die Formulare die viele Einträge enthalten, dann die mit weniger. 
            'Process in record types.
            'Here first the forms that contain many entries, then the ones with fewer entries.

            Select Case sName

                ' Each Case ends with Return so that the warning after End Select runs only for
                ' unknown names. Without a Return, a valid name would raise that warning.
                Case "frmName"        'Hauptformular / Main form 
                    GedSor.Text = sTxt
                    GedSor.PgmName = sTxt
                    Return    'fertig, weg hier / done, exit

                Case "tabMeth"        'Hauptformular:Methoden / Main form:Methods 
                    GedSor.tabMeth.Text = sTxt
                    Return

                Case "tabSequ1"       'Hauptformular:Sequenz 1 / Main form:Sequence 1 
                    GedSor.tabSequ1.Text = sTxt
                    Return

                Case "tabSequ2"       'Hauptformular:Sequenz 2 / Main form:Sequence 2 
                    GedSor.tabSequ2.Text = sTxt
                    Return

                Case "tabSourLoc"     'Hauptformular:Quelle, Ort / Main form:Sour, Loc 
                    GedSor.tabSourLoc.Text = sTxt
                    Return

                Case "grpSort"        'Sortieren / Sort 
                    GedSor.grpSort.Text = sTxt
                    Return

                Case "chkSortIFrec"   'Einzelne Records / Single records 
                    GedSor.chkSortIFrec.Text = sTxt
                    Return

                Case "chkSortMul"     'Multiple Records / Multiple records 
                    GedSor.chkSortMul.Text = sTxt
                    Return

                Case "chkSortItag"    'Inhalte Einzelrecords / Single rec contents 
                    GedSor.chkSortItag.Text = sTxt
                    Return

                Case "chkSortFtag"   'Inhalte FAM-Records / FAM-record contents 
                    GedSor.chkSortFtag.Text = sTxt
                    Return

                Case "chkSortFams"   'Einträge >FAMS / >FAMS-entries 
                    GedSor.chkSortF.Text = sTxt
                    Return

                Case "chkSortChil"   'Einträge >CHIL / >CHIL-entries 
                    GedSor.chkSortC.Text = sTxt
                    Return

                ' One text serves both the label and the group box.
                Case "lblSortXrec"   'Textblock GedSortIFrec.chkSortMul 
                    GedSor.lblSortIFrec.Text = sTxt
                    GedSor.grpSortSLrec.Text = sTxt
                    Return

                Case "lblSortSLrecTag"   'Textblock GedSortIFrec.chkSortItag 
                    GedSor.lblSortSLrecTag.Text = sTxt
                    Return

                Case "lblSort2rec0"   'Textblock GedSortIFrec.chkSortFamsTag 
                    GedSor.lblSort2rec0.Text = sTxt
                    Return

                Case "lblSort2rec1"   'Textblock GedSortIFrec.chkSortChilTag 
                    GedSor.lblSort2rec1.Text = sTxt
                    Return

                Case "chkSortOrec"   'Andere Einträge / Sort Orec 
                    GedSor.chkSortOrec.Text = sTxt
                    Return

                Case "arrSortIrec"    'Array Satzarten GedSortIFrec.cmbSortIrec 
                    ' Clear comes first so that a repeated name replaces the list entries instead
                    ' of adding to them.
                    GedSor.Base.String2Arr(sTxt, arrFrm, True)
                    GedSor.cmbSortIrec.Items.Clear()
                    GedSor.cmbSortIrec.Items.AddRange(arrFrm)
                    Return

                Case "arrSortFrec"    'Array Satzarten GedSortIFrec.cmbSortFrec 
                    GedSor.Base.String2Arr(sTxt, arrFrm, True)
                    GedSor.cmbSortFrec.Items.Clear()
                    GedSor.cmbSortFrec.Items.AddRange(arrFrm)
                    Return

                Case "grpOption"      'Option / Option 
                    GedSor.grpOption.Text = sTxt
                    Return

                Case "chkChr"         'CHR / CHR 
                    GedSor.chkChr.Text = sTxt
                    Return

                Case "chkDateEnd"     'DATE / DATE 
                    GedSor.chkDateEnd.Text = sTxt
                    Return

                Case "chkSdate"       'Sdate / Sdate 
                    GedSor.chkSdate.Text = sTxt
                    Return

                Case "chkTrim"        'Trim multipl. Leers. / Trim multipl. blanks 
                    GedSor.chkTrim.Text = sTxt
                    Return

                Case "chkEmpty"       'Leerzeilen oberste Ebene / Empty rows top level 
                    GedSor.chkEmpty.Text = sTxt
                    Return

                Case "grpSortTag1"    'Sortier-Tag 1 / Sort tag 1 
                    GedSor.grpSortTag1.Text = sTxt
                    Return

                Case "lblDatGrpExp"   'Datungsgruppe / Datingroup 
                    GedSor.lblDatGrpExp.Text = sTxt
                    Return

                Case "lblSortExp11"   'Tag / Tag 
                    GedSor.lblSortExp11.Text = sTxt
                    Return

                Case "lblSortGedTag1"   'Tags GedSortGedTag1.lblSortGedTag1 
                    GedSor.lblSortGedTag1.Text = sTxt
                    Return

                Case "grpSortExp"     'Expand Tag / Expand Tag 
                    GedSor.grpSortExp.Text = sTxt
                    Return

                Case "lblSortExp12"   'txt1 / txt1 
                    GedSor.lblSortExp12.Text = sTxt
                    Return

                Case "lblSortExp13"   'txt2 / txt2 
                    GedSor.lblSortExp13.Text = sTxt
                    Return

                Case "lblSortExp14"   'txt3 / txt3 
                    GedSor.lblSortExp14.Text = sTxt
                    Return

                Case "lblDatGrp"      'Datumsgruppe / Datingroup 
                    GedSor.lblDatGrp.Text = sTxt
                    Return

                Case "arrSortDatGrp"  'Array Datumsgruppe / Array Datingroup 
                    GedSor.Base.String2Arr(sTxt, arrFrm, True)
                    GedSor.cmbDatGrp.Items.Clear()
                    GedSor.cmbDatGrp.Items.AddRange(arrFrm)
                    Return

                Case "lblTagGrp"      'Tag-Gruppe / Tag-group 
                    GedSor.lblTagGrp.Text = sTxt
                    Return

                Case "arrSortTagGrp"   'Array Tag-Gruppe / Array Tag-group 
                    GedSor.Base.String2Arr(sTxt, arrFrm, True)
                    GedSor.cmbTagGrp.Items.Clear()
                    GedSor.cmbTagGrp.Items.AddRange(arrFrm)
                    Return

                Case "grpGedFile"     'Gedcomdatei / Gedcomfile 
                    GedSor.grpGedDatei.Text = sTxt
                    Return

                Case "lblGedNew"      'Name für neue Datei / Name for new file 
                    GedSor.lblGedNeu.Text = sTxt
                    Return

                Case "butSort"        'Sortieren / Sort 
                    GedSor.cmdSort.Text = sTxt
                    Return

                Case "butClose"       'Schliessen / Close 
                    GedSor.cmdSchliessen.Text = sTxt
                    FrmShowTag1.cmdClose.Text = sTxt
                    Return

                Case "arrIndi"        'arr  INDI-Tags 
                    GedSor.Base.String2Arr(sTxt, GedSor.sTagInam, False)
                    GedSor.Base.SplitArr(GedSor.sTagInam, GedSor.sTagIl)
                    Return

                Case "arrFam"         'arr  FAM-Tags 
                    GedSor.Base.String2Arr(sTxt, GedSor.sTagFnam, False)
                    GedSor.Base.SplitArr(GedSor.sTagFnam, GedSor.sTagFl)
                    Return

                Case "chkSortTag2"    'Sortier-Tag 2 / Sort tag 2 
                    GedSor.chkSortTag2.Text = sTxt
                    Return

                Case "grpSortTag2"    'Sortier-Tag 2 / Sort tag 2 
                    GedSor.grpSortTag2.Text = sTxt
                    Return

                Case "grpSortTag1_2"  'Sortier-Tag 1+2 / Sort tag 1 u 2 
                    GedSor.grpSortTag1_2.Text = sTxt
                    Return

                Case "lblSortExp21"   'Tag / Tag 
                    GedSor.lblSortExp21.Text = sTxt
                    Return

                Case "lblSortExp23"   'txt1 / txt1 
                    GedSor.lblSortExp23.Text = sTxt
                    Return

                Case "grpSortExp2"    'Expand Tag / Expand Tag 
                    GedSor.grpSortExp2.Text = sTxt
                    Return

                Case "lblSortExp25"   'Hinweis / Hint 
                    GedSor.lblSortExp25.Text = sTxt
                    Return

                Case "arrSortTag2"    'Array Tags 2 Z.1 (Entwickler-Feature) 
                    ' "%a" is resolved only here, not in GetLngData. Example:
                    ' "NAME;Name%aBIRT;Birth" shows as "NAME = Name", a line break, then "BIRT =
                    ' Birth".
                    GedSor.lblSortTag2.Text = sTxt.Replace(";", " = ").Replace("%a", vbNewLine)
                    Return

                Case "arrSortTag2Name"  'Array Tags 2 Z.1 (Entwickler-Feature) 
                    GedSor.lblSortTag2Name.Text = sTxt.Replace(";", " = ").Replace("%a", vbNewLine)
                    Return

                Case "arrIndiStd"     'Array Standard-INDI (Entwickler-Feature) 
                    GedSor.Base.String2Arr(sTxt.Replace(";", " = "), GedSor.sShow1_2IsO, True)
                    ' Sorting runs on the converted "name = text" strings, so the order follows
                    ' the part before " = ".
                    GedSor.Base.SortString_1Dbu(GedSor.sShow1_2IsO, 0, GedSor.sShow1_2IsO.Length - 1)
                    Return

                Case "arrFamStd"      'Array FAM-Tags Standard (Entwickler-Feature) 
                    GedSor.Base.String2Arr(sTxt.Replace(";", " = "), GedSor.sShow1_2FsO, True)
                    GedSor.Base.SortString_1Dbu(GedSor.sShow1_2FsO, 0, GedSor.sShow1_2FsO.Length - 1)
                    Return

                Case "grpSourLoc"     'Gruppenbox Quelle, Ort 
                    GedSor.grpSourLoc.Text = sTxt
                    Return

                Case "lblSourLoc1"    'Label Quelle, Ort 
                    GedSor.lblSourLoc1.Text = sTxt
                    Return

                Case "lblSourLoc2"    'Label Quelle, Ort 
                    GedSor.lblSourLoc2.Text = sTxt
                    Return

                Case "chkSortSour"    'Check Sortieren Quelle 
                    GedSor.chkSortSour.Text = sTxt
                    Return

                Case "chkSortLoc"     'Check Sortieren Ort 
                    GedSor.chkSortLoc.Text = sTxt
                    Return

                Case "grpSortSour"    'Gruppenbox Quelle 
                    GedSor.grpSortSour.Text = sTxt
                    Return

                Case "grpSortLoc"     'Gruppenbox Ort 
                    GedSor.grpSortLoc.Text = sTxt
                    Return

                Case "arrSortSour"    'Liste Sortierreihenfolge Quelle 
                    ' ";" becomes " = " before the text is split, so each list entry shows as
                    ' "name = text".
                    GedSor.Base.String2Arr(sTxt.Replace(";", " = "), arrFrm, True)
                    GedSor.lstSortSour.Items.Clear()
                    GedSor.lstSortSour.Items.AddRange(arrFrm)
                    Return

                Case "arrSortLoc"     'Liste Sortierreihenfolge Ort 
                    GedSor.Base.String2Arr(sTxt.Replace(";", " = "), arrFrm, True)
                    GedSor.lstSortLoc.Items.Clear()
                    GedSor.lstSortLoc.Items.AddRange(arrFrm)
                    Return

                Case "arrSortSrec"     'Array Satzarten GedSortIFrec.cmbSortSrec 
                    GedSor.Base.String2Arr(sTxt, arrFrm, True)
                    GedSor.cmbSortSrec.Items.Clear()
                    GedSor.cmbSortSrec.Items.AddRange(arrFrm)
                    Return

                Case "arrSortLrec"     'Array Satzarten GedSortIFrec.cmbSortLrec 
                    GedSor.Base.String2Arr(sTxt, arrFrm, True)
                    GedSor.cmbSortLrec.Items.Clear()
                    GedSor.cmbSortLrec.Items.AddRange(arrFrm)
                    Return

                Case Else  'Nicht gefunden / Not found
            End Select
            ' This is reached only for names without a matching Case. Outside the development
            ' environment an unknown name is ignored without notice.
            If GedSor.boDevEnv Then
                MessageBox.Show("Forms-Wert / Value """ & _
                                sName & _
                                """ nicht gefunden / not found", _
                                "Fehler in Sprachdatei / Error in Language File", _
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If

    End Sub 'LngFrmTextBuild

    'ToolTip-Texte
    Private Sub LngToolTipBuild(ByVal s As String)

        Dim sName As String = ""   'ToolTip Name
        Dim sTxt As String = ""    'Text neu

        'Wenn neues Datensatzpaar, am Anfang oder im Haupttext Blanks löschen,
        'Sonderzeichen auflösen, Vergleichstring bilden.
        If s.Length > 0 Then
            GedSor.Base.SplitNameText(sName, sTxt, s, "="c)

            'Wenn noch kein neuer Name definiert, abbrechen und weiterlesen.
            '(Da EOF vorher überprüft und Zeile = "" möglich.)
            If sName = "" Then Exit Sub

            'In Satzarten verarbeiten.
            'Process in record types.
            Select Case sName
                ' One text serves both edit buttons.
                Case "butGedEdit"       'Um zum Editor zu gelangen wenn einmal geschlossen. 
                    GedSor.ToolTip1.SetToolTip(GedSor.cmdEditGed, sTxt)
                    GedSor.ToolTip1.SetToolTip(GedSor.cmdEditGedN, sTxt)
                    Return

                Case "cmdEditHead"   'Gedcom-Kopfdatei editieren 
                    GedSor.ToolTip1.SetToolTip(GedSor.cmdEditHead, sTxt)
                    Return

                Case "cmdHelp"     'Hilfe 
                    GedSor.ToolTip1.SetToolTip(GedSor.cmdHelp, sTxt)
                    Return

                Case "cmdHome"     'Zu Homepage 
                    GedSor.ToolTip1.SetToolTip(GedSor.cmdHome, sTxt)
                    Return

                Case "butClose"       'Schliessen / Close 
                    GedSor.ToolTip1.SetToolTip(GedSor.cmdSchliessen, sTxt)
                    'Hier benötigt, den Standard-Button in diesem Form. chr(13) wegsenden, weil Kreuz. 
                    GedSor.ToolTip1.SetToolTip(FrmShowTag1.cmdClose, sTxt)
                    Return

                Case "butSort"        'Sortieren / Sort 
                    GedSor.ToolTip1.SetToolTip(GedSor.cmdSort, sTxt)
                    Return

                Case "grpGedFile"     'Gedcomdatei / Gedcomfile 
                    GedSor.ToolTip1.SetToolTip(GedSor.grpGedDatei, sTxt)
                    Return

                Case "cmdGedLade"     'Laden Gedcomdatei / Load Gedcomfile 
                    GedSor.ToolTip1.SetToolTip(GedSor.cmdGedLade, sTxt)
                    Return

                Case "cmdInitGssd"    'Initialisieren / Initialize 
                    GedSor.ToolTip1.SetToolTip(GedSor.cmdInitGssd, sTxt)
                    Return

                Case "cmdGssdSpeicher"   'Speichern / Save 
                    GedSor.ToolTip1.SetToolTip(GedSor.cmdGssdSpeicher, sTxt)
                    Return

                Case "cmdGssdLade"    'Laden / Load 
                    GedSor.ToolTip1.SetToolTip(GedSor.cmdGssdLade, sTxt)
                    Return

                Case "lblSortSLrecTag"  'Textblock GedSortIFrec.chkSortItag 
                    ' This name, like chkDateEnd, chkSdate, chkEmpty and the txtTagAdd names, goes
                    ' to ToolTip2; the rest go to ToolTip1. Moving a control to the other
                    ' component changes which tooltip settings apply to it.
                    GedSor.ToolTip2.SetToolTip(GedSor.lblSortSLrecTag, sTxt)
                    Return

                Case "chkDateEnd"     'DATE / DATE 
                    GedSor.ToolTip2.SetToolTip(GedSor.chkDateEnd, sTxt)
                    Return

                Case "chkSdate"       'Sdate / Sdate 
                    GedSor.ToolTip2.SetToolTip(GedSor.chkSdate, sTxt)
                    Return

                Case "chkEmpty"       'Leerzeilen oberste Ebene / Empty rows top level 
                    GedSor.ToolTip2.SetToolTip(GedSor.chkEmpty, sTxt)
                    Return

                Case "cmdSrt1"        'Schneller Einzelrecord-Sort 
                    GedSor.ToolTip1.SetToolTip(GedSor.cmdSrtUp, sTxt)
                    GedSor.ToolTip1.SetToolTip(GedSor.cmdSrtDwn, sTxt)
                    Return

                Case "cmdSrtFst"      'Komplette Sortierung 
                    GedSor.ToolTip1.SetToolTip(GedSor.cmdSrtFst, sTxt)
                    Return

                Case "cmdSrtLst"      'Schnelle Sortierung 
                    GedSor.ToolTip1.SetToolTip(GedSor.cmdSrtLst, sTxt)
                    Return

                Case "cmdSrtNew"      'Alle in die neue Gedcomdatei 
                    GedSor.ToolTip1.SetToolTip(GedSor.cmdSrtNew, sTxt)
                    Return

                ' One text serves all four record-type combo boxes.
                Case "cmbSortXrec"    'Satzart GedSortIFrec.cmbSortIrec 
                    GedSor.ToolTip1.SetToolTip(GedSor.cmbSortIrec, sTxt)
                    GedSor.ToolTip1.SetToolTip(GedSor.cmbSortFrec, sTxt)
                    GedSor.ToolTip1.SetToolTip(GedSor.cmbSortSrec, sTxt)
                    GedSor.ToolTip1.SetToolTip(GedSor.cmbSortLrec, sTxt)
                    Return

                Case "chkSortOrec"    'Andere Einträge / Sort Orec 
                    GedSor.ToolTip1.SetToolTip(GedSor.chkSortOrec, sTxt)
                    Return

                Case "cmdOptOff"   'Schliessen Optionen-Bereich / Close options-area 
                    GedSor.ToolTip1.SetToolTip(GedSor.cmdOptOff, sTxt)
                    Return

                Case "grpDatGrp"      'Datumsgruppe / Datingroup 
                    GedSor.ToolTip1.SetToolTip(GedSor.grpDatGrp, sTxt)
                    Return

                Case "txtTagAdd1I"   'TextBox<1 Tag-Eingabe / TextBox<1 tag-entry 
                    GedSor.ToolTip2.SetToolTip(GedSor.txtTagAdd1I, sTxt)
                    Return

                Case "txtTagAdd1F"    'TextBox<1 Tag-Eingabe / TextBox<1 tag-entry 
                    GedSor.ToolTip2.SetToolTip(GedSor.txtTagAdd1F, sTxt)
                    Return

                Case Else  'Nicht gefunden / Not found
                    ' Here the warning sits inside Case Else, while LngFrmTextBuild places it
                    ' after End Select.
                    If GedSor.boDevEnv Then
                        MessageBox.Show("ToolTip-Wert / Value """ & _
                                        sName & _
                                        """ nicht gefunden / not found", _
                                        "Fehler in Sprachdatei / Error in Language File", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
            End Select
        End If

    End Sub  'LngToolTipBuild

#End Region

End Class  'SpracheEin

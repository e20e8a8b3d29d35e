' Moves the selection settings of the main form GedList and of PaFrm between the form controls and
' a text file made of key=value lines. TransData parses one value for one key into the controls,
' and TransMaskGlsdData goes the other way, turning the controls into key=value strings in a
' 28-slot array. ReadGlsdData reads the file line by line and hands each line to TransData.
' WriteGlsdData and Check4SaveGlsd both refill MskNewS through TransMaskGlsdData, then write it
' out or compare it with MskOldS. InitFormGlsd loads defaults through TransData and then takes the
' MskOldS snapshot that later change checks compare against.
Imports System.IO.StreamReader
Imports GedcomList.GedList

''' <summary>
''' The class keeps only the scratch string and the reader below. MskOldS, MskNewS, the file names
''' and the flags it reads and writes are not declared in the class, so every instance works on the
''' same settings.
''' </summary>
Public Class GlxdInOut

  ''' <summary>
  ''' Scratch text for the TransData cases. Each case assigns it before reading it, so no value
  ''' carries over from one call to the next.
  ''' </summary>
  Dim sTxt As String
  ''' <summary>
  ''' Reader for ReadGlsdData. It is opened there and closed on each of that method's exit paths.
  ''' </summary>
  Dim oFiR As System.IO.StreamReader

#Region "00_In/Out - Laden, Einlesen & Speichern Daten"
  ''' <summary>
  ''' Resets the controls by sending fixed default values through TransData, which is the same
  ''' parser a file load uses. It then snapshots the result into MskOldS, so Check4SaveGlsd finds no
  ''' change until the user edits something.
  ''' </summary>
  Public Sub InitFormGlsd()
    'GlSd-- Initialisierung der Dialog-Elemente
    '  Sel01 1 Persönl.-Optionen SelectOpt
    '  Sel02 2 Ort-Sel.-Optionen SelectLoc
    '  Sel03 3 andere Optionen
    '  Sel04 10 Pers.Daten A SelectPersA
    '  Sel05 11 Personendaten B und
    '  Sel06 12 Pers.Daten B SelectPersB
    '  Sel07 13 Zusatz Auswertungen SelectSpez
    '  Sel08 14 Zusatz Statistik SelectAddA, SelectAddB
    '  Sel08 15 Zusatz Selektion Text 1-4 txtAddT1 - Tx4
    '  Sel09 31 Ausgabe 1-10 - StandardDef Ausgabedat's txtOutT1-10
    '  Sel10  32 -                        SelektionsDef  txtOutT1-10 (Texte)
    '  Sel11 33 Textdarstellung Optionen OutCols, OutSort, OutOpts
    '  Sel12 30 Datei GedRead GedFile            GedInfo laden Default-Array

    'die formbezogenen Arrays sind immer auf dem Maximum - zur besseren Übersicht  - für Eintrag

    iAnzI = 0
    ' An empty GedFile still runs the full GedFile case: the text box, Prepare_Ged_Gdz, the tab
    ' selection and the file colour.
    TransData("GedFile", "")
    ' Worked trace: "0;0;0;;;" splits into six parts. st(0) "0" is padded to fourteen zeros, so
    ' all fourteen checkboxes are off, and both generation counts are 0. st(3) is empty and
    ' becomes "5", so nudWarn ends at 5.
    TransData("SelectOpt", "0;0;0")
    ' This value leaves the third field empty, and padding it with "1" would check rdbOrtZus1. The
    ' SelectLoc call two lines down overwrites every SelectLoc control again.
    TransData("SelectLoc", "0¤1")     'Ref company start 26.08.2016
    ' Only the first character is used, so nudOptPlac becomes 0.
    TransData("OthOptLoc", "0")
    ' This call wins. The flags are all off, the second field "1" checks rdbOrtNamInc with an
    ' empty filter, and the third field "0" checks rdbOrtZus2.
    TransData("SelectLoc", "0¤1¤0")   'Ref company end
    PaFrm.InitPersA()
    ' Trace: the note and source flags are off. The second field "1" has one character, so nothing
    ' is appended; it is padded to "100" and only chkOut is checked. The fourth field becomes
    ' "0000". The fifth selects sort index 1, which the lines further down reset to 0.
    TransData("Option", "0;1;0;0;1")
    TransData("PrivProtect", "0¤30¤110¤80¤001¤01111¤" & lFd(16) & "¤" & lFd(16) & "¤" & lFd(17))

    GedList.InitAddSel()
    GedList.SetFrmSelDef(0)

    ' "10;30;;" gives nudColLnr 10 and nudColNam 30. The empty third field becomes "0" for
    ' nudColIdI.
    TransData("OutCols", "10;30")
    ' Sort combos become 1, 3, 2, 0, then cmbSortDate 0 and cmbSortSoFe 0. "01" checks rdbDatSrt2.
    ' The three texts are empty, and the missing eleventh field pads to "00", so chkNoSort and
    ' chkNameVN are off.
    TransData("OutSort", "1¤3¤2¤0¤0¤0¤01")
    ' The title is empty. "1" is padded to thirteen characters, so only chkLinCo is on and
    ' cmbOutRedPx gets index 0. The missing fourth field makes cmbPrepPlac "1".
    TransData("OutOpts", "¤1")
    ' Clears the stored gxpd name and its text box, because no GxpdFile default passes through
    ' TransData.
    sGxpdFiNa = ""
    GedList.txtGxpdDatei.Text = ""
    GedList.tabContMain.SelectTab(0)
    ' No settings file counts as loaded after a reset.
    sGlsdFileLoaded = ""
    GedList.WriteTss(lMs(0))
    ' Overrides the sort index 1 set by the "Option" default above and keeps bProbSrtIdx in step
    ' with the combo.
    GedList.cmbSrt.SelectedIndex = 0
    bProbSrtIdx = 0
    ' Must run last, after every default is in place, so the baseline matches exactly what
    ' TransMaskGlsdData will produce later for untouched controls.
    TransMaskGlsdData(MskOldS)
    'andere Kleinigkeiten
    GedList.cmdGxpdReload.Enabled = False
  End Sub                               'InitFormGlokD

  'GlSp01 read ges daten einlesen
  Public Sub ReadGlsdData(ByVal fina As String)
    ' Loads a settings file. It rejects an empty file or a header version below 1.1.2, feeds every
    ' other line to TransData in file order, and rewrites the file in the current format when
    ' needed. Keys that repeat overwrite earlier ones, and unknown keys match no Case and change
    ' nothing.
    Dim h As String
    Dim lName, lText As String
    Dim bReWrite As Boolean    '1.1.2 -> 1.1.3 oder auf oder 2.0.1c
    Dim bOldVer As Boolean

    ' Taken before the encoding check. Together with bReWrite it decides whether the file is saved
    ' again after loading.
    bOldVer = Base.IsLastSaveOlderThan(360, fina)
    ' A True result means the file is read as UTF-8. Otherwise the system's default ANSI code page
    ' is used.
    If Base.CheckAndConvert2Utf8N(fina, True) Then
      oFiR = New System.IO.StreamReader(fina, System.Text.Encoding.UTF8)
    Else                                'Datei enthält Umlaute in Win1252
      oFiR = New System.IO.StreamReader(fina, System.Text.Encoding.Default)
    End If

    'es wird komplette Datei -> Arr() eingelesen und zur Sicherheit kontrolliert
    GedList.WriteTss("")
    ' The first line is the header that WriteGlsdData writes, "// <text>, Version <PgmVer>". The
    ' version is taken from it before anything else is read.
    h = oFiR.ReadLine
    ' With no line at all nothing is loaded. The reader is closed before leaving, because the
    ' Try/Finally below is not reached yet.
    If h Is Nothing Then              'leere Datei
      MessageBox.Show(Base.InsDat(lMb(20), "glsd", "", "", ""), Base.InsDat(lMb(17), "glsd", "", "", ""), MessageBoxButtons.OK, MessageBoxIcon.Error)
      oFiR.Close()
      Exit Sub
    End If

    ' The version is the text after the last space, cut or padded to five characters and compared
    ' as a string, character by character. "1.1.0" sorts before "1.1.2", so it is refused; "2.0.5"
    ' passes. A header with no space yields -1 + 1 = 0, so the whole line is compared.
    If "1.1.2" > h.Substring(1 + h.LastIndexOf(" ")).PadRight(5, " "c).Substring(0, 5) Then
      h = Base.InsDat(lMb(3), fina, "", "", "")
      MessageBox.Show(h, Base.InsDat(lMb(21), "glsd", "", "", ""), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      oFiR.Close()
      Exit Sub
    End If

    ' Uses six characters and no cut. "2.0.1" becomes "2.0.1 ", and since a space sorts before "c"
    ' the file is rewritten. "2.0.1c" is equal, so no rewrite; "2.0.2" sorts higher, so no
    ' rewrite.
    bReWrite = "2.0.1c" > h.Substring(1 + h.LastIndexOf(" ")).PadRight(6, " "c)

    ' The Finally closes the reader even if a TransData call throws, for example on an invalid
    ' combo index. The reader must be closed before WriteGlsdData reopens the same file below.
    Try
    ' The loop starts with the header already in h. The header begins with "//", so it is skipped
    ' like any other comment line.
    While h IsNot Nothing
      If h.Length > 0 Then            'Leerzeilen und Kommentar raus!
        If h.StartsWith("//") = False Then 'Kommentar
          lName = ""
          lText = ""
          ' lName and lText are cleared before each split. The key selects the TransData case and
          ' the text after "=" is its value.
          Base.SplitNameText(lName, lText, h, "="c)
          TransData(lName, lText)
        End If                          'end-if Comment
      End If                            'end-if h.Length
      h = oFiR.ReadLine
    End While
    Finally
      oFiR.Close()
    End Try

    ' Runs after the reader is closed. TransMaskGlsdData then writes every key in the current
    ' layout and a new version header, so the next load needs no rewrite.
    If bOldVer OrElse bReWrite Then WriteGlsdData(fina)
    GedList.WriteTss(Base.InsDat(lMs(2), "glsd", "", "", ""))
    ' These run once, after every key is loaded, so the formula checks and colour markings see the
    ' complete state rather than a half-filled form.
    boPaNoErr = PaFrm.CheckFormelPa()
    boZusNoErr = GedList.CheckFormelAdd()
    GedList.SetPersAuswColor(2)
    GedList.SetOrtAuswColor()
    GedList.SetZusatzAuswColor(2)
    GedList.SetSpecAuswColor()
  End Sub   '#GlSp04 ReadGlsdData

  ''' <summary>
  ''' Saves the current controls. MskNewS is filled from the form, the old file is passed to
  ''' Base.Copy2Bak, and the file is then overwritten with three comment lines followed by one
  ''' key=value line per MskNewS entry.
  ''' </summary>
  Public Sub WriteGlsdData(ByVal fina As String)
    ' z is a Byte, so the loop covers arrays of up to 256 entries.
    Dim z As Byte
    Dim oFiW As IO.StreamWriter = Nothing

    'Ablosung altes BakFile -> komprimiertes Bac
    TransMaskGlsdData(MskNewS)

    ' Happens before the StreamWriter opens with append False, which truncates the existing file.
    Base.Copy2Bak(fina)
    Try
      oFiW = New IO.StreamWriter(fina, False, System.Text.Encoding.UTF8)
      ' ReadGlsdData takes the version from the last space-separated token of this line, so PgmVer
      ' must stay the last word written here.
      oFiW.WriteLine("// " & lMs(1) & ", Version " & PgmVer)
      ' Keeps the window title after "-  " minus its first two characters. For "X -  abc" the
      ' written text is " abc". Without that marker IndexOf returns -1 and only the first
      ' character is dropped.
      oFiW.WriteLine("// " & lMb(90) & GedList.Text.Substring(2 + GedList.Text.IndexOf("-  ")))
      oFiW.WriteLine("// " & Base.InsDat(lMb(16), PgmName, "", "", ""))
      For z = 0 To MskNewS.Length - 1
        oFiW.WriteLine(MskNewS(z))
      Next
      ' Closing inside the Try flushes the data; a failure while flushing also ends up in the
      ' Catch.
      oFiW.Close()
      GedList.WriteTss(lMb(29))
    Catch ex As Exception
      ' The close is retried quietly here, so a second error during cleanup cannot hide the first
      ' one, which is then shown with its message.
      If oFiW IsNot Nothing Then
        Try
          oFiW.Close()
        Catch
        End Try
      End If
      GedList.WriteTss(lMs(4))
      MessageBox.Show(Base.InsDat(lMb(6), "WriteGlsdData", "StreamWriter", "", "") & ex.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
      Exit Sub
    End Try
  End Sub   '#GlSp04 WriteGlsdData
#End Region

#Region "Sub-X - Diverse kleine Subs"
  ''' <summary>
  ''' Builds a fresh MskNewS and compares it entry by entry with the MskOldS baseline; a different
  ''' length counts as a change. On a change it asks whether to save. Yes goes to GlsdSpeicher; No
  ''' accepts the current state as the new baseline, so the same edits do not prompt again.
  ''' </summary>
  Public Sub Check4SaveGlsd()
    'testen ob Daten gesichert werden sollen
    Dim z As Byte
    ' Starts False, so identical arrays ask nothing.
    Dim bChange As Boolean = False
    Dim speich As DialogResult

    ' Refreshes MskNewS from the controls right now, so the comparison reflects the form at the
    ' moment of the call.
    TransMaskGlsdData(MskNewS)

    If MskOldS.Length = MskNewS.Length Then
      For z = 0 To MskOldS.Length - 1
        If MskOldS(z) <> MskNewS(z) Then
          bChange = True
          Exit For
        End If
      Next
    Else
      bChange = True
    End If

    If bChange Then
      speich = MessageBox.Show(Base.InsDat(lMb(11), "glsd", "", "", ""), lMb(10) & " glsd-" & lMb(9), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
      If speich = DialogResult.Yes Then
        GedList.GlsdSpeicher()
      Else
        ' Clone is needed. A plain assignment would make both names point to one array, the next
        ' TransMaskGlsdData(MskNewS) would change MskOldS too, and every later comparison would
        ' find no change.
        MskOldS = CType(MskNewS.Clone(), String())
      End If
    End If
  End Sub   '#GlKV01 Check4SaveGlsd

#End Region

  '''<summary>
  ''' TransData() Datentransfer zw. .glsd-File  und Form.Sel-Daten  (neu-V1.0.8 07.06.2016):
  '''
  ''' GlSd01
  ''' Input: t - Text(fix) u - Text (Df0 mit Text-Code: 0-Datum; 1:Zahl; 2:Text) oder Datum
  ''' </summary>
  Public Sub TransData(ByVal t As String, ByVal u As String)
    ' Parsing pattern used in each case: the value is padded with extra separators before Split,
    ' so missing trailing fields become "" rather than causing an index error. Flag strings are
    ' padded with "0", so missing flags come out unchecked. Numeric fields pass their allowed
    ' range to Base.ChkRange before they reach a combo or counter.
    Dim st() As String      'Return Text
    Dim vj As Integer       'Datumswerte1&2

    Select Case t
      Case "SelectOpt"
        '       v0;v1;v2;v3;v4;v5;v6;v7;v8;v9;v10;v11;v12;v13    v2-8:Boni/Malus; 6,7,8-Datum addieren
        st = (u & ";;;").Split(";")                    ' 3,4-Datiert schreibn;  9,10,11,12-nehen Elternteilen
        ' Example: "10100" is padded to "10100000000000", which checks chkPartner and chkAsso and
        ' leaves the other twelve checkboxes off.
        u = st(0).PadRight(14, "0"c)    '0
        GedList.chkPartner.Checked = "1" = u(0)         'Partner/en
        GedList.chkChild.Checked = "1" = u(1)           'Kind/er
        GedList.chkAsso.Checked = "1" = u(2)            'Asso
        GedList.chkVorF.Checked = "1" = u(3)            'Vorfahren
        GedList.chkNachK.Checked = "1" = u(4)           'Nachkommen
        GedList.chkParent.Checked = "1" = u(5)          'Eltern
        GedList.chkDateInD.Checked = "1" = u(6)         'Tag addieren
        GedList.chkDateInM.Checked = "1" = u(7)         'Monat
        GedList.chkDateInY.Checked = "1" = u(8)         'Jahr
        GedList.chkNebElternU.Checked = "1" = u(9)      'Nebeneltern
        GedList.chkNebElternA.Checked = "1" = u(10)
        GedList.chkNebElternP.Checked = "1" = u(11)
        GedList.chkNebElternS.Checked = "1" = u(12)
        GedList.chkElternU.Checked = "1" = u(13)        'Vater/Mutter unknown
        ' Empty generation fields become 0 before the range check from 0 to 99.
        If st(1).Length = 0 Then st(1) = "0"      'Generation vorfahren
        GedList.nudGeneratVorF.Value = Base.ChkRange(0, 99, st(1), "glsd - " & t, lMs(22), lMs(21))
        If st(2).Length = 0 Then st(2) = "0"      'Gen Nachkommen
        GedList.nudGeneratNachK.Value = Base.ChkRange(0, 99, st(2), "glsd - " & t, lMs(22), lMs(21))
        GedList.nudWarn.Value = IIf(st(2) = "", 5, st(2))   'Riesig Warn
        ' The fourth field gives the value that finally stays in nudWarn, and an empty one becomes
        ' 5. Any value set one line earlier is replaced here.
        If st(3).Length = 0 Then st(3) = "5"   'Warnung - Max
        GedList.nudWarn.Value = Base.ChkRange(0, GedList.nudWarn.Maximum, st(3), "glsd - " & t, lMs(22), lMs(21))

      ' Layout: eleven place flags ¤ one include digit followed by the filter text ¤ one digit
      ' choosing rdbOrtZus1 or rdbOrtZus2. Example: "10000000000¤1A;B¤0".
      Case "SelectLoc"    'Ref company start 26.08.2016
        st = (u & "¤¤¤¤").Split("¤"c)
        sTxt = st(0).PadRight(11, "0"c)
        GedList.chkOrtGeburt.Checked = "1" = sTxt(0) 'Geburt
        GedList.chkOrtTauf.Checked = "1" = sTxt(1) 'Taufe
        GedList.chkOrtLeben.Checked = "1" = sTxt(2) 'Leben
        GedList.chkOrtHeirat.Checked = "1" = sTxt(3) 'Heirat
        GedList.chkOrtSterbe.Checked = "1" = sTxt(4) 'Sterben
        GedList.chkOrtBestatt.Checked = "1" = sTxt(5) 'Bestattung
        GedList.chkOrtBuerger.Checked = "1" = sTxt(6) 'Bürgerrecht
        GedList.chkOrtEvenI.Checked = "1" = sTxt(7) 'eigene Events
        GedList.chkOrtEvenF.Checked = "1" = sTxt(8) 'eig.Ereignisse (Event)
        GedList.chkOrtResiI.Checked = "1" = sTxt(9) 'Wohnort aller Indis
        GedList.chkOrtResiF.Checked = "1" = sTxt(10) 'Wohnort Kern-Ref.Pers.

        '   Ort-Name wird mit Filter verglichen:
        '   Zeichen 0 - Anzeige: 1-nur verglichene oder 0-ohne
        '   Zeichen 1   Filter: freier Text zum Vergleich, wenn Trennzeichen zwischen anzusuchenden
        '               Begriffen.

        'Anzeige-Ort: (nur) verglichene Datensätze
        sTxt = st(1)
        ' Only a leading "1" selects inclusion. An empty field or any other first character checks
        ' rdbOrtNamExc.
        GedList.rdbOrtNamInc.Checked = sTxt.StartsWith("1")
        GedList.rdbOrtNamExc.Checked = Not GedList.rdbOrtNamInc.Checked
        ' The first character is removed only when it is a 0 or 1 flag. A value without that flag
        ' keeps all its text as the filter.
        If sTxt.StartsWith("0") OrElse sTxt.StartsWith("1") Then
          sTxt = Mid(sTxt, 2)             '  Filter
        End If
        ' Semicolons at either end are dropped: ";A;B;" shows as "A;B".
        GedList.txtOrtFilt.Text = sTxt.Trim(";"c)

        ' An empty field is padded to "1" and checks rdbOrtZus1. Any text other than exactly "1",
        ' such as "10", checks rdbOrtZus2.
        sTxt = st(2).PadRight(1, "1"c)
        GedList.rdbOrtZus1.Checked = "1" = sTxt '  Buchst. in Klammer vor Ort
        GedList.rdbOrtZus2.Checked = Not GedList.rdbOrtZus1.Checked 'End Ref company

      Case "OthOpt", "OthOptLoc"
        ' Both key spellings land here. Only the first character is used, so the counter receives
        ' one digit from 0 to 9; "12" gives 1.
        u = u.PadRight(1, "0"c)                 '5  Ort-Max
        GedList.nudOptPlac.Value = u(0).ToString

      ' Five ¤-separated blocks. Each starts with a two-digit code that is the combo index plus
      ' 10. The first three blocks hold two ten-character dates at positions 3 and 13 when the
      ' index is at least bIdxDat, and otherwise a comparator digit at 3 and free text from 4. The
      ' last two blocks always use the comparator-and-text form and check against bIdxMax.
      Case "SelectPersA"
        '       v0 w0 v1 w1 v2 w2 v3 w3 v4 w4    W0-Generation; v0-Relation; w0-Anzahl Eheleute
        st = (u & "¤¤¤¤").Split("¤"c)
        sTxt = st(0)                            'Personen-A
        ' Example: "121abc" gives cmbDf0 index 2. If 2 is below bIdxDat, cmbDv0 gets 1 and txtDf0
        ' gets "abc". Mid returns "" when a short block ends before a position.
        PaFrm.cmbDf0.SelectedIndex = Base.ChkRange(10, bIdxMaxD, Mid(sTxt, 1, 2), "glsd - " & t, lMs(22), lMs(21)) - 10
        If PaFrm.cmbDf0.SelectedIndex >= bIdxDat Then
          ' Fixed offsets: the upper date is always read from position 13, so it comes back intact
          ' only if the lower date was exactly ten characters.
          PaFrm.txtVd0.Text = Mid(sTxt, 3, 10) : PaFrm.txtBd0.Text = Mid(sTxt, 13, 10)
        Else
          PaFrm.cmbDv0.SelectedIndex = Base.ChkRange(0, 2, Mid(sTxt, 3, 1), "glsd - " & t, lMs(22), lMs(21))
          PaFrm.txtDf0.Text = Mid(sTxt, 4)
        End If

        sTxt = st(1)
        PaFrm.cmbDf1.SelectedIndex = Base.ChkRange(10, bIdxMaxD, Mid(sTxt, 1, 2), "glsd - " & t, lMs(22), lMs(21)) - 10
        If PaFrm.cmbDf1.SelectedIndex >= bIdxDat Then
          PaFrm.txtVd1.Text = Mid(sTxt, 3, 10) : PaFrm.txtBd1.Text = Mid(sTxt, 13, 10)
        Else
          PaFrm.cmbDv1.SelectedIndex = Base.ChkRange(0, 2, Mid(sTxt, 3, 1), "glsd - " & t, lMs(22), lMs(21))
          PaFrm.txtDf1.Text = Mid(sTxt, 4)
        End If
        sTxt = st(2)
        PaFrm.cmbDf2.SelectedIndex = Base.ChkRange(10, bIdxMaxD, Mid(sTxt, 1, 2), "glsd - " & t, lMs(22), lMs(21)) - 10
        If PaFrm.cmbDf2.SelectedIndex >= bIdxDat Then
          PaFrm.txtVd2.Text = Mid(sTxt, 3, 10) : PaFrm.txtBd2.Text = Mid(sTxt, 13, 10)
        Else
          PaFrm.cmbDv2.SelectedIndex = Base.ChkRange(0, 2, Mid(sTxt, 3, 1), "glsd - " & t, lMs(22), lMs(21))
          PaFrm.txtDf2.Text = Mid(sTxt, 4)
        End If
        sTxt = st(3)
        PaFrm.cmbDf3.SelectedIndex = Base.ChkRange(10, bIdxMax, Mid(sTxt, 1, 2), "glsd - " & t, lMs(22), lMs(21)) - 10
        PaFrm.cmbDv3.SelectedIndex = Base.ChkRange(0, 2, Mid(sTxt, 3, 1), "glsd - " & t, lMs(22), lMs(21))
        PaFrm.txtDf3.Text = Mid(sTxt, 4)

        sTxt = st(4)
        PaFrm.cmbDf4.SelectedIndex = Base.ChkRange(10, bIdxMax, Mid(sTxt, 1, 2), "glsd - " & t, lMs(22), lMs(21)) - 10
        PaFrm.cmbDv4.SelectedIndex = Base.ChkRange(0, 2, Mid(sTxt, 3, 1), "glsd - " & t, lMs(22), lMs(21))
        PaFrm.txtDf4.Text = Mid(sTxt, 4)

      ' Four blocks, each made of a two-digit code, one comparator digit and another two-digit
      ' code. Codes are the index plus 10, and the upper limit grows per block from 15 to 18, so
      ' the indexes run from 0–5 up to 0–8. Example: "11012" gives cmbW10 1, cmbWv0 0 and cmbW20
      ' 2.
      Case "SelectPersB"
        '       v0 w0 v1 w1 v2 w2 v3 w3 v4 w4    W0-Generation; v0-Relation; w0-Anzahl Eheleute
        st = (u & "¤¤¤¤").Split("¤"c)
        sTxt = st(0)                            'Personen-B
        PaFrm.cmbW10.SelectedIndex = Base.ChkRange(10, 15, Mid(sTxt, 1, 2), "glsd - " & t, lMs(22), lMs(21)) - 10
        PaFrm.cmbWv0.SelectedIndex = Base.ChkRange(0, 2, Mid(sTxt, 3, 1), "glsd - " & t, lMs(22), lMs(21))
        PaFrm.cmbW20.SelectedIndex = Base.ChkRange(10, 15, Mid(sTxt, 4, 2), "glsd - " & t, lMs(22), lMs(21)) - 10

        sTxt = st(1)
        PaFrm.cmbW11.SelectedIndex = Base.ChkRange(10, 16, Mid(sTxt, 1, 2), "glsd - " & t, lMs(22), lMs(21)) - 10
        PaFrm.cmbWv1.SelectedIndex = Base.ChkRange(0, 2, Mid(sTxt, 3, 1), "glsd - " & t, lMs(22), lMs(21))
        PaFrm.cmbW21.SelectedIndex = Base.ChkRange(10, 16, Mid(sTxt, 4, 2), "glsd - " & t, lMs(22), lMs(21)) - 10

        sTxt = st(2)
        PaFrm.cmbW12.SelectedIndex = Base.ChkRange(10, 17, Mid(sTxt, 1, 2), "glsd - " & t, lMs(22), lMs(21)) - 10
        PaFrm.cmbWv2.SelectedIndex = Base.ChkRange(0, 2, Mid(sTxt, 3, 1), "glsd - " & t, lMs(22), lMs(21))
        PaFrm.cmbW22.SelectedIndex = Base.ChkRange(10, 17, Mid(sTxt, 4, 2), "glsd - " & t, lMs(22), lMs(21)) - 10

        sTxt = st(3)
        PaFrm.cmbW13.SelectedIndex = Base.ChkRange(10, 18, Mid(sTxt, 1, 2), "glsd - " & t, lMs(22), lMs(21)) - 10
        PaFrm.cmbWv3.SelectedIndex = Base.ChkRange(0, 2, Mid(sTxt, 3, 1), "glsd - " & t, lMs(22), lMs(21))
        PaFrm.cmbW23.SelectedIndex = Base.ChkRange(10, 18, Mid(sTxt, 4, 2), "glsd - " & t, lMs(22), lMs(21)) - 10

      ' Fields: two selection flags; three output flags; a third field not read here; four
      ' restriction flags; then the sort index.
      Case "Option"
        '       x0 +  t1  t3  t4          x0 führ.Note x1 Source; t1 addEventItem; t3 Datums-Dominanz; t4 fix D.V.M.
        st = (u & ";;;;").Split(";")              '   vorEventItem; x3 Output; x4 Ausgabe Länge; x5: RC in Label dat
        u = st(0).PadRight(2, "0"c)   'Option     '
        GedList.chkNoteSel.Checked = "1" = u(0)         'Note sel.
        GedList.chkSourSel.Checked = "1" = u(1)         'Source sel.
        ' A two-flag value gets "10" appended, so its third flag comes out on: "11" becomes "1110"
        ' and all three checkboxes are checked. A one-flag "1" is only padded to "100".
        If st(1).Length = 2 Then st(1) &= "10"
        u = st(1).PadRight(3, "0"c)             'Optionen
        GedList.chkOut.Checked = "1" = u(0)             'Ausgabe incl Tabelle
        GedList.chkOutLen.Checked = "1" = u(1)          'Text-Länge
        GedList.chkDateListTxt.Checked = "1" = u(2)     'Datum dominiert
        u = st(3).PadRight(4, "0"c)             'house isResi
        GedList.chkResnConf.Checked = "1" = u(0)        'confid
        GedList.chkResnLock.Checked = "1" = u(1)        'locked
        GedList.chkResnPriv.Checked = "1" = u(2)        'privat
        GedList.chkResnNote.Checked = "1" = u(3)        'isNote
        ' Up to two digits are read and checked against the current item count of cmbSrt.
        ' bProbSrtIdx then mirrors the resulting index.
        u = st(4).PadRight(1, "0"c)             '  Sortierindex
        GedList.cmbSrt.SelectedIndex =
            Base.ChkRange(0, GedList.cmbSrt.Items.Count - 1, Mid(u, 1, 2), "glsd - " & t, lMs(22), lMs(21))
        bProbSrtIdx = GedList.cmbSrt.SelectedIndex

      ' Both key spellings are accepted. If the named file is missing and the name ends in
      ' ".glpd", the same name with ".gxpd" is tried, and it is taken only if that file exists;
      ' otherwise the stored name stays unchanged. Replace acts on every ".glpd" in the path, not
      ' only the ending.
      Case "GxpdFile", "GlpdFile"
        sGxpdFiNa = u
        If Not IO.File.Exists(u) AndAlso u.EndsWith(".glpd") Then
          u = u.Replace(".glpd", ".gxpd")
          If IO.File.Exists(u) Then sGxpdFiNa = u
        End If
        GedList.txtGxpdDatei.Text = sGxpdFiNa

      ' TransMaskGlsdData writes this key first, so on a normal load the data file is prepared
      ' before any selection keys arrive.
      Case "GedFile"
        sDatFile = u
        GedList.txtGedDatei.Text = sDatFile
        GedList.Prepare_Ged_Gdz()
        GedList.tabContMain.SelectTab(0)
        GedList.tabContBasis.SelectTab(0)
        GedList.SetGedFileColor(u, "T"c)

      ' Four ¤-separated blocks, each starting with one index digit from 0 to 4. For the first two
      ' blocks, a non-zero index whose boZusDate entry (index minus 1) is set means two
      ' ten-character dates at positions 2 and 12. Otherwise there is a comparator digit at 2 and
      ' text from 3. Index 0 never reads boZusDate, so position -1 is never used.
      Case "SelectAddA"
        st = (u & "¤¤¤").Split("¤"c)
        sTxt = st(0)
        GedList.cmbDf0.SelectedIndex = Base.ChkRange(0, 4, Mid(sTxt, 1, 1), "glsd - " & t, lMs(22), lMs(21))
        vj = GedList.cmbDf0.SelectedIndex
        If vj > 0 AndAlso boZusDate(vj - 1) Then
          GedList.txtVd0.Text = Mid(sTxt, 2, 10) : GedList.txtBd0.Text = Mid(sTxt, 12, 10)
        Else
          GedList.cmbDv0.SelectedIndex = Base.ChkRange(0, 2, Mid(sTxt, 2, 1), "glsd - " & t, lMs(22), lMs(21))
          GedList.txtDf0.Text = Mid(sTxt, 3)
        End If
        sTxt = st(1)
        GedList.cmbDf1.SelectedIndex = Base.ChkRange(0, 4, Mid(sTxt, 1, 1), "glsd - " & t, lMs(22), lMs(21))
        vj = GedList.cmbDf1.SelectedIndex
        If vj > 0 AndAlso boZusDate(vj - 1) Then
          GedList.txtVd1.Text = Mid(sTxt, 2, 10) : GedList.txtBd1.Text = Mid(sTxt, 12, 10)
        Else
          GedList.cmbDv1.SelectedIndex = Base.ChkRange(0, 2, Mid(sTxt, 2, 1), "glsd - " & t, lMs(22), lMs(21))
          GedList.txtDf1.Text = Mid(sTxt, 3)
        End If
        sTxt = st(2)
        ' The last two blocks have no date form: a comparator digit and text always follow the
        ' index.
        GedList.cmbDf2.SelectedIndex = Base.ChkRange(0, 4, Mid(sTxt, 1, 1), "glsd - " & t, lMs(22), lMs(21))
        GedList.cmbDv2.SelectedIndex = Base.ChkRange(0, 2, Mid(sTxt, 2, 1), "glsd - " & t, lMs(22), lMs(21))
        GedList.txtDf2.Text = Mid(sTxt, 3)
        sTxt = st(3)
        GedList.cmbDf3.SelectedIndex = Base.ChkRange(0, 4, Mid(sTxt, 1, 1), "glsd - " & t, lMs(22), lMs(21))
        GedList.cmbDv3.SelectedIndex = Base.ChkRange(0, 2, Mid(sTxt, 2, 1), "glsd - " & t, lMs(22), lMs(21))
        GedList.txtDf3.Text = Mid(sTxt, 3)

      ' Three blocks of three single digits: outer index, comparator 0–2, outer index. The outer
      ' limits grow per block, 4, 5 and 6, and match the one-digit values TransMaskGlsdData
      ' writes.
      Case "SelectAddB"
        '       w0 w1 w2      W-Generation
        st = (u & "¤¤").Split("¤"c)
        sTxt = st(0)
        GedList.cmbW10.SelectedIndex = Base.ChkRange(0, 4, Mid(sTxt, 1, 1), "glsd - " & t, lMs(22), lMs(21))
        GedList.cmbWv0.SelectedIndex = Base.ChkRange(0, 2, Mid(sTxt, 2, 1), "glsd - " & t, lMs(22), lMs(21))        'Vergleichszeichen
        GedList.cmbW20.SelectedIndex = Base.ChkRange(0, 4, Mid(sTxt, 3, 1), "glsd - " & t, lMs(22), lMs(21))
        sTxt = st(1)
        GedList.cmbW11.SelectedIndex = Base.ChkRange(0, 5, Mid(sTxt, 1, 1), "glsd - " & t, lMs(22), lMs(21))
        GedList.cmbWv1.SelectedIndex = Base.ChkRange(0, 2, Mid(sTxt, 2, 1), "glsd - " & t, lMs(22), lMs(21))
        GedList.cmbW21.SelectedIndex = Base.ChkRange(0, 5, Mid(sTxt, 3, 1), "glsd - " & t, lMs(22), lMs(21))

        sTxt = st(2)
        GedList.cmbW12.SelectedIndex = Base.ChkRange(0, 6, Mid(sTxt, 1, 1), "glsd - " & t, lMs(22), lMs(21))
        GedList.cmbWv2.SelectedIndex = Base.ChkRange(0, 2, Mid(sTxt, 2, 1), "glsd - " & t, lMs(22), lMs(21))
        GedList.cmbW22.SelectedIndex = Base.ChkRange(0, 6, Mid(sTxt, 3, 1), "glsd - " & t, lMs(22), lMs(21))

        '      t0;t1;t2;t3        Texte 1-3  (Ausgabetexte selektiv) + Selektionstext
      Case "txtAddT1"
        ' Layout "index;text1;text2;text3;selection text". The padding guarantees at least five
        ' split parts, so every text box gets a value; an empty index pads to "0".
        st = (u & ";;;;").Split(";")
        sTxt = st(0).PadRight(1, "0"c)
        GedList.cmbAdd1.SelectedIndex = Base.ChkRange(0, 2, Mid(sTxt, 1, 1), "glsd - " & t, lMs(22), lMs(21))
        GedList.txtAddT11.Text = st(1) : GedList.txtAddT12.Text = st(2) : GedList.txtAddT13.Text = st(3)
        GedList.txtAddT1T.Text = st(4)

      Case "txtAddT2"
        st = (u & ";;;;").Split(";")
        sTxt = st(0).PadRight(1, "0"c)
        GedList.cmbAdd2.SelectedIndex = Base.ChkRange(0, 2, Mid(sTxt, 1, 1), "glsd - " & t, lMs(22), lMs(21))
        GedList.txtAddT21.Text = st(1) : GedList.txtAddT22.Text = st(2) : GedList.txtAddT23.Text = st(3)
        GedList.txtAddT2T.Text = st(4)

      Case "txtAddT3"
        st = (u & ";;;;").Split(";")
        sTxt = st(0).PadRight(1, "0"c)
        GedList.cmbAdd3.SelectedIndex = Base.ChkRange(0, 2, Mid(sTxt, 1, 1), "glsd - " & t, lMs(22), lMs(21))
        GedList.txtAddT31.Text = st(1) : GedList.txtAddT32.Text = st(2) : GedList.txtAddT33.Text = st(3)
        GedList.txtAddT3T.Text = st(4)

      Case "txtAddT4"
        ' Extra padding gives more parts, but only the same five are read.
        st = (u & ";;;;;").Split(";")
        sTxt = st(0).PadRight(1, "0"c)
        GedList.cmbAdd4.SelectedIndex = Base.ChkRange(0, 2, Mid(sTxt, 1, 1), "glsd - " & t, lMs(22), lMs(21))
        GedList.txtAddT41.Text = st(1) : GedList.txtAddT42.Text = st(2) : GedList.txtAddT43.Text = st(3)
        GedList.txtAddT4T.Text = st(4)

      Case "txtOutT1"  'Ausgabe txtOut1 - Std.Definition nur Std.Ausgabe (st.3 = Name statt Delimiter txt2)
        '      std0;slet1;txt21;txt2;txt3;nam4                                      nam11            1
        '       00       ø        "        "    '    0    00000=00000            00000     00.00... 000000
        'st0 - 0-std0 (der Ausgabelängen)    sel1 Selektion   txt21-3 Return-Text   Txt11-14 Name ange passt
        'entsprechend vorgängigen Auswertungen   nam4 Name kürzen   Condi-Wert    cNr   Name ang
        '00.000.000      f0
        st = (u & ";;;;;;;").Split(";")
        ' The combo index must be two digits. Right-padding turns a lone "3" into "30", which is
        ' why TransMaskGlsdData left-pads to "03". Example: "03;1;a;b;c;T;B;12" gives cmbStd1 3,
        ' cmbSel1 1, the five texts in order and nudOut1 12.
        sTxt = st(0).PadRight(2, "0"c)
        GedList.cmbStd1.SelectedIndex = Base.ChkRange(0, bStdDfO, Mid(sTxt, 1, 2), "glsd - " & t, lMs(22), lMs(21))
        sTxt = st(1).PadRight(1, "0"c)
        GedList.cmbSel1.SelectedIndex = Base.ChkRange(0, 3, Mid(sTxt, 1, 1), "glsd - " & t, lMs(22), lMs(21))
        GedList.txtSelT11.Text = st(2) : GedList.txtSelT12.Text = st(3) : GedList.txtSelT13.Text = st(4)
        GedList.txtSelT1T.Text = st(5) : GedList.txtSelT1B.Text = st(6)
        ' An empty count becomes 0 before it is checked against the control's own Minimum and
        ' Maximum.
        If st(7).Length = 0 Then st(7) = "0"
        GedList.nudOut1.Value = Base.ChkRange(GedList.nudOut1.Minimum, GedList.nudOut1.Maximum, st(7), "glsd - " & t, lMs(22), lMs(21))

      ' Same eight-field layout and padding rules as txtOutT1, applied to the second set of
      ' controls.
      Case "txtOutT2"  'Ausgabe txtOut2 - GedcomI kommt aus cmbStd dazu noch cmbSel u. Txt21-23 f0 Ausgabe4
        st = (u & ";;;;;;;").Split(";")
        sTxt = st(0).PadRight(2, "0"c)
        GedList.cmbStd2.SelectedIndex = Base.ChkRange(0, bStdDfO, Mid(sTxt, 1, 2), "glsd - " & t, lMs(22), lMs(21))
        sTxt = st(1).PadRight(1, "0"c)
        GedList.cmbSel2.SelectedIndex = Base.ChkRange(0, 3, Mid(sTxt, 1, 1), "glsd - " & t, lMs(22), lMs(21))
        GedList.txtSelT21.Text = st(2) : GedList.txtSelT22.Text = st(3) : GedList.txtSelT23.Text = st(4)
        GedList.txtSelT2T.Text = st(5) : GedList.txtSelT2B.Text = st(6)
        If st(7).Length = 0 Then st(7) = "0"
        GedList.nudOut2.Value = Base.ChkRange(GedList.nudOut2.Minimum, GedList.nudOut2.Maximum, st(7), "glsd - " & t, lMs(22), lMs(21))

      Case "txtOutT3" 'Ausgabe txtOut3
        st = (u & ";;;;;;;").Split(";")
        sTxt = st(0).PadRight(2, "0"c)
        GedList.cmbStd3.SelectedIndex = Base.ChkRange(0, bStdDfO, Mid(sTxt, 1, 2), "glsd - " & t, lMs(22), lMs(21))
        sTxt = st(1).PadRight(1, "0"c)
        GedList.cmbSel3.SelectedIndex = Base.ChkRange(0, 3, Mid(sTxt, 1, 1), "glsd - " & t, lMs(22), lMs(21))
        GedList.txtSelT31.Text = st(2) : GedList.txtSelT32.Text = st(3) : GedList.txtSelT33.Text = st(4)
        GedList.txtSelT3T.Text = st(5) : GedList.txtSelT3B.Text = st(6)
        If st(7).Length = 0 Then st(7) = "0"
        GedList.nudOut3.Value = Base.ChkRange(GedList.nudOut3.Minimum, GedList.nudOut3.Maximum, st(7), "glsd - " & t, lMs(22), lMs(21))

      Case "txtOutT4" 'Ausgabe txtOut4
        st = (u & ";;;;;;;").Split(";")
        sTxt = st(0).PadRight(2, "0"c)
        GedList.cmbStd4.SelectedIndex = Base.ChkRange(0, bStdDfO, Mid(sTxt, 1, 2), "glsd - " & t, lMs(22), lMs(21))
        sTxt = st(1).PadRight(1, "0"c)
        GedList.cmbSel4.SelectedIndex = Base.ChkRange(0, 3, Mid(sTxt, 1, 1), "glsd - " & t, lMs(22), lMs(21))
        GedList.txtSelT41.Text = st(2) : GedList.txtSelT42.Text = st(3) : GedList.txtSelT43.Text = st(4)
        GedList.txtSelT4T.Text = st(5) : GedList.txtSelT4B.Text = st(6)
        If st(7).Length = 0 Then st(7) = "0"
        GedList.nudOut4.Value = Base.ChkRange(GedList.nudOut4.Minimum, GedList.nudOut4.Maximum, st(7), "glsd - " & t, lMs(22), lMs(21))

      Case "txtOutT5" 'Ausgabe txtOut5
        st = (u & ";;;;;;;").Split(";")
        sTxt = st(0).PadRight(2, "0"c)
        GedList.cmbStd5.SelectedIndex = Base.ChkRange(0, bStdDfO, Mid(sTxt, 1, 2), "glsd - " & t, lMs(22), lMs(21))
        sTxt = st(1).PadRight(1, "0"c)
        GedList.cmbSel5.SelectedIndex = Base.ChkRange(0, 3, Mid(sTxt, 1, 1), "glsd - " & t, lMs(22), lMs(21))
        GedList.txtSelT51.Text = st(2) : GedList.txtSelT52.Text = st(3) : GedList.txtSelT53.Text = st(4)
        GedList.txtSelT5T.Text = st(5) : GedList.txtSelT5B.Text = st(6)
        If st(7).Length = 0 Then st(7) = "0"
        GedList.nudOut5.Value = Base.ChkRange(GedList.nudOut5.Minimum, GedList.nudOut5.Maximum, st(7), "glsd - " & t, lMs(22), lMs(21))

      Case "txtOutT6" 'Ausgabe txtOut6
        st = (u & ";;;;;;;").Split(";")
        sTxt = st(0).PadRight(2, "0"c)
        GedList.cmbStd6.SelectedIndex = Base.ChkRange(0, bStdDfO, Mid(sTxt, 1, 2), "glsd - " & t, lMs(22), lMs(21))
        sTxt = st(1).PadRight(1, "0"c)
        GedList.cmbSel6.SelectedIndex = Base.ChkRange(0, 3, Mid(sTxt, 1, 1), "glsd - " & t, lMs(22), lMs(21))
        GedList.txtSelT61.Text = st(2) : GedList.txtSelT62.Text = st(3) : GedList.txtSelT63.Text = st(4)
        GedList.txtSelT6T.Text = st(5) : GedList.txtSelT6B.Text = st(6)
        If st(7).Length = 0 Then st(7) = "0"
        GedList.nudOut6.Value = Base.ChkRange(GedList.nudOut6.Minimum, GedList.nudOut6.Maximum, st(7), "glsd - " & t, lMs(22), lMs(21))

      Case "txtOutT7" 'Ausgabe txtOut7
        st = (u & ";;;;;;;").Split(";")
        sTxt = st(0).PadRight(2, "0"c)
        GedList.cmbStd7.SelectedIndex = Base.ChkRange(0, bStdDfO, Mid(sTxt, 1, 2), "glsd - " & t, lMs(22), lMs(21))
        sTxt = st(1).PadRight(1, "0"c)
        GedList.cmbSel7.SelectedIndex = Base.ChkRange(0, 3, Mid(sTxt, 1, 1), "glsd - " & t, lMs(22), lMs(21))
        GedList.txtSelT71.Text = st(2) : GedList.txtSelT72.Text = st(3) : GedList.txtSelT73.Text = st(4)
        GedList.txtSelT7T.Text = st(5) : GedList.txtSelT7B.Text = st(6)
        If st(7).Length = 0 Then st(7) = "0"
        GedList.nudOut7.Value = Base.ChkRange(GedList.nudOut7.Minimum, GedList.nudOut7.Maximum, st(7), "glsd - " & t, lMs(22), lMs(21))

      Case "txtOutT8" 'Ausgabe txtOut8
        st = (u & ";;;;;;;").Split(";")
        sTxt = st(0).PadRight(2, "0"c)
        GedList.cmbStd8.SelectedIndex = Base.ChkRange(0, bStdDfO, Mid(sTxt, 1, 2), "glsd - " & t, lMs(22), lMs(21))
        sTxt = st(1).PadRight(1, "0"c)
        GedList.cmbSel8.SelectedIndex = Base.ChkRange(0, 3, Mid(sTxt, 1, 1), "glsd - " & t, lMs(22), lMs(21))
        GedList.txtSelT81.Text = st(2) : GedList.txtSelT82.Text = st(3) : GedList.txtSelT83.Text = st(4)
        GedList.txtSelT8T.Text = st(5) : GedList.txtSelT8B.Text = st(6)
        If st(7).Length = 0 Then st(7) = "0"
        GedList.nudOut8.Value = Base.ChkRange(GedList.nudOut8.Minimum, GedList.nudOut8.Maximum, st(7), "glsd - " & t, lMs(22), lMs(21))

      Case "txtOutT9" 'Ausgabe txtOut9
        st = (u & ";;;;;;;").Split(";")
        sTxt = st(0).PadRight(2, "0"c)
        GedList.cmbStd9.SelectedIndex = Base.ChkRange(0, bStdDfO, Mid(sTxt, 1, 2), "glsd - " & t, lMs(22), lMs(21))
        sTxt = st(1).PadRight(1, "0"c)
        GedList.cmbSel9.SelectedIndex = Base.ChkRange(0, 3, Mid(sTxt, 1, 1), "glsd - " & t, lMs(22), lMs(21))
        GedList.txtSelT91.Text = st(2) : GedList.txtSelT92.Text = st(3) : GedList.txtSelT93.Text = st(4)
        GedList.txtSelT9T.Text = st(5) : GedList.txtSelT9B.Text = st(6)
        If st(7).Length = 0 Then st(7) = "0"
        GedList.nudOut9.Value = Base.ChkRange(GedList.nudOut9.Minimum, GedList.nudOut9.Maximum, st(7), "glsd - " & t, lMs(22), lMs(21))

      Case "txtOutT10" 'Ausgabe txtOut10
        st = (u & ";;;;;;;").Split(";")
        sTxt = st(0).PadRight(2, "0"c)
        GedList.cmbStd10.SelectedIndex = Base.ChkRange(0, bStdDfO, Mid(sTxt, 1, 2), "glsd - " & t, lMs(22), lMs(21))
        sTxt = st(1).PadRight(1, "0"c)
        GedList.cmbSel10.SelectedIndex = Base.ChkRange(0, 3, Mid(sTxt, 1, 1), "glsd - " & t, lMs(22), lMs(21))
        GedList.txtSelT101.Text = st(2) : GedList.txtSelT102.Text = st(3) : GedList.txtSelT103.Text = st(4)
        GedList.txtSelT10T.Text = st(5) : GedList.txtSelT10B.Text = st(6)
        If st(7).Length = 0 Then st(7) = "0"
        GedList.nudOut10.Value = Base.ChkRange(GedList.nudOut10.Minimum, GedList.nudOut10.Maximum, st(7), "glsd - " & t, lMs(22), lMs(21))

      ' Three column widths. An empty first field becomes 40 and empty later fields become 0, each
      ' then checked against its control's range.
      Case "OutCols"
        st = (u & ";;").Split(";")
        If st(0).Length = 0 Then st(0) = "40"
        GedList.nudColLnr.Value = Base.ChkRange(GedList.nudColLnr.Minimum, GedList.nudColLnr.Maximum, st(0), "glsd - " & t, lMs(22), lMs(21))
        If st(1).Length = 0 Then st(1) = "0"
        GedList.nudColNam.Value = Base.ChkRange(GedList.nudColNam.Minimum, GedList.nudColNam.Maximum, st(1), "glsd - " & t, lMs(22), lMs(21))
        If st(2).Length = 0 Then st(2) = "0"
        GedList.nudColIdI.Value = Base.ChkRange(GedList.nudColIdI.Minimum, GedList.nudColIdI.Maximum, st(2), "glsd - " & t, lMs(22), lMs(21))

      ' Eleven ¤-separated fields: four sort columns (0–4), date sort (0–2), cmbSortSoFe (0–8),
      ' the two-flag radio field, three free texts, and two more flags. The ten-character padding
      ' guarantees that st(10) exists.
      Case "OutSort"           'SortSpaltenIndizes und Delimiter drin lassen                  0=Index 0-5;0
        st = (u & "¤¤¤¤¤¤¤¤¤¤").Split("¤"c)       'begrenzt  liste inhalt
        sTxt = st(0).PadRight(1, "0"c)
        GedList.cmbSrt1.SelectedIndex = Base.ChkRange(0, 4, Mid(sTxt, 1, 1), "glsd - " & t, lMs(22), lMs(21))
        sTxt = st(1).PadRight(1, "0"c)
        GedList.cmbSrt2.SelectedIndex = Base.ChkRange(0, 4, Mid(sTxt, 1, 1), "glsd - " & t, lMs(22), lMs(21))
        sTxt = st(2).PadRight(1, "0"c)
        GedList.cmbSrt3.SelectedIndex = Base.ChkRange(0, 4, Mid(sTxt, 1, 1), "glsd - " & t, lMs(22), lMs(21))
        sTxt = st(3).PadRight(1, "0"c)
        GedList.cmbSrt4.SelectedIndex = Base.ChkRange(0, 4, Mid(sTxt, 1, 1), "glsd - " & t, lMs(22), lMs(21))
        sTxt = st(4).PadRight(1, "0"c)
        GedList.cmbSortDate.SelectedIndex = Base.ChkRange(0, 2, Mid(sTxt, 1, 1), "glsd - " & t, lMs(22), lMs(21))
        sTxt = st(5).PadRight(1, "0"c)
        GedList.cmbSortSoFe.SelectedIndex = Base.ChkRange(0, 8, Mid(sTxt, 1, 1), "glsd - " & t, lMs(22), lMs(21))
        ' Two flags: undated persons sort to the start or to the end; "01" checks only the second button.
        sTxt = st(6).PadRight(2, "0"c)         'Datum-Ranking und Sort
        GedList.rdbDatSrt1.Checked = "1" = sTxt(0)      'aufsteigend
        GedList.rdbDatSrt2.Checked = "1" = sTxt(1)      'absteigend
        ' These texts are stored raw. A "¤" typed into one of them becomes an extra separator on
        ' reload and shifts every later field.
        GedList.txtEliSoZeiNN.Text = st(7) : GedList.txtEliSoZeiVN.Text = st(8) : GedList.txtEliSoZeiSF.Text = st(9)
        sTxt = st(10).PadRight(2, "0"c)
        GedList.chkNoSort.Checked = "1" = sTxt(0)
        GedList.chkNameVN.Checked = "1" = sTxt(1)

      ' Layout: title ¤ thirteen characters ¤ csv text ¤ place-preparation choice. Character 6 of
      ' the middle field is not a flag but the cmbOutRedPx index digit (Mid position 7); the
      ' others are 0/1 flags in the order TransMaskGlsdData writes them.
      Case "OutOpts"
        st = (u & "¤¤¤¤").Split("¤"c)
        GedList.txtNameTitl.Text = st(0)
        sTxt = st(1).PadRight(13, "0"c)
        GedList.chkLinCo.Checked = "1" = sTxt(0) 'Lineage + Country
        GedList.chkTaufeErs.Checked = "1" = sTxt(1) 'Taufort als Ersatz
        GedList.chkSupEmptCol.Checked = "1" = sTxt(2) 'suppr empty col
        GedList.chkWidth100.Checked = "1" = sTxt(3) 'width 100%
        GedList.chkCsvList.Checked = "1" = sTxt(4) 'List csv-Upload
        GedList.rdbColRe.Checked = "1" = sTxt(5) 'Option bullet no: Col
        GedList.rdbColLi.Checked = Not GedList.rdbColRe.Checked 'Option Line
        GedList.cmbOutRedPx.SelectedIndex = Base.ChkRange(0, 2, Mid(sTxt, 7, 1), "glsd - " & t, lMs(22), lMs(21))   'mit Restrict.
        GedList.chkSetAus.Checked = "1" = sTxt(7) 'settings erlauben Output
        GedList.chkCopyR.Checked = "1" = sTxt(8) 'set copyR
        GedList.chkAddId.Checked = "1" = sTxt(9) 'add Ids
        GedList.chkSupEmptLin.Checked = "1" = sTxt(10) 'Suppr leere Zeilen im Output
        GedList.chkPrepDate.Checked = "1" = sTxt(11) 'Datum nur zweistellge Jahreszahl
        GedList.chkPrepPlac.Checked = "1" = sTxt(12) 'Prepare place Namen nur Stadtname
        GedList.txtCsvList.Text = st(2)
        ' Only a stored "2" selects "2". Anything else, including an empty or missing field, shows
        ' "1".
        GedList.cmbPrepPlac.Text = IIf(st(3) = "2", "2", "1")

      Case "SelectSpec"
        'Selektionsdaten Spezielle saktionen
        u = u.PadRight(6, "0"c)
        GedList.chkUnehe.Checked = "1" = u(0)            'Eltern nicht verheiratet
        GedList.chkUneheE.Checked = "1" = u(1)           'Elter od.Kind nicht verheiratet
        GedList.chkUneheM.Checked = "1" = u(2)           'nur Mutter nicht verheiratet
        GedList.chkUneheV.Checked = "1" = u(3)           'nur Vater nicht verheiratet
        GedList.chkUneheBvM.Checked = "1" = u(4)         'unbekannte Vaterschaft des Kindes
        GedList.chkUnehePnM.Checked = "1" = u(5)           'Kinder Person keinen Nachnamen
    End Select        '  End With
  End Sub            'GlSd01 TransData

  ''' <summary>
  ''' Fills Arr(0) to Arr(27) with key=value lines in exactly the layouts TransData parses, writing
  ''' GedFile first. The array is neither resized nor created here, so callers must pass one with at
  ''' least 28 entries. Math.Max(0, SelectedIndex) turns "no selection" (-1) into 0, so every
  ''' written code stays a valid digit string.
  ''' </summary>
  Public Sub TransMaskGlsdData(ByRef Arr() As String)
    Dim hs As String
    Dim idx As Integer
    'Arr    0        1      2   3     4        5           6       7       8        9-14  15 - 24  25-27

    Arr(0) = "GedFile=" & sDatFile
    ' Always written under the key GxpdFile; TransData still accepts the older spelling on load.
    Arr(1) = "GxpdFile=" & sGxpdFiNa
    ' Fourteen flag digits, then both generation counts formatted as two digits, then nudWarn.
    ' This matches the four semicolon fields TransData reads.
    Arr(2) = "SelectOpt=" & IIf(GedList.chkPartner.Checked, "1", "0") & IIf(GedList.chkChild.Checked, "1", "0") & IIf(GedList.chkAsso.Checked, "1", "0") &
                       IIf(GedList.chkVorF.Checked, "1", "0") & IIf(GedList.chkNachK.Checked, "1", "0") & IIf(GedList.chkParent.Checked, "1", "0") &
                       IIf(GedList.chkDateInD.Checked, "1", "0") & IIf(GedList.chkDateInM.Checked, "1", "0") & IIf(GedList.chkDateInY.Checked, "1", "0") &
                       IIf(GedList.chkNebElternU.Checked, "1", "0") & IIf(GedList.chkNebElternA.Checked, "1", "0") & IIf(GedList.chkNebElternP.Checked, "1", "0") &
                       IIf(GedList.chkNebElternS.Checked, "1", "0") & IIf(GedList.chkElternU.Checked, "1", "0") & ";" & GedList.nudGeneratVorF.Value.ToString("00") & ";" &
                       GedList.nudGeneratNachK.Value.ToString("00") & ";" & GedList.nudWarn.Value 'Ref company start 26.08.2016
    ' TransData reads only the first character of this value, so it restores exactly for counter
    ' values 0 to 9.
    Arr(3) = "OthOptLoc=" & GedList.nudOptPlac.Value  '5  Ort-Max
    hs = IIf(GedList.chkOrtGeburt.Checked, "1", "0") & IIf(GedList.chkOrtTauf.Checked, "1", "0") & IIf(GedList.chkOrtLeben.Checked, "1", "0") &
                       IIf(GedList.chkOrtHeirat.Checked, "1", "0") & IIf(GedList.chkOrtSterbe.Checked, "1", "0") & IIf(GedList.chkOrtBestatt.Checked, "1", "0") &
                       IIf(GedList.chkOrtBuerger.Checked, "1", "0") & IIf(GedList.chkOrtEvenI.Checked, "1", "0") & IIf(GedList.chkOrtEvenF.Checked, "1", "0") &
                       IIf(GedList.chkOrtResiI.Checked, "1", "0") & IIf(GedList.chkOrtResiF.Checked, "1", "0")
    ' The filter text follows the include digit directly with no separator; TransData removes that
    ' leading digit again. Example: "10000000000¤1A;B¤0".
    Arr(4) = "SelectLoc=" & hs & "¤" & IIf(GedList.rdbOrtNamInc.Checked, "1", "0") & GedList.txtOrtFilt.Text &
                       "¤" & IIf(GedList.rdbOrtZus1.Checked, "1", "0")  'End Ref company


    ' The code is the index plus 10, so it stays two digits and matches the 10-based range check
    ' on load.
    idx = Math.Max(0, PaFrm.cmbDf0.SelectedIndex)
    If idx >= bIdxDat Then
      ' Mid cuts each date to at most ten characters. Because the upper date is read back from a
      ' fixed position, a shorter lower date shifts it.
      hs = (idx + 10).ToString & Mid(PaFrm.txtVd0.Text, 1, 10) & Mid(PaFrm.txtBd0.Text, 1, 10)
    Else
      hs = (idx + 10).ToString & Math.Max(0, PaFrm.cmbDv0.SelectedIndex).ToString & PaFrm.txtDf0.Text
    End If
    Arr(5) = "SelectPersA=" & hs
    idx = Math.Max(0, PaFrm.cmbDf1.SelectedIndex)
    If idx >= bIdxDat Then
      hs = (idx + 10).ToString & Mid(PaFrm.txtVd1.Text, 1, 10) & Mid(PaFrm.txtBd1.Text, 1, 10)
    Else
      hs = (idx + 10).ToString & Math.Max(0, PaFrm.cmbDv1.SelectedIndex).ToString & PaFrm.txtDf1.Text
    End If
    Arr(5) &= "¤" & hs
    idx = Math.Max(0, PaFrm.cmbDf2.SelectedIndex)
    If idx >= bIdxDat Then
      hs = (idx + 10).ToString & Mid(PaFrm.txtVd2.Text, 1, 10) & Mid(PaFrm.txtBd2.Text, 1, 10)
    Else
      hs = (idx + 10).ToString & Math.Max(0, PaFrm.cmbDv2.SelectedIndex).ToString & PaFrm.txtDf2.Text
    End If
    Arr(5) &= "¤" & hs
    ' The last two blocks are always written in the comparator-and-text form, matching TransData.
    hs = (10 + Math.Max(0, PaFrm.cmbDf3.SelectedIndex)).ToString & Math.Max(0, PaFrm.cmbDv3.SelectedIndex) & PaFrm.txtDf3.Text
    Arr(5) &= "¤" & hs
    hs = (10 + Math.Max(0, PaFrm.cmbDf4.SelectedIndex)).ToString & Math.Max(0, PaFrm.cmbDv4.SelectedIndex) & PaFrm.txtDf4.Text
    Arr(5) &= "¤" & hs


    ' Each block is a 10-based code, a comparator digit and a second 10-based code. Example:
    ' indexes 1, 0, 2 give "11012".
    hs = (10 + Math.Max(0, PaFrm.cmbW10.SelectedIndex)).ToString & Math.Max(0, PaFrm.cmbWv0.SelectedIndex) & (10 + Math.Max(0, PaFrm.cmbW20.SelectedIndex))
    Arr(6) = "SelectPersB=" & hs
    hs = (10 + Math.Max(0, PaFrm.cmbW11.SelectedIndex)).ToString & Math.Max(0, PaFrm.cmbWv1.SelectedIndex) & (10 + Math.Max(0, PaFrm.cmbW21.SelectedIndex))
    Arr(6) &= "¤" & hs
    hs = (10 + Math.Max(0, PaFrm.cmbW12.SelectedIndex)).ToString & Math.Max(0, PaFrm.cmbWv2.SelectedIndex) & (10 + Math.Max(0, PaFrm.cmbW22.SelectedIndex))
    Arr(6) &= "¤" & hs
    hs = (10 + Math.Max(0, PaFrm.cmbW13.SelectedIndex)).ToString & Math.Max(0, PaFrm.cmbWv3.SelectedIndex) & (10 + Math.Max(0, PaFrm.cmbW23.SelectedIndex))
    Arr(6) &= "¤" & hs

    ' The third field is always "0". The fourth holds the four restriction flags and the fifth the
    ' sort index that the "Option" case checks against the item count.
    Arr(7) = "Option=" & IIf(GedList.chkNoteSel.Checked, "1", "0") & IIf(GedList.chkSourSel.Checked, "1", "0") & ";" &
                       IIf(GedList.chkOut.Checked, "1", "0") & IIf(GedList.chkOutLen.Checked, "1", "0") & IIf(GedList.chkDateListTxt.Checked, "1", "0") & ";" &
                       "0" & ";" & IIf(GedList.chkResnConf.Checked, "1", "0") & IIf(GedList.chkResnLock.Checked, "1", "0") &
                       IIf(GedList.chkResnPriv.Checked, "1", "0") & IIf(GedList.chkResnNote.Checked, "1", "0") & ";" & Math.Max(0, GedList.cmbSrt.SelectedIndex)
                'Option  x0 +  t1   t2   +vorEventexem; x4 t3  x5 + t4
    Arr(8) = "SelectSpec=" & IIf(GedList.chkUnehe.Checked, "1", "0") & IIf(GedList.chkUneheE.Checked, "1", "0") &
                       IIf(GedList.chkUneheM.Checked, "1", "0") & IIf(GedList.chkUneheV.Checked, "1", "0") &
                       If(GedList.chkUneheBvM.Checked, "1", "0") & IIf(GedList.chkUnehePnM.Checked, "1", "0")

    'Zusatzselektion
    Arr(9) = "txtAddT1=" & Math.Max(0, GedList.cmbAdd1.SelectedIndex) & ";" & GedList.txtAddT11.Text & ";" & GedList.txtAddT12.Text & ";" &
                       GedList.txtAddT13.Text & ";" & GedList.txtAddT1T.Text
    ' Same five-part layout as Arr(9), built from the second set of controls.
    Arr(10) = "txtAddT2=" & Math.Max(0, GedList.cmbAdd2.SelectedIndex) & ";" & GedList.txtAddT21.Text & ";" & GedList.txtAddT22.Text & ";" &
                       GedList.txtAddT23.Text & ";" & GedList.txtAddT2T.Text
    Arr(11) = "txtAddT3=" & Math.Max(0, GedList.cmbAdd3.SelectedIndex) & ";" & GedList.txtAddT31.Text & ";" & GedList.txtAddT32.Text & ";" &
                       GedList.txtAddT33.Text & ";" & GedList.txtAddT3T.Text
    Arr(12) = "txtAddT4=" & Math.Max(0, GedList.cmbAdd4.SelectedIndex) & ";" & GedList.txtAddT41.Text & ";" & GedList.txtAddT42.Text & ";" &
                       GedList.txtAddT43.Text & ";" & GedList.txtAddT4T.Text
    ' Indexes here are written plain, not plus 10, as one digit. The date form is chosen by the
    ' same boZusDate test TransData uses, so both sides agree on the layout.
    idx = Math.Max(0, GedList.cmbDf0.SelectedIndex)
    If idx > 0 AndAlso boZusDate(idx - 1) Then
      hs = idx & Mid(GedList.txtVd0.Text, 1, 10) & Mid(GedList.txtBd0.Text, 1, 10)
    Else
      hs = idx & Math.Max(0, GedList.cmbDv0.SelectedIndex).ToString & GedList.txtDf0.Text
    End If
    Arr(13) = "SelectAddA=" & hs
    idx = Math.Max(0, GedList.cmbDf1.SelectedIndex)
    If idx > 0 AndAlso boZusDate(idx - 1) Then
      hs = idx & Mid(GedList.txtVd1.Text, 1, 10) & Mid(GedList.txtBd1.Text, 1, 10)
    Else
      hs = idx & Math.Max(0, GedList.cmbDv1.SelectedIndex).ToString & GedList.txtDf1.Text
    End If
    Arr(13) &= "¤" & hs
    ' The last two blocks never use the date form.
    hs = Math.Max(0, GedList.cmbDf2.SelectedIndex).ToString & Math.Max(0, GedList.cmbDv2.SelectedIndex) & GedList.txtDf2.Text
    Arr(13) &= "¤" & hs
    hs = Math.Max(0, GedList.cmbDf3.SelectedIndex).ToString & Math.Max(0, GedList.cmbDv3.SelectedIndex) & GedList.txtDf3.Text
    Arr(13) &= "¤" & hs
    ' Three plain digits per block, matching the one-character reads in the SelectAddB case.
    hs = Math.Max(0, GedList.cmbW10.SelectedIndex).ToString & Math.Max(0, GedList.cmbWv0.SelectedIndex) & Math.Max(0, GedList.cmbW20.SelectedIndex)
    Arr(14) = "SelectAddB=" & hs
    hs = Math.Max(0, GedList.cmbW11.SelectedIndex).ToString & Math.Max(0, GedList.cmbWv1.SelectedIndex) & Math.Max(0, GedList.cmbW21.SelectedIndex)
    Arr(14) &= "¤" & hs
    hs = Math.Max(0, GedList.cmbW12.SelectedIndex).ToString & Math.Max(0, GedList.cmbWv2.SelectedIndex) & Math.Max(0, GedList.cmbW22.SelectedIndex)
    Arr(14) &= "¤" & hs

    'Ausgabeparameter
    Arr(15) = "txtOutT1=" & Math.Max(0, GedList.cmbStd1.SelectedIndex).ToString.PadLeft(2, "0"c) & ";" & Math.Max(0, GedList.cmbSel1.SelectedIndex) & ";" &
                       GedList.txtSelT11.Text & ";" & GedList.txtSelT12.Text & ";" & GedList.txtSelT13.Text & ";" & GedList.txtSelT1T.Text & ";" &
                       GedList.txtSelT1B.Text.Trim.Trim(":"c) & ";" & GedList.nudOut1.Value
    ' The index is left-padded to two digits, because the reader right-pads a single digit into a
    ' tens value. The B text is trimmed of spaces and then of colons at both ends before saving.
    Arr(16) = "txtOutT2=" & Math.Max(0, GedList.cmbStd2.SelectedIndex).ToString.PadLeft(2, "0"c) & ";" & Math.Max(0, GedList.cmbSel2.SelectedIndex) & ";" &
                       GedList.txtSelT21.Text & ";" & GedList.txtSelT22.Text & ";" & GedList.txtSelT23.Text & ";" & GedList.txtSelT2T.Text & ";" &
                       GedList.txtSelT2B.Text.Trim.Trim(":"c) & ";" & GedList.nudOut2.Value
    Arr(17) = "txtOutT3=" & Math.Max(0, GedList.cmbStd3.SelectedIndex).ToString.PadLeft(2, "0"c) & ";" & Math.Max(0, GedList.cmbSel3.SelectedIndex) & ";" &
                       GedList.txtSelT31.Text & ";" & GedList.txtSelT32.Text & ";" & GedList.txtSelT33.Text & ";" & GedList.txtSelT3T.Text & ";" &
                       GedList.txtSelT3B.Text.Trim.Trim(":"c) & ";" & GedList.nudOut3.Value
    Arr(18) = "txtOutT4=" & Math.Max(0, GedList.cmbStd4.SelectedIndex).ToString.PadLeft(2, "0"c) & ";" & Math.Max(0, GedList.cmbSel4.SelectedIndex) & ";" &
                       GedList.txtSelT41.Text & ";" & GedList.txtSelT42.Text & ";" & GedList.txtSelT43.Text & ";" & GedList.txtSelT4T.Text & ";" &
                       GedList.txtSelT4B.Text.Trim.Trim(":"c) & ";" & GedList.nudOut4.Value
    Arr(19) = "txtOutT5=" & Math.Max(0, GedList.cmbStd5.SelectedIndex).ToString.PadLeft(2, "0"c) & ";" & Math.Max(0, GedList.cmbSel5.SelectedIndex) & ";" &
                       GedList.txtSelT51.Text & ";" & GedList.txtSelT52.Text & ";" & GedList.txtSelT53.Text & ";" & GedList.txtSelT5T.Text & ";" &
                       GedList.txtSelT5B.Text.Trim.Trim(":"c) & ";" & GedList.nudOut5.Value
    Arr(20) = "txtOutT6=" & Math.Max(0, GedList.cmbStd6.SelectedIndex).ToString.PadLeft(2, "0"c) & ";" & Math.Max(0, GedList.cmbSel6.SelectedIndex) & ";" &
                       GedList.txtSelT61.Text & ";" & GedList.txtSelT62.Text & ";" & GedList.txtSelT63.Text & ";" & GedList.txtSelT6T.Text & ";" &
                       GedList.txtSelT6B.Text.Trim.Trim(":"c) & ";" & GedList.nudOut6.Value
    Arr(21) = "txtOutT7=" & Math.Max(0, GedList.cmbStd7.SelectedIndex).ToString.PadLeft(2, "0"c) & ";" & Math.Max(0, GedList.cmbSel7.SelectedIndex) & ";" &
                       GedList.txtSelT71.Text & ";" & GedList.txtSelT72.Text & ";" & GedList.txtSelT73.Text & ";" & GedList.txtSelT7T.Text & ";" &
                       GedList.txtSelT7B.Text.Trim.Trim(":"c) & ";" & GedList.nudOut7.Value
    Arr(22) = "txtOutT8=" & Math.Max(0, GedList.cmbStd8.SelectedIndex).ToString.PadLeft(2, "0"c) & ";" & Math.Max(0, GedList.cmbSel8.SelectedIndex) & ";" &
                       GedList.txtSelT81.Text & ";" & GedList.txtSelT82.Text & ";" & GedList.txtSelT83.Text & ";" & GedList.txtSelT8T.Text & ";" &
                       GedList.txtSelT8B.Text.Trim.Trim(":"c) & ";" & GedList.nudOut8.Value
    Arr(23) = "txtOutT9=" & Math.Max(0, GedList.cmbStd9.SelectedIndex).ToString.PadLeft(2, "0"c) & ";" & Math.Max(0, GedList.cmbSel9.SelectedIndex) & ";" &
                       GedList.txtSelT91.Text & ";" & GedList.txtSelT92.Text & ";" & GedList.txtSelT93.Text & ";" & GedList.txtSelT9T.Text & ";" &
                       GedList.txtSelT9B.Text.Trim.Trim(":"c) & ";" & GedList.nudOut9.Value
    Arr(24) = "txtOutT10=" & Math.Max(0, GedList.cmbStd10.SelectedIndex).ToString.PadLeft(2, "0"c) & ";" & Math.Max(0, GedList.cmbSel10.SelectedIndex) & ";" &
                       GedList.txtSelT101.Text & ";" & GedList.txtSelT102.Text & ";" & GedList.txtSelT103.Text & ";" & GedList.txtSelT10T.Text & ";" &
                       GedList.txtSelT10B.Text.Trim.Trim(":"c) & ";" & GedList.nudOut10.Value

    ' Three widths in the order that the OutCols case reads them back.
    Arr(25) = "OutCols=" & GedList.nudColLnr.Value & ";" & GedList.nudColNam.Value & ";" & GedList.nudColIdI.Value

    ' Eleven fields in the order the OutSort case reads them. The free texts are written
    ' unescaped, so a "¤" inside them splits differently on reload.
    Arr(26) = "OutSort=" & Math.Max(0, GedList.cmbSrt1.SelectedIndex) & "¤" & Math.Max(0, GedList.cmbSrt2.SelectedIndex) & "¤" &
                       Math.Max(0, GedList.cmbSrt3.SelectedIndex) & "¤" & Math.Max(0, GedList.cmbSrt4.SelectedIndex) & "¤" & Math.Max(0, GedList.cmbSortDate.SelectedIndex) &
                       "¤" & Math.Max(0, GedList.cmbSortSoFe.SelectedIndex) & "¤" &
                       IIf(GedList.rdbDatSrt1.Checked, "1", "0") & IIf(GedList.rdbDatSrt2.Checked, "1", "0") & "¤" & GedList.txtEliSoZeiNN.Text & "¤" & GedList.txtEliSoZeiVN.Text &
                       "¤" & GedList.txtEliSoZeiSF.Text & "¤" & IIf(GedList.chkNoSort.Checked, "1", "0") & IIf(GedList.chkNameVN.Checked, "1", "0")
    'Sel08 33 Textdarstellung Optionen 9 + 10 nebeneinander
    Arr(27) = "OutOpts=" & GedList.txtNameTitl.Text & "¤" & IIf(GedList.chkLinCo.Checked, "1", "0") & IIf(GedList.chkTaufeErs.Checked, "1", "0") &
                       IIf(GedList.chkSupEmptCol.Checked, "1", "0") & IIf(GedList.chkWidth100.Checked, "1", "0") & IIf(GedList.chkCsvList.Checked, "1", "0") &
                       IIf(GedList.rdbColRe.Checked, "1", "0") & Math.Max(0, GedList.cmbOutRedPx.SelectedIndex) & IIf(GedList.chkSetAus.Checked, "1", "0") &
                       IIf(GedList.chkCopyR.Checked, "1", "0") & IIf(GedList.chkAddId.Checked, "1", "0") & IIf(GedList.chkSupEmptLin.Checked, "1", "0") &
                       IIf(GedList.chkPrepDate.Checked, "1", "0") & IIf(GedList.chkPrepPlac.Checked, "1", "0") & "¤" & GedList.txtCsvList.Text & "¤" & _
                       GedList.cmbPrepPlac.Text          'letztes Element   ""| 0 | 1
  End Sub
End Class

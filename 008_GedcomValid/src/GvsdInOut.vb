''' <summary>
''' Loads, saves and compares the gvsd configuration file that mirrors the settings of the GedVal
''' form. ReadGvsdData checks the version in the header line, then passes each name=value line to
''' TransData, which splits the value on ¤ or ; and sets the matching controls. InitGvsdForm sends
''' built-in default lines through the same TransData path. TransMaskGvsdData works the other way,
''' turning the controls back into 22 name=value lines. WriteGvsdData writes those lines after a
''' three-line header, and Check4SaveValid compares them with the MskOld snapshot. Apart from the
''' reader used inside one ReadGvsdData call, all shared state is the form and its fields on GedVal.
''' </summary>
Public Class GvsdInOut
    '+++++++++ Vorgangsbeschreibung ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '+  Klasse für das Datei-Handling der Konfigdaten.
    '+
    Private oFiR As System.IO.StreamReader

    ''' <summary>
    ''' Resets the form to its default configuration. It clears the file names and the output lists,
    ''' then feeds default value strings to TransData as if they were lines of a gvsd file. After
    ''' the list and status setup, it ends by building MskOld with TransMaskGvsdData. That snapshot
    ''' is the baseline Check4SaveValid compares against, so the defaults themselves do not count as
    ''' an unsaved change.
    ''' </summary>
    Public Sub InitGvsdForm()
        '+++++++++ Vorgangsbeschreibung ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+  Maske init.
        '+

        GedVal.sDatFile = ""
        GedVal.sGedFile = ""
        GedVal.txtGedDatei.Text = ""
        GedVal.lblGedNeuFile.Text = ""
        GedVal.lstOut.Items.Clear()

        GedVal.sGvsdFileLoaded = ""

        'Initwerte aus InitGvsd
        TransData("BaseOption", "1")
        ' An empty path means File.Exists fails in the GedFile1 case of TransData, so after every
        ' init the file box turns pink and the missing-file message is shown.
        TransData("GedFile1", "")
        TransData("DateOptStd", "111111111111111")
        ' Each ¤ field is a flag character followed by a number, as parsed in the DateOptStdYr
        ' case. For example, "118" sets chkDateMaBi on and passes "18" to ChkRange. This string
        ' has only ten fields, so the YY field and the last field fall back to the defaults built
        ' in TransData.
        TransData("DateOptStdYr", "118¤1100¤112¤150¤114¤18¤18¤17¤10¤131")
        TransData("DateOptRange", "0¤0¤00000000¤00000000")
        TransData("DateOptMiss", "0¤0¤0¤0¤100¤")
        TransData("SkipName", "Living;N.N.;NN")
        TransData("OthOptionS", "0")
        TransData("OthOptionW1", "0¤1¤¤")
        TransData("ReadGedOption1", "0¤10")
        TransData("IdOption", "0¤")
        TransData("OutOption", "1¤CHAN;CREA")
        TransData("NoDatFile", "¤0")
        TransData("OthOptionMT", "0¤")
        TransData("OthOptionFT1", "0")
        TransData("OthOptionFF", "0")
        TransData("OthOptionST", "0")
        TransData("DateOptSpec", "0¤018¤080")
        TransData("DateTagName", "¤ENGA;MARB;MARC;MARL;MARS¤ANUL;DIVF¤¤¤DATA¤")
        TransData("OthOptionMR", "0")
        TransData("DateTodo", "0¤1")
        TransData("FontLst", "9")

        '
        GedVal.InitNodaData()
        ' The group caption comes from message 104 with "noda" inserted through InsDat, after
        ' InitNodaData has reset the data-output state.
        GedVal.grpDataOut.Text = GedVal.Base.InsDat(GedVal.lMs(104), "noda", "", "", "")
        GedVal.lblDataOut.Text = GedVal.lMs(102)
        GedVal.lstDataOut.Items.Clear()
        'Initwerte aus InitMaske
        GedVal.FillSkipName(GedVal.sNameSkipO)

        '
        GedVal.iAnzGd = 0
        ' Both counters are zeroed and the NoDat button disabled, so nothing from an earlier file
        ' appears available until data is loaded again.
        GedVal.iAnzD = 0
        GedVal.cmdNoDat.Enabled = False
        GedVal.InitTabList()
        ' Init.-Meldung
        GedVal.WriteTss(GedVal.lMs(0))
        ' Speicher-Maske init.
        TransMaskGvsdData(GedVal.MskOld)
    End Sub


    ''' <summary>
    ''' Reads a gvsd file and applies it to the form. It first picks the encoding, then checks the
    ''' header version against a minimum and against the program version 5.2.0. Next it replays
    ''' every non-comment line through TransData and applies a few special entries itself. Finally
    ''' it deletes the file, rewrites it in the current format, or leaves it as it is, and then
    ''' loads the NoDat file if one was named. Each early exit closes the reader.
    ''' </summary>
    Public Sub ReadGvsdData(ByVal fina As String)
        '+++++++++ Vorgangsbeschreibung ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+  Einlesen der gvsd-Datei und der enthaltenden Konfigdaten
        '+
        '+++++++++ Parameter +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+ -> fina  Datei-Name
        '+++++++++ Lokale Variablen ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+  <dat1   Datei-Satz Original
        '+  <tx1   gvsd-Datei - GVSD-Version Original, danach Name der Datei-Zeile vor '='
        Dim dat1, tx1, tx2 As String
        '+  <sOtoc0   Alter Wert für OutOption alte Version
        Dim sOtoc0 As String = ""
        Dim bHinwis As Boolean
        Dim bConvert2_5_0 As Boolean
        Dim bConvert2_5_3 As Boolean
        Dim bConvert4_4_3 As Boolean
        Dim bWarnLösch As Boolean
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        '+++++++++ Besonderheiten zur Versions-Konvertierung ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+
        '+ gvsd-Version 4.1.3b berücksichtigen nach Korrektur NoDatFile¤ im gvsd-File
        '+ gvsd-Version 4.4.3a: OutOption "...¤100" wegen des nicht benötigten DateFile-Parameters anpassen
        '

        'Hinweis für Konvertierung setzen
        bHinwis = GedVal.Base.IsLastSaveOlderThan(360, fina)
        ' Stays True unless a CheckOption line with both its first and third character equal to
        ' "0" is found; only then is the file deleted at the end.
        bWarnLösch = True

        'Umcodierung prüfen und ggf. Umcodierung in UTF-8NoBOM
        If GedVal.Base.CheckAndConvert2Utf8N(fina, True) Then
            ' When CheckAndConvert2Utf8N returns True the file is read as UTF-8; otherwise the
            ' system default ANSI code page is used, so non-ASCII characters such as ¤ are decoded
            ' with that code page.
            oFiR = New System.IO.StreamReader(fina, System.Text.Encoding.UTF8)
        Else
            oFiR = New System.IO.StreamReader(fina, System.Text.Encoding.Default)
        End If

        ' Init.-Meldung
        GedVal.WriteTss("")
        'Kopf des gvsd-Files prüfen
        dat1 = oFiR.ReadLine()
        ' ReadLine returns Nothing only for a file with no lines, so an empty file is reported and
        ' reading stops before any setting is changed.
        If dat1 Is Nothing Then
            'In Datei kein Text vorhanden 
            System.Windows.Forms.MessageBox.Show(GedVal.Base.InsDat(GedVal.lMb(20), "gvsd", "", "", ""), GedVal.Base.InsDat(GedVal.lMb(17), "gvsd", "", "", ""), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Stop)
            oFiR.Close()
            Exit Sub
        Else
            ' The version is the text after the last space of the header, padded to five
            ' characters and cut to five, then compared as a string. For example, a header ending
            ' in "4.1.3b" gives "4.1.3", which is less than "4.2.2", so the file is rejected. A
            ' header ending in a space gives five blanks and is rejected too.
            If "4.2.2" > dat1.Substring(1 + dat1.LastIndexOf(" ")).PadRight(5, " "c).Substring(0, 5) Then
                'gvsd-Version ist zu alt
                dat1 = GedVal.Base.InsDat(GedVal.lMb(3), fina, "", "", "")
                Windows.Forms.MessageBox.Show(dat1, GedVal.Base.InsDat(GedVal.lMb(21), "gvsd", "", "", ""), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                oFiR.Close()
                Exit Sub
            End If

            'Prüfung auf möglichen Versionskonflikt
            ' zunächst eingelesene gvsd-Version abgrenzen
            tx1 = dat1.Substring(1 + dat1.LastIndexOf(" "))

            'Version des Programms
            tx2 = "5.2.0"
            ' The shorter of the two version strings is padded with blanks so both strings have
            ' the same length before the string comparison below.
            If tx1.Length < tx2.Length Then
                tx1 = tx1.PadRight(tx2.Length)
            End If

            If tx2.Length < tx1.Length Then
                tx2 = tx2.PadRight(tx1.Length)
            End If

            'nur wenn kleinere Version testen
            If tx2 < tx1 Then
                ' A file from a newer program version prompts Yes/No, with No as the default
                ' button. Yes continues reading; No aborts.
                Dim res = System.Windows.Forms.MessageBox.Show(GedVal.Base.InsDat(GedVal.lMb(59), GedVal.cmbGvsdDatei.Text, tx1, "gvsd", ""), GedVal.Base.InsDat(GedVal.lMb(21), "gvsd", "", "", ""), Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Warning, Windows.Forms.MessageBoxDefaultButton.Button2)
                If res = DialogResult.No Then
                    ' Abbruch mit Meldung
                    oFiR.Close()
                    GedVal.WriteTss(GedVal.lMb(26))
                    ' On No the form is reset to defaults, so a rejected newer file leaves no
                    ' partly loaded settings behind.
                    InitGvsdForm()
                    Exit Sub
                End If
            End If
        End If

        'Version prüfen
        bConvert2_5_0 = "4.1.3b" > dat1.Substring(1 + dat1.LastIndexOf(" ")).PadRight(6, " "c)
        bConvert2_5_3 = "4.4.1a" > dat1.Substring(1 + dat1.LastIndexOf(" ")).PadRight(6, " "c)
        bConvert4_4_3 = "4.4.3a" > dat1.Substring(1 + dat1.LastIndexOf(" ")).PadRight(6, " "c)

        'alle Parameter einlesen
        Try
        ' dat1 still holds the header line on the first pass; it starts with "//", so it is
        ' skipped like any other comment.
        While Not dat1 Is Nothing
            ' Leerzeilen und Kommentare ignorieren
            If dat1.Length > 0 AndAlso Not dat1.StartsWith("//") Then
                ' den Datensatz aufbereiten
                tx1 = ""
                tx2 = ""
                ' As the local-variable notes above say, tx1 receives the name before '=' and tx2
                ' the value after it.
                GedVal.Base.SplitNameText(tx1, tx2, dat1, "="c)
                'prüfen, ob die OutOption für die alte Version anzupassen ist; andere Werte merken
                If tx1 = "CheckOption" Then
                    ' The value is padded with "0" so indexes 0 and 2 exist even for short values.
                    ' CheckOption itself has no case in TransData, so it sets no control.
                    tx2 = tx2.PadRight(4, "0"c)
                    If tx2(0) = "0"c AndAlso tx2(2) = "0"c Then
                        bWarnLösch = False
                    End If
                End If
                If tx1 = "DuplOpt" Then
                    ' Takes the sixth ¤ field, padded to three characters. For example,
                    ' "1¤0¤0¤0¤0¤10" gives "100". Seven extra ¤ are appended so index 5 exists
                    ' even on short lines.
                    sOtoc0 = (tx2 & "¤¤¤¤¤¤¤").Split("¤"c)(5).PadRight(3, "0"c)
                End If
                ' Only for files older than 4.4.3a, a trailing "¤100" is cut back to "¤0". For
                ' example, "1111111¤CHAN¤1110¤100" becomes "1111111¤CHAN¤1110¤0".
                If bConvert4_4_3 AndAlso tx1 = "OutOption" AndAlso tx2.EndsWith("¤100") Then
                    tx2 = tx2.Substring(0, tx2.LastIndexOf("¤")) & "¤0"
                End If
                ' Names without a Case in TransData pass through the Select without effect, so
                ' unknown or retired entries are ignored.
                TransData(tx1, tx2)
            End If
            dat1 = oFiR.ReadLine()
        End While
        Finally
            ' The reader is closed even if TransData throws; the exception still propagates to the
            ' caller.
            oFiR.Close()
        End Try

        'Datums-Schalter aus DuplOpt übernehmen
        If sOtoc0 <> "" Then
            ' Runs after the whole file is read, so these three switches from DuplOpt override the
            ' values the OutOption line set. The order of lines in the file does not matter here.
            GedVal.chkBirtOut.Checked = "1" = sOtoc0(0)
            GedVal.chkDeatOut.Checked = "1" = sOtoc0(1)
            GedVal.chkPlacOut.Checked = "1" = sOtoc0(2)
        End If

        'gvsd-Datei löschen, sonst ggf. mit aktueller Version neu schreiben
        If Not bWarnLösch Then
            ' On successful deletion the method returns at once, which skips the rewrite, the
            ' status message and the NoDat load. If Delete throws, the exception is swallowed and
            ' processing continues below.
            Try
                System.IO.File.Delete(fina)
                Exit Sub
            Catch ex As Exception
            End Try
        End If
        ' The rewrite uses the form state just loaded, so converted values such as the shortened
        ' OutOption are stored with the new header.
        If bHinwis OrElse bConvert4_4_3 OrElse bConvert2_5_3 OrElse bConvert2_5_0 Then
            ' die Speicherung führt zu einem neuen Kopfdatensatz
            WriteGvsdData(fina)
        End If
        GedVal.WriteTss(GedVal.Base.InsDat(GedVal.lMs(2), "gvsd", "", "", ""))

        'Falls das NoDat-File existiert die Daten laden
        If IO.File.Exists(GedVal.sNoDatFile) Then
            ' sNoDatFile was set or cleared by the NoDatFile or NoDup case while reading. A path
            ' that no longer exists was already cleared there, so this load runs only for a file
            ' that exists.
            GedVal.GetNodaData()
        End If
    End Sub

    ''' <summary>
    ''' Saves the current form settings to the file. It first rebuilds MskNew from the controls,
    ''' then copies the old file to a backup with Copy2Bak, and writes three comment header lines
    ''' followed by the 22 configuration lines. Failures are reported in a message box and the
    ''' status line; they are not rethrown.
    ''' </summary>
    Public Sub WriteGvsdData(ByVal fina As String)
        '+++++++++ Vorgangsbeschreibung ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '   Schreiben der gvsd-Datei mit den Konfigdaten
        '
        '+++++++++ Parameter +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+ -> fina  Datei-Name
        Dim datno As Byte

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        'Daten aus der Maske aufbauen
        TransMaskGvsdData(GedVal.MskNew)

        ' vorhandene Datei erst einmal sichern
        GedVal.Base.Copy2Bak(fina)

        ' Kopfdatensätze und Konfigdaten schreiben
        Dim oFiw As System.IO.StreamWriter = Nothing
        Try
            ' The append argument is False, so the file is overwritten. Encoding.UTF8 makes the
            ' StreamWriter write a byte-order mark.
            oFiw = New System.IO.StreamWriter(fina, False, System.Text.Encoding.UTF8)
            ' The reader takes the text after the last space as the version, so this line must
            ' keep "Version 5.2.0" as its final word for the checks in ReadGvsdData to pass.
            oFiw.WriteLine("// " & GedVal.lMs(1) & ", Version 5.2.0")
            ' Takes the window caption from two characters after "-  ". If the caption has no "-
            ' ", IndexOf gives -1 and the text starts at its second character.
            oFiw.WriteLine("// " & GedVal.lMb(90) & GedVal.Text.Substring(2 + GedVal.Text.IndexOf("-  ")))
            oFiw.WriteLine("// " & GedVal.Base.InsDat(GedVal.lMb(16), GedVal.PgmName, "", "", ""))
            ' datno is a Byte, so the loop covers at most 256 entries; MskNew holds the 22 entries
            ' built by TransMaskGvsdData.
            For datno = 0 To GedVal.MskNew.Length - 1
                oFiw.WriteLine(GedVal.MskNew(datno))
            Next
            oFiw.Close()
            GedVal.WriteTss(GedVal.lMb(29))
        Catch ex As Exception
            ' The writer may already be closed or half-written, so closing it again is wrapped in
            ' its own empty Try.
            If oFiw IsNot Nothing Then
                Try
                    oFiw.Close()
                Catch
                End Try
            End If
            GedVal.WriteTss(GedVal.lMs(4))
            Windows.Forms.MessageBox.Show(GedVal.Base.InsDat(GedVal.lMb(6), "WriteGvsdData", "StreamWriter", "", "") & ex.Message, GedVal.lMb(5), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Detects unsaved changes. It rebuilds MskNew from the form and compares it entry by entry
    ''' with MskOld, the snapshot taken at init or after a decline. Any difference in length or
    ''' content asks whether to save.
    ''' </summary>
    Public Sub Check4SaveValid()
        '+++++++++ Vorgangsbeschreibung ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '   Prüfung auf Veränderung und ggf. Speicherung
        '+++++++++ Lokale Variablen ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+  <i   Arrayindex-Zähler
        Dim i As Byte
        '+  <bcha0  Änderung Ja/Nein
        Dim bcha0 As Boolean = False
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        ' aus aktuellen Daten (wie in gvsd speichern) aufbauen
        TransMaskGvsdData(GedVal.MskNew)
        ' Arrays of different length always count as a change; otherwise the first unequal entry
        ' ends the loop.
        If GedVal.MskOld.Length = GedVal.MskNew.Length Then
            For i = 0 To GedVal.MskOld.Length - 1
                If GedVal.MskOld(i) <> GedVal.MskNew(i) Then
                    bcha0 = True
                    Exit For
                End If
            Next
        Else
            bcha0 = True
        End If
        If bcha0 Then
            Dim dr = Windows.Forms.MessageBox.Show(GedVal.Base.InsDat(GedVal.lMb(11), "gvsd", "", "", ""), GedVal.lMb(10) & " gvsd-" & GedVal.lMb(9), Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question)
            If dr = DialogResult.Yes Then
                ' Saving is delegated to GvsdSpeicher on the form.
                GedVal.GvsdSpeicher()
            Else
                ' Declining the save copies MskNew into MskOld, so the same changes are not asked
                ' about again. Clone makes MskOld a separate array that later refills of MskNew do
                ' not alter.
                GedVal.MskOld = CType(GedVal.MskNew.Clone(), String())
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies one configuration entry: t is the name before '=' and u the value. Flag strings are
    ''' read one character per control, and only "1" checks a box. Values are padded, or extended
    ''' with extra ¤, before indexing, so short or old-format lines fill the missing positions with
    ''' defaults instead of failing. Names that match no Case are ignored.
    ''' </summary>
    Public Sub TransData(ByVal t As String, ByVal u As String)
        'Daten aufgrund der Informationen im gvsd-String ergänzen
        Dim n() As String
        '
        Select Case t
            Case "BaseOption" '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                ' Padding to two with "0" means a value of "1" sets chkDate and leaves
                ' chkOthOption off.
                u = u.PadRight(2, "0"c)
                GedVal.chkDate.Checked = "1" = u(0)
                GedVal.chkOthOption.Checked = "1" = u(1)
                '
            Case "DateOpt1"
                ' TransMaskGvsdData never writes DateOpt1, so this case is reached only from a
                ' line read from a file; its ten flags map to a different control order than
                ' DateOptStd.
                u = u.PadRight(10, "0"c)
                GedVal.chkDateBiDeM.Checked = "1" = u(0)
                GedVal.chkDateMaDe.Checked = "1" = u(1)
                GedVal.chkDateBiDe.Checked = "1" = u(2)
                GedVal.chkDateChBi.Checked = "1" = u(3)
                GedVal.chkDateBuDe.Checked = "1" = u(4)
                GedVal.chkDateBiMa.Checked = "1" = u(5)
                GedVal.chkDateEvDe.Checked = "1" = u(6)
                GedVal.chkDateDiMa.Checked = "1" = u(7)
                GedVal.chkDateYear.Checked = "1" = u(8)
                GedVal.chkDateEvBi.Checked = "1" = u(9)
                Exit Sub
                '
                'Datumspruefung
            Case "DateOptStd"
                ' Thirteen flags, padded with "0". The default string from InitGvsdForm has
                ' fifteen characters, and the last two are never read.
                u = u.PadRight(13, "0"c)
                GedVal.chkDateBiDeM.Checked = "1" = u(0)
                GedVal.chkDateMaDe.Checked = "1" = u(1)
                GedVal.chkDateBiDe.Checked = "1" = u(2)
                GedVal.chkDateChBi.Checked = "1" = u(3)
                GedVal.chkDateBuDe.Checked = "1" = u(4)
                GedVal.chkDateBiMa.Checked = "1" = u(5)
                GedVal.chkDateDiMa.Checked = "1" = u(6)
                GedVal.chkDateChDe.Checked = "1" = u(7)
                GedVal.chkDateYear.Checked = "1" = u(8)
                GedVal.chkDateYearYY.Checked = "1" = u(9)
                GedVal.chkSkipMoTa.Checked = "1" = u(10)
                GedVal.chkSkipBefY.Checked = "1" = u(11)
                GedVal.chkSkipVorsatz.Checked = "1" = u(12)
                Exit Sub
                '

            Case "DateOptYr"
                ' Layout with thirteen ¤ fields. It is never written by TransMaskGvsdData, which
                ' writes DateOptStdYr instead. Fields 0 to 6 must each be non-empty, because u(0)
                ' is read without padding.
                n = (u & "¤¤¤¤¤¤¤¤¤¤¤¤").Split("¤"c)
                u = n(0)
                GedVal.chkDateMaBi.Checked = "1" = u(0)
                ' The range check gets 0 and the control maximum, the number text after the flag,
                ' and the entry name for its messages. Its result becomes the control value.
                GedVal.nudDateMaBi.Value = GedVal.Base.ChkRange(0, GedVal.nudDateMaBi.Maximum, u.Remove(0, 1), "gvsd - " & t, GedVal.lMb(73), GedVal.lMb(72))

                u = n(1)
                GedVal.chkDateDeBi.Checked = "1" = u(0)
                GedVal.nudDateDeBi.Value = GedVal.Base.ChkRange(0, GedVal.nudDateDeBi.Maximum, u.Remove(0, 1), "gvsd - " & t, GedVal.lMb(73), GedVal.lMb(72))

                u = n(2)
                GedVal.chkDateBiBiM1.Checked = "1" = u(0)
                GedVal.nudDateBiBiM1.Value = GedVal.Base.ChkRange(0, GedVal.nudDateBiBiM1.Maximum, u.Remove(0, 1), "gvsd - " & t, GedVal.lMb(73), GedVal.lMb(72))

                u = n(3)
                GedVal.chkDateBiBiM2.Checked = "1" = u(0)
                GedVal.nudDateBiBiM2.Value = GedVal.Base.ChkRange(0, GedVal.nudDateBiBiM2.Maximum, u.Remove(0, 1), "gvsd - " & t, GedVal.lMb(73), GedVal.lMb(72))

                u = n(4)
                GedVal.chkDateBiBiF.Checked = "1" = u(0)
                GedVal.nudDateBiBiF.Value = GedVal.Base.ChkRange(0, GedVal.nudDateBiBiF.Maximum, u.Remove(0, 1), "gvsd - " & t, GedVal.lMb(73), GedVal.lMb(72))

                u = n(5)
                GedVal.chkDateBiDeF.Checked = "1" = u(0)
                GedVal.nudDateBiDeF.Value = GedVal.Base.ChkRange(0, GedVal.nudDateBiDeF.Maximum, u.Remove(0, 1), "gvsd - " & t, GedVal.lMb(73), GedVal.lMb(72))

                u = n(6)
                GedVal.chkDateBiBiS.Checked = "1" = u(0)
                GedVal.nudDateBiBiS.Value = GedVal.Base.ChkRange(0, GedVal.nudDateBiBiS.Maximum, u.Remove(0, 1), "gvsd - " & t, GedVal.lMb(73), GedVal.lMb(72))

                ' Empty later fields get built-in defaults. For example, an empty n(7) becomes
                ' "17", which sets the box on and passes "7" as the number.
                u = CStr(IIf(n(7).Length = 0, "17", n(7)))
                GedVal.chkDateDeBu.Checked = "1" = u(0)
                GedVal.nudDateDeBu.Value = GedVal.Base.ChkRange(0, GedVal.nudDateDeBu.Maximum, u.Remove(0, 1), "gvsd - " & t, GedVal.lMb(73), GedVal.lMb(72))

                u = CStr(IIf(n(8).Length = 0, "10", n(8)))
                GedVal.chkDateBiMaP.Checked = "1" = u(0)
                GedVal.nudDateBiMaP.Value = GedVal.Base.ChkRange(0, GedVal.nudDateBiMaP.Maximum, u.Remove(0, 1), "gvsd - " & t, GedVal.lMb(73), GedVal.lMb(72))

                u = CStr(IIf(n(9).Length = 0, "131", n(9)))
                GedVal.chkDateBiCh.Checked = "1" = u(0)
                GedVal.nudDateBiCh.Value = GedVal.Base.ChkRange(0, GedVal.nudDateBiCh.Maximum, u.Remove(0, 1), "gvsd - " & t, GedVal.lMb(73), GedVal.lMb(72))

                u = CStr(IIf(n(10).Length = 0, "118", n(10)))
                GedVal.chkAgeAsso.Checked = "1" = u(0)
                GedVal.nudAgeAsso.Value = GedVal.Base.ChkRange(0, GedVal.nudAgeAsso.Maximum, u.Remove(0, 1), "gvsd - " & t, GedVal.lMb(73), GedVal.lMb(72))

                u = CStr(IIf(n(11).Length = 0, "080", n(11)))
                GedVal.chkAgeAssoDat.Checked = "1" = u(0)
                GedVal.nudAgeAssoLiv.Value = GedVal.Base.ChkRange(GedVal.nudAgeAssoLiv.Minimum, GedVal.nudAgeAssoLiv.Maximum, u.Remove(0, 1), "gvsd - " & t, GedVal.lMb(73), GedVal.lMb(72))

                ' When no YY field is given, the flag keeps the current chkDateYearYY state and
                ' the number defaults to 100.
                u = CStr(IIf(n(12).Length = 0, CStr(IIf(GedVal.chkDateYearYY.Checked, "1", "0")) & "100", n(12)))
                GedVal.chkDateYearYY.Checked = "1" = u(0)
                GedVal.nudDateYearYY.Value = GedVal.Base.ChkRange(GedVal.nudDateYearYY.Minimum, GedVal.nudDateYearYY.Maximum, u.Remove(0, 1), "gvsd - " & t, GedVal.lMb(73), GedVal.lMb(72))
                '
            Case "DateOptRange"
                ' Three extra ¤ guarantee four fields: four range flags, the And/Or choice, and
                ' the two date texts taken verbatim.
                n = (u & "¤¤¤").Split("¤"c)
                u = n(0).PadRight(4, "0"c)
                GedVal.chkDateBirtFT.Checked = "1" = u(0)
                GedVal.chkDateChrFT.Checked = "1" = u(1)
                GedVal.chkDateDeatFT.Checked = "1" = u(2)
                GedVal.chkDateBuriFT.Checked = "1" = u(3)
                u = n(1).PadRight(1, "0"c)
                GedVal.rdbDateAnd.Checked = "1" = u(0)
                ' The two radio buttons are set as exact opposites, so a missing second field ("0"
                ' after padding) selects Or.
                GedVal.rdbDateOr.Checked = Not GedVal.rdbDateAnd.Checked
                '
                GedVal.txtDateFrom.Text = n(2)
                GedVal.txtDateTo.Text = n(3)
                '
            Case "DateOptMiss"
                ' Six fields: four flag groups padded with "0", a number, and the surname text.
                n = (u & "¤¤¤¤¤").Split("¤"c)
                u = n(0).PadRight(2, "0"c)
                GedVal.chkMissDatesBC1.Checked = "1" = u(0)
                GedVal.chkMissDatesBC2.Checked = "1" = u(1)
                u = n(1).PadRight(4, "0"c)
                GedVal.chkMissDatesDB1.Checked = "1" = u(0)
                GedVal.chkMissDatesDB2.Checked = "1" = u(1)
                GedVal.chkMissDatesDB11.Checked = "1" = u(2)
                GedVal.chkMissDatesTag.Checked = "1" = u(3)
                u = n(2).PadRight(3, "0"c)
                GedVal.chkMissDatesM.Checked = "1" = u(0)
                GedVal.chkMissDatesD.Checked = "1" = u(1)
                GedVal.chkMissDatesBCDB.Checked = "1" = u(2)
                u = n(3).PadRight(1, "0"c)
                GedVal.chkMissDatesSurn.Checked = "1" = u(0)
                '
                u = CStr(IIf(n(4).Length = 0, "100", n(4)))
                ' Unlike the other numeric fields, this number has no leading flag character, so
                ' the whole field goes to ChkRange, with "100" when the field is empty.
                GedVal.nudMissDatesDB.Value = GedVal.Base.ChkRange(GedVal.nudMissDatesDB.Minimum, GedVal.nudMissDatesDB.Maximum, u, "gvsd - " & t, GedVal.lMb(73), GedVal.lMb(72))

                GedVal.txtMissDatesSurn.Text = n(5)
                '
            Case "DateOptStdYr"
                ' Same parsing as DateOptYr, but with twelve fields. With the init default, n(10)
                ' is empty, so its flag copies chkDateYearYY, which DateOptStd just set from its
                ' tenth character "1". That gives "1100": box on, value 100. n(11) becomes "025":
                ' box off, value 25. DateOptStd must therefore be applied before this entry;
                ' InitGvsdForm and TransMaskGvsdData both keep that order.
                n = (u & "¤¤¤¤¤¤¤¤¤¤¤¤").Split("¤"c)
                u = n(0)
                GedVal.chkDateMaBi.Checked = "1" = u(0)
                GedVal.nudDateMaBi.Value = GedVal.Base.ChkRange(0, GedVal.nudDateMaBi.Maximum, u.Remove(0, 1), "gvsd - " & t, GedVal.lMb(73), GedVal.lMb(72))

                u = n(1)
                GedVal.chkDateDeBi.Checked = "1" = u(0)
                GedVal.nudDateDeBi.Value = GedVal.Base.ChkRange(0, GedVal.nudDateDeBi.Maximum, u.Remove(0, 1), "gvsd - " & t, GedVal.lMb(73), GedVal.lMb(72))

                u = n(2)
                GedVal.chkDateBiBiM1.Checked = "1" = u(0)
                GedVal.nudDateBiBiM1.Value = GedVal.Base.ChkRange(0, GedVal.nudDateBiBiM1.Maximum, u.Remove(0, 1), "gvsd - " & t, GedVal.lMb(73), GedVal.lMb(72))

                u = n(3)
                GedVal.chkDateBiBiM2.Checked = "1" = u(0)
                GedVal.nudDateBiBiM2.Value = GedVal.Base.ChkRange(0, GedVal.nudDateBiBiM2.Maximum, u.Remove(0, 1), "gvsd - " & t, GedVal.lMb(73), GedVal.lMb(72))

                u = n(4)
                GedVal.chkDateBiBiF.Checked = "1" = u(0)
                GedVal.nudDateBiBiF.Value = GedVal.Base.ChkRange(0, GedVal.nudDateBiBiF.Maximum, u.Remove(0, 1), "gvsd - " & t, GedVal.lMb(73), GedVal.lMb(72))

                u = n(5)
                GedVal.chkDateBiDeF.Checked = "1" = u(0)
                GedVal.nudDateBiDeF.Value = GedVal.Base.ChkRange(0, GedVal.nudDateBiDeF.Maximum, u.Remove(0, 1), "gvsd - " & t, GedVal.lMb(73), GedVal.lMb(72))

                u = n(6)
                GedVal.chkDateBiBiS.Checked = "1" = u(0)
                GedVal.nudDateBiBiS.Value = GedVal.Base.ChkRange(0, GedVal.nudDateBiBiS.Maximum, u.Remove(0, 1), "gvsd - " & t, GedVal.lMb(73), GedVal.lMb(72))

                u = CStr(IIf(n(7).Length = 0, "17", n(7)))
                GedVal.chkDateDeBu.Checked = "1" = u(0)
                GedVal.nudDateDeBu.Value = GedVal.Base.ChkRange(0, GedVal.nudDateDeBu.Maximum, u.Remove(0, 1), "gvsd - " & t, GedVal.lMb(73), GedVal.lMb(72))

                u = CStr(IIf(n(8).Length = 0, "10", n(8)))
                GedVal.chkDateBiMaP.Checked = "1" = u(0)
                GedVal.nudDateBiMaP.Value = GedVal.Base.ChkRange(0, GedVal.nudDateBiMaP.Maximum, u.Remove(0, 1), "gvsd - " & t, GedVal.lMb(73), GedVal.lMb(72))

                u = CStr(IIf(n(9).Length = 0, "131", n(9)))
                GedVal.chkDateBiCh.Checked = "1" = u(0)
                GedVal.nudDateBiCh.Value = GedVal.Base.ChkRange(0, GedVal.nudDateBiCh.Maximum, u.Remove(0, 1), "gvsd - " & t, GedVal.lMb(73), GedVal.lMb(72))

                ' TransMaskGvsdData always writes this field, so the fallback applies only to
                ' lines with fewer fields.
                u = CStr(IIf(n(10).Length = 0, CStr(IIf(GedVal.chkDateYearYY.Checked, "1", "0")) & "100", n(10)))
                GedVal.chkDateYearYY.Checked = "1" = u(0)
                GedVal.nudDateYearYY.Value = GedVal.Base.ChkRange(GedVal.nudDateYearYY.Minimum, GedVal.nudDateYearYY.Maximum, u.Remove(0, 1), "gvsd - " & t, GedVal.lMb(73), GedVal.lMb(72))

                ' The default "025" leaves chkDateBiBiSJ off and sets the number to 25.
                u = CStr(IIf(n(11).Length = 0, "025", n(11)))
                GedVal.chkDateBiBiSJ.Checked = "1" = u(0)
                GedVal.nudDateBiBiSJ.Value = GedVal.Base.ChkRange(0, GedVal.nudDateBiBiSJ.Maximum, u.Remove(0, 1), "gvsd - " & t, GedVal.lMb(73), GedVal.lMb(72))

                '
            Case "DateOptSpec"
                ' Four fields: two event flags, two flag-plus-number fields with defaults "118"
                ' and "080", and the marriage flag.
                n = (u & "¤¤¤¤").Split("¤"c)
                u = n(0).PadRight(2, "0"c)
                GedVal.chkDateEvDe.Checked = "1" = u(0)
                GedVal.chkDateEvBi.Checked = "1" = u(1)
                u = CStr(IIf(n(1).Length = 0, "118", n(1)))
                GedVal.chkAgeAsso.Checked = "1" = u(0)
                GedVal.nudAgeAsso.Value = GedVal.Base.ChkRange(0, GedVal.nudAgeAsso.Maximum, u.Remove(0, 1), "gvsd - " & t, GedVal.lMb(73), GedVal.lMb(72))

                u = CStr(IIf(n(2).Length = 0, "080", n(2)))
                GedVal.chkAgeAssoDat.Checked = "1" = u(0)
                GedVal.nudAgeAssoLiv.Value = GedVal.Base.ChkRange(GedVal.nudAgeAssoLiv.Minimum, GedVal.nudAgeAssoLiv.Maximum, u.Remove(0, 1), "gvsd - " & t, GedVal.lMb(73), GedVal.lMb(72))

                u = n(3).PadRight(1, "0"c)
                GedVal.chkDateMarr.Checked = "1" = u(0)
                '
            Case "DateTagName", "SkipDate"
                ' A value without any ¤ is taken as the first field only, and the default marriage
                ' tag lists are appended as the second and third fields. For example, "BURI"
                ' becomes "BURI¤ENGA;MARB;MARC;MARL;MARS¤ANUL;DIVF".
                If u.IndexOf("¤") < 0 Then u &= "¤ENGA;MARB;MARC;MARL;MARS¤ANUL;DIVF"
                n = (u & "¤¤¤¤¤¤¤").Split("¤"c)
                GedVal.txtDateSkip1.Text = GedVal.PrepTagName(n(0))
                GedVal.txtTagDateMarrBef.Text = GedVal.PrepTagName(n(1))
                GedVal.txtTagDateMarrAft.Text = GedVal.PrepTagName(n(2))
                GedVal.txtTypDateMarrBef.Text = n(3)
                GedVal.txtTypDateMarrAft.Text = n(4)
                GedVal.txtDateSkip2.Text = GedVal.PrepTagName(n(5))
                GedVal.txtRelaSkip.Text = n(6)
                '
            Case "SkipName"
                ' An empty value splits into one empty string, which FillSkipName receives as the
                ' whole list.
                n = u.Split(";"c)
                GedVal.FillSkipName(n)
                '
            Case "OthOptionS" '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                ' Three sex and file-path flags, padded with "0".
                u = u.PadRight(3, "0"c)
                GedVal.chkSex.Checked = "1" = u(0)
                GedVal.chkSameSex.Checked = "1" = u(1)
                GedVal.chkFilePath.Checked = "1" = u(2)
                '
            Case "OthChkOption", "OthOptionF" '++++++++++++++++++++++++++++++++++++++++++++++
                ' Six flags for names read only from files. chkSex shares a control with
                ' OthOptionS, so whichever of the two lines comes later wins.
                u = u.PadRight(6, "0"c)
                GedVal.chkSex.Checked = "1" = u(0)
                GedVal.chkSurNamMis.Checked = "1" = u(1)
                GedVal.chkSurNam1Ch.Checked = "1" = u(2)
                GedVal.chkNamQm.Checked = "1" = u(3)
                GedVal.chkGivNamMis.Checked = "1" = u(4)
                GedVal.chkGivNam1Ch.Checked = "1" = u(5)
                '
            Case "OthOptionW1" '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                ' Eleven name flags, then the Any/Multiple choice padded with "1", so a missing
                ' second field selects Any. The last two fields are free texts.
                n = (u & "¤¤¤").Split("¤"c)
                u = n(0).PadRight(11, "0"c)
                GedVal.chkSurNamMis.Checked = "1" = u(0)
                GedVal.chkSurNam1Ch.Checked = "1" = u(1)
                GedVal.chkNamQm.Checked = "1" = u(2)
                GedVal.chkGivNamMis.Checked = "1" = u(3)
                GedVal.chkGivNam1Ch.Checked = "1" = u(4)
                GedVal.chkSurNamCapit.Checked = "1" = u(5)
                GedVal.chkSurNamMF.Checked = "1" = u(6)
                GedVal.chkNamInit.Checked = "1" = u(7)
                GedVal.chkNamMisBlk.Checked = "1" = u(8)
                GedVal.chkNamSpecChar.Checked = "1" = u(9)
                GedVal.chkNamText.Checked = "1" = u(10)
                ' Unlike most flags, this one pads with "1", so rdbAny is the default.
                u = n(1).PadRight(1, "1"c)
                GedVal.rdbAny.Checked = "1" = u(0)
                GedVal.rdbMult.Checked = Not GedVal.rdbAny.Checked
                '
                GedVal.txtNamSpecChar.Text = n(2)
                GedVal.txtNamText.Text = n(3)
                '
            Case "OthOptionW" '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                ' Six-flag layout for the same name controls as OthOptionW1, without its first
                ' five checks. TransMaskGvsdData writes only OthOptionW1.
                n = (u & "¤¤¤").Split("¤"c)
                u = n(0).PadRight(6, "0"c)
                GedVal.chkSurNamCapit.Checked = "1" = u(0)
                GedVal.chkSurNamMF.Checked = "1" = u(1)
                GedVal.chkNamInit.Checked = "1" = u(2)
                GedVal.chkNamMisBlk.Checked = "1" = u(3)
                GedVal.chkNamSpecChar.Checked = "1" = u(4)
                GedVal.chkNamText.Checked = "1" = u(5)
                u = n(1).PadRight(1, "1"c)
                GedVal.rdbAny.Checked = "1" = u(0)
                GedVal.rdbMult.Checked = Not GedVal.rdbAny.Checked
                '
                GedVal.txtNamSpecChar.Text = n(2)
                GedVal.txtNamText.Text = n(3)
                '
            Case "ReadGedOption1" '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                ' The first character is a digit for nudOptPlac and the next five are flags, all
                ' padded with "0"; the three ¤ fields after it are texts.
                n = (u & "¤¤¤").Split("¤"c)
                u = n(0).PadRight(6, "0"c)
                ' The character is converted with CDec directly, so it must be a digit; a letter
                ' there makes CDec throw.
                GedVal.nudOptPlac.Value = CDec(u(0).ToString)
                GedVal.chkEli_Vn.Checked = "1" = u(1)
                GedVal.chkEli_Nn.Checked = "1" = u(2)
                GedVal.chkEli_On.Checked = "1" = u(3)
                GedVal.chkVnRepRom.Checked = "1" = u(4)
                GedVal.chkVnDelNbr.Checked = "1" = u(5)
                '
                GedVal.txtEli_Vn.Text = n(1)
                GedVal.txtEli_Nn.Text = n(2)
                GedVal.txtEli_On.Text = n(3)
                '
            Case "IdOption" '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                ' One flag and the ID text; the extra ¤ ensures n(1) exists.
                n = (u & "¤").Split("¤"c)
                u = n(0).PadRight(1, "0"c)
                GedVal.chkIdOpt.Checked = "1" = u(0)
                GedVal.txtIdOpt.Text = n(1)
                '
            Case "OutOption"
                ' Seven output flags padded with "1", so missing flags default to on. For example,
                ' "10" becomes "1011111". This is followed by the tag list, four date switches
                ' padded with "0", and the list-count number.
                n = (u & "¤¤¤").Split("¤"c)
                u = n(0).PadRight(7, "1"c)
                GedVal.chkChangeDate.Checked = "1" = u(0)
                GedVal.chkDateListTxt.Checked = "1" = u(1)
                GedVal.chkDateListBC.Checked = "1" = u(2)
                GedVal.chkDateListNG.Checked = "1" = u(3)
                GedVal.chkLZvGrp.Checked = "1" = u(4)
                GedVal.chkLogBirtOut.Checked = "1" = u(5)
                GedVal.chkSkipDateErr.Checked = "1" = u(6)
                ' An empty tag field falls back to "CHAN".
                GedVal.txtChangeDate.Text = GedVal.PrepTagName(CStr(IIf(n(1).Length > 0, n(1), "CHAN")))

                'Datums-Schalter aufsplitten
                u = n(2).PadRight(4, "0"c)
                ' These switches can be overridden later by DuplOpt in ReadGvsdData, which applies
                ' its values after the whole file is read.
                GedVal.chkBirtOut.Checked = "1" = u(0)
                GedVal.chkDeatOut.Checked = "1" = u(1)
                GedVal.chkPlacOut.Checked = "1" = u(2)
                GedVal.chkOutAddData.Checked = "1" = u(3)
                u = n(3) & CStr(IIf(n(3).Length = 0, "0", ""))
                ' An empty fourth field becomes "0"; the number is range-checked between 0 and
                ' 9999.
                GedVal.nudListOut.Value = GedVal.Base.ChkRange(0, 9999, u, "gdsd - " & t, GedVal.lMb(73), GedVal.lMb(72))
                '
            Case "GedFile1"
                ' The stored path is shown as given, then Prepare_Ged_Gdz runs on the form.
                GedVal.sDatFile = u
                GedVal.txtGedDatei.Text = GedVal.sDatFile
                GedVal.Prepare_Ged_Gdz()
                ' A missing file does not clear the path; the box is only marked pink and a status
                ' message is written.
                If Not System.IO.File.Exists(GedVal.txtGedDatei.Text) Then
                    GedVal.txtGedDatei.BackColor = Color.Pink
                    GedVal.WriteTss(GedVal.Base.InsDat(GedVal.lMb(33), "ged", "", "", ""))
                End If
                '
            Case "NoDup", "NoFile"
                ' Layout with the key flag second and the path third. The path is kept only if the
                ' file exists; otherwise both the path and the box are cleared.
                n = (u & "¤¤").Split("¤"c)
                u = n(1).PadRight(1, "0"c)
                GedVal.rdbFileKey1.Checked = "1" = u(0)
                If System.IO.File.Exists(n(2)) Then
                    GedVal.sNoDatFile = n(2)
                    GedVal.txtNoDatDatei.Text = GedVal.Base.BuildShortPath(GedVal.sNoDatFile, GedVal.txtNoDatDatei.Width, GedVal.txtNoDatDatei.Font)
                Else
                    GedVal.sNoDatFile = ""
                    GedVal.txtNoDatDatei.Text = ""
                End If
                '
            Case "NoDatFile"
                ' Current layout: path first, key flag second. The extra ¤ ensures n(1) exists
                ' when the flag is missing, and the flag then defaults to "0".
                n = (u & "¤").Split("¤"c)
                ' The text box shows a shortened form of the path fitted to its width and font,
                ' while sNoDatFile keeps the full path.
                If System.IO.File.Exists(n(0)) Then
                    GedVal.sNoDatFile = n(0)
                    GedVal.txtNoDatDatei.Text = GedVal.Base.BuildShortPath(GedVal.sNoDatFile, GedVal.txtNoDatDatei.Width, GedVal.txtNoDatDatei.Font)
                Else
                    GedVal.sNoDatFile = ""
                    GedVal.txtNoDatDatei.Text = ""
                End If
                u = n(1).PadRight(1, "0"c)
                GedVal.rdbFileKey1.Checked = "1" = u(0)
                '
            Case "OthOptionM" '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                ' Eleven-flag layout that combines the multiple-entry and family checks, which
                ' TransMaskGvsdData writes separately as OthOptionMT and OthOptionFT1.
                n = (u & "¤¤¤¤").Split("¤"c)
                u = n(0).PadRight(11, "0"c)
                GedVal.chkMultName.Checked = "1" = u(0)
                GedVal.chkMultBCDB.Checked = "1" = u(1)
                GedVal.chkMultMD.Checked = "1" = u(2)
                GedVal.chkMultEF.Checked = "1" = u(3)
                GedVal.chkMultOth.Checked = "1" = u(4)
                GedVal.chkMissFamSC.Checked = "1" = u(5)
                GedVal.chkMissHW.Checked = "1" = u(6)
                GedVal.chkMissHWC.Checked = "1" = u(7)
                GedVal.chkHWC1.Checked = "1" = u(8)
                GedVal.chkHW1C.Checked = "1" = u(9)
                GedVal.chkMultFamc.Checked = "1" = u(10)
                '
                GedVal.txtMultOthSkip.Text = GedVal.PrepTagName(n(1))
                GedVal.txtMultEfSkip.Text = n(2)
                '
            Case "OthOptionMT" '++++++++++++++++++++++++++++++++++++++++++++++
                ' Seven flags, then three texts; the first and third texts pass through
                ' PrepTagName, while the second is taken verbatim.
                n = (u & "¤¤¤¤¤").Split("¤"c)
                u = n(0).PadRight(7, "0"c)
                GedVal.chkMultName.Checked = "1" = u(0)
                GedVal.chkMultBCDB.Checked = "1" = u(1)
                GedVal.chkMultMD.Checked = "1" = u(2)
                GedVal.chkMultEF.Checked = "1" = u(3)
                GedVal.chkMultOth.Checked = "1" = u(4)
                GedVal.chkMultFamc.Checked = "1" = u(5)
                GedVal.chkMultTag1.Checked = "1" = u(6)
                '
                GedVal.txtMultOthSkip.Text = GedVal.PrepTagName(n(1))
                GedVal.txtMultEfSkip.Text = n(2)
                GedVal.txtMultTag1.Text = GedVal.PrepTagName(n(3))
                '
            Case "OthOptionFT1" '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                ' Eight family-check flags, padded with "0".
                u = u.PadRight(8, "0"c)
                GedVal.chkMissFamSC.Checked = "1" = u(0)
                GedVal.chkMissHW.Checked = "1" = u(1)
                GedVal.chkMissHWC.Checked = "1" = u(2)
                GedVal.chkHWC1.Checked = "1" = u(3)
                GedVal.chkHW1C.Checked = "1" = u(4)
                GedVal.chkMissSex.Checked = "1" = u(5)
                GedVal.chkMissTextIF.Checked = "1" = u(6)
                GedVal.chkInvTextIF.Checked = "1" = u(7)
                '
            Case "OthOptionFF" '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                ' Seven record-check flags, padded with "0".
                u = u.PadRight(7, "0"c)
                GedVal.chkMissRec.Checked = "1" = u(0)
                GedVal.chkMissCS2HWC.Checked = "1" = u(1)
                GedVal.chkMultiRec.Checked = "1" = u(2)
                GedVal.chkMissType.Checked = "1" = u(3)
                GedVal.chkMissLink.Checked = "1" = u(4)
                GedVal.chkMissSubTag.Checked = "1" = u(5)
                GedVal.chkRefError.Checked = "1" = u(6)
                '
            Case "OthOptionFT" '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                ' A five-character value gets the current chkMissRec state appended as its sixth
                ' flag before padding. That keeps the control's state instead of clearing it.
                If u.Length = 5 Then
                    u &= CStr(IIf(GedVal.chkMissRec.Checked, "1", "0"))
                End If
                u = u.PadRight(13, "0"c)
                GedVal.chkMissFamSC.Checked = "1" = u(0)
                GedVal.chkMissHW.Checked = "1" = u(1)
                GedVal.chkMissHWC.Checked = "1" = u(2)
                GedVal.chkHWC1.Checked = "1" = u(3)
                GedVal.chkHW1C.Checked = "1" = u(4)
                GedVal.chkMissRec.Checked = "1" = u(5)
                GedVal.chkMissCS2HWC.Checked = "1" = u(6)
                GedVal.chkMultiRec.Checked = "1" = u(7)
                GedVal.chkMissType.Checked = "1" = u(8)
                GedVal.chkMissSex.Checked = "1" = u(9)
                GedVal.chkMissLink.Checked = "1" = u(10)
                GedVal.chkMissSubTag.Checked = "1" = u(11)
                GedVal.chkRefError.Checked = "1" = u(12)
                '
            Case "OthOptionST" '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                ' Three flags, padded with "0".
                u = u.PadRight(3, "0"c)
                GedVal.chkResn.Checked = "1" = u(0)
                GedVal.chkSexU.Checked = "1" = u(1)
                GedVal.chkVoid.Checked = "1" = u(2)
            Case "OthOptionMR" '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                ' Four record flags, padded with "0".
                u = u.PadRight(4, "0"c)
                GedVal.chkNoteRec.Checked = "1" = u(0)
                GedVal.chkSourRec.Checked = "1" = u(1)
                GedVal.chkOthrRec.Checked = "1" = u(2)
                GedVal.chkEmptyRec.Checked = "1" = u(3)
            Case "DateTodo" '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                ' Five to-do flags, then a display index whose first character is used, padded
                ' with "1" so a missing field selects index 1.
                n = (u & "¤").Split("¤"c)
                u = n(0).PadRight(5, "0"c)
                GedVal.chkAddTodoStd1.Checked = "1" = u(0)
                GedVal.chkAddTodoStd2.Checked = "1" = u(1)
                GedVal.chkAddTodoSpec.Checked = "1" = u(2)
                GedVal.chkDelTodo.Checked = "1" = u(3)
                GedVal.chkAutoSaveTodo.Checked = "1" = u(4)
                u = n(1).PadRight(1, "1"c)
                ' Mid takes one character, so indexes above 9 cannot be stored. The value is
                ' range-checked against the combo's item count before it becomes SelectedIndex.
                GedVal.cmbTodoDarst.SelectedIndex = GedVal.Base.ChkRange(0, GedVal.cmbTodoDarst.Items.Count - 1, Mid(u, 1, 1), "gvsd - " & t, GedVal.lMb(73), GedVal.lMb(72))

            Case "FontLst"
                ' An empty value falls back to size 9; a non-numeric value makes CInt throw.
                If u = "" Then u = "9"
                GedVal.iFontSize = CInt(u)
                GedVal.ListBoxSetup(GedVal.iFontSize)
        End Select
    End Sub

    ''' <summary>
    ''' Builds the 22 configuration lines, indexes 0 to 21, from the current form state. Arr must
    ''' already hold at least 22 slots; only its elements are assigned. Each checkbox becomes "1" or
    ''' "0", and fields are joined with ¤ in the order the matching TransData case reads them. For
    ''' example, both base boxes checked give "BaseOption=11".
    ''' </summary>
    Public Sub TransMaskGvsdData(ByRef Arr As String())
        '+++++++++ Vorgangsbeschreibung ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+  Strings aus der Maske aufbauen
        '+
        '+++++++++ Parameter +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+ <-  Arr  Parameter-Zeilen
        '+++++++++ Lokale Variablen ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+  <i     Zähler
        '+  <nu0   Anzahl der Namen
        '+  <t0    Namensliste
        Dim i, nu0 As Integer
        Dim t0 As String = ""

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Arr(0) = "BaseOption=" & CStr(IIf(GedVal.chkDate.Checked, "1", "0")) & CStr(IIf(GedVal.chkOthOption.Checked, "1", "0"))
        ' The full data-file path is stored, not the text shown in the box.
        Arr(1) = "GedFile1=" & GedVal.sDatFile
        ' The tenth character is written as a constant "0", so on reading, DateOptStd clears
        ' chkDateYearYY, and the YY field of DateOptStdYr on the next line sets it again.
        Arr(2) = "DateOptStd=" & CStr(IIf(GedVal.chkDateBiDeM.Checked, "1", "0")) & CStr(IIf(GedVal.chkDateMaDe.Checked, "1", "0")) & CStr(IIf(GedVal.chkDateBiDe.Checked, "1", "0")) & CStr(IIf(GedVal.chkDateChBi.Checked, "1", "0")) & CStr(IIf(GedVal.chkDateBuDe.Checked, "1", "0")) & CStr(IIf(GedVal.chkDateBiMa.Checked, "1", "0")) & CStr(IIf(GedVal.chkDateDiMa.Checked, "1", "0")) & CStr(IIf(GedVal.chkDateChDe.Checked, "1", "0")) & CStr(IIf(GedVal.chkDateYear.Checked, "1", "0")) & "0" & CStr(IIf(GedVal.chkSkipMoTa.Checked, "1", "0")) & CStr(IIf(GedVal.chkSkipBefY.Checked, "1", "0")) & CStr(IIf(GedVal.chkSkipVorsatz.Checked, "1", "0"))
        ' Each field is the flag followed by the numeric value. For example, chkDateMaBi on with
        ' 18 gives "118". The numbers are concatenated as Decimal text.
        Arr(3) = "DateOptStdYr=" & CStr(IIf(GedVal.chkDateMaBi.Checked, "1", "0")) & GedVal.nudDateMaBi.Value & "¤" & CStr(IIf(GedVal.chkDateDeBi.Checked, "1", "0")) & GedVal.nudDateDeBi.Value & "¤" & CStr(IIf(GedVal.chkDateBiBiM1.Checked, "1", "0")) & GedVal.nudDateBiBiM1.Value & "¤" & CStr(IIf(GedVal.chkDateBiBiM2.Checked, "1", "0")) & GedVal.nudDateBiBiM2.Value & "¤" & CStr(IIf(GedVal.chkDateBiBiF.Checked, "1", "0")) & GedVal.nudDateBiBiF.Value & "¤" & CStr(IIf(GedVal.chkDateBiDeF.Checked, "1", "0")) & GedVal.nudDateBiDeF.Value & "¤" & CStr(IIf(GedVal.chkDateBiBiS.Checked, "1", "0")) & GedVal.nudDateBiBiS.Value & "¤" & CStr(IIf(GedVal.chkDateDeBu.Checked, "1", "0")) & GedVal.nudDateDeBu.Value & "¤" & CStr(IIf(GedVal.chkDateBiMaP.Checked, "1", "0")) & GedVal.nudDateBiMaP.Value & "¤" & CStr(IIf(GedVal.chkDateBiCh.Checked, "1", "0")) & GedVal.nudDateBiCh.Value & "¤" & CStr(IIf(GedVal.chkDateYearYY.Checked, "1", "0")) & GedVal.nudDateYearYY.Value & "¤" & CStr(IIf(GedVal.chkDateBiBiSJ.Checked, "1", "0")) & GedVal.nudDateBiBiSJ.Value
        Arr(4) = "DateOptRange=" & CStr(IIf(GedVal.chkDateBirtFT.Checked, "1", "0")) & CStr(IIf(GedVal.chkDateChrFT.Checked, "1", "0")) & CStr(IIf(GedVal.chkDateDeatFT.Checked, "1", "0")) & CStr(IIf(GedVal.chkDateBuriFT.Checked, "1", "0")) & "¤" & CStr(IIf(GedVal.rdbDateAnd.Checked, "1", "0")) & "¤" & GedVal.txtDateFrom.Text & "¤" & GedVal.txtDateTo.Text
        Arr(5) = "DateOptMiss=" & CStr(IIf(GedVal.chkMissDatesBC1.Checked, "1", "0")) & CStr(IIf(GedVal.chkMissDatesBC2.Checked, "1", "0")) & "¤" & CStr(IIf(GedVal.chkMissDatesDB1.Checked, "1", "0")) & CStr(IIf(GedVal.chkMissDatesDB2.Checked, "1", "0")) & CStr(IIf(GedVal.chkMissDatesDB11.Checked, "1", "0")) & CStr(IIf(GedVal.chkMissDatesTag.Checked, "1", "0")) & "¤" & CStr(IIf(GedVal.chkMissDatesM.Checked, "1", "0")) & CStr(IIf(GedVal.chkMissDatesD.Checked, "1", "0")) & CStr(IIf(GedVal.chkMissDatesBCDB.Checked, "1", "0")) & "¤" & CStr(IIf(GedVal.chkMissDatesSurn.Checked, "1", "0")) & "¤" & GedVal.nudMissDatesDB.Value & "¤" & GedVal.txtMissDatesSurn.Text

        ' Names are joined by prefixing each with ";" and then dropping the first character. An
        ' empty list gives "SkipName=".
        nu0 = GedVal.lstSkipName.Items.Count
        If nu0 > 0 Then
            For i = 0 To nu0 - 1
                t0 &= ";" & GedVal.lstSkipName.Items(i)
            Next
            t0 = t0.Substring(1)
        End If
        Arr(6) = "SkipName=" & t0
        '
        Arr(7) = "OthOptionS=" & CStr(IIf(GedVal.chkSex.Checked, "1", "0")) & CStr(IIf(GedVal.chkSameSex.Checked, "1", "0")) & CStr(IIf(GedVal.chkFilePath.Checked, "1", "0"))
        Arr(8) = "OthOptionW1=" & CStr(IIf(GedVal.chkSurNamMis.Checked, "1", "0")) & CStr(IIf(GedVal.chkSurNam1Ch.Checked, "1", "0")) & CStr(IIf(GedVal.chkNamQm.Checked, "1", "0")) & CStr(IIf(GedVal.chkGivNamMis.Checked, "1", "0")) & CStr(IIf(GedVal.chkGivNam1Ch.Checked, "1", "0")) & CStr(IIf(GedVal.chkSurNamCapit.Checked, "1", "0")) & CStr(IIf(GedVal.chkSurNamMF.Checked, "1", "0")) & CStr(IIf(GedVal.chkNamInit.Checked, "1", "0")) & CStr(IIf(GedVal.chkNamMisBlk.Checked, "1", "0")) & CStr(IIf(GedVal.chkNamSpecChar.Checked, "1", "0")) & CStr(IIf(GedVal.chkNamText.Checked, "1", "0")) & "¤" & CStr(IIf(GedVal.rdbAny.Checked, "1", "0")) & "¤" & GedVal.txtNamSpecChar.Text & "¤" & GedVal.txtNamText.Text
        ' nudOptPlac is written as its full value, but TransData reads back only the first
        ' character, so only single-digit values survive a round trip.
        Arr(9) = "ReadGedOption1=" & GedVal.nudOptPlac.Value & CStr(IIf(GedVal.chkEli_Vn.Checked, "1", "0")) & CStr(IIf(GedVal.chkEli_Nn.Checked, "1", "0")) & CStr(IIf(GedVal.chkEli_On.Checked, "1", "0")) & CStr(IIf(GedVal.chkVnRepRom.Checked, "1", "0")) & CStr(IIf(GedVal.chkVnDelNbr.Checked, "1", "0")) & "¤" & GedVal.txtEli_Vn.Text & "¤" & GedVal.txtEli_Nn.Text & "¤" & GedVal.txtEli_On.Text
        Arr(10) = "IdOption=" & CStr(IIf(GedVal.chkIdOpt.Checked, "1", "0")) & "¤" & GedVal.txtIdOpt.Text
        ' The tag list has leading and trailing ";" trimmed; the last field is the list-count
        ' number.
        Arr(11) = "OutOption=" & CStr(IIf(GedVal.chkChangeDate.Checked, "1", "0")) & CStr(IIf(GedVal.chkDateListTxt.Checked, "1", "0")) & CStr(IIf(GedVal.chkDateListBC.Checked, "1", "0")) & CStr(IIf(GedVal.chkDateListNG.Checked, "1", "0")) & CStr(IIf(GedVal.chkLZvGrp.Checked, "1", "0")) & CStr(IIf(GedVal.chkLogBirtOut.Checked, "1", "0")) & CStr(IIf(GedVal.chkSkipDateErr.Checked, "1", "0")) & "¤" & GedVal.txtChangeDate.Text.Trim(";"c) & "¤" & CStr(IIf(GedVal.chkBirtOut.Checked, "1", "0")) & CStr(IIf(GedVal.chkDeatOut.Checked, "1", "0")) & CStr(IIf(GedVal.chkPlacOut.Checked, "1", "0")) & CStr(IIf(GedVal.chkOutAddData.Checked, "1", "0")) & "¤" & GedVal.nudListOut.Value
        ' The NoDat path is written first and the key flag second, matching the NoDatFile case.
        Arr(12) = "NoDatFile=" & GedVal.sNoDatFile & "¤" & CStr(IIf(GedVal.rdbFileKey1.Checked, "1", "0"))
        Arr(13) = "OthOptionMT=" & CStr(IIf(GedVal.chkMultName.Checked, "1", "0")) & CStr(IIf(GedVal.chkMultBCDB.Checked, "1", "0")) & CStr(IIf(GedVal.chkMultMD.Checked, "1", "0")) & CStr(IIf(GedVal.chkMultEF.Checked, "1", "0")) & CStr(IIf(GedVal.chkMultOth.Checked, "1", "0")) & CStr(IIf(GedVal.chkMultFamc.Checked, "1", "0")) & CStr(IIf(GedVal.chkMultTag1.Checked, "1", "0")) & "¤" & GedVal.txtMultOthSkip.Text & "¤" & GedVal.txtMultEfSkip.Text & "¤" & GedVal.txtMultTag1.Text
        Arr(14) = "OthOptionFT1=" & CStr(IIf(GedVal.chkMissFamSC.Checked, "1", "0")) & CStr(IIf(GedVal.chkMissHW.Checked, "1", "0")) & CStr(IIf(GedVal.chkMissHWC.Checked, "1", "0")) & CStr(IIf(GedVal.chkHWC1.Checked, "1", "0")) & CStr(IIf(GedVal.chkHW1C.Checked, "1", "0")) & CStr(IIf(GedVal.chkMissSex.Checked, "1", "0")) & CStr(IIf(GedVal.chkMissTextIF.Checked, "1", "0")) & CStr(IIf(GedVal.chkInvTextIF.Checked, "1", "0"))
        Arr(15) = "OthOptionFF=" & CStr(IIf(GedVal.chkMissRec.Checked, "1", "0")) & CStr(IIf(GedVal.chkMissCS2HWC.Checked, "1", "0")) & CStr(IIf(GedVal.chkMultiRec.Checked, "1", "0")) & CStr(IIf(GedVal.chkMissType.Checked, "1", "0")) & CStr(IIf(GedVal.chkMissLink.Checked, "1", "0")) & CStr(IIf(GedVal.chkMissSubTag.Checked, "1", "0")) & CStr(IIf(GedVal.chkRefError.Checked, "1", "0"))
        '
        Arr(16) = "OthOptionST=" & CStr(IIf(GedVal.chkResn.Checked, "1", "0")) & CStr(IIf(GedVal.chkSexU.Checked, "1", "0")) & CStr(IIf(GedVal.chkVoid.Checked, "1", "0"))
        Arr(17) = "DateOptSpec=" & CStr(IIf(GedVal.chkDateEvDe.Checked, "1", "0")) & CStr(IIf(GedVal.chkDateEvBi.Checked, "1", "0")) & "¤" & CStr(IIf(GedVal.chkAgeAsso.Checked, "1", "0")) & GedVal.nudAgeAsso.Value & "¤" & CStr(IIf(GedVal.chkAgeAssoDat.Checked, "1", "0")) & GedVal.nudAgeAssoLiv.Value & "¤" & CStr(IIf(GedVal.chkDateMarr.Checked, "1", "0"))
        ' All seven fields are trimmed of leading and trailing ";", so the stored lists have no
        ' empty ends.
        Arr(18) = "DateTagName=" & GedVal.txtDateSkip1.Text.Trim(";"c) & "¤" & GedVal.txtTagDateMarrBef.Text.Trim(";"c) & "¤" & GedVal.txtTagDateMarrAft.Text.Trim(";"c) & "¤" & GedVal.txtTypDateMarrBef.Text.Trim(";"c) & "¤" & GedVal.txtTypDateMarrAft.Text.Trim(";"c) & "¤" & GedVal.txtDateSkip2.Text.Trim(";"c) & "¤" & GedVal.txtRelaSkip.Text.Trim(";"c)
        Arr(19) = "OthOptionMR=" & CStr(IIf(GedVal.chkNoteRec.Checked, "1", "0")) & CStr(IIf(GedVal.chkSourRec.Checked, "1", "0")) & CStr(IIf(GedVal.chkOthrRec.Checked, "1", "0")) & CStr(IIf(GedVal.chkEmptyRec.Checked, "1", "0"))
        ' Math.Max turns an unselected combo (-1) into 0, so the value read back always fits the
        ' range check.
        Arr(20) = "DateTodo=" & CStr(IIf(GedVal.chkAddTodoStd1.Checked, "1", "0")) & CStr(IIf(GedVal.chkAddTodoStd2.Checked, "1", "0")) & CStr(IIf(GedVal.chkAddTodoSpec.Checked, "1", "0")) & CStr(IIf(GedVal.chkDelTodo.Checked, "1", "0")) & CStr(IIf(GedVal.chkAutoSaveTodo.Checked, "1", "0")) & "¤" & Math.Max(0, GedVal.cmbTodoDarst.SelectedIndex)
        ' The font size is written as an integer, which the FontLst case reads with CInt.
        Arr(21) = "FontLst=" & GedVal.iFontSize
    End Sub
End Class

' Loads and saves gcsd settings files for the GEDCOM converter form, moving every value between
' file lines and the form's controls and shared arrays. ReadGcsdData sends each "key=value" line
' to TransData, which sets the controls, and collects bracketed text groups that Lines2Arr turns
' into tables. TransMaskGcsdData works the other way: it builds a string array with eight fixed
' key lines followed by group headers and entries. WriteGcsdData writes that array to disk.
' InitFormGcsd stores the default state in MskOld, and Check4SaveGcsd rebuilds MskNew and compares
' the two line by line to decide whether to offer a save. Flag positions written by
' TransMaskGcsdData must match the positions TransData reads.
Imports System.IO
''' <summary>
''' Apart from the reader field, all state touched here lives in shared members of
''' GedcomConverterForm, so loading, resetting and saving all act on the same form data.
''' </summary>
Public Class GcxdInOut

#Region "read and write gcxd-file, initialize and transfer to form"

#Region "read line from Gcxd-File"
    ''' <summary>
    ''' Opened and closed only inside ReadGcsdData; ReadLineAndTrim depends on it and must not be
    ''' called while it is not open.
    ''' </summary>
    Private oFiR As StreamReader    ' StreamReader der gcxd-Datei

    ''' <summary>
    ''' Returns Nothing at end of stream, which ends the read loop. Otherwise it strips leading and
    ''' trailing whitespace, so a space at the end of a value is lost on reading; WriteGcsdData
    ''' protects such spaces by writing "~" in their place.
    ''' </summary>
    Private Function ReadLineAndTrim() As String
        Dim s As String = oFiR.ReadLine
        If s IsNot Nothing Then s = s.Trim
        Return s
    End Function

    ''' <summary>
    ''' Reads a gcsd file: "key=value" lines go to TransData, a line starting with "[" opens a
    ''' text group whose following lines are its entries ("key¤replacement"). Comment lines
    ''' start with "//".
    ''' </summary>
    Public Sub ReadGcsdData(ByVal fina As String)
        ' sGrp stays "" until the first line starting with "[". After that it never becomes empty
        ' again, so every later non-comment line is stored as an entry of the current group, even
        ' one shaped like "key=value". All key lines therefore have to come before the first group
        ' header.
        Dim sLine As String, sGrp As String = ""
        ' Keyed by the whole header line, brackets included. Entries are collected here first and
        ' moved to the form only after the whole file has been read.
        Dim aGrp As New Dictionary(Of String, ArrayList)
        Dim iP As Integer

        Try
            ' The file is read as UTF-8 when boGcsdEinUtf8 is set or Base.IsBom_Utf8 returns True
            ' for it; otherwise the other encoding mode of FileOpen4Read is used.
            oFiR = GedcomConverterForm.Base.FileOpen4Read(fina, GedcomConverterForm.boGcsdEinUtf8 OrElse GedcomConverterForm.Base.IsBom_Utf8(fina))
            sLine = ReadLineAndTrim()
            While sLine IsNot Nothing
                ' Empty lines and lines starting with "//" are skipped everywhere, including
                ' inside groups. This covers the three header comment lines that WriteGcsdData
                ' puts at the top of the file.
                If sLine.Length = 0 OrElse sLine.StartsWith("//") Then
                ElseIf sLine.StartsWith("[") Then
                    sGrp = sLine
                    ' A header that appears again reuses its existing list, so entries from both
                    ' occurrences are added together rather than the later one replacing the
                    ' earlier.
                    If Not aGrp.ContainsKey(sGrp) Then aGrp.Add(sGrp, New ArrayList)
                ElseIf sGrp.Length > 0 Then
                    aGrp(sGrp).Add(sLine)
                Else
                    ' Only the first "=" splits the line. "DateOpt=a=b" gives key "DateOpt" and
                    ' value "a=b". A line with no "=" (iP = -1) or starting with "=" (iP = 0) is
                    ' dropped. The key is not trimmed, so "BaseOpt =1" produces the key "BaseOpt "
                    ' with its trailing space, which TransData does not recognise.
                    iP = sLine.IndexOf("=")
                    If iP > 0 Then TransData(sLine.Substring(0, iP), sLine.Substring(iP + 1))
                End If
                sLine = ReadLineAndTrim()
            End While
            oFiR.Close()
        Catch ex As Exception
            ' On any exception, a status text and an error box naming the file are shown, and the
            ' Exit Sub skips the group transfer below. TransData calls already made for earlier
            ' lines stay applied to the form.
            GedcomConverterForm.WriteTss(GedcomConverterForm.Messages(4))
            MessageBox.Show(GedcomConverterForm.Base.InsDat(GedcomConverterForm.lMb(6), "ReadGcsdData", fina, "", "") & ex.Message,
                            GedcomConverterForm.lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        ' Each collected group is matched to its target by the position of its header in sTxtGrp.
        ' Positions 0 to 20 go to fixed arrays, and the second argument of Lines2Arr is the
        ' highest part index each entry keeps: 1 for pairs, 0 for single values and 3 for the
        ' exchange group.
        For Each sKey As String In aGrp.Keys
            Dim aL As ArrayList = aGrp(sKey)
            ' Array.IndexOf returns -1 when the header is not in sTxtGrp, which sends it to the
            ' checks for the three extra group names under Case Else.
            Dim n As Integer = Array.IndexOf(GedcomConverterForm.sTxtGrp, sKey)
            Select Case n
                ' The part count here must match what TransMaskGcsdData writes for the same group.
                ' Groups 4, 6, 8, 11, 12, 13, 15 and 17 are written without "¤" and read with 0.
                ' All the others are written as "a¤b" and read with 1.
                Case 0 : GedcomConverterForm.sConvDO = Lines2Arr(aL, 1)
                Case 1 : GedcomConverterForm.sConvQO = Lines2Arr(aL, 1)
                Case 2 : GedcomConverterForm.sConvPO = Lines2Arr(aL, 1)
                Case 3 : GedcomConverterForm.sConvLO = Lines2Arr(aL, 1)
                Case 4 : GedcomConverterForm.sConvEO = Lines2Arr(aL, 0)
                Case 5 : GedcomConverterForm.sConvTO = Lines2Arr(aL, 1)
                Case 6 : GedcomConverterForm.sConvBO = Lines2Arr(aL, 0)
                Case 7 : GedcomConverterForm.sConvNO = Lines2Arr(aL, 1)
                Case 8 : GedcomConverterForm.sConvMtO = Lines2Arr(aL, 0)
                Case 9 : GedcomConverterForm.sConvTbO = Lines2Arr(aL, 1)
                Case 10 : GedcomConverterForm.sConvOO = Lines2Arr(aL, 1)
                Case 11 : GedcomConverterForm.sConvStO = Lines2Arr(aL, 0)
                Case 12 : GedcomConverterForm.sConvZeO = Lines2Arr(aL, 0)
                Case 13 : GedcomConverterForm.sConvBeO = Lines2Arr(aL, 0)
                Case 14 : GedcomConverterForm.sConvLeO = Lines2Arr(aL, 1)
                Case 15 : GedcomConverterForm.sConvEtO = Lines2Arr(aL, 0)
                Case 16 : GedcomConverterForm.sConvBtO = Lines2Arr(aL, 1)
                Case 17 : GedcomConverterForm.sConvTgO = Lines2Arr(aL, 0)
                Case 18 : GedcomConverterForm.sConvTmO = Lines2Arr(aL, 1)
                Case 19 : GedcomConverterForm.sConvTvO = Lines2Arr(aL, 1)
                Case 20 : GedcomConverterForm.sConvSlO = Lines2Arr(aL, 1)
                ' These three groups are found by comparing the header with their name fields, and
                ' each stores its own count field. A header that matches none of these and is not
                ' in sTxtGrp is ignored without error.
                Case Else
                    Select Case sKey
                        Case GedcomConverterForm.sMoveText
                            ' bCntMO must equal the number of columns in sConvMO, because
                            ' TransMaskGcsdData uses the count to size and fill its output.
                            GedcomConverterForm.sConvMO = Lines2Arr(aL, 1) : GedcomConverterForm.bCntMO = aL.Count
                        Case GedcomConverterForm.sMoveTag
                            GedcomConverterForm.sConvMGO = Lines2Arr(aL, 1) : GedcomConverterForm._moveTagCount = aL.Count
                        Case GedcomConverterForm.sXchText
                            ' Exchange entries keep four parts, so a line "a¤b" becomes ("a", "b",
                            ' "", "") and is written back with four parts.
                            GedcomConverterForm.sConvXO = Lines2Arr(aL, 3) : GedcomConverterForm._exchangeTextCount = aL.Count
                    End Select
            End Select
            ' Only standard groups with index up to iCntTxt record their count in bCntO. Groups
            ' missing from the file keep their previous arrays and counts, because nothing here
            ' clears them.
            If n >= 0 AndAlso n <= GedcomConverterForm.iCntTxt Then GedcomConverterForm.bCntO(n) = aL.Count
        Next
    End Sub

    ''' <summary>
    ''' Entries "a¤b¤..." into a table with rows 0 to iDim; missing parts are "".
    ''' </summary>
    Private Function Lines2Arr(ByVal aL As ArrayList, ByVal iDim As Integer) As String(,)
        ' Rows hold the parts and columns hold the entries, so arr(i, j) is part i of entry j.
        ' With an empty list the second upper bound is -1, which gives a table with no columns.
        Dim arr(iDim, aL.Count - 1) As String
        For j As Integer = 0 To aL.Count - 1
            ' The split limit of iDim + 1 leaves any further separators inside the last part. With
            ' iDim = 1, "a¤b¤c" gives "a" and "b¤c". With iDim = 0 the whole line becomes the
            ' single part.
            Dim sP() As String = aL(j).ToString.Split({"¤"c}, iDim + 1)
            For i As Integer = 0 To iDim
                ' Entries with fewer parts are padded with "". With iDim = 1, the entry "x"
                ' becomes column ("x", "").
                arr(i, j) = If(i < sP.Length, sP(i), "")
            Next
        Next
        Return arr
    End Function
#End Region

#Region "initialize values in form"

    ''' <summary>
    ''' Puts the form back to a no-file default. The default strings go through TransData, so
    ''' controls are set by the same parsing as a loaded file. Text definitions and encoding flags
    ''' are then reinitialised, and the final state is recorded in MskOld as the baseline for change
    ''' detection.
    ''' </summary>
    Public Sub InitFormGcsd()

        GedcomConverterForm.sLogFile = ""
        ' Both combos get index 0 before the TransData calls, which set them again from the
        ' "DateOpt" default.
        GedcomConverterForm.cmbDateForm.SelectedIndex = 0
        GedcomConverterForm.cmbFormDelim.SelectedIndex = 0
        GedcomConverterForm.lblCharsAct.Text = GedcomConverterForm.FieldLabels(6)
        GedcomConverterForm.lblCharsNew.ForeColor = SystemColors.ControlText
        ' initialize checkboxes and numericupdowns

        TransData("BaseOpt", "0")
        ' Passing "0" clears every flag of the key, because each reader pads the value with "0" up
        ' to the flag count it expects.
        TransData("OthOpt1", "0")
        TransData("TextOpt1", "0")
        ' The default splits into "0", "0", "0", "/__" and "30". That gives date format and
        ' delimiter index 0, separator "/", fill "_", and 30 for the two-digit-year control.
        TransData("DateOpt", "0¤0¤0¤/__¤30")
        TransData("StruktOpt121", "0")
        TransData("StruktOpt34", "0")
        ' This must come after the "StruktOpt34" call. That call reads flag 8 from the padded
        ' "0000000000" and unchecks chkRefnDelId; this line then checks it again.
        GedcomConverterForm.chkRefnDelId.Checked = True   ' da default gemäss GedcomConverterForm.LoadGedFile bei gcsd-err2 sowieso, lieber schon hier setzen,
        ' da nicht klar ist, ob mit erfasst oder verworfen werden sollen

        ' initialize combos and textboxes
        TransData("GedFile", "")

        ' Initialize TextDefinitions
        GedcomConverterForm.InitTextDefinit(99)
        GedcomConverterForm.InitMoveTextDefinit()
        GedcomConverterForm.InitMoveTagDefinit()
        GedcomConverterForm.InitXchTextDefinit()
        ' initialize character set option for GCSD and GED
        GedcomConverterForm.boGcsdEinUtf8 = False    'evtl. auch in gcsd setzen !!!
        GedcomConverterForm.boGcsdAusUtf8 = True     'dto.
        GedcomConverterForm.boGedEinUtf8 = False     'dto.
        GedcomConverterForm.boGedAusUtf8 = True      'dto.
        ' The ANSI option is enabled again, while the UTF-8 option is selected, matching the
        ' second "BaseOpt" flag that the "0" default set to "0".
        GedcomConverterForm.rdbCharsAnsi.Enabled = True
        GedcomConverterForm.rdbCharsUtf8.Checked = True

        GedcomConverterForm.sGcsdFileLoaded = ""

        ' This must stay the last change to form data. Any control changed after it would differ
        ' from MskOld and trigger the save question in Check4SaveGcsd without any user edit.
        TransMaskGcsdData(GedcomConverterForm.MskOld)   ' Maskendaten für Änderungs-Check

        GedcomConverterForm.WriteTss(GedcomConverterForm.Messages(0))
    End Sub
#End Region

#Region "write gcxd-file"
    ''' <summary>
    ''' Builds the line list into MskNew with TransMaskGcsdData, then writes three "//" comment
    ''' lines, which ReadGcsdData skips, followed by every line of MskNew. The encoding follows
    ''' boGcsdAusUtf8.
    ''' </summary>
    Public Sub WriteGcsdData(ByVal [File] As String)
        Dim n As Integer
        'Aufbau - entweder nummeriert (z.B. lfdnr) oder (wie bei Folgenden parallel zu einem festen Array) 

        TransMaskGcsdData(GedcomConverterForm.MskNew)   ' aktuelle Maskendaten lokalisieren

        Dim oFo As StreamWriter = Nothing
        Try
            ' Opened inside the Try, so a failure to open the file also ends in the error box
            ' below.
            oFo = GedcomConverterForm.Base.FileOpen4Write([File], GedcomConverterForm.boGcsdAusUtf8)

#Region "Kommentarzeilen"
            oFo.WriteLine("// " & GedcomConverterForm.Messages(1) & ", Version " & GedcomConverterForm.PgmVer)
            ' The text written is the form caption after the "-  " marker. For a caption "Gedcom-
            ' x.gcsd" the dash is at index 6, so Substring(8) writes " x.gcsd". Without the marker
            ' IndexOf returns -1, and the caption minus its first character is written.
            oFo.WriteLine("// " & GedcomConverterForm.lMb(90) & GedcomConverterForm.Text.Substring(2 + GedcomConverterForm.Text.IndexOf("-  ")))
            ' "zuletzt gespeichert am: "

            oFo.WriteLine("// " & GedcomConverterForm.Base.InsDat(GedcomConverterForm.lMb(16), GedcomConverterForm.PgmName, "", "", ""))
            ' Kommentarzeile mit Datum schreiben
            ' "Automatisch erstellte Formulardatei von "

#End Region

#Region "Datentransfer in StreamWriter"

            ' Trailing whitespaces sind für das Argument von ReadLineAndTrim, welches Leerzeichen entfernt, abzufangen.
            ' Wurde durch  gcsd-err6 deutlich


            ' Alle auf die Maske (temporäre Zwischenspeicherung) bezogen
            For n = 0 To GedcomConverterForm.MskNew.Length - 1
                ' ReplaceLastChar is called with " " and "~" on data lines ending in a space,
                ' because ReadLineAndTrim would strip that space on reading. SourText1 is read
                ' back with the reverse pair of characters. Header lines starting with "[" are
                ' written unchanged, since ReadGcsdData compares them whole with sTxtGrp.
                If GedcomConverterForm.MskNew(n).EndsWith(" ") AndAlso Not GedcomConverterForm.MskNew(n).StartsWith("[") Then
                    oFo.WriteLine(GedcomConverterForm.ReplaceLastChar(GedcomConverterForm.MskNew(n), " "c, "~"c))
                Else
                    oFo.WriteLine(GedcomConverterForm.MskNew(n))
                End If
            Next n
            ' Closing inside the Try means an error while flushing also reaches the handler, and
            ' the success status below is shown only after the file is complete.
            oFo.Close()

            GedcomConverterForm.WriteTss(GedcomConverterForm.lMb(29))
#End Region

        Catch ex As Exception
            ' The writer is closed in its own Try, so a second failure during Close does not
            ' replace the original exception shown in the message box.
            If oFo IsNot Nothing Then
                Try
                    oFo.Close()
                Catch
                End Try
            End If
            GedcomConverterForm.WriteTss(GedcomConverterForm.Messages(4))
            MessageBox.Show(GedcomConverterForm.Base.InsDat(GedcomConverterForm.lMb(6), "WriteGcsdData", "StreamWriter", "", "") & ex.Message, _
                            GedcomConverterForm.lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' "Fehler bei " / "Fehler"
            ' "Fehler beim Dateischreibzugriff im Sub WriteGcsdData"

        End Try

    End Sub

    ''' <summary>
    ''' Calls CloseData, rebuilds MskNew from the current form and compares it with the MskOld
    ''' baseline. The Yes/No question appears only if something differs: Yes saves through
    ''' GcsdSpeicher, No accepts the current state as the new baseline.
    ''' </summary>
    Public Sub Check4SaveGcsd()
        ' 1 marks a difference between baseline and current form, 0 means no difference found.
        Dim isOfeNew As Integer = 0
        Dim ind As Integer

        GedcomConverterForm.CloseData()

        ' Abgleich, ob Änderungen
        TransMaskGcsdData(GedcomConverterForm.MskNew)
        ' A change in length alone counts as a change. For example, adding one entry to a group
        ' that was empty adds two lines, a header and an entry.
        If GedcomConverterForm.MskOld.Length = GedcomConverterForm.MskNew.Length Then

            For ind = 0 To GedcomConverterForm.MskOld.Length - 1
                ' TransMaskGcsdData always emits keys and groups in the same order, so comparing
                ' index by index finds any change in value. The loop stops at the first
                ' difference.
                If GedcomConverterForm.MskOld(ind) <> GedcomConverterForm.MskNew(ind) Then
                    isOfeNew = 1
                    Exit For
                End If
            Next

        Else
            isOfeNew = 1

        End If

        If isOfeNew = 1 Then
            Dim dr As DialogResult = MessageBox.Show(GedcomConverterForm.Base.InsDat(GedcomConverterForm.lMb(11), "gcsd", "", "", ""), _
                                                     GedcomConverterForm.lMb(10) & " gcsd-" & GedcomConverterForm.lMb(9), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            '              Frage - Form wurde geändert - als gcsd-Datei speichern? - Soll gcsd gespeichert werden?

            ' wird Inhalt gcsd-File gespeichert?  
            If dr = Windows.Forms.DialogResult.Yes Then
                ' Daten in gcsd-File speichern
                GedcomConverterForm.GcsdSpeicher()

            Else
                ' On No, the current state becomes the baseline, so the same edits do not raise
                ' the question again. Clone gives MskOld its own copy of the array.
                GedcomConverterForm.MskOld = CType(GedcomConverterForm.MskNew.Clone, String())

            End If

        End If

    End Sub
#End Region

#Region "transfer gcxd-data and form-data"

    ' vergleichbar Sub Loadgcsd in gcsd-err2
    Public Sub TransData(ByVal t As String, _
                         ByVal u As String)
        '=======================================
        Select Case t

            ' Handles one key from the file. Each value is split by "¤" into parts, and most parts
            ' are strings of "1"/"0" flags read by position. Only "1" switches a control on; any
            ' other character, including padding, switches it off. The positions must match the
            ' order TransMaskGcsdData uses for the same key.
            Case "BaseOpt"
                ' Padding guarantees two flags. "1" becomes "10": gcsd insertion on and ANSI off,
                ' which then selects UTF-8.
                u = u.PadRight(2, "0"c)
                GedcomConverterForm.chkInsGcsd.Checked = CBool("1" = u(0))
                GedcomConverterForm.rdbCharsAnsi.Checked = CBool("1" = u(1))
                ' The two encoding options are a pair, so when ANSI is not set, UTF-8 is checked
                ' explicitly.
                If Not GedcomConverterForm.rdbCharsAnsi.Checked Then _
                    GedcomConverterForm.rdbCharsUtf8.Checked = True

            Case "DateOpt"
                '   DateOption

                Dim aL As String() = (u & StrDup(4, "¤"c)).Split("¤"c)

                ' Appending four "¤" guarantees at least five parts, so aL(0) to aL(4) exist even
                ' for an empty value, which gives five empty parts. Part 0 is padded to three
                ' characters: a flag, the date-format index and the delimiter index.
                u = aL(0).PadRight(3, "0"c)
                GedcomConverterForm.chkDateStruk.Checked = CBool("1" = u(0))
                ' Mid is 1-based, so Mid(u, 2, 1) is the second character, the date-format index,
                ' checked against 0 to 2. The next call takes the third character, the delimiter
                ' index, checked against 0 to 3. On the writing side Math.Max(0, …) turns an
                ' unselected combo (-1) into "0".
                GedcomConverterForm.cmbDateForm.SelectedIndex = CInt(GedcomConverterForm.Base.ChkRange(0, 2, Mid(u, 2, 1), "gcsd - " & t, GedcomConverterForm.Messages(57), GedcomConverterForm.Messages(56)))
                ' "gcsd - DateOption" / "Datumsformat-Auswahl in gcsd liegt außerhalb des zulässigen Bereichs. Default (0) wird genommen" / ""
                GedcomConverterForm.cmbFormDelim.SelectedIndex = CInt(GedcomConverterForm.Base.ChkRange(0, 3, Mid(u, 3, 1), "gcsd - " & t, GedcomConverterForm.Messages(57), GedcomConverterForm.Messages(56)))
                ' gcsd - DateOption" / "Datumsformat-Auswahl in gcsd liegt außerhalb des zulässigen Bereichs. Default (0) wird genommen" / ""

                u = aL(1).PadRight(16, "0"c)
                ' Part 1 holds sixteen flags in this order; a shorter part is padded with "0", so
                ' missing trailing flags are read as off.
                GedcomConverterForm.chkDateEliFill.Checked = CBool("1" = u(0))
                GedcomConverterForm.chkDateExpa.Checked = CBool("1" = u(1))
                GedcomConverterForm.chkDateSepa.Checked = CBool("1" = u(2))
                GedcomConverterForm.chkDateFill.Checked = CBool("1" = u(3))
                GedcomConverterForm.chkDateEliList.Checked = CBool("1" = u(4))
                GedcomConverterForm.chkDateList.Checked = CBool("1" = u(5))
                GedcomConverterForm.chkDateTextList33.Checked = CBool("1" = u(6))
                GedcomConverterForm.chkDateAllBC.Checked = CBool("1" = u(7))
                GedcomConverterForm.chkDate999BC.Checked = CBool("1" = u(8))
                GedcomConverterForm.chkDateYear_YY.Checked = CBool("1" = u(9))
                GedcomConverterForm.chkDateMonD.Checked = CBool("1" = u(10))   ' in Daten MonD + MonE -->Cod2 (in Text) bzw. Cod34 (in GedCom) werden in GdzLData(2 bzw- .3) nach gcsd übertrag.
                GedcomConverterForm.chkDateMonE.Checked = CBool("1" = u(11))
                GedcomConverterForm.chkDateVorD.Checked = CBool("1" = u(12))
                GedcomConverterForm.chkDateAddYr.Checked = CBool("1" = u(13))
                GedcomConverterForm.chkDateRem2.Checked = CBool("1" = u(14))
                GedcomConverterForm.chkDatMonD.Checked = CBool("1" = u(15))

                u = aL(2).PadRight(3, "0"c)
                ' Part 2 holds three flags.
                GedcomConverterForm.chkNoErrList.Checked = CBool("1" = u(0))
                GedcomConverterForm.chkGermText.Checked = CBool("1" = u(1))
                GedcomConverterForm.chkGermDate.Checked = CBool("1" = u(2))

                ' ! GdzLData(2,2) unterscheidet sich , je ob Datum im Text
                u = aL(3).PadRight(2, "_"c)
                ' Part 3 holds two characters: separator, then fill. Padding with "_" means "-"
                ' gives separator "-" and fill "_", and an empty part gives "_" for both. The
                ' writer substitutes "/" for an empty separator and "_" for an empty fill.
                GedcomConverterForm.txtDateSepa.Text = u(0)
                GedcomConverterForm.txtDateFill.Text = u(1)

                ' The year value is taken only when part 4 is exactly two characters long. "5",
                ' "100" or "" all fall back to "30".
                u = IIf(aL(4).Length = 2, aL(4), "30")  ' Sommerzeit muss dann mal raus !
                ' The value is checked with ChkRange against the control's own Minimum and Maximum
                ' before it is assigned.
                GedcomConverterForm.nudDateYear_YY.Value = GedcomConverterForm.Base.ChkRange(GedcomConverterForm.nudDateYear_YY.Minimum, GedcomConverterForm.nudDateYear_YY.Maximum, u, "gcsd - " & t, GedcomConverterForm.lMb(73), GedcomConverterForm.lMb(72))
                ' "gcsd - Year_YY" / "Jahr_YY-Auswahl in gcsd liegt außerhalb des zulässigen Bereichs. Default (50) wird genommen" / ""

            Case "StruktOpt121"
                ' Appending six "¤" guarantees seven parts, aL(0) to aL(6). Part 0 is padded to
                ' ten flags.
                Dim aL As String() = (u & StrDup(6, "¤"c)).Split("¤"c)

                u = aL(0).PadRight(10, "0"c)
                GedcomConverterForm.chkHWC0.Checked = CBool("1" = u(0))
                GedcomConverterForm.chkHWC1.Checked = CBool("1" = u(1))
                GedcomConverterForm.chkIndiFamX.Checked = CBool("1" = u(2))
                GedcomConverterForm.chkEliFamX.Checked = CBool("1" = u(3))
                GedcomConverterForm.chkEliMisRef.Checked = CBool("1" = u(4))
                GedcomConverterForm.chkObjeFile.Checked = CBool("1" = u(5))
                GedcomConverterForm.chkEvFaType.Checked = CBool("1" = u(6))   ' vor 24.01.2010 lief etwas schief
                GedcomConverterForm.chkEmptyEvFa.Checked = CBool("1" = u(7))
                GedcomConverterForm.chkDelIndiMarr.Checked = CBool("1" = u(8))
                GedcomConverterForm.chkName0.Checked = CBool("1" = u(9))

                ' Part 1 holds fifteen flags.
                u = aL(1).PadRight(15, "0"c)
                GedcomConverterForm.chkMultiRec.Checked = CBool("1" = u(0))
                GedcomConverterForm.chkMulNote.Checked = CBool("1" = u(1))
                GedcomConverterForm.chkMulSour.Checked = CBool("1" = u(2))
                GedcomConverterForm.chkMulObje.Checked = CBool("1" = u(3))
                GedcomConverterForm.chkMulOthr.Checked = CBool("1" = u(4))
                GedcomConverterForm.chkInsMissFamX.Checked = CBool("1" = u(5))
                GedcomConverterForm.chkOrphanRecs.Checked = CBool("1" = u(6))
                GedcomConverterForm.chkOrphNote.Checked = CBool("1" = u(7))
                GedcomConverterForm.chkOrphSour.Checked = CBool("1" = u(8))
                GedcomConverterForm.chkOrphObje.Checked = CBool("1" = u(9))
                GedcomConverterForm.chkOrphFam.Checked = CBool("1" = u(10))
                GedcomConverterForm.chkOrphFam2.Checked = CBool("1" = u(11))
                GedcomConverterForm.chkOrphRepo.Checked = CBool("1" = u(12))
                GedcomConverterForm.chkOrph_Loc.Checked = CBool("1" = u(13))
                GedcomConverterForm.chkMulRecId.Checked = CBool("1" = u(14))

                u = aL(2).PadRight(7, "0"c)
                ' Part 2 holds seven flags.
                GedcomConverterForm.chk_Evn2Asso.Checked = CBool("1" = u(0))
                GedcomConverterForm.chkNoteRec.Checked = CBool("1" = u(1))
                GedcomConverterForm.chkSourRec.Checked = CBool("1" = u(2))
                GedcomConverterForm.chkSourRec1.Checked = CBool("1" = u(3))
                GedcomConverterForm.chkSourRec2.Checked = CBool("1" = u(4))
                GedcomConverterForm.chkSourRecNO.Checked = CBool("1" = u(5))
                GedcomConverterForm.chkTrans2Plac.Checked = CBool("1" = u(6))

                ' Statistik
                u = aL(3).PadRight(18, "0"c)
                ' Part 3 is padded to eighteen characters. Positions 0 to 15 are flags, position
                ' 16 is a single digit for nudDelPlac, and position 17 is another flag.
                GedcomConverterForm.chkMulSpace.Checked = CBool("1" = u(0))
                GedcomConverterForm.chkMulFams.Checked = CBool("1" = u(1))
                GedcomConverterForm.chkEmptConx.Checked = CBool("1" = u(2))
                GedcomConverterForm.chkPathFile.Checked = CBool("1" = u(3))
                GedcomConverterForm.chkTrimEnd.Checked = CBool("1" = u(4))
                GedcomConverterForm.chkEmptDate.Checked = CBool("1" = u(5))
                GedcomConverterForm.chkDate1Parenth.Checked = CBool("1" = u(6))
                GedcomConverterForm.chkDelPlac1.Checked = CBool("1" = u(7))
                GedcomConverterForm.chkDateQmDel.Checked = CBool("1" = u(8))
                GedcomConverterForm.chkMulLines.Checked = CBool("1" = u(9))
                GedcomConverterForm.chkEmptEvents.Checked = CBool("1" = u(10))
                GedcomConverterForm.chkDelSpiKlaNote.Checked = CBool("1" = u(11))
                GedcomConverterForm.chkDelSpiKlaText.Checked = CBool("1" = u(12))
                GedcomConverterForm.chkEmptEvFa.Checked = CBool("1" = u(13))
                GedcomConverterForm.chkMulLineBlocks.Checked = CBool("1" = u(14))
                GedcomConverterForm.chkPathFileInet.Checked = CBool("1" = u(15))

                ' Only the one character at position 16 is used, and "0" is read as "1". A missing
                ' value, padded to "0", therefore gives 1.
                Dim txt As String = CStr(IIf(u(16) = "0", "1", u(16)))
                GedcomConverterForm.nudDelPlac.Value = GedcomConverterForm.Base.ChkRange(GedcomConverterForm.nudDelPlac.Minimum, GedcomConverterForm.nudDelPlac.Maximum, txt, "gcsd - " & t, GedcomConverterForm.lMb(73), GedcomConverterForm.lMb(72))

                GedcomConverterForm.chkDelPlacTrailCom.Checked = CBool("1" = u(17))

                u = aL(4).PadRight(6, "0"c)
                ' Part 4 holds six flags.
                GedcomConverterForm.chkConc2Vorz.Checked = CBool("1" = u(0))
                GedcomConverterForm.chkInsDummy.Checked = CBool("1" = u(1))
                GedcomConverterForm.chkTag2Uc.Checked = CBool("1" = u(2))
                GedcomConverterForm.chkDel_XXXinHead.Checked = CBool("1" = u(3))
                GedcomConverterForm.chkId2Uc.Checked = CBool("1" = u(4))
                GedcomConverterForm.chkDate2Uc.Checked = CBool("1" = u(5))

                u = aL(5).PadRight(1, "0"c)
                ' Part 5 holds a single flag.
                GedcomConverterForm.chkMulMarr2Even.Checked = CBool("1" = u(0))

                ' Part 6 uses ";" as an inner separator: a flag, a start text and an end text.
                ' Appending ";;" guarantees three pieces, so "1" gives "1", "" and "".
                Dim aLz As String() = (aL(6) & ";;").Split(";"c)

                ' Namen-Eliminations
                u = aLz(0).PadRight(1, "0"c)
                GedcomConverterForm.chkEliNameText.Checked = CBool("1" = u(0))
                ' The start and end texts are taken unchanged; the writer puts them back behind
                ' ";" in the same order.
                GedcomConverterForm.txtEliNameTextA.Text = aLz(1)
                GedcomConverterForm.txtEliNameTextE.Text = aLz(2)
                Exit Sub

            ' Appending three "¤" guarantees four parts. Each part goes into row 1 of sSourNam,
            ' columns 0 to 3.
            Case "SourText1"
                Dim aL As String() = (u & StrDup(3, "¤"c)).Split("¤"c)
                Dim ind As Integer

                For ind = 0 To 3
                    ' ReplaceLastChar is called with "~" and " ", the reverse of the call used
                    ' when SourText1 is built, so a trailing space survives the trimmed read.
                    GedcomConverterForm.sSourNam(1, ind) = GedcomConverterForm.ReplaceLastChar(aL(ind), "~"c, " "c)
                Next
                Exit Sub


            Case "StruktOpt34"
                ' Appending five "¤" guarantees six parts. Part 1 is never read; the writer always
                ' puts "0" there to keep the later parts at their positions.
                Dim aL As String() = (u & StrDup(5, "¤"c)).Split("¤"c)

                ' Part 0 is padded to twenty flags.
                u = aL(0).PadRight(20, "0"c)
                GedcomConverterForm.chkConx2Cont.Checked = CBool("1" = u(0))
                GedcomConverterForm.chkEven2Note.Checked = CBool("1" = u(1))
                GedcomConverterForm.chkSite2Page.Checked = CBool("1" = u(2))
                GedcomConverterForm.chkConc2Note.Checked = CBool("1" = u(3))
                GedcomConverterForm.chkPhot.Checked = CBool("1" = u(4))
                GedcomConverterForm.chkPict.Checked = CBool("1" = u(5))
                GedcomConverterForm.chkBapm.Checked = CBool("1" = u(6))
                GedcomConverterForm.chkGodp.Checked = CBool("1" = u(7))
                GedcomConverterForm.chkCaus.Checked = CBool("1" = u(8))
                GedcomConverterForm.chkAddrNote2Cont.Checked = CBool("1" = u(9))
                GedcomConverterForm.chkNameNnVn.Checked = CBool("1" = u(10))
                GedcomConverterForm.chkAttr2Note.Checked = CBool("1" = u(11))
                GedcomConverterForm.chkName2Spfx.Checked = CBool("1" = u(12))
                GedcomConverterForm.chkConc2Even.Checked = CBool("1" = u(13))
                GedcomConverterForm.chkName_Spfx.Checked = CBool("1" = u(14))
                GedcomConverterForm.chkEven2Type.Checked = CBool("1" = u(15))
                GedcomConverterForm.chkLatiLong.Checked = CBool("1" = u(16))
                GedcomConverterForm.chkTag2TagY.Checked = CBool("1" = u(17))
                GedcomConverterForm.chkNote2Www.Checked = CBool("1" = u(18))
                GedcomConverterForm.chkAddrResi.Checked = CBool("1" = u(19))
                ' Part 2 holds two flags.
                u = aL(2).PadRight(2, "0"c)
                GedcomConverterForm.chkChr2BirtDate.Checked = CBool("1" = u(0))
                GedcomConverterForm.chkBuri2DeatDate.Checked = CBool("1" = u(1))

                ' Part 3 holds one flag followed by three radio-button characters.
                u = aL(3).PadRight(4, "0"c)
                GedcomConverterForm.chkModNrTag.Checked = CBool("1" = u(0))
                ' When none of the three radio characters is "1"-"0"-"0" style set (all "000"), u
                ' becomes "1100", so the first radio button is checked. chkModNrTag was already
                ' set from the original text. "1000" gives chkModNrTag on and the first radio on;
                ' "0000" gives chkModNrTag off and the first radio on.
                If u.Substring(1).StartsWith("000") Then u = "1100"  ' Damit mehrere Varianten rauß !!
                GedcomConverterForm.rdbModNrTag1.Checked = CBool("1" = u(1))
                GedcomConverterForm.rdbModNrTag2.Checked = CBool("1" = u(2))
                GedcomConverterForm.rdbModNrTag3.Checked = CBool("1" = u(3))

                u = aL(4).PadRight(3, "0"c)
                ' Part 4 holds three flags.
                GedcomConverterForm.chkTag2Con.Checked = CBool("1" = u(0))
                GedcomConverterForm.chkLines255.Checked = CBool("1" = u(1))
                GedcomConverterForm.chkEntity2Char.Checked = CBool("1" = u(2))

                ' Part 5 holds nine flags followed by one digit at position 9, the combo index.
                ' Padding makes that digit "0", so a short part selects index 0.
                u = aL(5).PadRight(10, "0"c)
                GedcomConverterForm.chkIndiId2Refn.Checked = CBool("1" = u(0))
                GedcomConverterForm.chkFamId2Refn.Checked = CBool("1" = u(1))
                GedcomConverterForm.chkNoteId2Refn.Checked = CBool("1" = u(2))
                GedcomConverterForm.chkSourId2Refn.Checked = CBool("1" = u(3))
                GedcomConverterForm.chkRepoId2Refn.Checked = CBool("1" = u(4))
                GedcomConverterForm.chkObjeId2Refn.Checked = CBool("1" = u(5))
                GedcomConverterForm.chkRefnCreat.Checked = CBool("1" = u(6))
                GedcomConverterForm.chkRefnDelAll.Checked = CBool("1" = u(7))
                GedcomConverterForm.chkRefnDelId.Checked = CBool("1" = u(8))
                GedcomConverterForm.cmbRefnCreat.SelectedIndex = CType(u(9).ToString, Integer)
                Exit Sub

            Case "TextOpt1"
                ' Appending seven "¤" guarantees eight parts. Part 0 is padded to nine flags.
                Dim aL As String() = (u & StrDup(7, "¤"c)).Split("¤"c)

                u = aL(0).PadRight(9, "0"c)
                GedcomConverterForm.chkDateText.Checked = CBool("1" = u(0))
                GedcomConverterForm.chkDateQuay.Checked = CBool("1" = u(1))
                GedcomConverterForm.chkPlac.Checked = CBool("1" = u(2))
                GedcomConverterForm.chkModLine.Checked = CBool("1" = u(3))
                GedcomConverterForm.chkModText.Checked = CBool("1" = u(4))
                GedcomConverterForm.chkName.Checked = CBool("1" = u(5))
                GedcomConverterForm.chkNote.Checked = CBool("1" = u(6))
                GedcomConverterForm.chkModEndLine.Checked = CBool("1" = u(7))
                GedcomConverterForm.chkModTextVon.Checked = CBool("1" = u(8))

                ' Part 1 holds nine flags.
                u = aL(1).PadRight(9, "0"c)
                GedcomConverterForm.chkDelLine.Checked = CBool("1" = u(0))
                GedcomConverterForm.chkDelBlock.Checked = CBool("1" = u(1))
                GedcomConverterForm.chkDelMulTag.Checked = CBool("1" = u(2))
                GedcomConverterForm.chkDelSubTags.Checked = CBool("1" = u(3))
                GedcomConverterForm.chkDelLineEnd.Checked = CBool("1" = u(4))
                GedcomConverterForm.chkDelBlockEnd.Checked = CBool("1" = u(5))
                GedcomConverterForm.chkDelEvenType.Checked = CBool("1" = u(6))
                GedcomConverterForm.chkDelBlockText.Checked = CBool("1" = u(7))
                GedcomConverterForm.chkDelTagBlock.Checked = CBool("1" = u(8))

                ' Part 2 has four positions. Position 2 is not read; the writer always puts "0"
                ' there, so chkMoveTag stays at position 3.
                u = aL(2).PadRight(4, "0"c)
                GedcomConverterForm.chkMoveText.Checked = CBool("1" = u(0))
                GedcomConverterForm.chkXchText.Checked = CBool("1" = u(1))
                GedcomConverterForm.chkMoveTag.Checked = CBool("1" = u(3))

                u = aL(3).PadRight(1, "0"c)
                ' Part 3 is a single flag. Part 4 is free text taken without padding.
                GedcomConverterForm.chkEliTxtKlam.Checked = CBool("1" = u(0))
                GedcomConverterForm.txtEliTxtKlam.Text = aL(4)
                ' The label turns red while the text is empty and uses the normal control colour
                ' once text is present.
                GedcomConverterForm.lblEliTxtKlam.ForeColor = CType(IIf(GedcomConverterForm.txtEliTxtKlam.Text.Length > 0, SystemColors.ControlText, Color.Red), Drawing.Color)

                u = aL(5).PadRight(1, "0"c)
                ' Part 5 holds a single flag.
                GedcomConverterForm.chkDateTextList32.Checked = CBool("1" = u(0))

                u = aL(6).PadRight(3, "0"c)
                ' Part 6 holds three flags.
                GedcomConverterForm.chkMoveTagBlock.Checked = CBool("1" = u(0))
                GedcomConverterForm.chkMoveTagText.Checked = CBool("1" = u(1))
                GedcomConverterForm.chkSplitLine.Checked = CBool("1" = u(2))

                ' Part 7 is free text taken as is; an empty value leaves the text box empty.
                u = aL(7)
                GedcomConverterForm.txtModTextVon.Text = u
                Exit Sub

            Case "OthOpt1"
                ' Appending one "¤" guarantees two parts, but only part 0 is used, padded to four
                ' flags.
                Dim aL As String() = (u & StrDup(1, "¤"c)).Split("¤"c)

                u = aL(0).PadRight(4, "0"c)
                GedcomConverterForm.chkNachnameG.Checked = CBool("1" = u(0))
                GedcomConverterForm.chkNachnameN.Checked = CBool("1" = u(1))
                GedcomConverterForm.chkSZchange.Checked = CBool("1" = u(2))
                GedcomConverterForm.chkEmptyRec.Checked = CBool("1" = u(3))
                Exit Sub

            Case "GedFile"
                ' The path goes both to sDatFile and to the text box. The following calls prepare
                ' the GED data, derive sGedFiNaM, switch to the first tab page and set the file
                ' colour. The "" passed by InitFormGcsd runs the same steps with an empty path.
                GedcomConverterForm.sDatFile = u
                GedcomConverterForm.txtGedDatei.Text = GedcomConverterForm.sDatFile

                ' Anlegen leeres sGedPfad(0,0)
                GedcomConverterForm.Prepare_Ged_Gdz()
                ' Satz initialisieren - siehe Prepare_Ged_Gdz()

                GedcomConverterForm.sGedFiNaM = GedcomConverterForm.GetFiNaM()
                GedcomConverterForm.tabBase.SelectTab(0)  ' switch to first tab page
                GedcomConverterForm.SetGedFileColor(u, "T"c)
                Exit Sub

            ' Keys not listed above fall through here and are ignored, so unknown lines in a file
            ' cause no error.
            Case Else
                ' bei Änderungen und Refresh notwendig
        End Select

    End Sub


    'Sub-Function untranslate - transfer data from Masked-memory (form) to Gcxd-data
    Public Sub TransMaskGcsdData(ByRef Arr As String())
        Dim n As Integer
        ' Runs in two passes. The first counts how many lines the text groups need and sizes Arr.
        ' The second writes the eight key lines and then, for each non-empty group, its header
        ' followed by its entries.
        Dim lfdNumbOfGrp As Integer = 0

        ' get Gcxd-Text-Group-Count
        For n = 0 To GedcomConverterForm.bCntO.Length - 1
            ' A non-empty group needs its entry count plus one line for the header; an empty group
            ' needs no lines at all, not even a header.
            lfdNumbOfGrp += GedcomConverterForm.bCntO(n) + CInt(IIf(GedcomConverterForm.bCntO(n) > 0, 1, 0))
        Next
        ' The three extra groups follow the same rule: entries plus one header line when the count
        ' is above 0.
        lfdNumbOfGrp += GedcomConverterForm.bCntMO + CInt(IIf(GedcomConverterForm.bCntMO > 0, 1, 0))
        lfdNumbOfGrp += GedcomConverterForm._moveTagCount + CInt(IIf(GedcomConverterForm._moveTagCount > 0, 1, 0))
        lfdNumbOfGrp += GedcomConverterForm._exchangeTextCount + CInt(IIf(GedcomConverterForm._exchangeTextCount > 0, 1, 0))

        ' The eight key lines use indices 0 to 7, so ReDim Arr(7 + lfdNumbOfGrp) gives 8 +
        ' lfdNumbOfGrp lines. For example, bCntO(0) = 2 and bCntO(5) = 1 give lfdNumbOfGrp = 5 and
        ' 13 lines: keys at 0–7, a header at 8, entries at 9–10, a header at 11 and an entry at
        ' 12.
        Dim GcsdAbtAnz As Integer = 7

        ' Arr is ByRef, so ReDim replaces the caller's array: MskOld or MskNew receives a new
        ' array on every call.
        ReDim Arr(GcsdAbtAnz + lfdNumbOfGrp)

        ' Index 0 holds two flags, in the order the "BaseOpt" reader expects.
        Arr(GcsdAbtAnz - 7) = "BaseOpt=" & CStr(IIf(GedcomConverterForm.chkInsGcsd.Checked, "1", "0")) & CStr(IIf(GedcomConverterForm.rdbCharsAnsi.Checked, "1", "0"))
        Arr(GcsdAbtAnz - 6) = "GedFile=" & GedcomConverterForm.sDatFile
        ' DateOpt is built as five "¤" parts: three characters, sixteen flags, three flags,
        ' separator and fill, and the year value.
        Arr(GcsdAbtAnz - 5) = "DateOpt=" & IIf(GedcomConverterForm.chkDateStruk.Checked, "1", "0") _
                              & Math.Max(0, GedcomConverterForm.cmbDateForm.SelectedIndex) _
                              & Math.Max(0, GedcomConverterForm.cmbFormDelim.SelectedIndex) & "¤" _
                              & IIf(GedcomConverterForm.chkDateEliFill.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDateExpa.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDateSepa.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDateFill.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDateEliList.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDateList.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDateTextList33.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDateAllBC.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDate999BC.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDateYear_YY.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDateMonD.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDateMonE.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDateVorD.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDateAddYr.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDateRem2.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDatMonD.Checked, "1", "0") _
                              & "¤" _
                              & IIf(GedcomConverterForm.chkNoErrList.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkGermText.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkGermDate.Checked, "1", "0") _
                              & "¤" _
                              & GedcomConverterForm.txtDateSepa.Text.PadRight(1, "/"c) _
                              & GedcomConverterForm.txtDateFill.Text.PadRight(1, "_"c) _
                              & "¤" _
                              & GedcomConverterForm.nudDateYear_YY.Value
        ' StruktOpt121 is built as seven "¤" parts. nudDelPlac.Value is placed between flag 15 and
        ' the last flag of part 3, where the reader expects one character at position 16. Part 6
        ' joins its flag and two texts with ";".
        Arr(GcsdAbtAnz - 4) = "StruktOpt121=" _
                              & IIf(GedcomConverterForm.chkHWC0.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkHWC1.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkIndiFamX.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkEliFamX.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkEliMisRef.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkObjeFile.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkEvFaType.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkEmptyEvFa.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDelIndiMarr.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkName0.Checked, "1", "0") _
                              & "¤" _
                              & IIf(GedcomConverterForm.chkMultiRec.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkMulNote.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkMulSour.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkMulObje.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkMulOthr.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkInsMissFamX.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkOrphanRecs.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkOrphNote.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkOrphSour.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkOrphObje.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkOrphFam.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkOrphFam2.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkOrphRepo.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkOrph_Loc.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkMulRecId.Checked, "1", "0") _
                              & "¤" _
                              & IIf(GedcomConverterForm.chk_Evn2Asso.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkNoteRec.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkSourRec.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkSourRec1.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkSourRec2.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkSourRecNO.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkTrans2Plac.Checked, "1", "0") _
                              & "¤" _
                              & IIf(GedcomConverterForm.chkMulSpace.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkMulFams.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkEmptConx.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkPathFile.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkTrimEnd.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkEmptDate.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDate1Parenth.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDelPlac1.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDateQmDel.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkMulLines.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkEmptEvents.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDelSpiKlaNote.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDelSpiKlaText.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkEmptEvFa.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkMulLineBlocks.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkPathFileInet.Checked, "1", "0") _
                              & GedcomConverterForm.nudDelPlac.Value _
                              & IIf(GedcomConverterForm.chkDelPlacTrailCom.Checked, "1", "0") _
                              & "¤" _
                              & IIf(GedcomConverterForm.chkConc2Vorz.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkInsDummy.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkTag2Uc.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDel_XXXinHead.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkId2Uc.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDate2Uc.Checked, "1", "0") _
                              & "¤" _
                              & IIf(GedcomConverterForm.chkMulMarr2Even.Checked, "1", "0") _
                              & "¤" _
                              & IIf(GedcomConverterForm.chkEliNameText.Checked, "1", "0") _
                              & ";" & GedcomConverterForm.txtEliNameTextA.Text _
                              & ";" & GedcomConverterForm.txtEliNameTextE.Text
        ' SourText1 holds four parts from row 1 of sSourNam. ReplaceLastChar is called with " "
        ' and "~" on each part, so the trimmed read does not lose a trailing space.
        Arr(GcsdAbtAnz - 3) = "SourText1=" & GedcomConverterForm.ReplaceLastChar(GedcomConverterForm.sSourNam(1, 0), " "c, "~"c)
        For n = 1 To 3
            Arr(GcsdAbtAnz - 3) += "¤" & GedcomConverterForm.ReplaceLastChar(GedcomConverterForm.sSourNam(1, n), " "c, "~"c)
        Next
        ' StruktOpt34: part 1 is always the literal "0" and is skipped by the reader.
        Arr(GcsdAbtAnz - 2) = "StruktOpt34=" _
                              & IIf(GedcomConverterForm.chkConx2Cont.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkEven2Note.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkSite2Page.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkConc2Note.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkPhot.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkPict.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkBapm.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkGodp.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkCaus.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkAddrNote2Cont.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkNameNnVn.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkAttr2Note.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkName2Spfx.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkConc2Even.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkName_Spfx.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkEven2Type.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkLatiLong.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkTag2TagY.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkNote2Www.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkAddrResi.Checked, "1", "0") _
                              & "¤" & "0" _
                              & "¤" _
                              & IIf(GedcomConverterForm.chkChr2BirtDate.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkBuri2DeatDate.Checked, "1", "0") _
                              & "¤" _
                              & IIf(GedcomConverterForm.chkModNrTag.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.rdbModNrTag1.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.rdbModNrTag2.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.rdbModNrTag3.Checked, "1", "0") _
                              & "¤" _
                              & IIf(GedcomConverterForm.chkTag2Con.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkLines255.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkEntity2Char.Checked, "1", "0") _
                              & "¤" _
                              & IIf(GedcomConverterForm.chkIndiId2Refn.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkFamId2Refn.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkNoteId2Refn.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkSourId2Refn.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkRepoId2Refn.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkObjeId2Refn.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkRefnCreat.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkRefnDelAll.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkRefnDelId.Checked, "1", "0") _
                              & GedcomConverterForm.cmbRefnCreat.SelectedIndex
        ' TextOpt1: the literal "0" in part 2 fills the position the reader does not use, keeping
        ' chkMoveTag at position 3.
        Arr(GcsdAbtAnz - 1) = "TextOpt1=" _
                              & IIf(GedcomConverterForm.chkDateText.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDateQuay.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkPlac.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkModLine.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkModText.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkName.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkNote.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkModEndLine.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkModTextVon.Checked, "1", "0") _
                              & "¤" _
                              & IIf(GedcomConverterForm.chkDelLine.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDelBlock.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDelMulTag.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDelSubTags.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDelLineEnd.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDelBlockEnd.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDelEvenType.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDelBlockText.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkDelTagBlock.Checked, "1", "0") _
                              & "¤" _
                              & IIf(GedcomConverterForm.chkMoveText.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkXchText.Checked, "1", "0") _
                              & "0" _
                              & IIf(GedcomConverterForm.chkMoveTag.Checked, "1", "0") _
                              & "¤" _
                              & IIf(GedcomConverterForm.chkEliTxtKlam.Checked, "1", "0") _
                              & "¤" _
                              & GedcomConverterForm.txtEliTxtKlam.Text _
                              & "¤" _
                              & IIf(GedcomConverterForm.chkDateTextList32.Checked, "1", "0") _
                              & "¤" _
                              & IIf(GedcomConverterForm.chkMoveTagBlock.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkMoveTagText.Checked, "1", "0") _
                              & IIf(GedcomConverterForm.chkSplitLine.Checked, "1", "0") _
                              & "¤" _
                              & GedcomConverterForm.txtModTextVon.Text

        ' OthOpt1 is the last key line, at index GcsdAbtAnz (7); group lines start right after it.
        Arr(GcsdAbtAnz) = "OthOpt1=" _
                          & IIf(GedcomConverterForm.chkNachnameG.Checked, "1", "0") _
                          & IIf(GedcomConverterForm.chkNachnameN.Checked, "1", "0") _
                          & IIf(GedcomConverterForm.chkSZchange.Checked, "1", "0") _
                          & IIf(GedcomConverterForm.chkEmptyRec.Checked, "1", "0")


        ' Textgruppen 
        ' Zahl der Textgruppen  
        lfdNumbOfGrp = GcsdAbtAnz
        ' The write index starts at GcsdAbtAnz and is increased before each write, so the first
        ' header lands at index 8. Each group below is skipped when its count is 0, matching the
        ' sizing pass, so the last write fills the last slot.
        If GedcomConverterForm.bCntO(0) > 0 Then
            ' nur druck wenn was zu drucken (gleiche Sub muss auch in gcsd-Err sein
            lfdNumbOfGrp += 1
            Arr(lfdNumbOfGrp) = GedcomConverterForm.sTxtGrp(0)

            For n = 0 To GedcomConverterForm.bCntO(0) - 1
                lfdNumbOfGrp += 1
                ' Pair groups are written as "part0¤part1"; Lines2Arr with 1 splits them back into
                ' the same two rows.
                Arr(lfdNumbOfGrp) = (GedcomConverterForm.sConvDO(0, n) & "¤" & GedcomConverterForm.sConvDO(1, n))
                ' Text-Gruppen-Eintrag write

            Next
        End If

        If GedcomConverterForm.bCntO(1) > 0 Then
            ' nur druck wenn was zu drucken (gleiche Sub muss auch in gcsd-Err sein
            lfdNumbOfGrp += 1
            Arr(lfdNumbOfGrp) = GedcomConverterForm.sTxtGrp(1)

            For n = 0 To GedcomConverterForm.bCntO(1) - 1
                lfdNumbOfGrp += 1
                ' The entry count bCntO(1) must not exceed the number of columns in sConvQO; it
                ' comes from the same group as the count stored by ReadGcsdData.
                Arr(lfdNumbOfGrp) = (GedcomConverterForm.sConvQO(0, n) & "¤" & GedcomConverterForm.sConvQO(1, n))
                ' Delete-Einträge write
            Next

        End If


        ' 11.08.10   - Lückenordnung aufgeben
        If GedcomConverterForm.bCntO(2) > 0 Then
            ' nur druck wenn was zu drucken (gleiche Sub muss auch in gcsd-Err sein
            lfdNumbOfGrp += 1
            Arr(lfdNumbOfGrp) = GedcomConverterForm.sTxtGrp(2)

            For n = 0 To GedcomConverterForm.bCntO(2) - 1
                lfdNumbOfGrp += 1
                Arr(lfdNumbOfGrp) = (GedcomConverterForm.sConvPO(0, n) & "¤" & GedcomConverterForm.sConvPO(1, n))
            Next
        End If

        If GedcomConverterForm.bCntO(3) > 0 Then
            ' nur druck wenn was zu drucken (gleiche Sub muss auch in gcsd-Err sein
            lfdNumbOfGrp += 1
            Arr(lfdNumbOfGrp) = GedcomConverterForm.sTxtGrp(3)
            For n = 0 To GedcomConverterForm.bCntO(3) - 1           ' Itemanz nicht '0000'
                lfdNumbOfGrp += 1
                Arr(lfdNumbOfGrp) = (GedcomConverterForm.sConvLO(0, n) & "¤" & GedcomConverterForm.sConvLO(1, n))
            Next
        End If

        If GedcomConverterForm.bCntO(4) > 0 Then
            ' nur druck wenn was zu drucken (gleiche Sub muss auch in gcsd-Err sein
            lfdNumbOfGrp += 1
            Arr(lfdNumbOfGrp) = GedcomConverterForm.sTxtGrp(4)
            For n = 0 To GedcomConverterForm.bCntO(4) - 1
                lfdNumbOfGrp += 1
                ' Group 4 is written with column 0 only, without "¤", matching the Lines2Arr(…, 0)
                ' call that reads it.
                Arr(lfdNumbOfGrp) = (GedcomConverterForm.sConvEO(0, n))
            Next

        End If

        If GedcomConverterForm.bCntO(5) > 0 Then
            ' nur druck wenn was zu drucken (gleiche Sub muss auch in gcsd-Err sein
            lfdNumbOfGrp += 1
            Arr(lfdNumbOfGrp) = GedcomConverterForm.sTxtGrp(5)
            For n = 0 To GedcomConverterForm.bCntO(5) - 1           ' Itemanz nicht '0000'
                lfdNumbOfGrp += 1
                Arr(lfdNumbOfGrp) = (GedcomConverterForm.sConvTO(0, n) & "¤" & GedcomConverterForm.sConvTO(1, n))
            Next
        End If

        ' Lücke diesmal erlaubt und Position zweimal
        If GedcomConverterForm.bCntO(6) > 0 Then
            ' nur druck wenn was zu drucken (gleiche Sub muss auch in gcsd-Err sein

            lfdNumbOfGrp += 1
            Arr(lfdNumbOfGrp) = GedcomConverterForm.sTxtGrp(6)
            For n = 0 To GedcomConverterForm.bCntO(6) - 1
                lfdNumbOfGrp += 1
                ' Group 6 is also single-column; a "¤" inside such a value would still be read
                ' back unchanged because the read limit keeps the whole line as one part.
                Arr(lfdNumbOfGrp) = (GedcomConverterForm.sConvBO(0, n))
            Next
        End If

        If GedcomConverterForm.bCntO(7) > 0 Then
            ' nur druck wenn was zu drucken (gleiche Sub muss auch in gcsd-Err sein
            lfdNumbOfGrp += 1
            Arr(lfdNumbOfGrp) = GedcomConverterForm.sTxtGrp(7)
            For n = 0 To GedcomConverterForm.bCntO(7) - 1           ' Itemanz nicht '0000'
                lfdNumbOfGrp += 1
                Arr(lfdNumbOfGrp) = (GedcomConverterForm.sConvNO(0, n) & "¤" & GedcomConverterForm.sConvNO(1, n))
            Next
        End If

        ' Lücke diesmal erlaubt und Position zweimal
        If GedcomConverterForm.bCntO(8) > 0 Then
            ' nur druck wenn was zu drucken (gleiche Sub muss auch in gcsd-Err sein
            lfdNumbOfGrp += 1
            Arr(lfdNumbOfGrp) = GedcomConverterForm.sTxtGrp(8)
            For n = 0 To GedcomConverterForm.bCntO(8) - 1           ' Itemanz nicht '0000'
                lfdNumbOfGrp += 1
                ' Group 8 is single-column like groups 4 and 6.
                Arr(lfdNumbOfGrp) = (GedcomConverterForm.sConvMtO(0, n))
            Next
        End If

        If GedcomConverterForm.bCntO(9) > 0 Then
            ' nur druck wenn was zu drucken (gleiche Sub muss auch in gcsd-Err sein
            lfdNumbOfGrp += 1
            Arr(lfdNumbOfGrp) = GedcomConverterForm.sTxtGrp(9)
            For n = 0 To GedcomConverterForm.bCntO(9) - 1           ' Itemanz nicht '0000'
                lfdNumbOfGrp += 1
                Arr(lfdNumbOfGrp) = (GedcomConverterForm.sConvTbO(0, n) & "¤" & GedcomConverterForm.sConvTbO(1, n))
            Next

        End If

        If GedcomConverterForm.bCntO(10) > 0 Then
            ' nur druck wenn was zu drucken (gleiche Sub muss auch in gcsd-Err sein
            lfdNumbOfGrp += 1
            Arr(lfdNumbOfGrp) = GedcomConverterForm.sTxtGrp(10)
            For n = 0 To GedcomConverterForm.bCntO(10) - 1           ' Itemanz nicht '0000'
                lfdNumbOfGrp += 1
                Arr(lfdNumbOfGrp) = (GedcomConverterForm.sConvOO(0, n) & "¤" & GedcomConverterForm.sConvOO(1, n))
            Next
        End If

        If GedcomConverterForm.bCntO(11) > 0 Then
            ' nur druck wenn was zu drucken (gleiche Sub muss auch in gcsd-Err sein
            lfdNumbOfGrp += 1
            Arr(lfdNumbOfGrp) = GedcomConverterForm.sTxtGrp(11)
            For n = 0 To GedcomConverterForm.bCntO(11) - 1           ' Itemanz nicht '0000'
                lfdNumbOfGrp += 1
                ' Groups 11, 12, 13, 15 and 17 are likewise written with column 0 only.
                Arr(lfdNumbOfGrp) = (GedcomConverterForm.sConvStO(0, n))
            Next
        End If

        If GedcomConverterForm.bCntO(12) > 0 Then
            ' nur druck wenn was zu drucken (gleiche Sub muss auch in gcsd-Err sein
            lfdNumbOfGrp += 1
            Arr(lfdNumbOfGrp) = GedcomConverterForm.sTxtGrp(12)
            For n = 0 To GedcomConverterForm.bCntO(12) - 1           ' Itemanz nicht '0000'
                lfdNumbOfGrp += 1
                Arr(lfdNumbOfGrp) = (GedcomConverterForm.sConvZeO(0, n))
            Next
        End If

        If GedcomConverterForm.bCntO(13) > 0 Then
            ' nur druck wenn was zu drucken (gleiche Sub muss auch in gcsd-Err sein
            lfdNumbOfGrp += 1
            Arr(lfdNumbOfGrp) = GedcomConverterForm.sTxtGrp(13)
            For n = 0 To GedcomConverterForm.bCntO(13) - 1           ' Itemanz nicht '0000'
                lfdNumbOfGrp += 1
                Arr(lfdNumbOfGrp) = (GedcomConverterForm.sConvBeO(0, n))
            Next
        End If

        If GedcomConverterForm.bCntO(14) > 0 Then
            ' nur druck wenn was zu drucken (gleiche Sub muss auch in gcsd-Err sein
            lfdNumbOfGrp += 1
            Arr(lfdNumbOfGrp) = GedcomConverterForm.sTxtGrp(14)
            For n = 0 To GedcomConverterForm.bCntO(14) - 1           ' Itemanz nicht '0000'
                lfdNumbOfGrp += 1
                Arr(lfdNumbOfGrp) = (GedcomConverterForm.sConvLeO(0, n) & "¤" & GedcomConverterForm.sConvLeO(1, n))
            Next
        End If

        If GedcomConverterForm.bCntO(15) > 0 Then
            ' nur druck wenn was zu drucken (gleiche Sub muss auch in gcsd-Err sein
            lfdNumbOfGrp += 1
            Arr(lfdNumbOfGrp) = GedcomConverterForm.sTxtGrp(15)
            For n = 0 To GedcomConverterForm.bCntO(15) - 1           ' Itemanz nicht '0000'
                lfdNumbOfGrp += 1
                Arr(lfdNumbOfGrp) = (GedcomConverterForm.sConvEtO(0, n))
            Next
        End If

        If GedcomConverterForm.bCntO(16) > 0 Then
            ' nur druck wenn was zu drucken (gleiche Sub muss auch in gcsd-Err sein
            lfdNumbOfGrp += 1
            Arr(lfdNumbOfGrp) = GedcomConverterForm.sTxtGrp(16)
            For n = 0 To GedcomConverterForm.bCntO(16) - 1           ' Itemanz nicht '0000'
                lfdNumbOfGrp += 1
                Arr(lfdNumbOfGrp) = (GedcomConverterForm.sConvBtO(0, n) & "¤" & GedcomConverterForm.sConvBtO(1, n))
            Next
        End If

        If GedcomConverterForm.bCntO(17) > 0 Then
            ' nur druck wenn was zu drucken (gleiche Sub muss auch in gcsd-Err sein
            lfdNumbOfGrp += 1
            Arr(lfdNumbOfGrp) = GedcomConverterForm.sTxtGrp(17)
            For n = 0 To GedcomConverterForm.bCntO(17) - 1           ' Itemanz nicht '0000'
                lfdNumbOfGrp += 1
                Arr(lfdNumbOfGrp) = (GedcomConverterForm.sConvTgO(0, n))
            Next
        End If

        If GedcomConverterForm.bCntO(18) > 0 Then
            ' nur druck wenn was zu drucken (gleiche Sub muss auch in gcsd-Err sein
            lfdNumbOfGrp += 1
            Arr(lfdNumbOfGrp) = GedcomConverterForm.sTxtGrp(18)
            For n = 0 To GedcomConverterForm.bCntO(18) - 1           ' Itemanz nicht '0000'
                lfdNumbOfGrp += 1
                Arr(lfdNumbOfGrp) = (GedcomConverterForm.sConvTmO(0, n) & "¤" & GedcomConverterForm.sConvTmO(1, n))
            Next
        End If

        If GedcomConverterForm.bCntO(19) > 0 Then
            ' nur druck wenn was zu drucken (gleiche Sub muss auch in gcsd-Err sein
            lfdNumbOfGrp += 1
            Arr(lfdNumbOfGrp) = GedcomConverterForm.sTxtGrp(19)
            For n = 0 To GedcomConverterForm.bCntO(19) - 1           ' Itemanz nicht '0000'
                lfdNumbOfGrp += 1
                Arr(lfdNumbOfGrp) = (GedcomConverterForm.sConvTvO(0, n) & "¤" & GedcomConverterForm.sConvTvO(1, n))
            Next
        End If

        If GedcomConverterForm.bCntO(20) > 0 Then
            ' nur druck wenn was zu drucken (gleiche Sub muss auch in gcsd-Err sein
            lfdNumbOfGrp += 1
            Arr(lfdNumbOfGrp) = GedcomConverterForm.sTxtGrp(20)
            For n = 0 To GedcomConverterForm.bCntO(20) - 1           ' Itemanz nicht '0000'
                lfdNumbOfGrp += 1
                Arr(lfdNumbOfGrp) = (GedcomConverterForm.sConvSlO(0, n) & "¤" & GedcomConverterForm.sConvSlO(1, n))
            Next
        End If

        ' The three extra groups come after the standard ones. Their header is the name field
        ' itself, which ReadGcsdData recognises under Case Else.
        If GedcomConverterForm.bCntMO > 0 Then
            ' nur druck wenn was zu drucken (gleiche Sub muss auch in gcsd-Err sein
            lfdNumbOfGrp += 1
            Arr(lfdNumbOfGrp) = GedcomConverterForm.sMoveText
            For n = 0 To GedcomConverterForm.bCntMO - 1
                lfdNumbOfGrp += 1
                Arr(lfdNumbOfGrp) = GedcomConverterForm.sConvMO(0, n) & "¤" & GedcomConverterForm.sConvMO(1, n)
            Next
        End If

        If GedcomConverterForm._moveTagCount > 0 Then
            ' nur druck wenn was zu drucken (gleiche Sub muss auch in gcsd-Err sein
            lfdNumbOfGrp += 1
            Arr(lfdNumbOfGrp) = GedcomConverterForm.sMoveTag
            For n = 0 To GedcomConverterForm._moveTagCount - 1
                lfdNumbOfGrp += 1
                Arr(lfdNumbOfGrp) = GedcomConverterForm.sConvMGO(0, n) & "¤" & GedcomConverterForm.sConvMGO(1, n)
            Next
        End If

        If GedcomConverterForm._exchangeTextCount > 0 Then
            ' nur druck wenn was zu drucken (gleiche Sub muss auch in gcsd-Err sein
            lfdNumbOfGrp += 1
            Arr(lfdNumbOfGrp) = GedcomConverterForm.sXchText
            For n = 0 To GedcomConverterForm._exchangeTextCount - 1
                lfdNumbOfGrp += 1
                ' Exchange entries are written with all four parts, matching Lines2Arr(…, 3) on
                ' reading, so empty parts come back as "".
                Arr(lfdNumbOfGrp) = GedcomConverterForm.sConvXO(0, n) & "¤" & GedcomConverterForm.sConvXO(1, n) & "¤" & GedcomConverterForm.sConvXO(2, n) & "¤" & GedcomConverterForm.sConvXO(3, n)
            Next
        End If

    End Sub
#End Region
#End Region

End Class

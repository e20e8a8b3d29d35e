''' <summary>
''' Loads the user-interface language from a UTF-8 text file and applies it to the running program.
''' GetLngData reads the file line by line and recognises bracketed section headers. Entries under
''' message headers go with a target array to GedVal.Base.LngTxtBuild; caption entries go to
''' LngFrmTextBuild, and tooltip entries go to LngToolTipBuild. The two private builders split each
''' key=text line and write the text into controls of the GedVal form and, for one key, into two
''' other forms. After the read loop, GetLngData copies several of the new captions and message
''' entries into GedVal.sDatFcDesc, so that step depends on both builders having run first.
''' GetLngData must run after GedVal's controls exist, because every branch writes to them.
''' </summary>
Public Class SpracheEin
    Private arrFrm() As String

    ''' <summary>
    ''' Everything it produces lands on GedVal as side effects: resized and filled message arrays,
    ''' control captions and tooltips, and the sDatFcDesc descriptions. Nothing is returned. If the
    ''' language file is missing, the whole application stops here.
    ''' </summary>
    Public Sub GetLngData()
        ' Daten aus Sprachdatei in Array einlesen und auf Feld zuordnen
        Dim srSr As IO.StreamReader
        ' Assigned only when the file exists. The other branch ends the program, so sFi is always
        ' set by the time the reader is created.
        Dim sFi As String
        Dim sLine As String = ""
        ' Used first as the full file path, then reused for the German half of the error text.
        Dim sMsg As String
        ' Holds the English half of the error text, then is reused in the loop for the size text
        ' found between parentheses in a section header.
        Dim sDummy As String

        ' Holds the position of "(" in a header. Inside a section it is reused for the position of
        ' an inline "%//" note.
        Dim iStart As Integer
        ' Number of characters between "(" and ")". It is negative or zero when the parentheses
        ' are missing, out of order or empty.
        Dim iLengh As Integer
        ' Current section code: 0 means no section or an unrecognised one (lines are ignored), 1
        ' is MessagesV, 2 is FormDataV, 3 is FormTextV, 4 is FormToolTipV and 5 is BaseMessages.
        ' It starts at 0, so entries before the first known header are skipped.
        Dim nbr As Short = 0

        ' Sprachdatei wählen
        sMsg = GedVal.sLngDir & GedVal.sGedLng(0)
        ' File.Exists also returns False when the path is invalid or not accessible, and that case
        ' takes the same error branch.
        If IO.File.Exists(sMsg) Then                    ' Programm starten
            sFi = sMsg
        Else
            ' The German text names sLngDir as the folder to copy the file into.
            sMsg = "Keine Sprachdatei im Verzeichnis """ & GedVal.sLngDir & """ gefunden !    " & vbNewLine &
                    "Datei """ & GedVal.sGedLng(0) & """ in das Verzeichnis kopieren, danach Programm neu starten.    "
            ' The English text is built separately and appended after two blank lines. It names
            ' the lng subfolder of sAppDir.
            sDummy = vbNewLine & vbNewLine &
                    "Language file not found in folder """ & GedVal.sAppDir & "\lng"" !" & vbNewLine &
                    "Copy file """ & GedVal.sGedLng(0) & """ into folder and restart program."
            ' Both languages appear in one box because localized messages come from the very file
            ' that could not be found. The End statement that follows stops the whole application
            ' immediately; forms are not closed normally.
            MessageBox.Show(sMsg & sDummy, "Sprachdatei Fehler / Language File Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If

        ' Daten aus Sprache-Datei in Array einlesen
        srSr = New IO.StreamReader(sFi, System.Text.Encoding.UTF8)
        ' The reader decodes as UTF-8, so umlauts in captions survive. A byte order mark at the
        ' start of the file is also honoured by StreamReader. Try/Finally guarantees Close even
        ' if, for example, CInt fails on a header size like "(3a)"; the exception still propagates
        ' to the caller.
        Try
        ' Priming read. ReadLine returns Nothing at end of file, which ends the While loop.
        sLine = srSr.ReadLine
        While Not sLine Is Nothing
            ' Three kinds of line are skipped entirely: lines starting with "//", lines starting
            ' with a space, and empty lines. An indented entry is therefore silently ignored
            ' rather than read.
            If Not sLine.StartsWith("//") AndAlso
               Not sLine.StartsWith(" ") AndAlso
               sLine.Length > 0 Then   ' ignore Kommentarzeile
                ' Any line that begins with "[" is taken as a header, even in the middle of a
                ' section. That line is never passed to a builder.
                If sLine.StartsWith("[") Then   ' Beginn neuer Abschnitt
                    ' Example: in "[MessagesV](300)" the "(" is at index 11 and ")" is at 15. That
                    ' gives iLengh = 15 - 11 - 1 = 3 and Substring(12, 3) = "300".
                    iStart = sLine.IndexOf("(")
                    iLengh = sLine.IndexOf(")") - iStart - 1
                    ' The fallback "200" is used when there is no "(" (iStart is -1), when ")" is
                    ' missing or comes before "(" (iLengh is negative), or when the parentheses
                    ' are empty (iLengh is 0).
                    If iStart > 0 AndAlso iLengh > 0 Then   ' Größe Array
                        sDummy = sLine.Substring(iStart + 1, iLengh)
                    Else
                        sDummy = "200"
                    End If
                    ' StartsWith lets a size or other text follow the bracket. ReDim without
                    ' Preserve creates a fresh array with upper bound N (elements 0 to N) and
                    ' discards earlier contents, so a repeated header for the same section wipes
                    ' the entries read before it. CInt throws on non-numeric size text.
                    If sLine.StartsWith("[MessagesV]") Then ' Messages verbose einlesen
                        nbr = 1
                        ' A size of 300 gives lMs indexes 0 to 300. The description block after
                        ' the loop reads lMs up to index 141, so this section needs an upper bound
                        ' of at least 141.
                        ReDim GedVal.lMs(CInt(sDummy))
                    ElseIf sLine.StartsWith("[FormDataV]") Then   ' Beginn neuer Abschnitt FormData
                        nbr = 2
                        ReDim GedVal.lFd(CInt(sDummy))
                    ElseIf sLine.StartsWith("[FormTextV]") Then   ' Beginn neuer Abschnitt FormText
                        nbr = 3
                    ElseIf sLine.StartsWith("[FormToolTipV]") Then   ' Beginn neuer Abschnitt FormToolTip
                        nbr = 4
                    ElseIf sLine.StartsWith("[BaseMessages]") Then  ' Beginn neuer Abschnitt Base Messages
                        nbr = 5
                        ReDim GedVal.lMb(CInt(sDummy))
                    Else
                        nbr = 0
                    End If
                ElseIf nbr > 0 Then
                    ' "%//" starts an inline note. Everything from it onward is cut and trailing
                    ' whitespace is trimmed. A plain "//" inside a value is kept.
                    iStart = sLine.IndexOf("%//")
                    If iStart > -1 Then
                        sLine = sLine.Substring(0, iStart).TrimEnd
                    End If
                    ' The %b replacement happens after TrimEnd, so a forced space survives at the
                    ' end of a value. Example: "key=Name:%b %// note" is cut to "key=Name:%b " and
                    ' trimmed to "key=Name:%b", which becomes "key=Name: ".
                    sLine = sLine.Replace("%b", " ")    ' Space erzwingen
                    ' Becomes the HTML entity &nbsp;, so it is meant for texts that end up in
                    ' HTML. On a control caption the six characters would show literally.
                    sLine = sLine.Replace("%s", "&nbsp;")    ' space 
                    ' %n becomes CR LF, so one file line can produce a multi-line message or
                    ' caption.
                    sLine = sLine.Replace("%n", vbNewLine)  ' neue Zeile 
                    ' Sections 1, 2 and 5 hand the processed line and their target array to
                    ' LngTxtBuild. Sections 3 and 4 go to the private builders below. nbr is never
                    ' above 5, so every processed line reaches exactly one branch.
                    Select Case nbr
                        Case 1  ' Messages
                            GedVal.Base.LngTxtBuild(sLine, GedVal.lMs)
                        Case 2  ' Form-Daten
                            GedVal.Base.LngTxtBuild(sLine, GedVal.lFd)
                        Case 3  ' Textfelder
                            LngFrmTextBuild(sLine)
                        Case 4  ' Toolips
                            LngToolTipBuild(sLine)
                        Case 5  ' Base Messages
                            GedVal.Base.LngTxtBuild(sLine, GedVal.lMb)
                    End Select
                End If
            End If
            ' Reads the next line. Both skipped and processed lines advance through this single
            ' read at the bottom of the loop.
            sLine = srSr.ReadLine
        End While
        Finally
            ' Runs on both normal completion and exceptions, so the file handle is released before
            ' the description block runs or an error leaves the method.
            srSr.Close()
        End Try


        ' Datumsbeschreibung in Checkbutton vorbesetzen
        GedVal.sDatFcDesc(0) = GedVal.lblDateBiBiM1.Text
        ' The description block must come after the read loop, because the label and checkbox
        ' texts it copies were just set by LngFrmTextBuild. A caption missing from the file leaves
        ' the designer text, and that text is copied unchanged. Entries 0 and 1 receive identical
        ' text, because the single key lblDateBiBiM sets both source labels. sDatFcDesc needs an
        ' upper bound of at least 32.
        GedVal.sDatFcDesc(1) = GedVal.lblDateBiBiM2.Text
        GedVal.sDatFcDesc(2) = GedVal.lblDateBiBiF.Text
        GedVal.sDatFcDesc(3) = GedVal.lblDateMaBi.Text
        GedVal.sDatFcDesc(4) = GedVal.lblDateDeBi.Text
        GedVal.sDatFcDesc(5) = GedVal.lblAgeAsso.Text

        ' Entries 6 to 20 mix label captions and checkbox captions. Only the index decides which
        ' description is which, so the index order is fixed by this list.
        GedVal.sDatFcDesc(6) = GedVal.lblDateBiBiSJ.Text
        GedVal.sDatFcDesc(7) = GedVal.lblDateBiDeF.Text
        GedVal.sDatFcDesc(8) = GedVal.lblDateBiBiS.Text
        GedVal.sDatFcDesc(9) = GedVal.lblDateDeBu.Text
        GedVal.sDatFcDesc(10) = GedVal.lblDateBiCh.Text
        GedVal.sDatFcDesc(11) = GedVal.chkDateBiDeM.Text
        GedVal.sDatFcDesc(12) = GedVal.lblDateBiMaP.Text
        GedVal.sDatFcDesc(13) = GedVal.chkDateBiDe.Text
        GedVal.sDatFcDesc(14) = GedVal.chkDateChDe.Text
        GedVal.sDatFcDesc(15) = GedVal.chkDateChBi.Text
        GedVal.sDatFcDesc(16) = GedVal.chkDateEvBi.Text
        GedVal.sDatFcDesc(17) = GedVal.chkDateEvDe.Text
        GedVal.sDatFcDesc(18) = GedVal.chkDateMaDe.Text
        GedVal.sDatFcDesc(19) = GedVal.chkDateBiMa.Text
        GedVal.sDatFcDesc(20) = GedVal.chkDateDiMa.Text

        ' Entries 21 and 22 come from the MessagesV array rather than from controls. This code
        ' runs outside the Try, so an lMs array that is too small raises IndexOutOfRangeException
        ' after the reader is already closed.
        GedVal.sDatFcDesc(21) = GedVal.lMs(138)   ' Warnung: Altersberechnung nicht möglich !
        ' The message text carries HTML entities such as &nbsp; and &gt;, which matches the %s
        ' replacement. These descriptions are therefore HTML text, not plain captions.
        GedVal.sDatFcDesc(22) = GedVal.lMs(139)   ' &nbsp;&nbsp;- Daten unPlausibel ? (z.B. Geburtsdatum &gt; Sterbedatum)

        GedVal.sDatFcDesc(23) = GedVal.chkDateBuDe.Text
        ' Entry 24 is taken directly from message 128, without combining it with anything.
        GedVal.sDatFcDesc(24) = GedVal.lMs(128)    ' Nicht näher bestimmte Zeitangabe
        ' Entries 25 to 28 all start with message 141 and append InsDat applied to template
        ' message 130. They differ only in the marker code passed as the second argument: "*~",
        ' "+=", "oo" or "o-o". The other three arguments are always empty strings.
        GedVal.sDatFcDesc(25) = GedVal.lMs(141) & GedVal.Base.InsDat(GedVal.lMs(130), "*~", "", "", "")  ' ungefähr %1
        GedVal.sDatFcDesc(26) = GedVal.lMs(141) & GedVal.Base.InsDat(GedVal.lMs(130), "+=", "", "", "")  ' nicht vor %1
        GedVal.sDatFcDesc(27) = GedVal.lMs(141) & GedVal.Base.InsDat(GedVal.lMs(130), "oo", "", "", "")  ' zwischen %1 und %2
        GedVal.sDatFcDesc(28) = GedVal.lMs(141) & GedVal.Base.InsDat(GedVal.lMs(130), "o-o", "", "", "")  ' zwischen %1 bis %2
        ' Entries 29 and 30 hold the same chkDateYear caption, and that caption already ends with
        ' GedVal.thisYear appended during caption loading. Entries 31 and 32 likewise duplicate
        ' the chkDateYearYY caption.
        GedVal.sDatFcDesc(29) = GedVal.chkDateYear.Text   ' verwendete Jahreszahlen chkDateYear
        GedVal.sDatFcDesc(30) = GedVal.chkDateYear.Text
        GedVal.sDatFcDesc(31) = GedVal.chkDateYearYY.Text ' nur Jahre vierstellig chkDateYearYY
        GedVal.sDatFcDesc(32) = GedVal.chkDateYearYY.Text


    End Sub

    ''' <summary>
    ''' Called once for each entry line of the FormTextV section, after inline notes are stripped
    ''' and placeholders are replaced. File keys do not always match control names; for example,
    ''' grpGedFile sets grpGedDatei and butValid sets cmdValid. Search by the file key when changing
    ''' an entry. Renaming a key means changing both the language file and the Case label.
    ''' </summary>
    Private Sub LngFrmTextBuild(s As String)
        ' Forms-Texte einlesen
        Dim sFnam As String = ""
        Dim sFTxt As String = ""

        ' Created fresh on every call with two default entries. Whatever String2Arr leaves in it
        ' is what arrTodoDarst and arrFam use.
        Dim sSpec() As String = {"Kölner Phonetik", "Soundex"}

        ' Guards against a line that became empty during preprocessing. Example: the line "%//
        ' note" passes the skip checks in GetLngData but is cut to an empty string.
        If s.Length > 0 Then
            ' The code relies on SplitNameText to put the part before "=" into sFnam and the rest
            ' into sFTxt. Only sFnam decides which control is updated.
            GedVal.Base.SplitNameText(sFnam, sFTxt, s, "="c)
            ' A line with an empty key sets nothing and produces no warning, even in the
            ' development environment.
            If sFnam <> "" Then
                ' The first matching Case wins, so a duplicated Case label further down would
                ' never be reached.
                Select Case sFnam
                    '-------------------- GedVal - Application -----------------
                    Case "frmName"
                        GedVal.Text = sFTxt
                        GedVal.PgmName = sFTxt
                        '-------------------- Forms Labels ----
                    Case "grpGedFile"
                        GedVal.grpGedDatei.Text = sFTxt
                    Case "butValid"
                        GedVal.cmdValid.Text = sFTxt
                    Case "butCancel"
                        GedVal.cmdCancel.Text = sFTxt
                    ' One key sets the close-button caption on three forms: GedVal, the form held
                    ' in GedVal.MshowRec, and the default instance of FrmShowFc.
                    Case "butClose"
                        GedVal.cmdSchliessen.Text = sFTxt
                        GedVal.MshowRec.cmdClose.Text = sFTxt
                        FrmShowFc.cmdClose.Text = sFTxt
                    ' This key is accepted but changes nothing. Its presence in the file therefore
                    ' raises no development warning.
                    Case "butReturn"
                    Case "butDelLog"
                        GedVal.cmdDelLog.Text = sFTxt
                    Case "tabBaseOption"
                        GedVal.tabOptBase.Text = sFTxt

                    Case "cmdDelDef"
                        GedVal.cmdDelDef.Text = sFTxt

                    Case "grpCheck"
                        GedVal.grpCheck.Text = sFTxt

                    Case "chkDate"
                        GedVal.chkDate.Text = sFTxt

                    Case "chkOthOption"
                        GedVal.chkOthOption.Text = sFTxt
                    Case "grpReadOption"
                        GedVal.grpReadOption.Text = sFTxt

                    Case "lblEliSpChar"
                        GedVal.lblEliSpChar.Text = sFTxt
                    ' Here the file key and the control name differ in their middle letters, so
                    ' key chkEli_Fn sets chkEli_Vn and key chkEli_Ln sets chkEli_Nn.
                    Case "chkEli_Fn"
                        GedVal.chkEli_Vn.Text = sFTxt
                    Case "chkEli_Ln"
                        GedVal.chkEli_Nn.Text = sFTxt
                    Case "chkEli_On"
                        GedVal.chkEli_On.Text = sFTxt

                    Case "lblVnMod"
                        GedVal.lblVnMod.Text = sFTxt
                    Case "chkVnRepRom"
                        GedVal.chkVnRepRom.Text = sFTxt
                    Case "chkVnDelNbr"
                        GedVal.chkVnDelNbr.Text = sFTxt
                    Case "lblOptPlac"
                        GedVal.lblOptPlac.Text = sFTxt
                    Case "grpSkipName"
                        GedVal.grpSkipName.Text = sFTxt
                    Case "lblSkipName1"
                        GedVal.lblSkipName1.Text = sFTxt
                    Case "lblSkipName2"
                        GedVal.lblSkipName2.Text = sFTxt

                    Case "grpIdOpt"
                        GedVal.grpIdOpt.Text = sFTxt
                    Case "chkIdOpt"
                        GedVal.chkIdOpt.Text = sFTxt
                    Case "lblIdOpt"
                        GedVal.lblIdOpt.Text = sFTxt

                    Case "grpOutOption"
                        GedVal.grpOutOption.Text = sFTxt
                    Case "chkChangeDate"
                        GedVal.chkChangeDate.Text = sFTxt
                    Case "lblChangeDate"
                        GedVal.lblChangeDate.Text = sFTxt
                    Case "chkLogBirtOut"
                        GedVal.chkLogBirtOut.Text = sFTxt
                    Case "lblListOut"
                        GedVal.lblListOut.Text = sFTxt

                        '===== GVSD data file
                    Case "grpGvsdFile"
                        GedVal.grpGvsdDatei.Text = sFTxt
                    Case "tabFile"
                        GedVal.tabFile.Text = sFTxt
                    Case "grpFileKey"
                        GedVal.grpFileKey.Text = sFTxt
                    Case "rdbFileKey1"
                        GedVal.rdbFileKey1.Text = sFTxt
                    Case "rdbFileKey2"
                        GedVal.rdbFileKey2.Text = sFTxt
                        '===== No-Data file
                    Case "grpNoDatFile"
                        GedVal.grpNoDatDatei.Text = sFTxt
                    Case "lblFileExpl"
                        GedVal.lblFileExpl.Text = sFTxt
                    Case "lblDelList"
                        GedVal.lblDelList.Text = sFTxt
                    Case "cmdDelData"
                        GedVal.cmdDelData.Text = sFTxt
                    Case "cmdDelRec"
                        GedVal.cmdDelRec.Text = sFTxt
                    Case "cmdDelFc"
                        GedVal.cmdDelFc.Text = sFTxt

                    Case "tabOptDate"
                        GedVal.tabOptDate.Text = sFTxt
                    Case "tabDateStd"
                        GedVal.tabDateStd.Text = sFTxt
                    ' The key lblGenRmrk3 sets the control lblGenRmrk13; the names differ by one
                    ' digit.
                    Case "lblGenRmrk3"
                        GedVal.lblGenRmrk13.Text = sFTxt
                    Case "grpDateDef"
                        GedVal.grpDateDef.Text = sFTxt
                    Case "lblDateRmrk"
                        GedVal.lblDateRmrk.Text = sFTxt

                    Case "lblDateMaBi"
                        GedVal.lblDateMaBi.Text = sFTxt
                    Case "lblDateDeBi"
                        GedVal.lblDateDeBi.Text = sFTxt
                    ' One key fills two labels. GetLngData later copies both of them into
                    ' sDatFcDesc entries 0 and 1.
                    Case "lblDateBiBiM"
                        GedVal.lblDateBiBiM1.Text = sFTxt
                        GedVal.lblDateBiBiM2.Text = sFTxt
                    Case "lblDateBiMaP"
                        GedVal.lblDateBiMaP.Text = sFTxt
                    Case "lblDateBiBiF"
                        GedVal.lblDateBiBiF.Text = sFTxt
                    Case "lblDateBiDeF"
                        GedVal.lblDateBiDeF.Text = sFTxt
                    Case "lblDateBiBiS"
                        GedVal.lblDateBiBiS.Text = sFTxt
                    Case "lblDateBiBiSJ"
                        GedVal.lblDateBiBiSJ.Text = sFTxt
                    Case "lblDateBiCh"
                        GedVal.lblDateBiCh.Text = sFTxt
                    Case "lblDateDeBu"
                        GedVal.lblDateDeBu.Text = sFTxt

                    Case "lblSkipMoTa"
                        GedVal.lblSkipMoTa.Text = sFTxt
                    Case "chkSkipMoTa"
                        GedVal.chkSkipMoTa.Text = sFTxt
                    Case "chkSkipBefY"
                        GedVal.chkSkipBefY.Text = sFTxt
                    Case "chkSkipVorsatz"
                        GedVal.chkSkipVorsatz.Text = sFTxt
                    Case "chkDateDiMa"
                        GedVal.chkDateDiMa.Text = sFTxt
                    ' GedVal.thisYear is appended with no separator, so the file text must carry
                    ' its own trailing space (for example "%b") if one is wanted between the text
                    ' and the value.
                    Case "chkDateYear"
                        GedVal.chkDateYear.Text = sFTxt & GedVal.thisYear
                    Case "chkDateYearYY"
                        GedVal.chkDateYearYY.Text = sFTxt
                    Case "chkDateBiDeM"
                        GedVal.chkDateBiDeM.Text = sFTxt
                    Case "chkDateMaDe"
                        GedVal.chkDateMaDe.Text = sFTxt
                    Case "chkDateBiMa"
                        GedVal.chkDateBiMa.Text = sFTxt
                    Case "chkDateBiDe"
                        GedVal.chkDateBiDe.Text = sFTxt
                    Case "chkDateChDe"
                        GedVal.chkDateChDe.Text = sFTxt
                    Case "chkDateChBi"
                        GedVal.chkDateChBi.Text = sFTxt
                    Case "chkDateBuDe"
                        GedVal.chkDateBuDe.Text = sFTxt

                    Case "tabDateRange"
                        GedVal.tabDateRange.Text = sFTxt
                    Case "grpDateRange"
                        GedVal.grpDateRange.Text = sFTxt
                    Case "lblDateList"
                        GedVal.lblDateList.Text = sFTxt
                    Case "chkDateListTxt"
                        GedVal.chkDateListTxt.Text = sFTxt
                    Case "chkDateListBC"
                        GedVal.chkDateListBC.Text = sFTxt
                    Case "chkDateListNG"
                        GedVal.chkDateListNG.Text = sFTxt

                    Case "chkSkipDateErr"
                        GedVal.chkSkipDateErr.Text = sFTxt
                    Case "chkLZvGrp"
                        GedVal.chkLZvGrp.Text = sFTxt
                    Case "lblDateForm"
                        GedVal.lblDateForm.Text = sFTxt
                    Case "lblDateFrom"
                        GedVal.lblDateFrom.Text = sFTxt
                    Case "lblDateTo"
                        GedVal.lblDateTo.Text = sFTxt
                    Case "chkDateBirtFT"
                        GedVal.chkDateBirtFT.Text = sFTxt
                    Case "chkDateChrFT"
                        GedVal.chkDateChrFT.Text = sFTxt
                    Case "chkDateDeatFT"
                        GedVal.chkDateDeatFT.Text = sFTxt
                    Case "chkDateBuriFT"
                        GedVal.chkDateBuriFT.Text = sFTxt

                    Case "lblDateRela"
                        GedVal.lblDateRela.Text = sFTxt
                    Case "rdbDateAnd"
                        GedVal.rdbDateAnd.Text = sFTxt
                    Case "rdbDateOr"
                        GedVal.rdbDateOr.Text = sFTxt

                    Case "grpMissDates"
                        GedVal.grpMissDates.Text = sFTxt
                    Case "lblMissDates1"
                        GedVal.lblMissDates1.Text = sFTxt
                    Case "grpMissDatesI"
                        GedVal.grpMissDatesI.Text = sFTxt
                    Case "chkMissDatesBC1"
                        GedVal.chkMissDatesBC1.Text = sFTxt
                    Case "chkMissDatesBC2"
                        GedVal.chkMissDatesBC2.Text = sFTxt
                    Case "chkMissDatesDB1"
                        GedVal.chkMissDatesDB1.Text = sFTxt
                    Case "chkMissDatesDB2"
                        GedVal.chkMissDatesDB2.Text = sFTxt
                    Case "chkMissDatesDB11"
                        GedVal.chkMissDatesDB11.Text = sFTxt
                    Case "chkMissDatesBCDB"
                        GedVal.chkMissDatesBCDB.Text = sFTxt
                    Case "lblMissDatesDB"
                        GedVal.lblMissDatesDB.Text = sFTxt
                    Case "chkMissDatesTag"
                        GedVal.chkMissDatesTag.Text = sFTxt
                    Case "grpMissDatesF"
                        GedVal.grpMissDatesF.Text = sFTxt
                    Case "chkMissDatesM"
                        GedVal.chkMissDatesM.Text = sFTxt
                    Case "chkMissDatesD"
                        GedVal.chkMissDatesD.Text = sFTxt
                    Case "chkMissDatesSurn"
                        GedVal.chkMissDatesSurn.Text = sFTxt
                    Case "lblMissDatesSurn"
                        GedVal.lblMissDatesSurn.Text = sFTxt
                    Case "tabDateSpec"
                        GedVal.tabDateSpec.Text = sFTxt
                    Case "grpDateDeat"
                        GedVal.grpDateDeat.Text = sFTxt

                    Case "chkDateEvBi"
                        GedVal.chkDateEvBi.Text = sFTxt
                    Case "chkDateEvDe"
                        GedVal.chkDateEvDe.Text = sFTxt
                    Case "lblAgeAsso"
                        GedVal.lblAgeAsso.Text = sFTxt
                    Case "lblAgeAssoLiv"
                        GedVal.lblAgeAssoLiv.Text = sFTxt
                    Case "chkAgeAssoDat"
                        GedVal.chkAgeAssoDat.Text = sFTxt
                    Case "grpDateSkip"
                        GedVal.grpDateSkip.Text = sFTxt
                    ' One text produces two numbered labels. Example: the text "Skip" gives
                    ' "Skip-1:" and "Skip-2:".
                    Case "lblDateSkip"
                        GedVal.lblDateSkip1.Text = sFTxt & "-1:"
                        GedVal.lblDateSkip2.Text = sFTxt & "-2:"

                    Case "grpRelaSkip"
                        GedVal.grpRelaSkip.Text = sFTxt


                    Case "grpDateMarr"
                        GedVal.grpDateMarr.Text = sFTxt
                    Case "chkDateMarr"
                        GedVal.chkDateMarr.Text = sFTxt
                    Case "grpTagDateMarr"
                        GedVal.grpTagDateMarr.Text = sFTxt
                    Case "grpTypDateMarr"
                        GedVal.grpTypDateMarr.Text = sFTxt
                    ' Each lblDateMarr key sets the matching label in both the tag group and the
                    ' type group.
                    Case "lblDateMarr1"
                        GedVal.lblTagDateMarr1.Text = sFTxt
                        GedVal.lblTypDateMarr1.Text = sFTxt
                    Case "lblDateMarr2"
                        GedVal.lblTagDateMarr2.Text = sFTxt
                        GedVal.lblTypDateMarr2.Text = sFTxt

                    Case "grpTagNameExp"
                        GedVal.grpTagNameExp.Text = sFTxt
                    Case "lblDateTags"
                        GedVal.lblDateTags.Text = sFTxt
                    Case "lblDateTagsExp"
                        GedVal.lblDateTagsExp.Text = sFTxt

                    Case "tabDateTodo"
                        GedVal.tabDateTodo.Text = sFTxt
                    Case "grpDateTodo"
                        GedVal.grpDateTodo.Text = sFTxt
                    Case "chkAddTodoStd1"
                        GedVal.chkAddTodoStd1.Text = sFTxt
                    Case "chkAddTodoStd2"
                        GedVal.chkAddTodoStd2.Text = sFTxt
                    Case "chkAddTodoSpec"
                        GedVal.chkAddTodoSpec.Text = sFTxt
                    Case "lblAddTodo"
                        GedVal.lblAddTodo.Text = sFTxt
                    Case "grpGedNeu"
                        GedVal.grpGedNeu.Text = sFTxt
                    Case "chkDelTodo"
                        GedVal.chkDelTodo.Text = sFTxt
                    Case "chkAutoSaveTodo"
                        GedVal.chkAutoSaveTodo.Text = sFTxt
                    Case "lblTodoDarst"
                        GedVal.lblTodoDarst.Text = sFTxt
                    ' The parsed list replaces the combo box contents: Items.Clear also drops any
                    ' current selection, and AddRange then adds the items from sSpec in their
                    ' array order.
                    Case "arrTodoDarst"
                        GedVal.Base.String2Arr(sFTxt, sSpec, True)
                        GedVal.cmbTodoDarst.Items.Clear()
                        GedVal.cmbTodoDarst.Items.AddRange(sSpec)
                    Case "cmdSaveFile"
                        GedVal.cmdSaveFile.Text = sFTxt

                        '-------------------- Other Options --------------
                    Case "tabOptSonst"
                        GedVal.tabOptSonst.Text = sFTxt
                    Case "tabOthGeneral"
                        GedVal.tabOthGeneral.Text = sFTxt
                    Case "tabOthTagCheck"
                        GedVal.tabOthTagCheck.Text = sFTxt

                    Case "grpWarn1"
                        GedVal.grpWarn1.Text = sFTxt
                    Case "chkSex"
                        GedVal.chkSex.Text = sFTxt
                    Case "chkSameSex"
                        GedVal.chkSameSex.Text = sFTxt
                    Case "grpWarn3"
                        GedVal.grpWarn3.Text = sFTxt
                    Case "chkFilePath"
                        GedVal.chkFilePath.Text = sFTxt
                    Case "chkSurNamMis"
                        GedVal.chkSurNamMis.Text = sFTxt
                    Case "chkSurNam1Ch"
                        GedVal.chkSurNam1Ch.Text = sFTxt
                    Case "chkGivNamMis"
                        GedVal.chkGivNamMis.Text = sFTxt
                    Case "chkGivNam1Ch"
                        GedVal.chkGivNam1Ch.Text = sFTxt
                    Case "chkNamQm"
                        GedVal.chkNamQm.Text = sFTxt
                    Case "lblDupOptAus"
                        GedVal.lblOptAus.Text = sFTxt
                    Case "chkBirtOut"
                        GedVal.chkBirtOut.Text = sFTxt
                    Case "chkDeatOut"
                        GedVal.chkDeatOut.Text = sFTxt
                    Case "chkPlacOut"
                        GedVal.chkPlacOut.Text = sFTxt
                    Case "chkOutAddData"
                        GedVal.chkOutAddData.Text = sFTxt

                        '-------------------- Results --------------
                    Case "tabResult"
                        GedVal.tabResult.Text = sFTxt

                        '-------------------- Dates --------------
                    Case "tabDate"
                        GedVal.tabDate.Text = sFTxt

                    Case "grpWarn2"
                        GedVal.grpWarn2.Text = sFTxt
                    Case "chkSurNamCapit"
                        GedVal.chkSurNamCapit.Text = sFTxt
                    Case "chkSurNamMF"
                        GedVal.chkSurNamMF.Text = sFTxt
                    Case "chkNamInit"
                        GedVal.chkNamInit.Text = sFTxt
                    Case "chkNamMisBlk"
                        GedVal.chkNamMisBlk.Text = sFTxt
                    Case "chkNamSpecChar"
                        GedVal.chkNamSpecChar.Text = sFTxt
                    Case "lblNamSpecChar"
                        GedVal.lblNamSpecChar.Text = sFTxt
                    Case "chkNamText"
                        GedVal.chkNamText.Text = sFTxt

                        '-------------------- leer / doppelt Einträge --------------
                    Case "grpMultiRec"
                        GedVal.grpMultiRec.Text = sFTxt
                    Case "chkEmptyRec"
                        GedVal.chkEmptyRec.Text = sFTxt
                    Case "lblMultiRec"
                        GedVal.lblMultiRec.Text = sFTxt
                    Case "chkOtherRec"
                        GedVal.chkOthrRec.Text = sFTxt
                    Case "rdbAny"
                        GedVal.rdbAny.Text = sFTxt

                    Case "grpWarnMult"
                        GedVal.grpWarnMult.Text = sFTxt
                    Case "chkMultName"
                        GedVal.chkMultName.Text = sFTxt
                    Case "chkMultBCDB"
                        GedVal.chkMultBCDB.Text = sFTxt
                    Case "chkMultMD"
                        GedVal.chkMultMD.Text = sFTxt
                    Case "chkMultEF"
                        GedVal.chkMultEF.Text = sFTxt
                    Case "lblMultEfSkip"
                        GedVal.lblMultEfSkip.Text = sFTxt
                    Case "chkMultTag1"
                        GedVal.chkMultTag1.Text = sFTxt
                    Case "chkMultFamc"
                        GedVal.chkMultFamc.Text = sFTxt
                    Case "chkMultOth"
                        GedVal.chkMultOth.Text = sFTxt
                    Case "lblMultOthSkip"
                        GedVal.lblMultOthSkip.Text = sFTxt
                    Case "rdbMult"
                        GedVal.rdbMult.Text = sFTxt

                    Case "grpWarnMiss"
                        GedVal.grpWarnMiss.Text = sFTxt
                    Case "chkMissFamsc"
                        GedVal.chkMissFamSC.Text = sFTxt
                    Case "chkMissHW"
                        GedVal.chkMissHW.Text = sFTxt
                    Case "chkMissHWC"
                        GedVal.chkMissHWC.Text = sFTxt
                    Case "chkHWC1"
                        GedVal.chkHWC1.Text = sFTxt
                    Case "chkHW1C"
                        GedVal.chkHW1C.Text = sFTxt

                    Case "chkMissSex"
                        GedVal.chkMissSex.Text = sFTxt
                    Case "chkMissTextIF"
                        GedVal.chkMissTextIF.Text = sFTxt
                    Case "chkInvTextIF"
                        GedVal.chkInvTextIF.Text = sFTxt

                        '-------------------- Spec warning --------------
                    Case "grpWarnSpec"
                        GedVal.grpWarnSpec.Text = sFTxt
                    Case "chkResn"
                        GedVal.chkResn.Text = sFTxt
                    Case "chkVoid"
                        GedVal.chkVoid.Text = sFTxt
                    Case "chkSexU"
                        GedVal.chkSexU.Text = sFTxt

                        '-------------------- Fehlen / doppelt Daten --------------
                    Case "grpFehlRef"
                        GedVal.grpFehlRef.Text = sFTxt
                    Case "chkMultiRec"
                        GedVal.chkMultiRec.Text = sFTxt
                    Case "chkMissType"
                        GedVal.chkMissType.Text = sFTxt
                    Case "chkMissSubTag"
                        GedVal.chkMissSubTag.Text = sFTxt
                    Case "chkRefError"
                        GedVal.chkRefError.Text = sFTxt
                    Case "chkMissRec"
                        GedVal.chkMissRec.Text = sFTxt
                    Case "chkMissLink"
                        GedVal.chkMissLink.Text = sFTxt
                    Case "chkMissCS2HWC"
                        GedVal.chkMissCS2HWC.Text = sFTxt

                        '-------------------- Menu Font -> Sex-Color ---
                    Case "lblFont"
                        GedVal.lblFontDate.Text = sFTxt

                    ' Each of these keys sets both the Da and the DaB button of a pair. In the
                    ' tooltip section only the Da button of each pair gets a tooltip.
                    Case "cmdFams"
                        GedVal.cmdFamsDa.Text = sFTxt
                        GedVal.cmdFamsDaB.Text = sFTxt
                    Case "cmdFamc"
                        GedVal.cmdFamcDa.Text = sFTxt
                        GedVal.cmdFamcDaB.Text = sFTxt
                    Case "cmdHW"
                        GedVal.cmdHWDa.Text = sFTxt
                        GedVal.cmdHWDaB.Text = sFTxt
                    Case "cmdChil"
                        GedVal.cmdChilDa.Text = sFTxt
                        GedVal.cmdChilDaB.Text = sFTxt

                    ' The parsed array is handed to GedVal.Arr2ArrList along with ";" as the
                    ' separator, and that method fills the parallel lists aFamTag and aFamTagNam.
                    Case "arrFam"   ' Array-Daten
                        GedVal.Base.String2Arr(sFTxt, sSpec, True)
                        GedVal.Arr2ArrList(sSpec, GedVal.aFamTag, GedVal.aFamTagNam, ";"c)


                    ' Unknown keys are reported only when GedVal.boDevEnv is set. Otherwise a
                    ' misspelled key is ignored, and the control keeps its designer text.
                    Case Else
                        If GedVal.boDevEnv Then
                            MessageBox.Show("Forms-Wert / Value """ & sFnam & """ nicht gefunden / not found", "Fehler in Sprachdatei / Error in Language File",
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                End Select

            End If
        End If
    End Sub

    ''' <summary>
    ''' Called once for each entry line of the FormToolTipV section, after the same preprocessing as
    ''' captions. Tooltips are registered on one of two ToolTip components, chosen per control.
    ''' SetToolTip replaces any earlier text for that control on the same component, so a repeated
    ''' key keeps the last value. Registering a control on the other component would leave its old
    ''' text on the first one.
    ''' </summary>
    Private Sub LngToolTipBuild(s As String)
        ' Tooltip-Text einlesen
        Dim sFnam As String = ""
        Dim sFTxt As String = ""

        ' Same guard as in LngFrmTextBuild: a line reduced to nothing by stripping a "%//" note is
        ' skipped here.
        If s.Length > 0 Then
            ' The same key/text split as for captions, using "=" as the separator.
            GedVal.Base.SplitNameText(sFnam, sFTxt, s, "="c)
            ' Lines with an empty key are ignored without any warning.
            If sFnam <> "" Then
                Select Case sFnam
                    '-------------------- GedVal - Base -----------------
                    Case "cmdHelp" ' Hilfe als Tooptip
                        GedVal.ToolTip1.SetToolTip(GedVal.cmdHilfe, sFTxt)
                    Case "cmdHome" ' Home als Tooptip
                        GedVal.ToolTip1.SetToolTip(GedVal.cmdHome, sFTxt)
                    Case "cmdInitGvsd" ' GVSD-Default als Tooptip
                        GedVal.ToolTip1.SetToolTip(GedVal.cmdInitGvsd, sFTxt)
                    ' Unlike the caption key of the same name, this sets a tooltip only on
                    ' GedVal's own close button, not on the other two forms.
                    Case "butClose" ' Schließen als Tooptip
                        GedVal.ToolTip1.SetToolTip(GedVal.cmdSchliessen, sFTxt)
                    Case "butValid" ' Validate 
                        GedVal.ToolTip1.SetToolTip(GedVal.cmdValid, sFTxt)
                    Case "butCancel" ' Return 
                        GedVal.ToolTip1.SetToolTip(GedVal.cmdCancel, sFTxt)

                    Case "grpGedFile" ' GedcomDatei als Tooptip
                        GedVal.ToolTip1.SetToolTip(GedVal.grpGedDatei, sFTxt)
                    Case "cmdEditHead" ' Head-Date Edit als Tooptip
                        GedVal.ToolTip1.SetToolTip(GedVal.cmdEditHead, sFTxt)

                    Case "butEditGed" ' Edit Ged-Date als Tooptip
                        GedVal.ToolTip1.SetToolTip(GedVal.cmdEditGed, sFTxt)
                    Case "butEditLog"
                        GedVal.ToolTip1.SetToolTip(GedVal.cmdEditLog, sFTxt)
                    Case "butDelLog" ' delete Err.Msg.File als Tooptip
                        GedVal.ToolTip1.SetToolTip(GedVal.cmdDelLog, sFTxt)

                    Case "cmdEditDef" ' edit Default folder als Tooptip
                        GedVal.ToolTip1.SetToolTip(GedVal.cmdEditDef, sFTxt)
                    Case "cmdDelDef" ' Delete Default folder als Tooptip
                        GedVal.ToolTip1.SetToolTip(GedVal.cmdDelDef, sFTxt)

                    ' From this point on, the code switches between ToolTip1 and ToolTip2
                    ' depending on the control.
                    Case "lblEliSpChar" ' Eliminate special Char als Tooptip
                        GedVal.ToolTip2.SetToolTip(GedVal.lblEliSpChar, sFTxt)
                    Case "chkVnRepRom" ' Roman numbers
                        GedVal.ToolTip1.SetToolTip(GedVal.chkVnRepRom, sFTxt)
                    Case "chkVnDelNbr" ' Marked numbers
                        GedVal.ToolTip2.SetToolTip(GedVal.chkVnDelNbr, sFTxt)

                    Case "lblOptPlac" ' Modify Placename + Orts+GemName
                        GedVal.ToolTip1.SetToolTip(GedVal.lblOptPlac, sFTxt)
                    Case "grpSkipName" ' Skip Placename to remove
                        GedVal.ToolTip2.SetToolTip(GedVal.grpSkipName, sFTxt)
                    Case "butAddSkip" ' Add List of names to skip
                        GedVal.ToolTip1.SetToolTip(GedVal.cmdAddSkipName, sFTxt)
                    Case "butDelAllSkip"
                        GedVal.ToolTip1.SetToolTip(GedVal.cmdDelAllSkipName, sFTxt)
                    Case "butDelSelSkip" ' Delete selected skipped name
                        GedVal.ToolTip1.SetToolTip(GedVal.cmdDelSelSkipName, sFTxt)

                    Case "grpIdOpt" ' Treat Identical as same
                        GedVal.ToolTip2.SetToolTip(GedVal.grpIdOpt, sFTxt)
                    Case "chkIdOpt"
                        GedVal.ToolTip2.SetToolTip(GedVal.chkIdOpt, sFTxt)
                    Case "txtIdOpt"
                        GedVal.ToolTip2.SetToolTip(GedVal.txtIdOpt, sFTxt)

                    Case "chkChangeDate" ' update Change date
                        GedVal.ToolTip2.SetToolTip(GedVal.chkChangeDate, sFTxt)
                    ' One text is registered on two text boxes: txtChangeDate and txtMultOthSkip.
                    Case "txtChangeDate" ' Change date
                        GedVal.ToolTip2.SetToolTip(GedVal.txtChangeDate, sFTxt)
                        GedVal.ToolTip2.SetToolTip(GedVal.txtMultOthSkip, sFTxt)

                    Case "chkLogBirtOut"
                        GedVal.ToolTip2.SetToolTip(GedVal.chkLogBirtOut, sFTxt)

                    Case "pnlOptOut" ' applay option changes
                        GedVal.ToolTip2.SetToolTip(GedVal.pnlOptOut, sFTxt)

                    Case "rdbFileKey1" ' use Firstname.Lastname + date as key
                        GedVal.ToolTip2.SetToolTip(GedVal.rdbFileKey1, sFTxt)
                    Case "rdbFileKey2"
                        GedVal.ToolTip2.SetToolTip(GedVal.rdbFileKey2, sFTxt)


                    Case "grpGvsdFile" ' GVSD data file
                        GedVal.ToolTip1.SetToolTip(GedVal.grpGvsdDatei, sFTxt)
                    Case "cmdClearFile" ' clear file data
                        GedVal.ToolTip1.SetToolTip(GedVal.cmdClearNoDat, sFTxt)

                    Case "cmdDelData" ' delete data of one record
                        GedVal.ToolTip2.SetToolTip(GedVal.cmdDelData, sFTxt)
                    Case "cmdDelRec" ' delete one GVSD record
                        GedVal.ToolTip2.SetToolTip(GedVal.cmdDelRec, sFTxt)
                    Case "cmdDelFc" ' delete one or more records
                        GedVal.ToolTip2.SetToolTip(GedVal.cmdDelFc, sFTxt)
                    Case "nudDelFc" ' delete one or more records
                        GedVal.ToolTip2.SetToolTip(GedVal.nudDelFC, sFTxt)
                    Case "cmdInitFile" ' Initialize file data
                        GedVal.ToolTip1.SetToolTip(GedVal.cmdInitNoDat, sFTxt)
                    Case "grpNoDatFile" ' NoData file
                        GedVal.ToolTip2.SetToolTip(GedVal.grpNoDatDatei, sFTxt)
                    Case "cmdNoDat" ' Show NoDat file
                        GedVal.ToolTip2.SetToolTip(GedVal.cmdNoDat, sFTxt)
                    Case "cmdExplFc" ' Explain file contain
                        GedVal.ToolTip2.SetToolTip(GedVal.cmdExplFc, sFTxt)
                    Case "cmdNoDatShow" ' Show NoDat file
                        GedVal.ToolTip2.SetToolTip(GedVal.cmdNoDatShow, sFTxt)

                    ' One key gives the same tooltip to five on/off buttons.
                    Case "cmdOnOffV"
                        GedVal.ToolTip1.SetToolTip(GedVal.cmdDatDefOnOf, sFTxt)
                        GedVal.ToolTip1.SetToolTip(GedVal.cmdOpt2rOnOf, sFTxt)
                        GedVal.ToolTip1.SetToolTip(GedVal.cmdOpt2wOnOf, sFTxt)
                        GedVal.ToolTip1.SetToolTip(GedVal.cmdOpt2mtOnOf, sFTxt)
                        GedVal.ToolTip1.SetToolTip(GedVal.cmdOpt2ftOnOf, sFTxt)

                        '-------------------- Date date formats --------------
                    Case "chkDateBiBiS" ' Datumsformat Geburt zu Scheidung
                        GedVal.ToolTip2.SetToolTip(GedVal.chkDateBiBiS, sFTxt)
                    Case "chkDateBiBiSJ" ' Datumsformat Geburt zu Scheidung (Jahre)
                        GedVal.ToolTip2.SetToolTip(GedVal.chkDateBiBiSJ, sFTxt)

                    Case "chkSkipMoTa" ' Datumangaben wie 'früher, später, dann' auslassen
                        GedVal.ToolTip2.SetToolTip(GedVal.chkSkipMoTa, sFTxt)
                    Case "chkSkipBefY" ' gebrochene Jahre 1700-1799 ausschließen
                        GedVal.ToolTip2.SetToolTip(GedVal.chkSkipBefY, sFTxt)
                    Case "chkSkipVorsatz" ' Datumangaben Vorsatzangaben auslassen
                        GedVal.ToolTip2.SetToolTip(GedVal.chkSkipVorsatz, sFTxt)


                    Case "grpDateRange" ' Grenzen des Datumberreichs
                        GedVal.ToolTip2.SetToolTip(GedVal.grpDateRange, sFTxt)
                    Case "chkDateListTxt" ' Text in Datumsfeld aufnehmen
                        GedVal.ToolTip2.SetToolTip(GedVal.chkDateListTxt, sFTxt)
                    Case "chkDateListBC" ' v. Chr. in Datumsfeld aufnehmen
                        GedVal.ToolTip2.SetToolTip(GedVal.chkDateListBC, sFTxt)
                    Case "chkDateListNG" ' Nordische Gestalten aufnehmen
                        GedVal.ToolTip2.SetToolTip(GedVal.chkDateListNG, sFTxt)

                    Case "chkSkipDateErr" ' Datumangaben auf Fehler überprüfen
                        GedVal.ToolTip2.SetToolTip(GedVal.chkSkipDateErr, sFTxt)
                    Case "chkLZvGrp" ' Satus: Durch führende "0" sortieren
                        GedVal.ToolTip2.SetToolTip(GedVal.chkLZvGrp, sFTxt)
                    ' The key txtDateForm sets tooltips on both txtDateFrom and txtDateTo.
                    Case "txtDateForm" ' Formblatt-Name
                        GedVal.ToolTip2.SetToolTip(GedVal.txtDateFrom, sFTxt)
                        GedVal.ToolTip2.SetToolTip(GedVal.txtDateTo, sFTxt)

                    Case "lblDateRela" ' Relationen von Datumangaben
                        GedVal.ToolTip1.SetToolTip(GedVal.lblDateRela, sFTxt)
                    Case "rdbDateAnd" ' relationen durch und verknünpfen sT
                        GedVal.ToolTip1.SetToolTip(GedVal.rdbDateAnd, sFTxt)
                    Case "rdbDateOr" ' relationen durch oder verknünpfen sT
                        GedVal.ToolTip1.SetToolTip(GedVal.rdbDateOr, sFTxt)

                    ' Each key here also covers the matching DB checkbox, so chkMissDatesDB1 and
                    ' chkMissDatesDB2 have no keys of their own.
                    Case "chkMissDatesBC1" ' fehlende Geburt- Vordatum prüfen
                        GedVal.ToolTip2.SetToolTip(GedVal.chkMissDatesBC1, sFTxt)
                        GedVal.ToolTip2.SetToolTip(GedVal.chkMissDatesDB1, sFTxt)
                    Case "chkMissDatesBC2" ' fehlende Geburt- Nachdatum prüfen
                        GedVal.ToolTip2.SetToolTip(GedVal.chkMissDatesBC2, sFTxt)
                        GedVal.ToolTip2.SetToolTip(GedVal.chkMissDatesDB2, sFTxt)

                    Case "chkMissDatesDB11" ' fehlende Geburt- Vordatum prüfen
                        GedVal.ToolTip2.SetToolTip(GedVal.chkMissDatesDB11, sFTxt)
                    Case "chkMissDatesBCDB" ' fehlende Geburt, aber Sterbe-Datum prüfen
                        GedVal.ToolTip2.SetToolTip(GedVal.chkMissDatesBCDB, sFTxt)
                    Case "chkMissDatesTag" ' fehlende Datum Kennzeichen
                        GedVal.ToolTip2.SetToolTip(GedVal.chkMissDatesTag, sFTxt)
                    Case "chkMissDatesSurn" ' Formulare Datumsfelder auslassen
                        GedVal.ToolTip2.SetToolTip(GedVal.chkMissDatesSurn, sFTxt)


                    Case "grpDateSkip" ' Formulare Datumsfelder auslassen
                        GedVal.ToolTip2.SetToolTip(GedVal.grpDateSkip, sFTxt)

                    Case "grpRelaSkip" ' Datumrelation auslassen
                        GedVal.ToolTip2.SetToolTip(GedVal.grpRelaSkip, sFTxt)

                    Case "lblAgeAsso"
                        GedVal.ToolTip2.SetToolTip(GedVal.lblAgeAsso, sFTxt)
                    Case "lblAgeAssoLiv"
                        GedVal.ToolTip2.SetToolTip(GedVal.lblAgeAssoLiv, sFTxt)
                    Case "chkAgeAssoDat"
                        GedVal.ToolTip2.SetToolTip(GedVal.chkAgeAssoDat, sFTxt)


                    ' One text is applied to both date-skip text boxes.
                    Case "txtDateSkip" ' Datumswerte
                        GedVal.ToolTip2.SetToolTip(GedVal.txtDateSkip1, sFTxt)
                        GedVal.ToolTip2.SetToolTip(GedVal.txtDateSkip2, sFTxt)
                    Case "txtTagDateMarrBef" ' tag-vorsatz vor Text-Datum
                        GedVal.ToolTip2.SetToolTip(GedVal.txtTagDateMarrBef, sFTxt)
                    Case "txtTagDateMarrAft" ' tag-vorsatz nach Text-Datum
                        GedVal.ToolTip2.SetToolTip(GedVal.txtTagDateMarrAft, sFTxt)
                    Case "txtTypDateMarrBef" ' typ-vorsatz vor Text-Datum
                        GedVal.ToolTip2.SetToolTip(GedVal.txtTypDateMarrBef, sFTxt)
                    Case "txtTypDateMarrAft" ' typ-vorsatz nach Text-Datum
                        GedVal.ToolTip2.SetToolTip(GedVal.txtTypDateMarrAft, sFTxt)
                    Case "cmdDateMarr" ' reset date marr values
                        GedVal.ToolTip2.SetToolTip(GedVal.cmdDateMarr, sFTxt)

                    Case "cmbTodoDarst" ' Todo-Format den gewählten Wert
                        GedVal.ToolTip2.SetToolTip(GedVal.cmbTodoDarst, sFTxt)

                        '-------------------- Warnings --------------
                        ' --- base
                    Case "chkSex" ' Sex
                        GedVal.ToolTip1.SetToolTip(GedVal.chkSex, sFTxt)
                    Case "chkSameSex" ' click to set to all records
                        GedVal.ToolTip1.SetToolTip(GedVal.chkSameSex, sFTxt)
                    Case "chkFilePath" ' Path-Error
                        GedVal.ToolTip1.SetToolTip(GedVal.chkFilePath, sFTxt)
                    Case "chkNamSpecChar" ' special characters in Surname
                        GedVal.ToolTip1.SetToolTip(GedVal.chkNamSpecChar, sFTxt)
                    Case "txtNamSpecChar" ' Special characters in surname
                        GedVal.ToolTip1.SetToolTip(GedVal.txtNamSpecChar, sFTxt)
                    Case "chkNamText" ' Text in Names
                        GedVal.ToolTip1.SetToolTip(GedVal.chkNamText, sFTxt)
                    Case "txtNamText" ' Textin the Name
                        GedVal.ToolTip1.SetToolTip(GedVal.txtNamText, sFTxt)

                        '-------------------- leer / doppelt Einträge --------------
                    Case "chkEmptyRec" '  Ignoriere leere Sätze
                        GedVal.ToolTip1.SetToolTip(GedVal.chkEmptyRec, sFTxt)
                    Case "chkOtherRec" '  Möglicher Fehler bei führender Null
                        GedVal.ToolTip1.SetToolTip(GedVal.chkOthrRec, sFTxt)
                    Case "rdbMult" ' Genau gleiches Eintrag LZ / Geb.-oder Rel.-datum
                        GedVal.ToolTip1.SetToolTip(GedVal.rdbMult, sFTxt)
                    Case "rdbAny" '  Gleiches Eintrag LZ / Geb.-oder Rel.-datum
                        GedVal.ToolTip1.SetToolTip(GedVal.rdbAny, sFTxt)
                    Case "grpWarnMult"
                        GedVal.ToolTip2.SetToolTip(GedVal.grpWarnMult, sFTxt)
                    Case "chkMultFamc" '  Mehrere Eltern in Kind-Familie
                        GedVal.ToolTip2.SetToolTip(GedVal.chkMultFamc, sFTxt)
                    Case "chkMultEF" '  Kind in mehrere Eltern-Familie 
                        GedVal.ToolTip2.SetToolTip(GedVal.chkMultEF, sFTxt)
                    Case "chkMultTag1" '  Mehrmals Familie mit gleichem Tag
                        GedVal.ToolTip2.SetToolTip(GedVal.chkMultTag1, sFTxt)
                    Case "chkMultOth" '  Mehrmals anderer Tag in Familie
                        GedVal.ToolTip2.SetToolTip(GedVal.chkMultOth, sFTxt)

                        '---------- Fehlende Werte -------
                    Case "grpWarnMiss"
                        GedVal.ToolTip2.SetToolTip(GedVal.grpWarnMiss, sFTxt)
                    Case "chkMissFamsc" '  SC in falscher Familie
                        GedVal.ToolTip2.SetToolTip(GedVal.chkMissFamSC, sFTxt)
                    Case "chkMissHW" '  Heirat ohne Trauzeuge 
                        GedVal.ToolTip2.SetToolTip(GedVal.chkMissHW, sFTxt)
                    Case "chkMissHWC" '  Heirat ohne 2 Trauzeuge
                        GedVal.ToolTip2.SetToolTip(GedVal.chkMissHWC, sFTxt)
                    Case "chkHWC1" '  Heirat ohne  Trauzeuge 2
                        GedVal.ToolTip2.SetToolTip(GedVal.chkHWC1, sFTxt)
                    Case "chkHW1C" '  Heirat ohne  Trauzeuge 1
                        GedVal.ToolTip2.SetToolTip(GedVal.chkHW1C, sFTxt)

                        '---------- Fehler in Text-Daten -------
                    Case "chkMissTextIF" '  Text-Date formating error
                        GedVal.ToolTip2.SetToolTip(GedVal.chkMissTextIF, sFTxt)
                    Case "chkInvTextIF" '  Text-Datum Formel Error-
                        GedVal.ToolTip2.SetToolTip(GedVal.chkInvTextIF, sFTxt)

                    Case "chkResn"
                        GedVal.ToolTip2.SetToolTip(GedVal.chkResn, sFTxt)
                    Case "chkVoid" ' Keine Datuminformation
                        GedVal.ToolTip1.SetToolTip(GedVal.chkVoid, sFTxt)

                    Case "chkMultiRec" ' Mehrere gleiche Sätze
                        GedVal.ToolTip2.SetToolTip(GedVal.chkMultiRec, sFTxt)
                    Case "chkMissType" ' Fehlende Satz-Typen geordert
                        GedVal.ToolTip2.SetToolTip(GedVal.chkMissType, sFTxt)
                    Case "chkMissSubTag" ' Fehlende Sub-Tags zum Satztyp
                        GedVal.ToolTip2.SetToolTip(GedVal.chkMissSubTag, sFTxt)
                    Case "chkRefError" ' Fehlerhafte Referenz
                        GedVal.ToolTip2.SetToolTip(GedVal.chkRefError, sFTxt)
                    Case "chkMissRec" ' Fehlende Sätze der Links
                        GedVal.ToolTip2.SetToolTip(GedVal.chkMissRec, sFTxt)
                    Case "chkMissLink" ' fehlende Link-Verweise
                        GedVal.ToolTip2.SetToolTip(GedVal.chkMissLink, sFTxt)
                    Case "chkMissCS2HWC" ' keine Trauzeugen in Familie 
                        GedVal.ToolTip2.SetToolTip(GedVal.chkMissCS2HWC, sFTxt)
                        '--------------------- Menu Font -> Sex-Color ---
                    Case "cmdFams"
                        GedVal.ToolTip2.SetToolTip(GedVal.cmdFamsDa, sFTxt)
                    Case "cmdFamc"
                        GedVal.ToolTip2.SetToolTip(GedVal.cmdFamcDa, sFTxt)
                    Case "cmdHW"
                        GedVal.ToolTip2.SetToolTip(GedVal.cmdHWDa, sFTxt)
                    Case "cmdChil"
                        GedVal.ToolTip1.SetToolTip(GedVal.cmdChilDa, sFTxt)

                    ' The keys txtTarget and cmdTarget set the controls txtZielDat and
                    ' cmdZielDate.
                    Case "txtTarget"
                        GedVal.ToolTip1.SetToolTip(GedVal.txtZielDat, sFTxt)
                    Case "cmdTarget"
                        GedVal.ToolTip1.SetToolTip(GedVal.cmdZielDate, sFTxt)
                    Case "cmdCopyDat"
                        GedVal.ToolTip1.SetToolTip(GedVal.cmdCopyDat, sFTxt)
                    Case "cmdCopyAllDat"
                        GedVal.ToolTip1.SetToolTip(GedVal.cmdCopyAllDat, sFTxt)
                    Case "cmdBrowseDat"
                        GedVal.ToolTip1.SetToolTip(GedVal.cmdBrowseDat, sFTxt)
                    ' As with captions, an unknown tooltip key is reported only when
                    ' GedVal.boDevEnv is set; otherwise it is silently ignored.
                    Case Else
                        If GedVal.boDevEnv Then
                            MessageBox.Show("ToolTip-Wert / Value """ & sFnam & """ nicht gefunden / not found", "Fehler in Sprachdatei / Error in Language File",
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                End Select

            End If
        End If

    End Sub
End Class

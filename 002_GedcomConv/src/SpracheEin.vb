' Loads the program's language file and spreads its texts over the program: message arrays,
' captions on the main form and on FrmTextDef, and tooltips. GetLngData reads the file as UTF-8
' line by line. Bracketed section headers choose the target and size the Messages, FieldLabels and
' lMb arrays. Inline comments are stripped and the %b, %s and %n codes are expanded before each
' remaining line goes to the handler of the current section: array sections go to
' Base.LngTxtBuild, while the form-text and tooltip sections go to LngFrmTextBuild and
' LngToolTipBuild, which split a line at "=" and look up the key in a fixed Select Case. A section
' header must come before its entries, because the arrays are only allocated when the header is
' read, and the field arrFrm is scratch space shared by the two keys that fill combo boxes.
Imports System.IO

Public Class SpracheEin

    ''' <summary>
    ''' Scratch array for the combo-box keys "arrDateForm" and "arrTxtDatGrp". Base.String2Arr
    ''' refills it for each of them, so whichever of those keys comes later in the file leaves its
    ''' values here. The combo boxes do not depend on it afterwards, because Items.AddRange copies
    ''' the elements into the combo box's own item collection.
    ''' </summary>
    Private arrFrm() As String

    ''' <summary>
    ''' Reads the language file and distributes its texts. It takes no arguments and returns
    ''' nothing, and works only through fields of GedcomConverterForm, FrmTextDef and this class. A
    ''' missing file ends the program. Other failures inside the read loop raise an exception that
    ''' leaves this method after the reader has been closed, and the arrays stay filled only up to
    ''' the failing line. Examples are a header size that is not a number, or a FieldLabels section
    ''' too small for index 18.
    ''' </summary>
    Public Sub GetLngData()

        'Array mit Sprachtexten füllen

        Dim objSr As StreamReader
        Dim sDateiName As String
        Dim sFile2open As String
        Dim sMessage As String
        Dim sMsgText As String
        Dim sCurLine As String
        ' Position of the first "(" in a header line. Together with iIndEnd it delimits the array
        ' size written between the parentheses.
        Dim iIndStr As Integer
        ' Length of the size text, worked out from the position of the first ")" relative to
        ' iIndStr. It is negative or zero when the parentheses are missing or empty.
        Dim iIndEnd As Integer
        Dim sSection As String
        ' Current section. 0 means lines are ignored, and 1 to 5 select Messages, FieldLabels,
        ' form texts, tooltips and lMb. It starts at 0, so entry lines before the first recognised
        ' header are dropped.
        Dim lpBlock As Short = 0
        ' Position of the "%//" inline comment marker within an entry line, or -1 when the line
        ' has none.
        Dim nrPoint As Integer

        ' Directory and file name are joined by plain concatenation, so sLngDir must already end
        ' with a path separator for the path to be right. Only the first element of sGedLng is
        ' used to pick the file.
        sFile2open = GedcomConverterForm.sLngDir & GedcomConverterForm.sGedLng(0)

        ' File.Exists also returns False when the path is invalid or cannot be accessed, so those
        ' cases land in the same error branch as a file that is really absent.
        If File.Exists(sFile2open) = True Then
            sDateiName = sFile2open
        Else
            ' Bilingual text. The German part quotes the directory and file name with Chr(34)
            ' characters, and the English part follows in the next variable after two blank lines,
            ' so both appear in one message box.
            sMessage = "Keine Sprachdatei im Verzeichnis " & Chr(34) & GedcomConverterForm.sLngDir & Chr(34) & " gefunden !" _
                    & "    " & vbNewLine & "Datei " & Chr(34) & GedcomConverterForm.sGedLng(0) & Chr(34) & " in das Verzeichnis kopieren, danach Programm neu starten.    "
            sMsgText = vbNewLine & vbNewLine & "Language file not found in folder " _
                    & Chr(34) & GedcomConverterForm.sAppDir & "\lng" & Chr(34) _
                    & " !" & vbNewLine & "Copy file " & Chr(34) & GedcomConverterForm.sGedLng(0) & Chr(34) & " into folder and restart program."
            ' After the message box is closed, End stops the whole program at once and control
            ' never returns to the caller. This is why sDateiName is always set when the reader is
            ' created below.
            MessageBox.Show(sMessage & sMsgText, "Sprachdatei Fehler / Language File Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End ' End Application
        End If

        ' The reader is created before the Try block, so a failure to open the file propagates
        ' directly and there is no reader to close. An example is a file that is locked or removed
        ' after the existence check. The encoding is given explicitly, so the texts are read as
        ' UTF-8 rather than with the system's ANSI code page.
        objSr = New StreamReader(sDateiName, System.Text.Encoding.UTF8)
        Try
        ' The first line is read before the loop and every later line at the loop's end. ReadLine
        ' returns Nothing at end of file, which ends the loop. An empty file leaves every array
        ' and control as it was before the call.
        sCurLine = objSr.ReadLine()

        ' The loop has no other exit. A section switch never stops reading, so all sections of the
        ' file are processed in the order they appear.
        Do Until sCurLine Is Nothing
            ' Comment lines starting with "//", empty lines and any line beginning with a space
            ' are skipped completely. A value that has to start with a space must write it as %b.
            ' Only a space counts here: a line that begins with a tab is processed like any other
            ' line.
            If Not sCurLine.StartsWith("//") AndAlso Not sCurLine.StartsWith(" ") AndAlso sCurLine.Length <> 0 Then
                ' A line starting with "[" is always treated as a header, even in the middle of a
                ' section. It switches the current section and is never passed on as text.
                If sCurLine.StartsWith("[") Then
                    'Abschnitt (eckige Klammer aufgefunden) -> Block
                    'Abschnitt = Steuerstring
                    iIndStr = sCurLine.IndexOf("(")     '() nach Blockarray-Dimension
                    ' Length of the text between the first "(" and the first ")". Example: in
                    ' "[MessagesCX](350)" the "(" is at 12 and the ")" at 16. The length is 16 -
                    ' 12 - 1 = 3, and the size text becomes "350".
                    iIndEnd = sCurLine.IndexOf(")") - iIndStr - 1
                    ' Without "(", the start is -1. Without ")", or with ")" before "(", the
                    ' length is negative, and "()" gives a length of 0. All of these fall back to
                    ' the default size. Both parentheses are searched in the whole line, not only
                    ' right after the closing bracket.
                    If iIndStr > 0 AndAlso iIndEnd > 0 Then
                        ' The substring covers only the characters between the parentheses, so
                        ' anything after ")" on the header line has no effect on the size.
                        sSection = sCurLine.Substring(iIndStr + 1, iIndEnd)
                    Else
                        ' Default size used when a header gives none. It matters only for the
                        ' three sections that allocate an array.
                        sSection = "200"  'mindest 200 Werte
                    End If

                    'Sprachtexte einlesen als Array -> Messages, FieldLabels, lMb

                    If sCurLine.StartsWith("[MessagesCX]") Then
                        ' Headers are matched by their start, so a size in parentheses may follow
                        ' the closing bracket. A header with any other name falls through to
                        ' section 0.
                        lpBlock = 1
                        ' ReDim without Preserve throws away entries from an earlier Messages
                        ' section, so a repeated header starts the array afresh. The size is an
                        ' upper bound: "350" gives 351 slots, indices 0 to 350. A size text that
                        ' CInt cannot convert, such as "abc", throws here and ends the load.
                        ReDim GedcomConverterForm.Messages(CInt(sSection))
                    ElseIf sCurLine.StartsWith("[FormDataCX]") Then
                        lpBlock = 2
                        ' FieldLabels needs at least index 18, because each entry of this section
                        ' reads FieldLabels(4), (5) and (18) right after it is stored. A smaller
                        ' size throws on the first entry.
                        ReDim GedcomConverterForm.FieldLabels(CInt(sSection))
                    ElseIf sCurLine.StartsWith("[FormTextCX]") Then
                        ' Form texts and tooltips go straight to controls. These two headers
                        ' therefore allocate nothing, and any size written in them is ignored.
                        lpBlock = 3
                    ElseIf sCurLine.StartsWith("[FormToolTipCX]") Then
                        lpBlock = 4
                    ElseIf sCurLine.StartsWith("[BaseMessages]") Then
                        lpBlock = 5
                        ' Same sizing rules as Messages: ReDim discards earlier contents, and the
                        ' size text is the upper bound of the new array.
                        ReDim GedcomConverterForm.lMb(CInt(sSection))
                    Else
                        ' An unknown header turns off processing until the next recognised header.
                        ' Its entry lines are read and dropped without any message.
                        lpBlock = 0
                    End If
                ElseIf lpBlock > 0 Then
                    'Text in Abschnitt auswerten

                    nrPoint = sCurLine.IndexOf("%//")

                    ' Cuts the inline comment and the spaces before it. Example: "Datei:%b   %//
                    ' Hinweis" becomes "Datei:%b", and after the replacement below it becomes
                    ' "Datei: ". TrimEnd runs before %b is expanded, so a trailing space written
                    ' as %b survives. Without a "%//" marker nothing is trimmed, and trailing
                    ' spaces stay in the text. A line holding only such a comment becomes empty
                    ' and is still passed on.
                    If nrPoint > -1 Then sCurLine = sCurLine.Substring(0, nrPoint).TrimEnd

                    ' %b is the only way to keep a space that the leading-space filter or the
                    ' TrimEnd above would otherwise remove.
                    sCurLine = sCurLine.Replace("%b", " ")
                    ' "%s" becomes the literal text "&nbsp;", not a character.
                    sCurLine = sCurLine.Replace("%s", "&nbsp;")
                    ' %n becomes vbNewLine, the two-character CR LF sequence, so one file line can
                    ' hold a text of several lines. All three replacements apply to the whole
                    ' line, including the key part of form-text and tooltip entries, before any
                    ' splitting happens.
                    sCurLine = sCurLine.Replace("%n", vbNewLine)

                    'Sprachtexte einlesen als Array -> Messages, FieldLabels, lMb

                    Select Case lpBlock
                        ' lpBlock is never 0 here, because the ElseIf above only lets lines
                        ' through while a recognised section is active.
                        Case 1  'MessagesCX
                            ' MessagesCX entries are handed to Base.LngTxtBuild together with the
                            ' Messages array that the header allocated.
                            GedcomConverterForm.Base.LngTxtBuild(sCurLine, GedcomConverterForm.Messages)
                        Case 2  'FormdataCX
                            GedcomConverterForm.Base.LngTxtBuild(sCurLine, GedcomConverterForm.FieldLabels)
                            ' This runs after every FieldLabels entry, not once at the end of the
                            ' section. The label is rebuilt from FieldLabels(18), (4) and (5) each
                            ' time, so its final text reflects the values present after the
                            ' section's last line. Entries read before those three slots are set
                            ' produce intermediate texts from whatever the slots hold at that
                            ' moment.
                            GedcomConverterForm.lblMtNamExp1.Text = GedcomConverterForm.Base.InsDat(GedcomConverterForm.FieldLabels(18), GedcomConverterForm.FieldLabels(4), GedcomConverterForm.FieldLabels(5), "", "")
                            ' The second label always receives a copy of the first, so the two
                            ' show the same text after every FieldLabels entry.
                            GedcomConverterForm.lblMtagNamExp1.Text = GedcomConverterForm.lblMtNamExp1.Text
                        Case 3  'Frmtext
                            ' Form-text entries set control captions directly; the key decides
                            ' which controls.
                            LngFrmTextBuild(sCurLine)
                        Case 4  'FrmToolTip
                            ' Tooltip entries are registered on the ToolTip components of the two
                            ' forms.
                            LngToolTipBuild(sCurLine)
                        Case 5  'BaseMessage
                            ' BaseMessages entries go into lMb the same way MessagesCX entries go
                            ' into Messages.
                            GedcomConverterForm.Base.LngTxtBuild(sCurLine, GedcomConverterForm.lMb)
                    End Select

                End If

            End If

            'Parameter (Leerzeile, Kommentar) -> weg
            sCurLine = objSr.ReadLine()

        Loop

        Finally
            ' Runs both after the last line and when the loop throws, so the file handle is
            ' released in both cases.
            objSr.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Applies one "key=text" entry of the FormTextCX section to the control or controls named by
    ''' the key. The text arrives with the escape codes already expanded by GetLngData. The same key
    ''' can also appear in LngToolTipBuild for a different purpose: "butClose" sets a caption here
    ''' and a tooltip there.
    ''' </summary>
    Private Sub LngFrmTextBuild(ByVal s As String)

        Dim sListNam As String = ""
        Dim sListTxt As String = ""
        ' Local target for the "arrSourName" value. Base.String2Arr fills it, and Build_sSourNam
        ' then reads it.
        Dim arr() As String = {""}

        ' An empty line, such as one that held only a "%//" comment, is ignored here.
        If s.Length > 0 Then
            'Name (Key)
            GedcomConverterForm.Base.SplitNameText(sListNam, sListTxt, s, "="c)

            ' A line whose key comes out empty is ignored without a message, even when boDevEnv is
            ' True.
            If sListNam <> "" Then
                ' Keys are the names used in the language file and do not always match control
                ' names. For example, "grpGedFile" sets grpGedDatei, "butConv" sets cmdConv, and
                ' "chk2Cont" sets chkConx2Cont. A new control needs both a Case here and a
                ' matching line in the language file.
                Select Case sListNam
                    Case "butClose"
                        ' The close-button caption is shared by the main form and FrmTextDef, so
                        ' one entry sets both.
                        GedcomConverterForm.cmdSchliessen.Text = sListTxt
                        FrmTextDef.cmdClose.Text = sListTxt
                    Case "tabStrukOpt1"
                        GedcomConverterForm.tabStrukOpt1.Text = sListTxt
                    Case "tabStrukOpt"
                        ' One template serves tabs 2 to 6. Base.InsDat gets the template, the
                        ' tab's number as text and three empty strings for each tab. Tab 1 has its
                        ' own key, "tabStrukOpt1", and is set from the text unchanged.
                        GedcomConverterForm.tabStrukOpt2.Text = GedcomConverterForm.Base.InsDat(sListTxt, "2", "", "", "")
                        GedcomConverterForm.tabStrukOpt3.Text = GedcomConverterForm.Base.InsDat(sListTxt, "3", "", "", "")
                        GedcomConverterForm.tabStrukOpt4.Text = GedcomConverterForm.Base.InsDat(sListTxt, "4", "", "", "")
                        GedcomConverterForm.tabStrukOpt5.Text = GedcomConverterForm.Base.InsDat(sListTxt, "5", "", "", "")
                        GedcomConverterForm.tabStrukOpt6.Text = GedcomConverterForm.Base.InsDat(sListTxt, "6", "", "", "")
                    Case "tabStrukDat"
                        GedcomConverterForm.tabStrukDat.Text = sListTxt
                    Case "tabTextOpt"
                        GedcomConverterForm.tabTextOpt.Text = sListTxt
                    Case "tabTextDef"
                        GedcomConverterForm.tabTextDef.Text = sListTxt
                    Case "tabMovText"
                        GedcomConverterForm.tabMovText.Text = sListTxt
                    Case "tabMovTag"
                        GedcomConverterForm.tabMovTag.Text = sListTxt
                    Case "tabXchText"
                        GedcomConverterForm.tabXchText.Text = sListTxt
                    Case "lblGenRmrk1"
                        GedcomConverterForm.lblGenRmrk1.Text = sListTxt
                    Case "lblGenRmrk2"
                        GedcomConverterForm.lblGenRmrk2.Text = sListTxt
                    Case "lblGrp"
                        ' Group captions are the value with a fixed option number appended, so a
                        ' value "Gruppe " gives "Gruppe 1.1" here. Nothing is inserted between the
                        ' two, so any separating space has to be part of the value itself.
                        GedcomConverterForm.grpSopt11.Text = sListTxt & "1.1"
                        GedcomConverterForm.grpSopt12.Text = sListTxt & "1.2"
                        GedcomConverterForm.grpSopt13.Text = sListTxt & "1.3"
                        GedcomConverterForm.grpSopt14.Text = sListTxt & "1.4"

                        GedcomConverterForm.grpTopt21.Text = sListTxt & "2.1"
                        GedcomConverterForm.grpSopt22.Text = sListTxt & "2.2"
                        GedcomConverterForm.grpTopt23.Text = sListTxt & "2.3"
                        GedcomConverterForm.grpSopt24.Text = sListTxt & "2.4"
                        GedcomConverterForm.grpTopt25.Text = sListTxt & "2.5"

                        GedcomConverterForm.grpSopt31.Text = sListTxt & "3.1"
                        GedcomConverterForm.grpTopt32.Text = sListTxt & "3.2"
                        GedcomConverterForm.grpSopt33.Text = sListTxt & "3.3"

                        GedcomConverterForm.grpSopt41.Text = sListTxt & "4.1"
                        GedcomConverterForm.grpSopt42.Text = sListTxt & "4.2"

                        ' The option numbers 5.1 and 5.2 belong to labels rather than group boxes,
                        ' but they get the same prefix.
                        GedcomConverterForm.lblMopt51.Text = sListTxt & "5.1"
                        GedcomConverterForm.lblMopt52.Text = sListTxt & "5.2"

                        GedcomConverterForm.grpSopt61.Text = sListTxt & "6.1"
                        GedcomConverterForm.grpSopt62.Text = sListTxt & "6.2"

                        GedcomConverterForm.grpSopt71.Text = sListTxt & "7.1"
                        GedcomConverterForm.grpSopt81.Text = sListTxt & "8.1"

                    Case "lblStrucExp"
                        ' The same explanation text goes to seven labels, lblStrukExp1 to
                        ' lblStrukExp6 and lblStrukExpD. The key is spelled "Struc", while the
                        ' controls are spelled "Struk".
                        GedcomConverterForm.lblStrukExp1.Text = sListTxt
                        GedcomConverterForm.lblStrukExp2.Text = sListTxt
                        GedcomConverterForm.lblStrukExp3.Text = sListTxt
                        GedcomConverterForm.lblStrukExp4.Text = sListTxt
                        GedcomConverterForm.lblStrukExp5.Text = sListTxt
                        GedcomConverterForm.lblStrukExp6.Text = sListTxt
                        GedcomConverterForm.lblStrukExpD.Text = sListTxt
                    Case "lblTextExp"
                        GedcomConverterForm.lblTextExp.Text = sListTxt
                    Case "lblFrmTit"
                        ' The window title is also stored in PgmName, so code that later reads
                        ' PgmName sees the translated title.
                        GedcomConverterForm.Text = sListTxt
                        GedcomConverterForm.PgmName = sListTxt
                    Case "grpGedFile"
                        GedcomConverterForm.grpGedDatei.Text = sListTxt
                    Case "lblCharsNew"
                        GedcomConverterForm.lblCharsNew.Text = sListTxt
                    Case "lblGedNew"
                        GedcomConverterForm.lblGedNeu.Text = sListTxt
                    Case "chkInsGcsd"
                        GedcomConverterForm.chkInsGcsd.Text = sListTxt
                    Case "grpOptStruc"
                        ' Structure option groups get the value plus a fixed number or range. For
                        ' example, a value "Optionen " gives "Optionen 7 + 8" on grpOptStrukt6.
                        GedcomConverterForm.grpOptStrukt1.Text = sListTxt & "1"
                        GedcomConverterForm.grpOptStrukt2.Text = sListTxt & "1"
                        GedcomConverterForm.grpOptStrukt3.Text = sListTxt & "2"
                        GedcomConverterForm.grpOptStrukt4.Text = sListTxt & "4"
                        GedcomConverterForm.grpOptStrukt5.Text = sListTxt & "6"
                        GedcomConverterForm.grpOptStrukt6.Text = sListTxt & "7 + 8"
                    Case "chkMulRecId"
                        GedcomConverterForm.chkMulRecId.Text = sListTxt
                    Case "chkOrphanRecs"
                        GedcomConverterForm.chkOrphanRecs.Text = sListTxt
                    Case "chkOrphFam2"
                        GedcomConverterForm.chkOrphFam2.Text = sListTxt
                    Case "chkMultiRec"
                        GedcomConverterForm.chkMultiRec.Text = sListTxt
                    Case "chkMulOthr"
                        GedcomConverterForm.chkMulOthr.Text = sListTxt
                    Case "chkDateStruc"
                        GedcomConverterForm.chkDateStruk.Text = sListTxt
                    Case "lblDateForm"
                        GedcomConverterForm.lblDateForm.Text = sListTxt
                    Case "arrDateForm"
                        ' The value is split into arrFrm by Base.String2Arr, then the date-format
                        ' combo box is emptied and refilled. A repeated key or a second load
                        ' therefore replaces the list instead of extending it.
                        GedcomConverterForm.Base.String2Arr(sListTxt, arrFrm, True)
                        GedcomConverterForm.cmbDateForm.Items.Clear()
                        ' Each element of arrFrm becomes one item, in array order.
                        GedcomConverterForm.cmbDateForm.Items.AddRange(arrFrm)
                    Case "chkDateAddYr"
                        GedcomConverterForm.chkDateAddYr.Text = sListTxt
                    Case "chkDateRem2"
                        GedcomConverterForm.chkDateRem2.Text = sListTxt
                    Case "chkDateSepa"
                        GedcomConverterForm.chkDateSepa.Text = sListTxt
                    Case "lblDateSepa"
                        GedcomConverterForm.lblDateSepa.Text = sListTxt
                    Case "chkDateFill"
                        GedcomConverterForm.chkDateFill.Text = sListTxt
                    Case "lblDateFill"
                        GedcomConverterForm.lblDateFill.Text = sListTxt
                    Case "chkDateList"
                        GedcomConverterForm.chkDateList.Text = sListTxt
                    Case "lblDateMon"
                        GedcomConverterForm.lblDateMon.Text = sListTxt
                    Case "chkDateMonD"
                        GedcomConverterForm.chkDateMonD.Text = sListTxt
                    Case "chkDateMonE"
                        GedcomConverterForm.chkDateMonE.Text = sListTxt
                    Case "chkDateVorD"
                        GedcomConverterForm.chkDateVorD.Text = sListTxt
                    Case "chkDatMonD"
                        GedcomConverterForm.chkDatMonD.Text = sListTxt
                    Case "chkDateAllBC"
                        GedcomConverterForm.chkDateAllBC.Text = sListTxt
                    Case "chkDate999BC"
                        GedcomConverterForm.chkDate999BC.Text = sListTxt
                    Case "chkDateEliFill"
                        GedcomConverterForm.chkDateEliFill.Text = sListTxt
                    Case "chkDateEliList"
                        GedcomConverterForm.chkDateEliList.Text = sListTxt
                    Case "chkDateExpa"
                        GedcomConverterForm.chkDateExpa.Text = sListTxt
                    Case "chkDateYear_YY"
                        GedcomConverterForm.chkDateYear_YY.Text = sListTxt
                    Case "chkNoErrList"
                        GedcomConverterForm.chkNoErrList.Text = sListTxt
                    Case "grpDateCheck"
                        GedcomConverterForm.grpDateCheck.Text = sListTxt
                    Case "chkGermText"
                        GedcomConverterForm.chkGermText.Text = sListTxt
                    Case "chkGermDate"
                        GedcomConverterForm.chkGermDate.Text = sListTxt
                    Case "chk2Cont"
                        GedcomConverterForm.chkConx2Cont.Text = sListTxt
                    Case "chkTag2Con"
                        GedcomConverterForm.chkTag2Con.Text = sListTxt
                    Case "chkEntity2Char"
                        GedcomConverterForm.chkEntity2Char.Text = sListTxt
                    Case "chkLines255"
                        GedcomConverterForm.chkLines255.Text = sListTxt
                    Case "lblSopt62"
                        GedcomConverterForm.lblSopt62.Text = sListTxt
                    Case "chkRefnCreat"
                        GedcomConverterForm.chkRefnCreat.Text = sListTxt
                    Case "lblRefnCreat"
                        GedcomConverterForm.lblRefnCreat.Text = sListTxt
                    Case "chkRefnDelAll"
                        GedcomConverterForm.chkRefnDelAll.Text = sListTxt
                    Case "chkRefnDelId"
                        GedcomConverterForm.chkRefnDelId.Text = sListTxt
                    Case "chkEven2Note"
                        GedcomConverterForm.chkEven2Note.Text = sListTxt
                    Case "chkSite2Page"
                        GedcomConverterForm.chkSite2Page.Text = sListTxt
                    Case "chkConc2Note"
                        GedcomConverterForm.chkConc2Note.Text = sListTxt
                    Case "chkChr2BirtDate"
                        GedcomConverterForm.chkChr2BirtDate.Text = sListTxt
                    Case "chkBuri2DeatDate"
                        GedcomConverterForm.chkBuri2DeatDate.Text = sListTxt
                    Case "chkMulSpace"
                        GedcomConverterForm.chkMulSpace.Text = sListTxt
                    Case "chkMulFams"
                        GedcomConverterForm.chkMulFams.Text = sListTxt
                    Case "chkEmptConx"
                        GedcomConverterForm.chkEmptConx.Text = sListTxt
                    Case "chkDateQmDel"
                        GedcomConverterForm.chkDateQmDel.Text = sListTxt
                    Case "chkEmptDate"
                        GedcomConverterForm.chkEmptDate.Text = sListTxt
                    Case "chkDate1Parenth"
                        GedcomConverterForm.chkDate1Parenth.Text = sListTxt
                    Case "chkPathFile"
                        GedcomConverterForm.chkPathFile.Text = sListTxt
                    Case "chkPathFileInet"
                        GedcomConverterForm.chkPathFileInet.Text = sListTxt
                    Case "chkTrimEnd"
                        GedcomConverterForm.chkTrimEnd.Text = sListTxt
                    Case "chkDelPlac1"
                        GedcomConverterForm.chkDelPlac1.Text = sListTxt
                    Case "lblDelPlac"
                        GedcomConverterForm.lblDelPlac.Text = sListTxt
                    Case "chkDelPlacTrailCom"
                        GedcomConverterForm.chkDelPlacTrailCom.Text = sListTxt
                    Case "chkMulLines"
                        GedcomConverterForm.chkMulLines.Text = sListTxt
                    Case "chkMulLineBlocks"
                        GedcomConverterForm.chkMulLineBlocks.Text = sListTxt
                    Case "chkEmptEvFa"
                        GedcomConverterForm.chkEmptEvFa.Text = sListTxt
                    Case "chkEmptEvents"
                        GedcomConverterForm.chkEmptEvents.Text = sListTxt
                    Case "chkDelSpiKlaNote"
                        GedcomConverterForm.chkDelSpiKlaNote.Text = sListTxt
                    Case "chkDelSpiKlaSour"
                        GedcomConverterForm.chkDelSpiKlaSour.Text = sListTxt
                    Case "chkDelSpiKlaText"
                        GedcomConverterForm.chkDelSpiKlaText.Text = sListTxt
                    Case "chkMulMarr2Even"
                        GedcomConverterForm.chkMulMarr2Even.Text = sListTxt
                    Case "chkEliNameText"
                        GedcomConverterForm.chkEliNameText.Text = sListTxt
                    Case "lblEliNameTextA"
                        GedcomConverterForm.lblEliNameTextA.Text = sListTxt
                    Case "lblEliNameTextE"
                        GedcomConverterForm.lblEliNameTextE.Text = sListTxt
                    Case "chkNoteRec"
                        GedcomConverterForm.chkNoteRec.Text = sListTxt
                    Case "chkSourRec"
                        GedcomConverterForm.chkSourRec.Text = sListTxt
                    Case "lblSourRec"
                        GedcomConverterForm.lblSourRec.Text = sListTxt
                    Case "chkSourRec1"
                        GedcomConverterForm.chkSourRec1.Text = sListTxt
                    Case "chkSourRec2"
                        GedcomConverterForm.chkSourRec2.Text = sListTxt
                    Case "chkSourRecNO"
                        GedcomConverterForm.chkSourRecNO.Text = sListTxt
                    Case "lblSourExpl"
                        GedcomConverterForm.lblSourExpl.Text = sListTxt
                    Case "arrSourName"
                        ' Source-name pairs go to Build_sSourNam, which needs a ";" in every
                        ' element.
                        GedcomConverterForm.Base.String2Arr(sListTxt, arr, True)
                        Build_sSourNam(arr)
                    Case "chkEliMisRef"
                        GedcomConverterForm.chkEliMisRef.Text = sListTxt
                    Case "chkHWC0"
                        GedcomConverterForm.chkHWC0.Text = sListTxt
                    Case "chkHWC1"
                        GedcomConverterForm.chkHWC1.Text = sListTxt
                    Case "chkEliFamX"
                        GedcomConverterForm.chkEliFamX.Text = sListTxt
                    Case "chkName0"
                        GedcomConverterForm.chkName0.Text = sListTxt
                    Case "chkInsMissFamX"
                        GedcomConverterForm.chkInsMissFamX.Text = sListTxt
                    Case "chkIndiFamX"
                        GedcomConverterForm.chkIndiFamX.Text = sListTxt
                    Case "chkObjeFile"
                        GedcomConverterForm.chkObjeFile.Text = sListTxt
                    Case "chkEvFaType"
                        GedcomConverterForm.chkEvFaType.Text = sListTxt
                    Case "chkEmptyEvFa"
                        GedcomConverterForm.chkEmptyEvFa.Text = sListTxt
                    Case "chkDelIndiMarr"
                        GedcomConverterForm.chkDelIndiMarr.Text = sListTxt
                    Case "chkTrans2Plac"
                        GedcomConverterForm.chkTrans2Plac.Text = sListTxt
                    Case "chk_Evn2Asso"
                        GedcomConverterForm.chk_Evn2Asso.Text = sListTxt
                    Case "chkModNrTag"
                        GedcomConverterForm.chkModNrTag.Text = sListTxt
                    Case "rdbModNrTag1"
                        GedcomConverterForm.rdbModNrTag1.Text = sListTxt
                    Case "rdbModNrTag2"
                        GedcomConverterForm.rdbModNrTag2.Text = sListTxt
                    Case "rdbModNrTag3"
                        GedcomConverterForm.rdbModNrTag3.Text = sListTxt
                    Case "chkInsDummy"
                        GedcomConverterForm.chkInsDummy.Text = sListTxt
                    Case "chkConc2Vorz"
                        GedcomConverterForm.chkConc2Vorz.Text = sListTxt
                    Case "chkTag2Uc"
                        GedcomConverterForm.chkTag2Uc.Text = sListTxt
                    Case "chkId2Uc"
                        GedcomConverterForm.chkId2Uc.Text = sListTxt
                    Case "chkDate2Uc"
                        GedcomConverterForm.chkDate2Uc.Text = sListTxt
                    Case "chkDel_XXXinHead"
                        GedcomConverterForm.chkDel_XXXinHead.Text = sListTxt
                    Case "grpOptText"
                        GedcomConverterForm.grpOptText.Text = sListTxt
                    Case "chkDateText"
                        GedcomConverterForm.chkDateText.Text = sListTxt
                    Case "chkDateTextList"
                        ' One entry captions two check boxes that stand on different tabs.
                        GedcomConverterForm.chkDateTextList32.Text = sListTxt
                        GedcomConverterForm.chkDateTextList33.Text = sListTxt
                    Case "chkDateQuay"
                        GedcomConverterForm.chkDateQuay.Text = sListTxt
                    Case "chkPlac"
                        GedcomConverterForm.chkPlac.Text = sListTxt
                    Case "chkName"
                        GedcomConverterForm.chkName.Text = sListTxt
                    Case "chkNote"
                        GedcomConverterForm.chkNote.Text = sListTxt
                    Case "chkBapm"
                        GedcomConverterForm.chkBapm.Text = sListTxt
                    Case "chkModLine"
                        GedcomConverterForm.chkModLine.Text = sListTxt
                    Case "chkModEndLine"
                        GedcomConverterForm.chkModEndLine.Text = sListTxt
                    Case "chkModText"
                        GedcomConverterForm.chkModText.Text = sListTxt
                    Case "chkModTextVon"
                        GedcomConverterForm.chkModTextVon.Text = sListTxt
                    Case "chkSplitLine"
                        GedcomConverterForm.chkSplitLine.Text = sListTxt
                    Case "chkDelLine"
                        GedcomConverterForm.chkDelLine.Text = sListTxt
                    Case "chkDelLineEnd"
                        GedcomConverterForm.chkDelLineEnd.Text = sListTxt
                    Case "chkDelBlock"
                        GedcomConverterForm.chkDelBlock.Text = sListTxt
                    Case "chkDelBlockEnd"
                        GedcomConverterForm.chkDelBlockEnd.Text = sListTxt
                    Case "chkDelBlockText"
                        GedcomConverterForm.chkDelBlockText.Text = sListTxt
                    Case "chkDelTagBlock"
                        GedcomConverterForm.chkDelTagBlock.Text = sListTxt
                    Case "chkDelEvenType"
                        GedcomConverterForm.chkDelEvenType.Text = sListTxt
                    Case "chkDelSubTags"
                        GedcomConverterForm.chkDelSubTags.Text = sListTxt
                    Case "chkDelMulTag"
                        GedcomConverterForm.chkDelMulTag.Text = sListTxt
                    Case "chkMoveTagBlock"
                        GedcomConverterForm.chkMoveTagBlock.Text = sListTxt
                    Case "chkMoveTagText"
                        GedcomConverterForm.chkMoveTagText.Text = sListTxt
                    Case "chkEliTxtKlam"
                        GedcomConverterForm.chkEliTxtKlam.Text = sListTxt
                    Case "lblEliTxtKlam"
                        GedcomConverterForm.lblEliTxtKlam.Text = sListTxt
                    Case "chkMoveText"
                        GedcomConverterForm.chkMoveText.Text = sListTxt
                    Case "chkXchText"
                        GedcomConverterForm.chkXchText.Text = sListTxt
                    Case "grpConvFile"
                        GedcomConverterForm.grpGcsdDatei.Text = sListTxt
                    Case "butConv"
                        GedcomConverterForm.cmdConv.Text = sListTxt
                    Case "cmdDelDef"
                        GedcomConverterForm.cmdDelDef.Text = sListTxt
                    Case "grpDatFeld"
                        GedcomConverterForm.grpDatFeld.Text = sListTxt
                    Case "grpText"
                        GedcomConverterForm.grpText.Text = sListTxt
                    Case "arrTxtDatGrp"
                        ' Group names for the text-group combo box. The value is split into
                        ' arrFrm, Base.SplitArr is called with arrFrm and sTxtGrp, and arrFrm is
                        ' then reordered by the index table idx2grp before it is shown.
                        GedcomConverterForm.Base.String2Arr(sListTxt, arrFrm, True)
                        GedcomConverterForm.Base.SplitArr(arrFrm, GedcomConverterForm.sTxtGrp)
                        ' The reorder needs an untouched copy, because it reads entries it has
                        ' already overwritten. Example: with arrFrm = {A, B, C} and idx2grp = {2,
                        ' 0, 1}, reading from the copy gives {C, A, B}. Reading from arrFrm itself
                        ' would give {C, C, C}. The copy is taken after SplitArr, so it holds
                        ' whatever SplitArr left in arrFrm.
                        Dim arrTxt() As String = DirectCast(arrFrm.Clone(), String())

                        ' Element i of the displayed list is element idx2grp(i) of the copy.
                        ' arrFrm must have at least as many elements as idx2grp, and every value
                        ' in idx2grp must be a valid index into the copy; otherwise
                        ' IndexOutOfRangeException ends the load. Positions beyond the length of
                        ' idx2grp keep their original entries.
                        For iCnt As Integer = 0 To GedcomConverterForm.idx2grp.Length - 1
                            arrFrm(iCnt) = arrTxt(GedcomConverterForm.idx2grp(iCnt))
                        Next

                        ' Cleared before refilling, so a second load does not add a duplicate set
                        ' of group names.
                        GedcomConverterForm.cmbTextGrp.Items.Clear()
                        GedcomConverterForm.cmbTextGrp.Items.AddRange(arrFrm)
                    Case "lblTxtGrp"
                        GedcomConverterForm.lblDatGrpExp.Text = sListTxt
                    Case "lblNamExp3"
                        GedcomConverterForm.lblNamExp3.Text = sListTxt
                        ' One explanation text is shown on three labels on different tabs.
                        GedcomConverterForm.lblMtNamExp3.Text = sListTxt
                        GedcomConverterForm.lblMtagNamExp3.Text = sListTxt
                    Case "lblNamExp6"
                        GedcomConverterForm.lblNamExp6.Text = sListTxt
                    Case "lblNamBlockText1"
                        GedcomConverterForm.lblNamBlockText1.Text = sListTxt
                    Case "lblNamBlockText2"
                        GedcomConverterForm.lblNamBlockText2.Text = sListTxt
                    Case "lblGp5Exp"
                        GedcomConverterForm.lblGp5Exp.Text = sListTxt
                    Case "lblTildeExp"
                        ' The key matches no control name. It sets three labels, and lblGp52Exp
                        ' also has its own key "lblGp52Exp" further down, so whichever of the two
                        ' lines comes later in the file decides that label's text.
                        GedcomConverterForm.lblGp51Exp.Text = sListTxt
                        GedcomConverterForm.lblGp52Exp.Text = sListTxt
                        GedcomConverterForm.lblXchText11.Text = sListTxt
                    Case "lblGp5Old"
                        GedcomConverterForm.lblGp5Alt.Text = sListTxt
                    Case "lblGp5New"
                        GedcomConverterForm.lblGp5Neu.Text = sListTxt
                    Case "chkMoveTag"
                        GedcomConverterForm.chkMoveTag.Text = sListTxt
                    Case "lblMtagMsg"
                        GedcomConverterForm.lblMtagMsg.Text = sListTxt
                    Case "lblGp52alt"
                        GedcomConverterForm.lblGp52Alt.Text = sListTxt
                    Case "lblGp52neu"
                        GedcomConverterForm.lblGp52Neu.Text = sListTxt
                    Case "lblGp52Exp"
                        GedcomConverterForm.lblGp52Exp.Text = sListTxt
                    Case "lblXchText"
                        GedcomConverterForm.lblXchText.Text = sListTxt
                    Case "lblXchText1"
                        GedcomConverterForm.lblXchText1.Text = sListTxt
                    Case "lblxchDir"
                        GedcomConverterForm.lblXchDir.Text = sListTxt
                    Case "lblXchPer"
                        GedcomConverterForm.lblXchPer.Text = sListTxt
                    Case "rdbXchPer1"
                        GedcomConverterForm.rdbXchPer1.Text = sListTxt
                    Case "rdbXchPer2"
                        GedcomConverterForm.rdbXchPer2.Text = sListTxt
                    Case "lblXchText2"
                        GedcomConverterForm.lblXchText2.Text = sListTxt
                    Case "lblXchText3"
                        GedcomConverterForm.lblXchText3.Text = sListTxt
                    Case "chkNachnameG"
                        GedcomConverterForm.chkNachnameG.Text = sListTxt
                    Case "chkNachnameN"
                        GedcomConverterForm.chkNachnameN.Text = sListTxt
                    Case "chkSZchange"
                        GedcomConverterForm.chkSZchange.Text = sListTxt
                    Case "chkEmptyRec"
                        GedcomConverterForm.chkEmptyRec.Text = sListTxt
                    Case "frmTextDef"
                        ' Keys from here on set the caption and labels of FrmTextDef rather than
                        ' the main form.
                        FrmTextDef.Text = sListTxt
                    Case "lblEdit1"
                        FrmTextDef.lblEdit1.Text = sListTxt
                    Case "lblEdit2"
                        FrmTextDef.lblEdit2.Text = sListTxt
                    Case "lblTagNeu0"
                        FrmTextDef.lblTagNeu0.Text = sListTxt

                    Case Else
                        ' Unknown keys are reported only when boDevEnv is True. Otherwise they are
                        ' dropped silently, and a misspelled key simply leaves the control with
                        ' its previous text.
                        If GedcomConverterForm.boDevEnv = True Then
                            MessageBox.Show("Forms-Wert / Value " & Chr(34) & sListNam & Chr(34) & " nicht gefunden / not found",
                            "Fehler in Sprachdatei / Error in Language File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If

                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns "name;name" pairs from the arrSourName entry into the two-row table sSourNam and the
    ''' one-row sSourNamO. Row 0 holds the part before the first ";" and row 1 the part after it,
    ''' each with one space added on both sides. Example: "Quelle;Source" gives " Quelle " in row 0,
    ''' " Source " in row 1, and " Source " in sSourNamO.
    ''' </summary>
    Private Sub Build_sSourNam(ByVal arr As String())

        ' The upper bound of the input gives the tables exactly one column per element. For an
        ' empty array it is -1, the tables get no columns, and the loop does not run.
        Dim iK As Integer = arr.GetUpperBound(0)
        Dim iC As Integer
        Dim iP As Integer

        ' ReDim replaces both tables completely, so pairs from an earlier load are discarded
        ' rather than merged.
        ReDim GedcomConverterForm.sSourNam(1, iK)
        ReDim GedcomConverterForm.sSourNamO(iK)

        For iC = 0 To iK
            ' Only the first ";" splits the element; any further semicolons stay in the second
            ' part. If an element has no ";", IndexOf returns -1 and Remove(-1) throws
            ' ArgumentOutOfRangeException. That exception ends the whole language load.
            iP = arr(iC).IndexOf(";")
            ' Remove keeps the characters before the ";". For ";Source" the position is 0, and row
            ' 0 becomes two spaces.
            GedcomConverterForm.sSourNam(0, iC) = " " & arr(iC).Remove(iP) & " "
            ' Everything after the ";" goes to row 1. For "Quelle;" that part is empty, and row 1
            ' becomes two spaces.
            GedcomConverterForm.sSourNam(1, iC) = " " & arr(iC).Substring(iP + 1) & " "
            ' sSourNamO is a separate array holding row 1's strings, so later assignments to
            ' sSourNam slots do not change it.
            GedcomConverterForm.sSourNamO(iC) = GedcomConverterForm.sSourNam(1, iC)
        Next

    End Sub

    ''' <summary>
    ''' Applies one "key=text" entry of the FormToolTipCX section as a tooltip. Most keys call
    ''' SetToolTip on one of the main form's components ToolTip1 to ToolTip4, and the component is
    ''' fixed per key here. SetToolTip replaces any text that component already held for the
    ''' control. When two keys target the same control on the same component, the one later in the
    ''' file wins.
    ''' </summary>
    Private Sub LngToolTipBuild(ByVal s As String)

        Dim sListNam As String = ""
        Dim sListTxt As String = ""

        ' Same empty-line guard and "=" split as in LngFrmTextBuild, with the same silent skip for
        ' an empty key.
        If s.Length > 0 Then
            'Name (Key)
            GedcomConverterForm.Base.SplitNameText(sListNam, sListTxt, s, "="c)

            If sListNam <> "" Then
                Select Case sListNam
                    Case "stbMain"
                        ' The status-strip label is a ToolStrip item, which carries its own
                        ' ToolTipText property instead of being registered with a ToolTip
                        ' component.
                        GedcomConverterForm.tssLabel.ToolTipText = sListTxt
                    Case "butInitConv"
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdInitGcsd, sListTxt)
                    Case "cmdHelp"
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdHilfe, sListTxt)
                    Case "cmdHome"
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdHome, sListTxt)
                    Case "butClose"
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdSchliessen, sListTxt)
                    Case "butLoadGed"
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdGedLade, sListTxt)
                    Case "butLoadConv"
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdGcsdLade, sListTxt)
                    Case "chkInsGcsd"
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.chkInsGcsd, sListTxt)
                    Case "butConv"
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdConv, sListTxt)
                    Case "cmdEditDef"
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdEditDef, sListTxt)
                    Case "cmdDelDef"
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdDelDef, sListTxt)
                    Case "cmdOptAus"
                        ' One entry gives the same tooltip to five buttons: cmdStrOptAus1 to
                        ' cmdStrOptAus4 and cmdTxtOptAus.
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdStrOptAus1, sListTxt)
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdStrOptAus2, sListTxt)
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdStrOptAus3, sListTxt)
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdStrOptAus4, sListTxt)
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdTxtOptAus, sListTxt)
                    Case "chkMulRecId"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkMulRecId, sListTxt)
                    Case "chkOrphanRecs"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkOrphanRecs, sListTxt)
                    Case "chkOrphFam"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkOrphFam, sListTxt)
                    Case "chkOrphFam2"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkOrphFam2, sListTxt)
                    Case "chkMultiRec"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkMultiRec, sListTxt)
                    Case "chkMulOthr"
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.chkMulOthr, sListTxt)
                    Case "cmbFormDelim"
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmbFormDelim, sListTxt)
                    Case "chkDateStruc"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDateStruk, sListTxt)
                    Case "chkDateAddYr"
                        GedcomConverterForm.ToolTip3.SetToolTip(GedcomConverterForm.chkDateAddYr, sListTxt)
                    Case "chkDateRem2"
                        GedcomConverterForm.ToolTip3.SetToolTip(GedcomConverterForm.chkDateRem2, sListTxt)
                    Case "chkDateSepa"
                        GedcomConverterForm.ToolTip3.SetToolTip(GedcomConverterForm.chkDateSepa, sListTxt)
                    Case "txtDateSepa"
                        ' One entry covers two text boxes, txtDateSepa and txtDateFill.
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.txtDateSepa, sListTxt)
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.txtDateFill, sListTxt)
                    Case "chkDateFill"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDateFill, sListTxt)
                    Case "chkDateList"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDateList, sListTxt)
                    Case "lblDateMon"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.lblDateMon, sListTxt)
                    Case "chkDateMonD"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDateMonD, sListTxt)
                    Case "chkDateMonE"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDateMonE, sListTxt)
                    Case "chkDateVorD"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDateVorD, sListTxt)
                    Case "chkDatMonD"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDatMonD, sListTxt)
                    Case "chkDateAllBC"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDateAllBC, sListTxt)
                    Case "chkDate999BC"
                        GedcomConverterForm.ToolTip3.SetToolTip(GedcomConverterForm.chkDate999BC, sListTxt)
                    Case "chkDateEliFill"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDateEliFill, sListTxt)
                    Case "chkDateEliList"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDateEliList, sListTxt)
                    Case "chkDateExpa"
                        GedcomConverterForm.ToolTip3.SetToolTip(GedcomConverterForm.chkDateExpa, sListTxt)
                    Case "chkDateYear_YY"
                        GedcomConverterForm.ToolTip3.SetToolTip(GedcomConverterForm.chkDateYear_YY, sListTxt)
                    Case "chkNoErrList"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkNoErrList, sListTxt)
                    Case "chkGermText"
                        GedcomConverterForm.ToolTip3.SetToolTip(GedcomConverterForm.chkGermText, sListTxt)
                    Case "chkGermDate"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkGermDate, sListTxt)
                    Case "chk2Cont"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkConx2Cont, sListTxt)
                    Case "chkAddrNote2Cont"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkAddrNote2Cont, sListTxt)
                    Case "chkTag2Con"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkTag2Con, sListTxt)
                    Case "chkEntity2Char"
                        ' The component is part of the mapping. Moving a control to another
                        ' ToolTip component changes which component's settings apply to its
                        ' tooltip.
                        GedcomConverterForm.ToolTip4.SetToolTip(GedcomConverterForm.chkEntity2Char, sListTxt)
                    Case "chkLines255"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkLines255, sListTxt)
                    Case "chkRefnCreat"
                        GedcomConverterForm.ToolTip3.SetToolTip(GedcomConverterForm.chkRefnCreat, sListTxt)
                    Case "chkRefnDelAll"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkRefnDelAll, sListTxt)
                    Case "chkRefnDelId"
                        GedcomConverterForm.ToolTip3.SetToolTip(GedcomConverterForm.chkRefnDelId, sListTxt)
                    Case "chkEven2Note"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkEven2Note, sListTxt)
                    Case "chkSite2Page"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkSite2Page, sListTxt)
                    Case "chkConc2Note"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkConc2Note, sListTxt)
                    Case "chkConc2Even"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkConc2Even, sListTxt)
                    Case "chkEven2Type"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkEven2Type, sListTxt)
                    Case "chkLatiLong"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkLatiLong, sListTxt)
                    Case "chkAddrResi"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkAddrResi, sListTxt)
                    Case "chkNote2Www"
                        GedcomConverterForm.ToolTip4.SetToolTip(GedcomConverterForm.chkNote2Www, sListTxt)
                    Case "chkChr2BirtDate"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkChr2BirtDate, sListTxt)
                    Case "chkBuri2DeatDate"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkBuri2DeatDate, sListTxt)
                    Case "chkBapm"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkBapm, sListTxt)
                    Case "chkPhot"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkPhot, sListTxt)
                    Case "chkPict"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkPict, sListTxt)
                    Case "chkGodp"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkGodp, sListTxt)
                    Case "chkCaus"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkCaus, sListTxt)
                    Case "chkNameNnVn"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkNameNnVn, sListTxt)
                    Case "chkName_Spfx"
                        GedcomConverterForm.ToolTip3.SetToolTip(GedcomConverterForm.chkName_Spfx, sListTxt)
                    Case "chkName2Spfx"
                        GedcomConverterForm.ToolTip3.SetToolTip(GedcomConverterForm.chkName2Spfx, sListTxt)
                    Case "chkMulSpace"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkMulSpace, sListTxt)
                    Case "chkMulFams"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkMulFams, sListTxt)
                    Case "chkEmptConx"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkEmptConx, sListTxt)
                    Case "chkDateQmDel"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDateQmDel, sListTxt)
                    Case "chkEmptDate"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkEmptDate, sListTxt)
                    Case "chkDate1Parenth"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDate1Parenth, sListTxt)
                    Case "chkPathFile"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkPathFile, sListTxt)
                    Case "chkPathFileInet"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkPathFileInet, sListTxt)
                    Case "chkTrimEnd"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkTrimEnd, sListTxt)
                    Case "chkDelPlac1"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDelPlac1, sListTxt)
                    Case "chkDelPlacTrailCom"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDelPlacTrailCom, sListTxt)
                    Case "chkMulLines"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkMulLines, sListTxt)
                    Case "chkMulLineBlocks"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkMulLineBlocks, sListTxt)
                    Case "chkEmptEvFa"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkEmptEvFa, sListTxt)
                    Case "chkEmptEvents"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkEmptEvents, sListTxt)
                    Case "chkDelSpiKlaNote"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDelSpiKlaNote, sListTxt)
                    Case "chkDelSpiKlaSour"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDelSpiKlaSour, sListTxt)
                    Case "chkDelSpiKlaText"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDelSpiKlaText, sListTxt)
                    Case "chkMulMarr2Even"
                        GedcomConverterForm.ToolTip4.SetToolTip(GedcomConverterForm.chkMulMarr2Even, sListTxt)
                    Case "chkEliNameText"
                        GedcomConverterForm.ToolTip4.SetToolTip(GedcomConverterForm.chkEliNameText, sListTxt)
                    Case "chkNoteRec"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkNoteRec, sListTxt)
                    Case "chkSourRec"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkSourRec, sListTxt)
                    Case "chkSourRec1"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkSourRec1, sListTxt)
                    Case "chkSourRec2"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkSourRec2, sListTxt)
                    Case "chkSourRecNO"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkSourRecNO, sListTxt)
                    Case "chkEliMisRef"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkEliMisRef, sListTxt)
                    Case "chkHWC0"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkHWC0, sListTxt)
                    Case "chkHWC1"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkHWC1, sListTxt)
                    Case "chkEliFamX"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkEliFamX, sListTxt)
                    Case "chkInsMissFamX"
                        GedcomConverterForm.ToolTip3.SetToolTip(GedcomConverterForm.chkInsMissFamX, sListTxt)
                    Case "chkName0"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkName0, sListTxt)
                    Case "chkIndiFamX"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkIndiFamX, sListTxt)
                    Case "chkObjeFile"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkObjeFile, sListTxt)
                    Case "chkEvFaType"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkEvFaType, sListTxt)
                    Case "chkEmptyEvFa"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkEmptyEvFa, sListTxt)
                    Case "chkDelIndiMarr"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDelIndiMarr, sListTxt)
                    Case "chkTrans2Plac"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkTrans2Plac, sListTxt)
                    Case "chk_Evn2Asso"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chk_Evn2Asso, sListTxt)
                    Case "chkModNrTag"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkModNrTag, sListTxt)
                    Case "rdbModNrTag1"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.rdbModNrTag1, sListTxt)
                    Case "rdbModNrTag2"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.rdbModNrTag2, sListTxt)
                    Case "rdbModNrTag3"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.rdbModNrTag3, sListTxt)
                    Case "chkInsDummy"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkInsDummy, sListTxt)
                    Case "chkConc2Vorz"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkConc2Vorz, sListTxt)
                    Case "chkTag2Uc"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkTag2Uc, sListTxt)
                    Case "chkId2Uc"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkId2Uc, sListTxt)
                    Case "chkDate2Uc"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDate2Uc, sListTxt)
                    Case "chkDel_XXXinHead"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDel_XXXinHead, sListTxt)
                    Case "chkDateText"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDateText, sListTxt)
                    Case "chkDateTextList"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDateTextList32, sListTxt)
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDateTextList33, sListTxt)
                    Case "chkPlacText"
                        ' The tooltip keys for chkPlac, chkName and chkNote end in "Text". The
                        ' form-text keys for the same controls are "chkPlac", "chkName" and
                        ' "chkNote", so each section must use its own spelling.
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkPlac, sListTxt)
                    Case "chkNameText"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkName, sListTxt)
                    Case "chkNoteText"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkNote, sListTxt)
                    Case "chkDateQuay"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDateQuay, sListTxt)
                    Case "chkModLine"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkModLine, sListTxt)
                    Case "chkModEndLine"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkModEndLine, sListTxt)
                    Case "chkModText"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkModText, sListTxt)
                    Case "chkModTextVon"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkModTextVon, sListTxt)
                    Case "chkSplitLine"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkSplitLine, sListTxt)
                    Case "chkMoveText"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkMoveText, sListTxt)
                        ' The tooltip is shown both on the check box and on its list box
                        ' lstMovText.
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.lstMovText, sListTxt)
                    Case "txtNeu1"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.txtNeu1, sListTxt)
                    Case "lblNamBlockText1"
                        GedcomConverterForm.ToolTip4.SetToolTip(GedcomConverterForm.lblNamBlockText1, sListTxt)
                    Case "lblNamBlockText2"
                        GedcomConverterForm.ToolTip4.SetToolTip(GedcomConverterForm.lblNamBlockText2, sListTxt)
                    Case "chkXchText"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkXchText, sListTxt)
                        ' As with chkMoveText, the check box and its list box lstXchText share one
                        ' tooltip.
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.lstXchText, sListTxt)
                    Case "lblXchText1"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.lblXchText1, sListTxt)
                    Case "chkDelLine"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDelLine, sListTxt)
                    Case "chkDelLineEnd"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDelLineEnd, sListTxt)
                    Case "chkDelBlock"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDelBlock, sListTxt)
                    Case "chkDelBlockEnd"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDelBlockEnd, sListTxt)
                    Case "chkDelBlockText"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDelBlockText, sListTxt)
                    Case "chkDelTagBlock"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDelTagBlock, sListTxt)
                    Case "chkDelEvenType"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDelEvenType, sListTxt)
                    Case "chkDelSubTags"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDelSubTags, sListTxt)
                    Case "chkDelMulTag"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkDelMulTag, sListTxt)
                    Case "chkMoveTagBlock"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkMoveTagBlock, sListTxt)
                    Case "chkMoveTagText"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkMoveTagText, sListTxt)
                    Case "chkEliTxtKlam"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.chkEliTxtKlam, sListTxt)
                    Case "lblMtagMsg"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.lblMtagMsg, sListTxt)
                    Case "butEraseData"
                        ' Buttons with the same function on different tabs share one entry.
                        ' butEraseData covers four buttons, and the entries below cover three or
                        ' four each.
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdLoeGrp, sListTxt)
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdMtLoeGrp, sListTxt)
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdMtagLoeGrp, sListTxt)
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdXtLoeGrp, sListTxt)
                    Case "butIn2Lb"
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdIn2Lb, sListTxt)
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdMtIn2Lb, sListTxt)
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdMtagIn2Lb, sListTxt)
                    Case "butLb2In"
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdLb2In, sListTxt)
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdMtLb2In, sListTxt)
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdMtagLb2In, sListTxt)
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdXtLb2In, sListTxt)
                    Case "butLbEra"
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdLstLoe, sListTxt)
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdMtLstLoe, sListTxt)
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdMtagLstLoe, sListTxt)
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdXtLstLoe, sListTxt)
                    Case "butLbMove1"
                        ' Up and down sort buttons receive the same text, for all three lists,
                        ' because both directions hang on this one key.
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.SortUpButton, sListTxt)
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdMtSrtUp, sListTxt)
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdMtagSrtUp, sListTxt)
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.SortDownButton, sListTxt)
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdMtSrtDwn, sListTxt)
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdMtagSrtDwn, sListTxt)
                    Case "butLbMoveU"
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.SortFirstButton, sListTxt)
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdMtSrtFst, sListTxt)
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdMtagSrtFst, sListTxt)
                    Case "butLbMoveD"
                        ' The key "butLbMoveD" drives the three "move to last" buttons, whose
                        ' names differ from the "first" buttons set just above.
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdSrtLst, sListTxt)
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdMtSrtLst, sListTxt)
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdMtagSrtLst, sListTxt)
                    Case "butEraIn"
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdMtLoeEin, sListTxt)
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdMtagLoeEin, sListTxt)
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdXtLoeEin, sListTxt)
                    Case "lblSplitLine1"
                        GedcomConverterForm.ToolTip3.SetToolTip(GedcomConverterForm.lblSplitLine1, sListTxt)
                    Case "lblSplitLine2"
                        GedcomConverterForm.ToolTip3.SetToolTip(GedcomConverterForm.lblSplitLine2, sListTxt)
                    Case "txtDefinit"
                        ' One entry covers both name text boxes, txtNam1 and txtNam2.
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.txtNam1, sListTxt)
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.txtNam2, sListTxt)
                    Case "grpNamRdb"
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.grpText, sListTxt)
                    ' "butLoadConv" above also targets cmdGcsdLade on ToolTip1, so whichever of
                    ' the two keys comes later in the file decides the tooltip.
                    Case "butGcsdLoad"
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdGcsdLade, sListTxt)
                    Case "butGcsdSave"
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdGcsdSpeicher, sListTxt)
                    Case "butGedEdit"
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdEditGed, sListTxt)
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdEditGedN, sListTxt)
                    Case "cmdEditHead"
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdEditHead, sListTxt)
                    Case "cmdWinMerge"
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdWinMerge, sListTxt)
                    Case "cmdDiffMerge"
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.cmdDiffMerge, sListTxt)
                    Case "grpOptText"
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.grpOptText, sListTxt)
                    Case "butXtIn2Lb"
                        GedcomConverterForm.ToolTip2.SetToolTip(GedcomConverterForm.cmdXtIn2Lb, sListTxt)
                    Case "pnlXchDir"
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.pnlXchDir, sListTxt)
                    Case "pnlXchPer"
                        GedcomConverterForm.ToolTip1.SetToolTip(GedcomConverterForm.pnlXchPer, sListTxt)
                    Case "chkNachnameG"
                        GedcomConverterForm.ToolTip3.SetToolTip(GedcomConverterForm.chkNachnameG, sListTxt)
                    Case "chkNachnameN"
                        GedcomConverterForm.ToolTip3.SetToolTip(GedcomConverterForm.chkNachnameN, sListTxt)
                    Case "chkSZchange"
                        GedcomConverterForm.ToolTip3.SetToolTip(GedcomConverterForm.chkSZchange, sListTxt)
                    Case "chkEmptyRec"
                        GedcomConverterForm.ToolTip3.SetToolTip(GedcomConverterForm.chkEmptyRec, sListTxt)
                    Case "cmdClearNeu"
                        ' These keys address FrmTextDef's own ToolTip2, not the main form's
                        ' component of the same name.
                        FrmTextDef.ToolTip2.SetToolTip(FrmTextDef.cmdClearNeu, sListTxt)
                    Case "cmdClose"
                        FrmTextDef.ToolTip2.SetToolTip(FrmTextDef.cmdClose, sListTxt)
                    Case Else
                        ' As in LngFrmTextBuild, unknown tooltip keys raise a message only when
                        ' boDevEnv is True; otherwise the line is ignored.
                        If GedcomConverterForm.boDevEnv = True Then
                            MessageBox.Show("ToolTip-Wert / Value " & Chr(34) & sListNam & Chr(34) & " nicht gefunden / not found",
                            "Fehler in Sprachdatei / Error in Language File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                End Select
            End If
        End If
    End Sub
End Class

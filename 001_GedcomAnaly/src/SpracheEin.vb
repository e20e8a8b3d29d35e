' Loads the language file and spreads its texts over the program: message tables go into arrays on
' GedAna, while captions and tooltips go straight onto controls of GedAna and FrmShowMark.
' GetLngData reads the file line by line and keeps the current section in nType. It strips
' trailing comments and escape codes from each entry line, then hands the line to Base.LngTxtBuild
' or to one of the two private builders, depending on the section. Both builders split the line
' into key and value and match the key against a fixed list of controls. The arrays lMs, lFd and
' lMb are sized when their section header is read, so a header must come before its entries.
Option Explicit On
Imports System.IO
Public Class SpracheEin

    ''' <summary>
    ''' Entry point of the loader. The file path is sLngDir joined directly to sGedLng(0) with no
    ''' separator added, so sLngDir must already end with one. nType keeps its value from one line
    ''' to the next until another header changes it.
    ''' </summary>
    Sub GetLngData() 'Systemtexte laden, Main()      V4.2
        Dim LngD As String
        Dim sLngD As String
        Dim sLngF As String
        Dim nType As Short = 0
        'konv3b ''nType: 1=MessagesA, 2=FormDataA, 3=FormTextA, 4=FormToolTipA, 5=BaseMessages
        Dim reader As StreamReader
        Dim sLine As String
        Dim n As Integer
        Dim l As Integer
        'Daten zusammenstellen Datei + Pfad
        LngD = GedAna.sLngDir & GedAna.sGedLng(0)
        ' A missing file is fatal: both messages are shown and the End statement stops the whole
        ' application, so no code after this point runs without a file.
        If File.Exists(LngD) Then 'Sprachdatei vorhanden ?
            sLngF = LngD 'ja
        Else
            ' The German message names sLngDir, while the English text below builds its folder
            ' from sAppDir plus "\lng"; the two are shown together in one dialog.
            sLngD = "Keine Sprachdatei im Verzeichnis " & Chr(34) & GedAna.sLngDir & Chr(34) & " gefunden ! " & "   " & vbNewLine _
                   & "Datei " & Chr(34) & GedAna.sGedLng(0) & Chr(34) & " in das Verzeichnis kopieren, danach Programm neu starten. " & "   "
            sLngF = vbNewLine & vbNewLine & "Language file not found in folder " & Chr(34) & GedAna.sAppDir _
                   & "\lng" & Chr(34) & " !" & vbNewLine & "Copy file " & Chr(34) & GedAna.sGedLng(0) & Chr(34) _
                   & " into folder and restart program."
            MessageBox.Show(sLngD & sLngF, "Sprachdatei Fehler / Language File Error", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            End 'Ende
        End If
        ' Encoding.Default is the system ANSI code page on the .NET Framework, so the file must be
        ' saved in that encoding for umlauts to load correctly. The reader is opened before the
        ' Try, so an error while opening it is not covered by the Finally.
        reader = New StreamReader(sLngF, System.Text.Encoding.Default)
        Try
        'Zeilen einlesen
        sLine = reader.ReadLine() 'erste Zeile lesen
        While Not sLine Is Nothing 'Ende erreicht ?
            'konv3b ''nType: 1=MessagesA, 2=FormDataA, 3=FormTextA, 4=FormToolTipA, 5=BaseMessages
            If sLine.StartsWith("//") = False Then 'Kommentarzeile ?
                If sLine.StartsWith(" ") = False Then 'Blank am Start ?
                    If sLine.Length <> 0 Then 'Leerzeile ?
                        If sLine.StartsWith("[") Then 'neuer Abschnitt ?
                            ' Reads the array size from the first "(...)" on a header line.
                            ' Example: in "[MessagesA] (350)", "(" is at 12 and ")" at 16, so l =
                            ' 16-12-1 = 3 and LngD = "350". With no parentheses, with "()" or with
                            ' no closing ")", n or l is not positive and the size falls back to
                            ' "200". A non-numeric value makes the CInt below throw, and the
                            ' exception leaves this method after the Finally closes the reader.
                            n = sLine.IndexOf("(") : l = sLine.IndexOf(")") - n - 1 : If n > 0 AndAlso l > 0 Then LngD = sLine.Substring(n + 1, l) Else LngD = "200"
                            If sLine.StartsWith("[MessagesA]") Then 'Systemdaten
                                ' ReDim without Preserve gives indexes 0 to the stated size (351
                                ' slots for 350). It also clears anything loaded before, so a
                                ' repeated header discards the entries read so far.
                                nType = 1 : ReDim GedAna.lMs(CInt(LngD))
                            ElseIf sLine.StartsWith("[FormDataA]") Then 'Formulardaten Allgemein
                                nType = 2 : ReDim GedAna.lFd(CInt(LngD))
                            ElseIf sLine.StartsWith("[FormTextA]") Then 'Überschriften Allgemein
                                ' The FormTextA and FormToolTipA sections write to controls, not
                                ' to arrays, so any size given on their headers is parsed but
                                ' unused.
                                nType = 3
                            ElseIf sLine.StartsWith("[FormToolTipA]") Then 'ToolTipp Allgemein
                                nType = 4
                            ElseIf sLine.StartsWith("[BaseMessages]") Then 'Systemdaten Basis
                                nType = 5 : ReDim GedAna.lMb(CInt(LngD))
                            Else
                                ' An unknown header switches to nType 0, and every entry after it
                                ' is dropped until a known header appears.
                                nType = 0
                            End If
                        ElseIf nType > 0 Then 'Types definiert ?
                            ' Only "%//" starts a trailing comment; a plain "//" inside a text is
                            ' kept. Example: "Key=Text  %// note" becomes "Key=Text".
                            n = sLine.IndexOf("%//") 'Kommentar am Ende stehend ?
                            If n > -1 Then 'ja
                                ' TrimEnd runs before the escapes are replaced, so a "%b" at the
                                ' end turns into a blank that survives the trim. "%b" is also the
                                ' only way to start a value with a blank, since lines beginning
                                ' with one are skipped.
                                sLine = sLine.Substring(0, n).TrimEnd 'Kommentar am Zeilenende abschneiden
                            End If
                            sLine = sLine.Replace("%b", " ")
                            ' Inserts the six characters "&nbsp;" literally, not a non-breaking
                            ' space character.
                            sLine = sLine.Replace("%s", "&nbsp;") 'für ungeumbrechbare Blanks
                            ' "%n" becomes CR LF, so a single file line can hold a text of several
                            ' lines.
                            sLine = sLine.Replace("%n", vbNewLine)
                            Select Case nType
                                Case 1 ''nType: 1=MessagesA, 2=FormDataA, 3=FormTextA, 4=FormToolTipA, 5=BaseMessages
                                    ' The target array depends on the section: MessagesA fills
                                    ' lMs, FormDataA fills lFd and BaseMessages fills lMb. All
                                    ' three go through the same LngTxtBuild call.
                                    GedAna.Base.LngTxtBuild(sLine, GedAna.lMs)
                                Case 2 ''nType: 1=MessagesA, 2=FormDataA, 3=FormTextA, 4=FormToolTipA, 5=BaseMessages
                                    GedAna.Base.LngTxtBuild(sLine, GedAna.lFd)
                                Case 3 ''nType: 1=MessagesA, 2=FormDataA, 3=FormTextA, 4=FormToolTipA, 5=BaseMessages
                                    LngFrmTextBuild(sLine)
                                Case 4 ''nType: 1=MessagesA, 2=FormDataA, 3=FormTextA, 4=FormToolTipA, 5=BaseMessages
                                    LngToolTipBuild(sLine)
                                Case 5 ''nType: 1=MessagesA, 2=FormDataA, 3=FormTextA, 4=FormToolTipA, 5=BaseMessages
                                    GedAna.Base.LngTxtBuild(sLine, GedAna.lMb)
                            End Select
                        End If
                    End If
                End If
            End If
            ' The loop ends when ReadLine returns Nothing at the end of the file.
            sLine = reader.ReadLine() 'nächste Zeile lesen
        End While
        Finally
            ' The reader is closed even if a builder or CInt throws partway through the file.
            reader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Handles FormTextA entries. The line is split at the first "=" into key k and text l by
    ''' SplitNameText, which must fill both through its arguments, since they are read right after
    ''' the call. A line with an empty key is ignored without a warning.
    ''' </summary>
    Private Sub LngFrmTextBuild(ByVal s As String) 'Field-Texte für Forms füllen V5.2, GetLngData()
        Dim k As String = ""
        Dim l As String = ""
        If s.Length <= 0 Then Exit Sub 'Ende wenn Eingabedaten leer
        GedAna.Base.SplitNameText(k, l, s, "="c)
        If k = "" Then Exit Sub 'Ende wenn ohne Wert
        Select Case k
            ' frmName sets both the window title and PgmName, so the program name follows the
            ' language file.
            Case "frmName" : GedAna.Text = l : GedAna.PgmName = l
            Case "tabOptionen" : GedAna.tabOptionen.Text = l
            Case "tabMark" : GedAna.tabMark.Text = l
            Case "tabOutput" : GedAna.tabOutput.Text = l
            Case "grpGedFile" : GedAna.grpGedDatei.Text = l
            Case "grpGasdFile" : GedAna.grpGasdFile.Text = l
            Case "butAnaly" : GedAna.cmdAnal.Text = l
            ' butClose sets the caption on both forms, so one file entry covers two buttons.
            Case "butClose" : GedAna.cmdSchliessen.Text = l : FrmShowMark.cmdClose.Text = l
            Case "butDelLog" : GedAna.cmdDelLog.Text = l
            Case "grpAnalyOpt" : GedAna.grpAnalyOpt.Text = l
            Case "grpSortOpt" : GedAna.grpSortOpt.Text = l
            Case "chkText" : GedAna.chkText.Text = l
            Case "chkType" : GedAna.chkType.Text = l
            Case "chkRelaRole" : GedAna.chkRelaRole.Text = l
            Case "chkLine255" : GedAna.chkLine255.Text = l
            Case "chkReli" : GedAna.chkReli.Text = l
            Case "chkAPRS_Code" : GedAna.chkAPRS_Code.Text = l
            Case "chkOtherCode" : GedAna.chkOtherCode.Text = l
            Case "chkRecId" : GedAna.chkRecId.Text = l
            Case "rdbTag" : GedAna.rdbTag.Text = l
            ' Some keys differ from the control they set (rdbCnt sets rdbAnz, chkEckKlam sets
            ' chkSpitzKlam). Language files must use the key, not the control name.
            Case "rdbCnt" : GedAna.rdbAnz.Text = l
            Case "chkNoCnt" : GedAna.chkNoCnt.Text = l
            Case "chkSkipHead" : GedAna.chkSkipHead.Text = l
            Case "chkSkipSubm" : GedAna.chkSkipSubm.Text = l
            Case "chkSkipChan" : GedAna.chkSkipChan.Text = l
            Case "chkSkipTag" : GedAna.chkSkipTag.Text = l
            Case "grpOutOpt" : GedAna.grpOutOpt.Text = l
            Case "chkDateStrukt" : GedAna.chkDateStrukt.Text = l
            Case "chkDateListErr" : GedAna.chkDateListErr.Text = l
            Case "chkDateListTxt" : GedAna.chkDateListTxt.Text = l
            Case "grpDateOpt" : GedAna.grpDateOpt.Text = l
            Case "chkGermText" : GedAna.chkGermText.Text = l
            Case "chkGermForm" : GedAna.chkGermForm.Text = l
            Case "grpSpecAnaly" : GedAna.grpSpecAnaly.Text = l
            Case "chkAnalyRecord" : GedAna.chkAnalyRecord.Text = l
            Case "chkSpeChar" : GedAna.chkSpeChar.Text = l
            Case "chkSpeCharTxt" : GedAna.chkSpeCharTxt.Text = l
            Case "chkVoid" : GedAna.chkVoid.Text = l
            Case "chkEckKlam" : GedAna.chkSpitzKlam.Text = l
            Case "chkEntity" : GedAna.chkEntity.Text = l
            Case "chkHttpFtp" : GedAna.chkHttpFtp.Text = l
            Case "chkWord60" : GedAna.chkWord60.Text = l
            Case "chkOutTag" : GedAna.chkOutTag.Text = l
            Case "grpOthOpt" : GedAna.grpOthOpt.Text = l
            Case "chkAnonym" : GedAna.chkAnonym.Text = l
            ' arrCodeNam is not a caption: its value is turned into the sCodeNam array by
            ' String2Arr.
            Case "arrCodeNam" : GedAna.Base.String2Arr(l, GedAna.sCodeNam, True) 'array füllen V4.3
            Case "grpMarkTag" : GedAna.grpMarkTag.Text = l 'V5.2
            Case "lblGedVers" : GedAna.lblGedVers.Text = l
            Case "chkMarkTag" : GedAna.chkMarkTag.Text = l
            ' The label texts are passed through InsDat together with chosen cCode entries, and
            ' empty strings fill the unused ones of its four slots. Changing which cCode indexes
            ' appear here changes what these labels show.
            Case "lblMarkTag1" : GedAna.lblMarkTag1.Text = GedAna.Base.InsDat(l, GedAna.cCode(0), GedAna.cCode(8), GedAna.cCode(9), "")
            Case "lblMarkTag2" : GedAna.lblMarkTag2.Text = GedAna.Base.InsDat(l, GedAna.cCode(10), GedAna.cCode(14), GedAna.cCode(11), GedAna.cCode(15))
            Case "lblMarkTag3" : GedAna.lblMarkTag3.Text = GedAna.Base.InsDat(l, GedAna.cCode(13), GedAna.cCode(1), "", "")
            Case "chk55" : GedAna.chk55.Text = l
            Case "chkMarkGedL" : GedAna.chkMarkGedL.Text = l
            Case "lblMarkGedL1" : GedAna.lblMarkGedL1.Text = GedAna.Base.InsDat(l, GedAna.cCode(12), "", "", "")
            Case "lblMarkGedL2" : GedAna.lblMarkGedL2.Text = GedAna.Base.InsDat(l, GedAna.cCode(17), "", "", "")
            Case "chkMarkCode" : GedAna.chkMarkCode.Text = l
            Case "lblNoCheck" : GedAna.lblNoCheck.Text = l
            Case "chkCodeCase" : GedAna.chkCodeCase.Text = l
            Case "lblMarkCode1" : GedAna.lblMarkCode1.Text = GedAna.Base.InsDat(l, GedAna.cCode(16), "", "", "")
            Case "chkOfbOpt" : GedAna.chkOfbOpt.Text = l
            Case "lblOfbOpt0" : GedAna.lblOfbOpt0.Text = GedAna.Base.InsDat(l, GedAna.cCode(2), GedAna.cCode(3), GedAna.cCode(18), GedAna.cCode(19))
            Case "lblOfbOpt1" : GedAna.lblOfbOpt1.Text = GedAna.Base.InsDat(l, GedAna.cCode(6), GedAna.cCode(5), GedAna.cCode(7), "")
            Case "lblOfbOpt2" : GedAna.lblOfbOpt2.Text = GedAna.Base.InsDat(l, GedAna.cCode(4), "", "", "")
            Case "grpMarkScrnOpt" : GedAna.grpMarkScrnOpt.Text = l 'V5.1
            Case "rdbMarkAll" : GedAna.rdbMarkAll.Text = l 'V5.1
            Case "rdbMarkUsed" : GedAna.rdbMarkUsed.Text = l 'V5.1
            Case "frmShowMark" : FrmShowMark.Text = l
            ' Unknown keys show a warning only when boDevEnv is set; otherwise they are skipped
            ' without notice, and loading goes on with the next line.
            Case Else 'nicht gefunden ?!
                If GedAna.boDevEnv Then
                    MessageBox.Show("Forms-Wert / Value " & Chr(34) & k & Chr(34) & " nicht gefunden / not found", _
                                    "Fehler in Sprachdatei / Error in Language File", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Handles FormToolTipA entries, with the same key splitting and empty-key rule as
    ''' LngFrmTextBuild. Each control is bound to either ToolTip1 or ToolTip2, and this mapping is
    ''' fixed here, not in the language file.
    ''' </summary>
    Private Sub LngToolTipBuild(ByVal s As String) 'ToolTipp-Texte für Forms füllen  V5.2, GetLngData()
        Dim k As String = ""
        Dim l As String = "" 'V5.2
        If s.Length <= 0 Then Exit Sub 'Ende wenn Eingabedaten leer
        GedAna.Base.SplitNameText(k, l, s, "="c)
        If k = "" Then Exit Sub 'Ende wenn ohne Wert
        Select Case k
            Case "cmdHelp" : GedAna.ToolTip1.SetToolTip(GedAna.cmdHilfe, l)
            Case "cmdHome" : GedAna.ToolTip1.SetToolTip(GedAna.cmdHome, l)
            Case "butClose" : GedAna.ToolTip1.SetToolTip(GedAna.cmdSchliessen, l)
            Case "butAnaly" : GedAna.ToolTip1.SetToolTip(GedAna.cmdAnal, l)
            Case "cmdInitGasd" : GedAna.ToolTip1.SetToolTip(GedAna.cmdInitGasd, l)
            Case "cmdGasdLade" : GedAna.ToolTip1.SetToolTip(GedAna.cmdGasdLade, l)
            Case "cmdGasdSpeicher" : GedAna.ToolTip1.SetToolTip(GedAna.cmdGasdSpeicher, l)
            Case "grpGedFile" : GedAna.ToolTip1.SetToolTip(GedAna.grpGedDatei, l)
            Case "cmdEditHead" : GedAna.ToolTip1.SetToolTip(GedAna.cmdEditHead, l)
            Case "butEditGed" : GedAna.ToolTip1.SetToolTip(GedAna.cmdEditGed, l)
            Case "butEditLog" : GedAna.ToolTip1.SetToolTip(GedAna.cmdEditLog, l)
            Case "butDelLog" : GedAna.ToolTip1.SetToolTip(GedAna.cmdDelLog, l)
            Case "chkText" : GedAna.ToolTip1.SetToolTip(GedAna.chkText, l)
            Case "chkType" : GedAna.ToolTip1.SetToolTip(GedAna.chkType, l)
            Case "chkRelaRole" : GedAna.ToolTip1.SetToolTip(GedAna.chkRelaRole, l)
            Case "chkLine255" : GedAna.ToolTip2.SetToolTip(GedAna.chkLine255, l)
            Case "chkReli" : GedAna.ToolTip1.SetToolTip(GedAna.chkReli, l)
            Case "chkAPRS_Code" : GedAna.ToolTip2.SetToolTip(GedAna.chkAPRS_Code, l)
            Case "chkOtherCode" : GedAna.ToolTip2.SetToolTip(GedAna.chkOtherCode, l)
            Case "txtOtherCode" : GedAna.ToolTip2.SetToolTip(GedAna.txtOtherCode, l)
            Case "chkRecId" : GedAna.ToolTip2.SetToolTip(GedAna.chkRecId, l)
            Case "txtRecId" : GedAna.ToolTip2.SetToolTip(GedAna.txtRecId, l)
            Case "rdbTag" : GedAna.ToolTip1.SetToolTip(GedAna.rdbTag, l)
            Case "rdbCnt" : GedAna.ToolTip1.SetToolTip(GedAna.rdbAnz, l)
            Case "chkNoCnt" : GedAna.ToolTip1.SetToolTip(GedAna.chkNoCnt, l)
            Case "chkSkipHead" : GedAna.ToolTip1.SetToolTip(GedAna.chkSkipHead, l)
            Case "chkSkipSubm" : GedAna.ToolTip1.SetToolTip(GedAna.chkSkipSubm, l)
            Case "chkSkipChan" : GedAna.ToolTip1.SetToolTip(GedAna.chkSkipChan, l)
            Case "chkSkipTag" : GedAna.ToolTip2.SetToolTip(GedAna.chkSkipTag, l)
            Case "txtSkipTag" : GedAna.ToolTip2.SetToolTip(GedAna.txtSkipTag, l)
            Case "chkDateStrukt" : GedAna.ToolTip1.SetToolTip(GedAna.chkDateStrukt, l)
            Case "chkDateListErr" : GedAna.ToolTip1.SetToolTip(GedAna.chkDateListErr, l)
            Case "chkDateListTxt" : GedAna.ToolTip1.SetToolTip(GedAna.chkDateListTxt, l)
            Case "chkGermText" : GedAna.ToolTip1.SetToolTip(GedAna.chkGermText, l)
            Case "chkGermForm" : GedAna.ToolTip1.SetToolTip(GedAna.chkGermForm, l)
            ' chk2Years, chkAgeNoCheck, chkRoleNoCheck, chkLatiLongNoCheck and the command buttons
            ' have tooltip keys but no caption keys in LngFrmTextBuild. Their captions therefore
            ' do not come from this file.
            Case "chk2Years" : GedAna.ToolTip1.SetToolTip(GedAna.chk2Years, l)
            Case "chkAnalyRecord" : GedAna.ToolTip1.SetToolTip(GedAna.chkAnalyRecord, l)
            Case "chkSpeChar" : GedAna.ToolTip1.SetToolTip(GedAna.chkSpeChar, l)
            Case "chkVoid" : GedAna.ToolTip1.SetToolTip(GedAna.chkVoid, l)
            Case "chkEckKlam" : GedAna.ToolTip2.SetToolTip(GedAna.chkSpitzKlam, l)
            Case "chkEntity" : GedAna.ToolTip2.SetToolTip(GedAna.chkEntity, l)
            Case "chkHttpFtp" : GedAna.ToolTip2.SetToolTip(GedAna.chkHttpFtp, l)
            Case "chkWord60" : GedAna.ToolTip2.SetToolTip(GedAna.chkWord60, l)
            Case "chkOutTag" : GedAna.ToolTip2.SetToolTip(GedAna.chkOutTag, l)
            Case "chkAnonym" : GedAna.ToolTip2.SetToolTip(GedAna.chkAnonym, l)
            ' The tooltip key lblGedVers1 refers to a different control than the caption key
            ' lblGedVers.
            Case "lblGedVers1" : GedAna.ToolTip2.SetToolTip(GedAna.lblGedVers1, l)
            Case "chkMarkTag" : GedAna.ToolTip2.SetToolTip(GedAna.chkMarkTag, l)
            Case "chk55" : GedAna.ToolTip2.SetToolTip(GedAna.chk55, l)
            Case "chkMarkGedL" : GedAna.ToolTip1.SetToolTip(GedAna.chkMarkGedL, l)
            Case "lblMarkGedL1" : GedAna.ToolTip1.SetToolTip(GedAna.lblMarkGedL1, l)
            Case "lblMarkGedL2" : GedAna.ToolTip1.SetToolTip(GedAna.lblMarkGedL2, l)
            Case "chkMarkCode" : GedAna.ToolTip1.SetToolTip(GedAna.chkMarkCode, l)
            Case "chkAgeNoCheck" : GedAna.ToolTip1.SetToolTip(GedAna.chkAgeNoCheck, l)
            Case "chkRoleNoCheck" : GedAna.ToolTip1.SetToolTip(GedAna.chkRoleNoCheck, l)
            Case "chkLatiLongNoCheck" : GedAna.ToolTip1.SetToolTip(GedAna.chkLatiLongNoCheck, l)
            Case "chkCodeCase" : GedAna.ToolTip1.SetToolTip(GedAna.chkCodeCase, l)
            Case "lblMarkCode1" : GedAna.ToolTip1.SetToolTip(GedAna.lblMarkCode1, l)
            Case "chkOfbOpt" : GedAna.ToolTip2.SetToolTip(GedAna.chkOfbOpt, l)
            Case "lblOfbOpt0" : GedAna.ToolTip2.SetToolTip(GedAna.lblOfbOpt0, l)
            Case "lblOfbOpt1" : GedAna.ToolTip2.SetToolTip(GedAna.lblOfbOpt1, l)
            Case "lblOfbOpt2" : GedAna.ToolTip2.SetToolTip(GedAna.lblOfbOpt2, l)
            Case "grpMarkScrnOpt" : GedAna.ToolTip2.SetToolTip(GedAna.grpMarkScrnOpt, l)
            Case "rdbMarkAll" : GedAna.ToolTip2.SetToolTip(GedAna.rdbMarkAll, l)
            Case "rdbMarkUsed" : GedAna.ToolTip2.SetToolTip(GedAna.rdbMarkUsed, l)
            ' The cmdMark entry sets the same tooltip on both cmdMark and cmdMark1.
            Case "cmdMark" : GedAna.ToolTip2.SetToolTip(GedAna.cmdMark, l)
                GedAna.ToolTip2.SetToolTip(GedAna.cmdMark1, l)
            Case Else 'nicht gefunden ?!
                ' Unknown keys are handled the same way as in LngFrmTextBuild: a warning appears
                ' only when boDevEnv is set, and otherwise the line is ignored.
                If GedAna.boDevEnv Then
                    MessageBox.Show("ToolTip-Wert / Value " & Chr(34) & k & Chr(34) & " nicht gefunden / not found", _
                                    "Fehler in Sprachdatei / Error in Language File", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
        End Select
    End Sub

End Class

' Reading side of the .ofd project file: one "Key=value" line is put back into the main window
' and the option windows. Each key mirrors the line that TransMaskOfbData writes, described here
' as a list of items: a check box or radio button takes one "1"/"0", a combo box one digit, "¤"
' and ";" are separators, text boxes, numeric fields and setters take everything up to the next
' separator of the list.
Partial Public Class OfdInOut

    ' Fixed-width and special items of a line description.
    Private Class It
        ''' <summary>
        ''' A "c1" item reads exactly one character into its text box, and an empty result clears
        ''' the box.
        ''' </summary>
        Public K As String      ' "d1": numeric field of one digit, "d2": combo as two digits k+10,
        Public C As Object      ' "s": skip one char, "v": skip a field, "t": text setter
        Public Sub New(k As String, c As Object)
            Me.K = k : Me.C = c
        End Sub
    End Class

    ''' <summary>
    ''' Wraps a numeric field so that ParseLine reads exactly one digit for it, not text up to the
    ''' next separator. A non-digit character leaves the field's value as it is.
    ''' </summary>
    Private Shared Function D1(n As NumericUpDown) As It
        Return New It("d1", n)
    End Function
    ''' <summary>
    ''' Wraps a combo box so that ParseLine reads two characters and selects their value minus 10,
    ''' so "13" selects index 3. The item keeps a fixed width and still allows indexes beyond 9,
    ''' which one digit cannot hold.
    ''' </summary>
    Private Shared Function D2(c As ComboBox) As It
        Return New It("d2", c)
    End Function
    ' A text box that holds exactly one character.
    Private Shared Function C1(t As TextBox) As It
        Return New It("c1", t)
    End Function
    ''' <summary>
    ''' Placeholder that uses up one character and sets nothing, so the items after it stay on their
    ''' positions in the line.
    ''' </summary>
    Private Shared Function Sk() As It
        Return New It("s", Nothing)
    End Function
    ''' <summary>
    ''' Passes the text of a variable-width field to the given action, for values kept in a variable
    ''' rather than a control.
    ''' </summary>
    Private Shared Function Txt(a As Action(Of String)) As It
        Return New It("t", a)
    End Function

    ''' <summary>
    ''' Empty or unparsable text leaves the field unchanged, so a missing numeric value does not
    ''' reset to zero the way a check box does.
    ''' </summary>
    Private Shared Sub SetNud(n As NumericUpDown, v As String)
        Dim d As Decimal
        ' The invariant culture makes "." the decimal separator, whatever the user's regional
        ' settings are.
        If Not Decimal.TryParse(v.Trim, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, d) Then Exit Sub
        ' Out-of-range values are clamped rather than rejected, because assigning outside
        ' Minimum..Maximum throws. For example, "250" read into a field with Maximum 100 gives
        ' 100.
        n.Value = Math.Max(n.Minimum, Math.Min(n.Maximum, d))
    End Sub

    Private Shared Sub SetCmb(c As ComboBox, k As Integer)
        ' An index outside the item list falls back to the first entry, so 7 on a five-item list
        ' selects 0. A combo box without items is left untouched.
        If k >= 0 AndAlso k < c.Items.Count Then c.SelectedIndex = k Else If c.Items.Count > 0 Then c.SelectedIndex = 0
    End Sub

    ' Walks the value along the item list. Missing characters at the end count as "0" / empty, so
    ' a short default value such as "0¤¤¤" clears all later options.
    Friend Shared Sub ParseLine(s As String, ParamArray items() As Object)
        ' pos is the read cursor into s. Each item moves it forward, and it never passes s.Length,
        ' so every later item on a short line sees an empty value.
        Dim pos As Integer = 0
        Dim n As Integer = items.Length
        For i As Integer = 0 To n - 1
            Dim o As Object = items(i)
            ' Plain strings in the item list are separators ("¤" or ";"), not values.
            If TypeOf o Is String Then
                Dim sep As String = CStr(o)
                ' The expected separator is right at the cursor, so the cursor steps over it.
                If pos < s.Length AndAlso s.Substring(pos, 1) = sep Then
                    pos += 1
                Else
                    ' Misaligned field (older or hand-edited file): resume after the next separator.
                    Dim p As Integer = If(pos < s.Length, s.IndexOf(sep, pos), -1)
                    ' Example: the list expects two check boxes and then "¤", but the field holds
                    ' "111¤x". After two characters the cursor sees "1", IndexOf finds "¤" at 3,
                    ' and reading resumes at 4, so the extra flag is dropped. With no separator
                    ' left, the cursor moves to the end and all remaining items read as empty.
                    pos = If(p < 0, s.Length, p + 1)
                End If
                Continue For
            End If
            ' Text boxes, numeric fields and the "t" and "v" items have no fixed width; each takes
            ' the characters up to the next separator.
            Dim isVar As Boolean = TypeOf o Is TextBox OrElse TypeOf o Is NumericUpDown OrElse
                                   (TypeOf o Is It AndAlso (CType(o, It).K = "t" OrElse CType(o, It).K = "v"))
            If isVar Then
                Dim e As Integer = s.Length
                ' Only the item directly after this one is checked. If it is not a separator, or
                ' that separator does not occur again, the field takes the rest of the line. A
                ' value therefore cannot contain the separator that follows it in the list.
                If i + 1 < n AndAlso TypeOf items(i + 1) Is String Then
                    Dim p As Integer = If(pos < s.Length, s.IndexOf(CStr(items(i + 1)), pos), -1)
                    If p >= 0 Then e = p
                End If
                ' Example: s = "1¤abc¤5" with the items check box, "¤", text box, "¤", numeric
                ' field. The text box starts at 2 and the next "¤" is at 5, so it receives "abc".
                ' The cursor stops on that separator, and the following string item then steps
                ' over it.
                Dim v As String = If(pos < e, s.Substring(pos, e - pos), "")
                pos = Math.Max(pos, e)
                If TypeOf o Is TextBox Then
                    CType(o, TextBox).Text = v
                ElseIf TypeOf o Is NumericUpDown Then
                    SetNud(CType(o, NumericUpDown), v)
                ElseIf CType(o, It).K = "t" Then
                    ' A "v" item matches none of these branches, so its value is consumed and
                    ' thrown away.
                    CType(CType(o, It).C, Action(Of String))(v)
                End If
                Continue For
            End If
            ' Fixed width: one character (two for "d2"), never past the next separator: a field
            ' shorter than its list (the defaults "0¤30¤...") leaves the rest empty.
            Dim w As Integer = If(TypeOf o Is It AndAlso CType(o, It).K = "d2", 2, 1)
            ' e2 is the read limit: the first separator in the list after this item, searched from
            ' the cursor on. If that separator is not found, the limit is the end of the line.
            Dim c As String = "", e2 As Integer = s.Length
            For k2 As Integer = i + 1 To n - 1
                If TypeOf items(k2) Is String Then
                    Dim p As Integer = If(pos < s.Length, s.IndexOf(CStr(items(k2)), pos), -1)
                    If p >= 0 Then e2 = p
                    Exit For
                End If
            Next
            ' When fewer than w characters remain before the limit, c stays empty and the cursor
            ' jumps to the separator. A "d2" field with only one digit therefore reads as empty.
            If pos + w <= e2 Then c = s.Substring(pos, w) : pos += w Else pos = e2
            ' A Nothing item still uses up its width, just as Sk() does.
            If o Is Nothing Then Continue For
            If TypeOf o Is CheckBox Then
                ' An empty c unchecks the box, which is how a short line clears the options after
                ' it.
                CType(o, CheckBox).Checked = (c = "1")
            ElseIf TypeOf o Is RadioButton Then
                ' Radio buttons are only ever switched on here, never off. That is why the callers
                ' below first switch on the partner button of a group whenever the flag of the
                ' listed button is not "1".
                If c = "1" Then CType(o, RadioButton).Checked = True
            ElseIf TypeOf o Is ComboBox Then
                ' One digit gives the index 0-9 directly; any other character, or none, gives 0.
                SetCmb(CType(o, ComboBox), If(c.Length = 1 AndAlso Char.IsDigit(c(0)), AscW(c(0)) - 48, 0))
            ElseIf TypeOf o Is It Then
                Dim it As It = CType(o, It)
                Dim k As Integer
                Select Case it.K
                    ' Sk() items ("s") match no case, so they only skip their one character.
                    Case "d1" : If c.Length = 1 AndAlso Char.IsDigit(c(0)) Then SetNud(CType(it.C, NumericUpDown), c)
                    ' Non-numeric or incomplete text selects the first entry.
                    Case "d2" : If Integer.TryParse(c, k) Then SetCmb(CType(it.C, ComboBox), k - 10) Else SetCmb(CType(it.C, ComboBox), 0)
                    Case "c1" : CType(it.C, TextBox).Text = c
                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' Puts one line of the .ofd file back into the windows. Unknown keys are ignored, so files of
    ''' later versions still load.
    ''' </summary>
    Public Sub TransOfdData(sNam As String, sVal As String)
        ' The main window is reached in two ways: through its default instance f for its controls,
        ' and through the OFB type itself for shared fields and the other option windows.
        Dim f As OFB = My.Forms.OFB
        Dim D As FrmDatenfelder = OFB.DfOpt
        Dim S As FrmStatistik = OFB.StFrm
        ' Appending 30 "¤" guarantees at least 31 parts, so w(0) to w(30) can be read without a
        ' bounds check. Fields missing from the line come out as empty strings.
        Dim w() As String = (sVal & New String("¤"c, 30)).Split("¤"c)
        Try
            ' Keys not listed here fall through without any effect.
            Select Case sNam
                Case "DataFile"
                    ' The data file path is stored in both sDatFile and sGedFile and shown in the
                    ' text box before Prepare_Ged_Gdz runs.
                    OFB.sDatFile = sVal : OFB.sGedFile = sVal : f.txtGedDatei.Text = sVal : f.Prepare_Ged_Gdz()
                Case "GedProfFile"
                    OFB.sOgpFile = sVal : f.txtGedProDatei.Text = sVal
                Case "OutPath"
                    f.txtAusgabeVerz.Text = sVal : OFB.Build_sAusPath()
                Case "ColFont", "ColPal"
                    OFB.sOcfFile = sVal : f.txtColFontDatei.Text = sVal
                Case "OutLng"
                    ' The output texts of that language, as the settings window loads them (a names file read later overrides)
                    If sVal.Length > 0 Then OFB.sOfbLng(1) = sVal : OFB.LngR.GetLngData(1) : OFB.AfterLngLoad() : OFB.NaFrm.TransAllOrig2Arr()
                ' The path is stored even when the file does not exist. The names are loaded, and
                ' the output texts applied, only when the file exists.
                Case "NamFile" : OFB.sOndFile = sVal : If sVal.Length > 0 AndAlso IO.File.Exists(sVal) Then OFB.NaFrm.GetNamData() : OFB.ApplyOutText()
                Case "PrefFile" : OFB.sPrefFile = sVal
                Case "PhonFile" : OFB.sOpdFile = sVal : OFB.PhFrm.LoadOpd(sVal)
                Case "GeneralDef1"
                    ' Each combo box here reads one digit and each check box one flag; after the
                    ' "¤", nudNameFont takes the rest of the line.
                    ParseLine(sVal, f.cmbOfbTyp, f.cmbSex, f.cmbFormDatum, f.cmbFormDelim, f.cmbFormName, f.cmbGenSign, f.cmbFettName,
                              f.cmbNameCapi, f.chkDelLead0, f.chkPrint, f.chkSupEinDatTit, f.chkSupEinDatAut, f.cmbItaName, f.cmbNameFont,
                              f.chkNamFrmOth, "¤", f.nudNameFont)
                    ' The type decides how the type-dependent lines that follow are read.
                    OFB.bTyp = Math.Max(0, f.cmbOfbTyp.SelectedIndex) + 1
                    ' boTyp48 holds for types 4 to 8 and boTyp46 for types 4 to 6. With no
                    ' selection, SelectedIndex -1 is raised to 0, so the type becomes 1.
                    OFB.boTyp48 = OFB.bTyp >= 4 AndAlso OFB.bTyp <= 8
                    OFB.boTyp46 = OFB.bTyp >= 4 AndAlso OFB.bTyp <= 6
                Case "GeneralOpt2"
                    ' Position 2 of the line is the flag of rdbEliSort. When it is not "1", its
                    ' partner rdbEliRead is switched on first, because ParseLine only ever
                    ' switches radio buttons on.
                    If Not (sVal.Length > 2 AndAlso sVal(2) = "1"c) Then f.rdbEliRead.Checked = True
                    ParseLine(sVal, f.chkSubDirAus, f.chkEliSoZei, f.rdbEliSort, f.chkRemNNlsl, "¤", f.txtEliSoZeiVN, "¤", f.txtEliSoZeiNN,
                              "¤", f.txtEliSoZeiON, "¤", f.chkDiaDef, f.chkDiaDf1, f.chkDiaDf2, f.chkUnknParShip, "¤", f.txtDiaKey,
                              "¤", f.chkEdInSd, f.rdbEdInSd, f.rdbSdEd, ";", f.nudEdInSd, ";", f.nudSdEd, "¤", f.txtUnknParShip)
                    ' Build_sAusPath runs again once this line's controls are set, as it does
                    ' after "OutPath".
                    OFB.Build_sAusPath()
                Case "Autor"
                    Dim k As Integer = f.cmbAutor.FindStringExact(sVal)
                    ' The value is selected when it is an exact item. Otherwise it is kept as free
                    ' text only if the combo's style lets the user type; for a drop-down list it
                    ' is ignored.
                    If k >= 0 Then f.cmbAutor.SelectedIndex = k Else If f.cmbAutor.DropDownStyle <> ComboBoxStyle.DropDownList Then f.cmbAutor.Text = sVal
                Case "OutTitl" : f.txtNameOfbR.Text = sVal
                Case "NameOfb"
                    ' An empty first field falls back to the program name; the second "¤" field
                    ' goes to the browser tab text.
                    f.txtNameOfbL.Text = If(w(0).Length = 0, OFB.PgmName, w(0)) : f.txtBrwsTab.Text = w(1)
                ' An empty value gives "_top", the HTML target that loads into the whole browser
                ' window.
                Case "TgtFrame" : f.txtTgtFrame.Text = If(sVal.Length = 0, "_top", sVal)
                Case "VerzList2"
                    ParseLine(sVal, f.chkDokVorNam, f.chkDokNachNam, f.chkDokFamNam, f.chkDokOrtsNam, f.chkDokBuergOrt, f.chkDokBeruf,
                              f.chkDokAhnen, f.chkDokGeburtDatum, f.chkDokTodDatum, f.chkDokHeiratDatum, f.chkDokPart, f.chkDokPerson,
                              f.chkDokMannFrau, f.chkDokSour, f.chkDokNote, f.chkDokRepo, f.chkDokLebOrt, f.chkDokNachNamPhon,
                              f.chkDokLoc, f.chkDokCoD, f.chkDokJahrTag, f.chkDokZuWe, f.chkDokFuNo, f.chkDokArbOrt,
                              f.chkDokRufNam, f.chkDokHofNam, f.chkDokAktual, f.chkDokFuNoEd,
                              "¤", f.cmbSourVerz, f.cmbNoteVerz, f.cmbRepoVerz, f.cmbLocVerz, f.cmbFontHoch, f.cmbFontFuss,
                              "¤", f.chkSourSup, f.chkNoteSup, f.chkRepoSup, f.chkLocSup,
                              "¤", f.chkSourRenum, f.chkNoteRenum, f.chkRepoRenum, "¤", f.txtSourPre, "¤", f.txtNotePre)
                Case "VerzListOpt1"
                    Dim p5 As String = w(6)
                    ' Field 6 is the field that begins with Sk() in the list below, so its first
                    ' character is read here as the sort choice. "1" and "2" pick two variants;
                    ' anything else, including nothing, picks sorting by name.
                    Select Case If(p5.Length > 0, p5(0), "0"c)
                        Case "1"c : f.rdbVzSortBC.Checked = True
                        Case "2"c : f.rdbVzSortDB.Checked = True
                        Case Else : f.rdbVzSortNam.Checked = True
                    End Select
                    ' Character 22 of the first field is the flag of rdbAktual2, the last item
                    ' before the first "¤". If that character is present and not "1", rdbAktual1
                    ' is switched on. A first field shorter than 23 characters switches on neither
                    ' button.
                    If w(0).Length > 22 AndAlso w(0)(22) <> "1"c Then f.rdbAktual1.Checked = True
                    ParseLine(sVal, f.chkDatNam, f.chkPerNam, f.chkOrtPart, f.chkAhnOrt, f.chkAhnNr, f.chkAhnPart, f.chkNamKomp, f.chkVlSplit,
                              f.chkSepVn, f.chkSepNn, D1(f.nudJaTaPlac), f.chkVlNameDelLz, D1(f.nudOrtPlac), f.chkSortVert2Deta, f.chkLinCoV,
                              f.chkModDetaPrt, f.chkJaTaBirt, f.chkJaTaDeat, f.chkJaTaMarr, f.chkAhnId, f.chkVzPart, f.chkAktDate, f.rdbAktual2,
                              "¤", f.txtSepVn, "¤", f.txtSepNn, "¤", f.txtVzTzOrt, "¤", f.txtVzTzOcc,
                              "¤", f.chkPhonNNList, f.cmbPhonNN, "¤", Sk(), f.chkEliTxtKlamPO, f.chkEliTxtKlamCD,
                              f.rdbVzSortTxtN, f.rdbVzSortTxtS, f.rdbVzSortTxtR, f.rdbVzSortTxtL,
                              "¤", f.txtEliTxtKlamPO, "¤", f.chkVzlZuWe1Plac, "¤", f.txtVzlZuWe, "¤", f.cmbPersAll,
                              "¤", f.txtEliTxtKlamCD, "¤", f.nudVlFont, "¤", f.nudModColNnam, "¤", f.nudModColTxtLnk, "¤", f.txtVzlExclOrt,
                              "¤", f.cmbJaTaSort, "¤", f.txtNachName, "¤", f.txtDokAktual, "¤", f.txtDokAktual2)
                Case "VerzListCol1"
                    ParseLine(sVal, f.chkVnDeta, f.chkNnDeta, f.chkOnDeta, f.chkOccDeta, f.chkCauDeta,
                              f.chkVnKomf, f.chkNnKomf, f.chkPerKomf, f.chkOnKomf, f.chkOccKomf, f.chkCauKomf,
                              f.chkVnHori, f.chkNnHori, f.chkPerHori, f.chkDatHori, f.chkOnHori, f.chkOccHori, f.chkCauHori,
                              f.chkVnLut, f.chkNnLut, f.chkOnLut, f.chkOccLut, f.chkCauLut, f.chkNnKurz, f.chkPerDeta, f.chkPerKurz,
                              "¤", D1(f.nudVnLst), D1(f.nudNnLst), D1(f.nudPerLst), D1(f.nudDatLst), D1(f.nudOrtLst), D1(f.nudOccLst), D1(f.nudCauLst),
                              "¤", f.nudVnTxt, ";", f.nudVnLnk, ";", f.nudNnTxt, ";", f.nudNnLnk, ";", f.nudPerTxt, ";", f.nudPerLnk,
                              ";", f.nudDatTxt, ";", f.nudDatLnk, ";", f.nudOrtTxt, ";", f.nudOrtLnk, ";", f.nudOccTxt, ";", f.nudOccLnk,
                              ";", f.nudCauTxt, ";", f.nudCauLnk,
                              "¤", f.nudLutVorN, ";", f.nudLutNachN, ";", f.nudLutOrtN, ";", f.nudLutOcc, ";", f.nudLutCau,
                              "¤", f.nudLutVorNm, ";", f.nudLutNachNm, ";", f.nudLutOrtNm, ";", f.nudLutOccm, ";", f.nudLutCaum)
                Case "CssPref" : OFB.PfFrm.chkInsCss.Checked = (sVal = "1")
                Case "SelectLoc"
                    Dim O As FrmOrtswahl = OFB.OaFrm
                    ' Field 2 begins with the flag of rdbOrtNamInc; when that flag is not "1",
                    ' rdbOrtNamExc is switched on instead.
                    If Not w(2).StartsWith("1") Then O.rdbOrtNamExc.Checked = True
                    ParseLine(sVal, O.chkOrtGeburt, O.chkOrtTauf, O.chkOrtLeben, O.chkOrtHeirat, O.chkOrtSterbe, O.chkOrtBestatt,
                              O.chkOrtBuerger, O.chkOrtEvenI, O.chkOrtEvenF, O.chkOrtResiI, O.chkOrtResiF,
                              "¤", O.chkSelOrt, O.chkLocIncPartner, O.chkLocIncEltern, "¤", O.rdbOrtNamInc, O.txtOrtFilt)
                Case "SelectPersA"
                    Dim P As FrmPersAusw = OFB.PaFrm
                    Dim df() As ComboBox = {P.cmbDf0, P.cmbDf1, P.cmbDf2, P.cmbDf3, P.cmbDf4}
                    Dim dv() As ComboBox = {P.cmbDv0, P.cmbDv1, P.cmbDv2, P.cmbDv3, P.cmbDv4}
                    Dim tb() As CheckBox = {P.chkTb0, P.chkTb1, P.chkTb2, P.chkTb3, P.chkTb4}
                    Dim tx() As TextBox = {P.txtDf0, P.txtDf1, P.txtDf2, P.txtDf3, P.txtDf4}
                    Dim vd() As TextBox = {P.txtVd0, P.txtVd1, P.txtVd2}
                    Dim bd() As TextBox = {P.txtBd0, P.txtBd1, P.txtBd2}
                    ' Each of the five rows is the "¤" field with the same number. It starts with
                    ' two digits holding the field combo's index + 10, followed by data that
                    ' depends on the row.
                    For r As Integer = 0 To 4
                        Dim s1 As String = w(r)
                        Dim k As Integer
                        ' A missing or non-numeric prefix reads as 10, which is index 0.
                        If s1.Length < 2 OrElse Not Integer.TryParse(s1.Substring(0, 2), k) Then k = 10
                        k -= 10
                        SetCmb(df(r), k)
                        ' Rows 0 to 2 whose index is at or past OFB.bIdxDat hold a date range
                        ' instead of the combo, check box and text.
                        If r <= 2 AndAlso k >= OFB.bIdxDat Then
                            ' Row with a date range: from-date, to-date (each up to 10 chars), flag.
                            Dim m As String = If(s1.Length > 3, s1.Substring(2, s1.Length - 3), "")
                            ' The middle part leaves out the two prefix digits and the last
                            ' character. A 23-character field gives 20 characters: the first 10
                            ' are the from-date and the remaining 10 the to-date.
                            vd(r).Text = If(m.Length > 10, m.Substring(0, 10), m)
                            bd(r).Text = If(m.Length > 10, m.Substring(10), "")
                            ' The flag is the last character; a field holding only the prefix
                            ' leaves the box unchecked.
                            tb(r).Checked = s1.Length > 2 AndAlso s1.EndsWith("1")
                        Else
                            ' Otherwise the rest after the prefix holds one digit for the value
                            ' combo, one flag, and then text up to the end of the field.
                            ParseLine(If(s1.Length >= 2, s1.Substring(2), ""), dv(r), tb(r), tx(r))
                        End If
                    Next
                Case "SelectPersB"
                    Dim P As FrmPersAusw = OFB.PaFrm
                    Dim w1() As ComboBox = {P.cmbW10, P.cmbW11, P.cmbW12, P.cmbW13}
                    Dim wv() As ComboBox = {P.cmbWv0, P.cmbWv1, P.cmbWv2, P.cmbWv3}
                    Dim w2() As ComboBox = {P.cmbW20, P.cmbW21, P.cmbW22, P.cmbW23}
                    For r As Integer = 0 To 3
                        ' Example: "12315" selects index 2 in the first combo box, 3 in the middle
                        ' one and 5 in the last.
                        ParseLine(w(r), D2(w1(r)), wv(r), D2(w2(r)))
                    Next
                Case "OthOptCont2"
                    Dim t As New List(Of Object) From {D.chkTaufe, D.chkTaufeErs, D.chkOldDate, D.chkCalcAgeDM, "¤"}
                    ' The items of the second field depend on OFB.bTyp, which the "GeneralDef1"
                    ' line sets, so that line must be read before this one. A type outside 1-9
                    ' adds nothing here.
                    Select Case OFB.bTyp
                        Case 1 : t.AddRange({D.chkPartnerNr, D.chkUnverh, D.chkEinPers, D.chkWeitPart, D.chkKindKomp, D.chkElternPartn, D.chkPartChil, D.chkAusKindAll, D.chkNoChild})
                        Case 2 : t.AddRange({D.chkElternElim, D.chkKindKomp, D.chkPartChil, D.chkPartChilPlac, D.chkNoUnknParent})
                        Case 3 : t.Add(D.chkAusKindAll)
                        Case 4 To 8
                            ' The Sk() entries skip positions that have no control for these
                            ' types, so the controls after them keep their places.
                            t.AddRange({D.chkPartnership, D.chkEltern, D.chkKind, D.chkGeschw, D.chkElternPartn4, D.chkPartPart, Sk(), D.chkAllKomp4F, D.chkAllKomp4, Sk(), Sk()})
                            If OFB.bTyp >= 7 Then
                                ' For types 7 and 8, positions 12 and 13 of field 1 are
                                ' rdbStammVat and rdbStammMut. When neither of them is "1",
                                ' rdbStammVat is switched on before parsing as the default.
                                If w(1).Length > 13 AndAlso w(1)(13) <> "1"c AndAlso w(1)(12) <> "1"c Then D.rdbStammVat.Checked = True
                                t.AddRange({D.chkPartChil7, D.rdbStammVat, D.rdbStammMut, D.chkEltPartKind, D.chkPartPartKind, D.chkStammPartChil})
                            Else
                                t.AddRange({D.chk1Link, D.chk1List, D.chk1Elt})
                            End If
                        Case 9 : t.AddRange({D.chkPartnership, D.chkUnverh, D.chkEinPers, D.chkElternElim, D.chkPartChil})
                    End Select
                    t.AddRange({"¤", D.chkWeiBez, D.chkRelaEvent})
                    Select Case OFB.bTyp
                        Case 1 To 3 : t.AddRange({D.chkRelaDate, D.chkRelaOrt, D.chkBezKind, D.chkRelaElim})
                        Case 9 : t.AddRange({D.chkPate, D.chkPateZusatz, D.chkTrauz, D.chkTrauzZusatz})
                    End Select
                    t.AddRange({D.chkKiElBez, "¤", D.chkDateEduc, D.chkDateOccu, D.chkDateReli, D.chkDateResi,
                                "¤", D.chkResnConf, D.chkResnLock, D.chkResnPriv, D.chkResnNote, D.chkDelResnNote,
                                "¤", D.txtSuppType, "¤", D.chkList2Fam, "¤", D.txtEliT11, "¤", D.txtEliT12})
                    ' ToArray passes the assembled list as the ParamArray, in the order it was
                    ' built above.
                    ParseLine(sVal, t.ToArray)
                Case "OthOptLayO_11"
                    ParseLine(sVal, D.chkGesamtDat, D1(D.nudLzHei), D.chkFileSize, D.chkNaviNmbr, D.chkDelAmp, D.chkDelPartUnkn, D.chkPrtCol,
                              D.chkNamLz, D.chkTrennLinie, D.chkZuDatEinord, D.chkAddGap, D.chk1LineBD, D.chkTypMarrFront, D.chkSupNr1Partner,
                              D.chkAddNrKind, D.chkSupTitLink, D.chkRepAmpArab, D.chkRepAmpRom, D.chkComfTitLink, D.chkRedFuss, D.chkLz3Cmt,
                              "¤", D.chkZeilenschaltung, D.chkNoteIta, D.chkNam3, D.chkFontDf, D.chkFontNo, D.chkFontSo, D.chkSourIta,
                              D.chkQtxtRestZei, D.chkMultSouTxt, D.chkNtxtRestZei, D.chkQdesRestZei, D.chkMultSouDes,
                              "¤", D.nudFontDfNo, "¤", D.nudStartZiff, "¤", D.txtStartZiffPre, "¤", D.txtRepAmp)
                Case "OthOptLayO_21"
                    ' Position 2 of field 11 is the flag of rdbExidText; when it is not "1",
                    ' rdbExidLink is switched on first.
                    If Not (w(11).Length > 2 AndAlso w(11)(2) = "1"c) Then D.rdbExidLink.Checked = True
                    ParseLine(sVal, D.chkNewLineDf, D.chkNewLineE, D.chkNewLineN, D.chkNewLineK, D.chkNewLineO, D.chkNewLineB, D.chkNewLineCDB,
                              D.chkMarkZei, D.chkNewLineP, D.chkTrenStdSup, D.chkNewLineMuD, D.chkNewLineMuE, D.chkNewLineMed,
                              "¤", D.chkRufSep, D.chkRufNam, D.cmbRufNam, "¤", D.chkAltName, D.cmbAltName,
                              "¤", D.cmbChilSequNr, "¤", D.txtChilSequCh,
                              "¤", D.chkOccuIn, D.chk1TagsIn, D.chkLfdNr, D.cmbLfdNr, "¤", D.txt1TagsIn, "¤", D.chkCont2,
                              "¤", Txt(Sub(v) OFB.sWasZeiFile = v), "¤", D.chkDelChilInd, D.chkRedChilNr, "¤", D.txtImpress,
                              "¤", D.chkDelI, D.chkDelFamId, D.rdbExidText, D.chkExidLink, D.chkAgeTrim, D.chkAgeYonly, "¤", D.nudFontChi)
                    ' SetNewLine runs only after every control of this line has been set.
                    SetNewLine()
                Case "DfPerson1"
                    ParseLine(sVal, D.chkAdresse, D.chkAusbild, D.chkBeruf, D.chkBuergOrt, D.chkDbId, D.chkDivers, D.chkFamName, D.chkKarteiNr,
                              D.chkKommEhe, D.chkKommPers, D.chkLebensOrt, D.chkQuelleP, D.chkKomEEven, D.chkKomPEven, D.chkReligion,
                              D.chkTodesUrsache, D.chkSpGrpEhe, D.chkSpGrpPers, D.chkStdAtt, D.chkStdEveEhe, D.chkStdEvePers, D.chkStdLds,
                              D.chkKommLBo, D.chkKommBer, D.chkKommName, D.chkQuelleE, D.chkAdop, D.chkAdresseF, D.chkKommFnam,
                              D.chkHofname, D.chkKommHof)
                Case "DfPerson2"
                    ' This list matches DfPerson1 position for position. Sk() stands where
                    ' DfPerson1 has chkDbId (4) and chkAdresseF (27), which have no counterpart
                    ' here.
                    ParseLine(sVal, D.chkPaAdresse, D.chkPaAusbild, D.chkPaBeruf, D.chkPaBuergOrt, Sk(), D.chkPaDivers, D.chkPaFamName,
                              D.chkPaKarteiNr, D.chkPaKommEhe, D.chkPaKommPers, D.chkPaLebensOrt, D.chkPaQuelleP, D.chkPaKomEEven,
                              D.chkPaKomPEven, D.chkPaReligion, D.chkPaTodUrsache, D.chkPaSpGrpEhe, D.chkPaSpGrpPers, D.chkPaStdAtt,
                              D.chkPaStdEveEhe, D.chkPaStdEvePers, D.chkPaStdLds, D.chkPaKommLBo, D.chkPaKommBer, D.chkPaKommName,
                              D.chkPaQuelleE, D.chkPaAdop, Sk(), D.chkPaKommFnam, D.chkPaHofname, D.chkPaKommHof)
                Case "DfChild"
                    ParseLine(sVal, D.chkKiZd, D.chkKiNnam, D.chkKiSpGrp, D.chkKiAdop, D.chkKiZn, D.chkKiTodesUrsache, D.chkKiKomm,
                              D.chkKiNnamElt, D.chkKiOccu, D.chkKiReli)
                Case "ReplaceChar" : ParseLine(sVal, D.txtCrErs, "¤", D.txtCont2)
                Case "TrenMarkChar"
                    ParseLine(sVal, D.txtTrenStGp, "¤", D.txtTrenSt1, "¤", D.txtMarkDf, "¤", D.txtMarkEvent, "¤", D.txtTrenMul, "¤", D.txtTrenMulSour)
                ' Each sort line is checked against the entry count held in OFB before it may
                ' replace the order array.
                Case "SrtDfIndi" : SetBoutSort(OFB.bOutIo, OFB.bAnzOutI, sVal)
                Case "SrtDfFam" : SetBoutSort(OFB.bOutFo, OFB.bAnzOutF, sVal)
                Case "SrtIattr" : SetBoutSort(OFB.bOutIao, OFB.bIattr, sVal)
                Case "SrtIeven" : SetBoutSort(OFB.bOutIeo, OFB.bIeven, sVal)
                Case "SrtFeven" : SetBoutSort(OFB.bOutFeo, OFB.bFeven, sVal)
                Case "Srt2Tag" : SetBoutSort(OFB.bOut2To, OFB.b2Tag, sVal)
                Case "SrtSour" : SetBoutSort(OFB.bOutSo, OFB.bSrtSo, sVal)
                Case "SortOut"
                    ' Positions 0-3 are one-digit combo indexes and position 4 is the flag of
                    ' rdbDatSrt1. Without a "1" there, rdbDatSrt2 is switched on.
                    If Not (sVal.Length > 4 AndAlso sVal(4) = "1"c) Then D.rdbDatSrt2.Checked = True
                    ParseLine(sVal, D.cmbSrt1, D.cmbSrt2, D.cmbSrt3, D.cmbSrt4, D.rdbDatSrt1)
                Case "SortSpDat"
                    ParseLine(sVal, D.chkSoDat, D.chkSoDatAus, D.cmbSoDat, ";", D.txtSoDat1, ";", D.txtSoDat2, ";", D.txtSoDat3)
                Case "SortOthr"
                    ParseLine(sVal, D.cmbSort, "¤", D.chkSortK, D.chkSrtLedMut, D.chkSrtUmlDuden, D.chkSortP, "¤", D.chkSrtNnCode46)
                Case "SortSpec" : ParseLine(sVal, D.chkReliTauf, D.chkOvD, D.chkPvK, D.chkSourName, D.chkSourFam)
                Case "MediaOpt2"
                    ' Position 16 of the first field is the flag of rdbFotoWidth; when it is not
                    ' "1", rdbFotoHeight is switched on.
                    If Not (w(0).Length > 16 AndAlso w(0)(16) = "1"c) Then D.rdbFotoHeight.Checked = True
                    ParseLine(sVal, D.chkPeFoto, D.chkPeMediaAndere, D.rdbMedKopieAus, D.rdbMedKopieSub, D.chkPaFoto, D.chkPaMediaAndere,
                              D.chkFotoErst, D.chkMedSour, D.rdbMedLnkEnd, D.rdbMedLnkIF, D.chkMedLnkEve, D.rdbMedPicEnd, D.rdbMedPicIF,
                              D.rdbFotoLink, D.rdbFoto, D.rdbFotoAndLink, D.rdbFotoWidth, D.chkMedLoc, D.chkFotoPrim, D.chkFotoNaming,
                              D.chkInetFiles, D.chkTitlLnk, D.chkFotTitSup, D.chkFotSouTit, D.chkFotRestZei, D.chkChFoto, D.chkChMediaAndere,
                              "¤", D.nudFotoPixel, "¤", D.nudFotoAnzahl)
                Case "MediaPath" : D.txtMedienVerz.Text = sVal
                Case "AnceReport" : ParseLine(sVal, D.cmbNrSchema, D.nudAnzGenerat)
                Case "ProbLstNam" : OFB.PsFrm.txtNachName.Text = sVal
                Case "ProbFstNam" : OFB.PsFrm.txtVorName.Text = sVal
                Case "Footer"
                    Dim Fo As FrmFooter = OFB.FoFrm
                    ' rdbHomepageE is switched on unless the first two characters of field 1 are
                    ' both "1", that is, unless chkHomepage and rdbHomepageG are both set.
                    If Not w(1).StartsWith("1", StringComparison.Ordinal) OrElse w(1).Length < 2 OrElse w(1)(1) <> "1"c Then Fo.rdbHomepageE.Checked = True
                    ParseLine(sVal, Txt(Sub(v) OFB.sFoot = v), "¤", Fo.chkHomepage, Fo.rdbHomepageG, "¤", Fo.txtHomepage)
                    ' The footer text is stored in sFoot first and then copied into the window. It
                    ' ends at the first "¤", so it cannot contain one.
                    Fo.txtIn1.Text = OFB.sFoot
                Case "Cover"
                    Dim I As FrmDeckblatt = OFB.IdxFrm
                    ' The first character is the flag of rdbIdxLstStd; without a "1", rdbIdxLstImg
                    ' is switched on.
                    If Not sVal.StartsWith("1") Then I.rdbIdxLstImg.Checked = True
                    ParseLine(sVal, I.rdbIdxLstStd, I.chkLine1Bld, I.chkLine1Ita, I.chkLine2Bld, I.chkLine2Ita, I.chkLine3Bld, I.chkLine3Ita,
                              "¤", Txt(Sub(v) OFB.sLogoFile = v), "¤", I.txtLine1Txt, "¤", I.txtLine2Txt, "¤", I.nudFotoPix,
                              "¤", I.nudLin1Pt, "¤", I.nudLin2Pt, "¤", I.nudLin3Pt, "¤", I.rdbTit1, I.rdbTit2, I.rdbTit3, I.rdbTit4)
                    ' The logo path, read into sLogoFile above, is shown in the window only after
                    ' parsing.
                    I.txtLogo.Text = OFB.sLogoFile
                Case "StatBase"
                    ParseLine(sVal, S.chkStatNn, S.chkStatVn, S.chkStatEmig, S.chkStatCaus, S.chkStatAeltD, S.chkStatJuePart, S.chkStatDifM,
                              S.chkStatKiPaar, S.chkStatKiPers, S.chkStatBirt, S.chkStatDeat, S.chkStatFam, S.chkStatMarr, S.chkStatPers,
                              S.chkStatMale, S.chkStatFemale, S.chkStatUnbek, S.chkStatLebend)
                Case "StatDeta"
                    ParseLine(sVal, S.chkTwinB, S.chk1ChiB, S.chkVnB, S.chkNnB, S.chkAltPartM, S.chkAltM, S.chkAltDifPart, S.chkOrtBPart,
                              S.chkMultM, S.chkInfaD, S.chkMothD, S.chkChilD, S.chkAltD, S.chkDcaus, S.chkDold, S.chkKiBuLueck, S.chkBMD,
                              S.chkOccu, S.chkEmig, S.chkVnBint, S.chkMarMon, S.chkNnBint, S.chkBirMon, S.chkVnC, S.chkKiPer, S.chkKiPaa,
                              S.chkMarTag, S.chk1ChiM, S.chkAhnGen, S.chkDmon, S.chkReliB)
                Case "StatDetaS"
                    ParseLine(sVal, S.nudDetStdV, ";", S.nudDetStdB, ";", S.nudDetStdInt, ";", S.nudDetStdTop2, ";", S.chkDetStd0Int,
                              "¤", S.chkCsv, S.chkStatGesa, S.chkLinCo, S.chkSumZei, S.chkAnzHaeuf, ";", S.nudLinCo, ";", S.nudStatFont,
                              "¤", S.txtOrtHeim, "¤", S.txtSkipNameTextVN, "¤", S.txtSkipNameTextNN,
                              "¤", S.chkDelVn2C, S.chkPlac1Komma, S.chkDelNn2C)
                Case "StatDetaK"
                    ParseLine(sVal, S.nudKiBuLueckV, ";", S.nudKiBuLueckB, ";", S.nudKiBuLueck2, "¤", S.chkKiBuLueckBC, S.chkKiBuLueckDB,
                              S.chkKiBuLueckM, S.chkKiBuLueckKomb, "¤", S.txtKiBuLueckRel, "¤", S.txtKiBuLueckOrt)
                Case "StatDetaB"
                    ParseLine(sVal, S.chkTwinBdat, S.chkTwinBDdat, S.chkTwinBH,
                              "¤", S.nud1ChiBV, ";", S.nud1ChiBB, ";", S.nud1ChiB2, ";", S.chk1ChiBH,
                              "¤", S.nudVnB2, ";", S.nudVnB3, ";", S.chkVnBH, "¤", S.nudNnB2, ";", S.nudNnB3, ";", S.chkNnBH,
                              "¤", S.nudVnBint2, ";", S.nudVnBint3, ";", S.chkVnBintH, "¤", S.nudNnBint2, ";", S.nudNnBint3, ";", S.chkNnBintH,
                              "¤", S.nudKiPerB2, ";", S.nudKiPerB3, ";", S.chkKiPerBH, "¤", S.nudBirMon2, ";", S.chkBirMonH,
                              "¤", S.nudVnC2, ";", S.chkVnCH, "¤", S.nudReliB2, ";", S.nudReliB3, ";", S.chkReliBH)
                Case "StatDetaM"
                    ParseLine(sVal, S.nudAltPartM2, ";", S.chkAltPartMausw, S.chkAltPartMH,
                              "¤", S.nudAltM2, ";", S.nudAltM3, ";", S.nudAltMV, ";", S.nudAltMB, ";", S.chkAltMH,
                              "¤", S.nudAltDifPart2, ";", S.nudAltDifPart3, ";", S.nudAltDifPart4, ";", S.chkAltDifPartH,
                              "¤", S.nudOrtBPart2, ";", S.nudOrtBPart3, ";", S.chkOrtBPart1H, S.chkOrtBPartH, S.chkOrtBPartPlac,
                              "¤", S.nudMultM2, ";", S.chkMultMH, "¤", S.nudMarMon2, ";", S.chkMarMonH, "¤", S.nudMarTag2, ";", S.chkMarTagH,
                              "¤", S.nudKiPaaM2, ";", S.nudKiPaaM3, ";", S.chkKiPaaMH,
                              "¤", S.nud1ChiM2, ";", S.nud1ChiM3, ";", S.nud1ChiM4, ";", S.chk1ChiMH)
                Case "StatDetaD"
                    ParseLine(sVal, S.nudDcaus3, ";", S.chkDcausH, "¤", S.nudDold3, ";", S.chkDoldDat, S.chkDoldH,
                              "¤", S.nudInfaD2, ";", S.nudInfaD3, ";", S.nudInfaD4, ";", S.chkInfaDH,
                              "¤", S.nudMothD2, ";", S.nudMothD3, ";", S.nudMothD4, ";", S.chkMothDH,
                              "¤", S.nudChilD2, ";", S.nudChilD3, ";", S.nudChilD4, ";", S.chkChilDH,
                              "¤", S.nudAltD2, ";", S.nudAltD3, ";", S.nudAltD4, ";", S.chkAltDH)
                Case "StatDetaO"
                    ParseLine(sVal, S.nudOccu2, ";", S.nudOccu3, ";", S.chkOccuH, "¤", S.nudEmig2, ";", S.nudEmig3, ";", S.chkEmigH,
                              "¤", S.nudBMD2, ";", S.chkBMDunehe, S.chkBMDH, S.chkBMDuneheE, S.chkBMDuneheM, S.chkBMDuneheBvM,
                              "¤", S.nudAhnGen2, ";", S.nudAhnGen3)
                Case "DataProtect"
                    ParseLine(sVal, f.chkDprRepDate, f.chkDprSupOption, f.chkDprRepVnam, f.chkDprSupDate, f.chkDprLoc, f.chkDpr1Vnam,
                              f.chkDprDateYr, f.chkDprSupIndi, f.chkDprList, f.chkDprRule, f.chkDprAnoIndi, f.cmbNameSrt,
                              "¤", f.nudTod, "¤", f.nudGeburt, "¤", f.nudHeirat,
                              "¤", f.rdbDs1, f.rdbDs2, f.rdbDs3, f.chkDprSfAddNoDate, f.chkDprSfDeat, f.chkDprSfAftAll, f.chkDprSfAftDate,
                              f.chkDprSfAftDateB, f.chkDprSfAddEltKi, f.chkDprSfEltKiUns, f.chkDprSfRemKiElt, f.chkDprSfPaddP,
                              f.chkDprSfRemPP, f.rdbDs4, f.chkDprSfRemEltKi, f.chkDprSfRemNoDE, "¤", f.chkDsIndi)
                Case "PrintOpt"
                    Dim R As FrmPrintOpt = OFB.PrFrm
                    ' The "v" item skips field 2 entirely. After nudSplitPrint and the ";" come
                    ' eight single characters: "5;abcdefgh" puts 5 into nudSplitPrint and "a" to
                    ' "h" into the eight boxes, and a shorter tail leaves the last boxes empty.
                    ParseLine(sVal, R.chkPrintDelCss, R.chkPrintLinkDel, R.chkPrntSplit, R.chkHrDel, R.chkPrintLfdNr, R.chkPrntTabSplit,
                              R.chkPrtKopfFuss, R.chkPaddg, "¤", R.cmbPrintLink, "¤", New It("v", Nothing), "¤", R.nudSplitPrint, ";",
                              C1(R.txtSplit1), C1(R.txtSplit2), C1(R.txtSplit3), C1(R.txtSplit4), C1(R.txtSplit5), C1(R.txtSplit6), C1(R.txtSplit7), C1(R.txtSplit8))
                Case "PrintFont"
                    Dim R As FrmPrintOpt = OFB.PrFrm
                    Dim g(,) As RadioButton = {{R.rdbBiSf, R.rdbBiGf, R.rdbBiGr}, {R.rdbChSf, R.rdbChGf, R.rdbChGr}, {R.rdbDeSf, R.rdbDeGf, R.rdbDeGr},
                                               {R.rdbBuSf, R.rdbBuGf, R.rdbBuGr}, {R.rdbDaSf, R.rdbDaGf, R.rdbDaGr}, {R.rdbMaSf, R.rdbMaGf, R.rdbMaGr},
                                               {R.rdbDiSf, R.rdbDiGf, R.rdbDiGr}, {R.rdbPmSf, R.rdbPmGf, R.rdbPmGr}, {R.rdbPdSf, R.rdbPdGf, R.rdbPdGr},
                                               {R.rdbMalSf, R.rdbMalGf, R.rdbMalGr}, {R.rdbFemSf, R.rdbFemGf, R.rdbFemGr}, {R.rdbUnkSf, R.rdbUnkGf, R.rdbUnkGr}}
                    ' The first character of field 0 sets the font check box; the next 12
                    ' characters each pick one of three radio buttons per row.
                    R.chkFont.Checked = w(0).StartsWith("1")
                    For j As Integer = 0 To 11
                        ' A missing character gives 0, and any other value is clamped to 0-2. So
                        ' "1201" selects the third button in row 0, the first in row 1, the second
                        ' in row 2, and the first in every row after that.
                        Dim k As Integer = If(w(0).Length > j + 1, AscW(w(0)(j + 1)) - 48, 0)
                        g(j, Math.Max(0, Math.Min(2, k))).Checked = True
                    Next
                    ' Field 1 holds twelve texts separated by ";", so none of them can contain
                    ' ";".
                    ParseLine(w(1), R.txtBirt, ";", R.txtChr, ";", R.txtDeat, ";", R.txtBuri, ";", R.txtDia, ";", R.txtMarr, ";", R.txtDiv,
                              ";", R.txtPart, ";", R.txtSepa, ";", R.txtMale, ";", R.txtFema, ";", R.txtUnkn)
                    ' Appending ";;;" guarantees at least four parts: the name, the size and two
                    ' more values.
                    Dim fz() As String = (w(2) & ";;;").Split(";"c)
                    Dim sz As Double
                    ' The array is created only when it is missing; an existing one is reused, and
                    ' only its first row is written.
                    If OFB.sFontGz Is Nothing Then ReDim OFB.sFontGz(0, 3)
                    OFB.sFontGz(0, 0) = fz(0)
                    ' The size is stored divided by 100 in invariant notation, so "1150" gives
                    ' "11.5"; unparsable text gives "0".
                    OFB.sFontGz(0, 1) = If(Double.TryParse(fz(1), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, sz), (sz / 100).ToString(Globalization.CultureInfo.InvariantCulture), "0")
                    OFB.sFontGz(0, 2) = fz(2) : OFB.sFontGz(0, 3) = fz(3)
                    ' The button shows the font name only when one is given.
                    If fz(0).Length > 0 Then R.cmdFont.Text = fz(0)
                Case "TransCD"
                    Dim U As FrmUsbTrans = OFB.UtFrm
                    ' Position 2 is the flag of rdbRenameTitEig; without a "1" there,
                    ' rdbRenameTitOfb is switched on.
                    If Not (sVal.Length > 2 AndAlso sVal(2) = "1"c) Then U.rdbRenameTitOfb.Checked = True
                    ParseLine(sVal, U.chkAuto, U.chkStartRename, U.rdbRenameTitEig, U.chkDelUsbFold, "¤", U.txtUsbFold, "¤", U.txtRenameTitEig)
                Case "PlacesT3"
                    ParseLine(sVal, D.chkPlaces, D.chkPlacesGov, D.chkPlacesGoMap, D.chkPlacesOsm, D.chkPlacesWiMap, D.chkPlacesHist,
                              D.chkPlacesHistSpec, D.chkPlacesUmap, "¤", D.nudOptLaLo, "¤", D.cmbOptHist, "¤", D.cmbOptHistSpec,
                              "¤", D.txtHistLaO, ";", D.txtHistLaU, ";", D.txtHistLoO, ";", D.txtHistLoU,
                              "¤", D.txtHistSpLaO, ";", D.txtHistSpLaU, ";", D.txtHistSpLoO, ";", D.txtHistSpLoU,
                              "¤", D.nudPlacesUmap, "¤", D.cmbPlacesUmapSer, "¤", D.txtPlacesUmap)
            End Select
        Catch ex As Exception
            ' An exception on any line is shown with the key in the message and not rethrown, so
            ' the caller can go on with the next line.
            MessageBox.Show(Base.InsDat(OFB.lMb(6), "TransOfdData", sNam, "", "") & ex.Message, OFB.lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Sort order line "3;7;1;..." into an order array; a line of the wrong length keeps the
    ' defaults of InitSortDatAll.
    Private Sub SetBoutSort(ByRef bOut As Integer(), anz As Integer, sTxt As String)
        ' Trailing ";" are removed before splitting, so "3;7;1;" yields three entries.
        Dim s() As String = sTxt.TrimEnd(";"c).Split(";"c)
        ' Fewer entries than anz, or a count of zero or below, keeps the current order; extra
        ' entries beyond anz pass this check.
        If s.Length < anz OrElse anz <= 0 Then Exit Sub
        Dim tmp(anz - 1) As Integer
        For i As Integer = 0 To anz - 1
            ' This loop only validates: a single non-integer among the first anz entries leaves
            ' the order unchanged.
            If Not Integer.TryParse(s(i), tmp(i)) Then Exit Sub
        Next
        ' Once the check passes, the original text, not tmp, is handed to GetBoutSort, which fills
        ' the array.
        GetBoutSort(bOut, anz, sTxt)
    End Sub

End Class

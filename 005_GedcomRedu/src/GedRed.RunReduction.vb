Partial Public Class GedRed

#Region "Reduzieren"
    ''' <summary>
    ''' Reduces the GEDCOM file: reads it into the tables, selects persons (place, additional
    ''' fields, person selection, elimination, ancestors/descendants, relatives), sets the data
    ''' protection, and writes _red.ged, the log, the person list _red.txt and the data protection
    ''' lists.
    ''' </summary>
    Public Sub StartRedu()
        ' The status line is cleared first so that only messages from this run remain visible.
        WriteTss("")
        ' For a zipped input, extraction runs before anything else, because it sets sGedFiNaO, the
        ' file the reader opens later.
        If boGdz Then Prepare_Ged_Gdz()
        boAllPers = False
        ' The form options are copied into flags here; IsReady4Select and every later step read
        ' those flags, not the controls.
        PrepSelParam()
        If Not IsReady4Select() Then Exit Sub
        ' The output name is worked out again after the flags are set, and the folder is created
        ' if it is missing (an existing folder is left as it is).
        sGedFiNaM = GetFiNaM()
        Directory.CreateDirectory(Path.GetDirectoryName(sGedFiNaM))
        ' Media to "\gdz" share the folder with this run's log and lists: emptied before they open.
        If Not boGdz AndAlso chkObje.Checked AndAlso chkObjeCopy.Checked AndAlso rdbObjeT0.Checked AndAlso chkObjeDel.Checked Then Base.DeleteFiles(Path.GetDirectoryName(sGedFiNaM), "*.*")
        cmdEditLog.Enabled = False : cmdEditList.Enabled = False
        BlockButtons(True)
        ' The log sits beside the person list, for example "x_red.txt" gives "x_red.log".
        GedEin.sLogFile = sGedFiNaL.Replace("_red.txt", "_red.log")
        ' False overwrites the log of any earlier run; the Finally block below closes it on every
        ' path, including the early Exit Sub statements.
        GedEin.oLogFile = New StreamWriter(GedEin.sLogFile, False, Encoding.UTF8)
        Try
            GedEin.oLogFile.WriteLine(Base.InsDat(lMb(36), CStr(Now)) & "  -  GedcomRedu: " & PgmVer)
            GedEin.oLogFile.WriteLine(Base.InsDat(lMs(84), sGedFiNaO))
            ' The log counters and the place-comma option are reset for each run, so nothing
            ' carries over from an earlier reduction.
            iLogG = 0 : kLogG = 0
            iPlacKomma = CInt(nudOptPlac.Value)
            If Not Gein.GetGedData() Then
                WriteTss(lMs(89))
                Exit Sub
            End If
            ' Protection status is computed on the freshly read tables, before any selection flag
            ' is set.
            SetDataProtection()
            ' The array is sized to the number of person records read in this run, with three rows
            ' per person.
            ReDim boSelOZP(2, iRecId - 1)
            ' With no active place, additional-field or person selection, every person is taken;
            ' otherwise each active selection runs and GetSelectedPerson combines their results.
            If boAllPers OrElse Not (boSelPlac OrElse boSelZus OrElse boSelIndi) Then
                SelectAll()
            Else
                If boSelPlac Then SelectOrt()
                If boSelZus Then SelectPerson_Za()
                If boSelIndi Then SelectPerson_Pa()
                GetSelectedPerson()
            End If
            ' Elimination can only remove persons: a flag that is already False is never checked,
            ' so CheckEliPers never adds anyone.
            If boZusEliPers Then
                For i As Integer = 0 To iRecId - 1
                    If boDaI(i_Sel, i) Then boDaI(i_Sel, i) = CheckEliPers(i)
                Next
            End If
            ' The proband list is built only after elimination, so removed persons cannot become
            ' probands.
            Prep_iFndI()
            If boVorF OrElse boNachK Then
                If Not ChooseProbands() Then
                    WriteTss(lMb(24))
                    Exit Sub
                End If
                ' If either generation limit is above zero, the generation-limited variant runs;
                ' otherwise ancestors and descendants are followed without a limit.
                If nudGeneratVorF.Value > 0 OrElse nudGeneratNachK.Value > 0 Then SelectPerson_VfNk_Gen() Else SelectPerson_VfNk()
            End If
            SelectPerson_Opt()
            ' Both protection lists need data protection to be on and their own checkbox to be
            ' checked.
            If boDs AndAlso chkDprPers.Checked Then AusDsPers()
            If boDs AndAlso chkDprRule.Checked Then AusRuleDS()
            GetCounterIF()
            GedEin.oLogFile.WriteLine(Base.InsDat(lMs(86), CStr(iAnzI)) & ", FAM: " & iAnzF)
            ' Output is written only after the counts have been logged, so the log shows the final
            ' selection.
            Gaus.GetGedData()
            If chkOut.Checked Then AusPersonList()
        Finally
            GedEin.oLogFile.Close()
            BlockButtons(False)
            ' The log button depends on the file existing, because an early exit may leave the log
            ' empty but present.
            cmdEditLog.Enabled = File.Exists(GedEin.sLogFile)
            CheckDsEnabled()
        End Try
    End Sub

    ''' <summary>
    ''' Takes the options of the form into the flags and tables the selection routines read.
    ''' </summary>
    Private Sub PrepSelParam()
        ' Each Set...Color call also refreshes its selection flag, so the flags match the current
        ' controls.
        SetOrtAuswColor()
        ' boPaNoErr has to be set before SetPersAuswColor, which reads it.
        boPaNoErr = PaFrm.CheckFormel()
        SetPersAuswColor(1)
        SetZusatzAuswColor(1)
        SetEliAuswColor()
        PrepZusSel()
        boVorF = chkVorF.Checked : boNachK = chkNachK.Checked
        ' A family-line option counts only while its checkbox is enabled, so a checked but
        ' disabled box has no effect.
        boStV = chkStammVat.Checked AndAlso chkStammVat.Enabled : boStM = chkStammMut.Checked AndAlso chkStammMut.Enabled
        boStamm = boStV OrElse boStM
        boPartner = chkPartner.Checked : boKind = chkKind.Checked : boParent = chkParent.Checked
        boAsso = chkAsso.Checked : boGeschw = chkGeschw.Checked
        boEltPart = chkElternPartn.Checked AndAlso chkElternPartn.Enabled
        boPartPart = chkPartPart.Checked AndAlso chkPartPart.Enabled
        boPartKind = chkPartKind.Checked AndAlso chkPartKind.Enabled
        boEltPartKind = chkEltPartKind.Checked AndAlso chkEltPartKind.Enabled
        boPartPartKind = chkPartPartKind.Checked AndAlso chkPartPartKind.Enabled
        boSelDat1 = rdbDataSel1.Checked : boSelDat2 = rdbDataSel2.Checked
        ' The second data-selection mode always includes all family data.
        boFamDatAll = chkFamDatAll.Checked OrElse boSelDat2
        boFamDatMin = chkFamDatMin.Checked
        boFamDat = boFamDatAll OrElse boFamDatMin
        boAssoDat = chkAssoDat.Checked AndAlso chkAssoDat.Enabled
        Dim chkRec() As CheckBox = {chkRecNote, chkRecSour, chkRecRepo, chkRecLoc, chkRecAsso}
        ' In the first data-selection mode, all five record types are kept no matter what their
        ' checkboxes show.
        For i As Integer = 0 To 4 : boRecTagSel(i) = boSelDat1 OrElse chkRec(i).Checked : Next
        a1ResnEli.Clear() : a2ResnEli.Clear()
        Dim chkResn() As CheckBox = {chkResnConf, chkResnLock, chkResnPriv}, sResn() As String = {"confidential", "locked", "privacy"}
        For i As Integer = 0 To 2
            ' Each checked restriction adds a level-1 and a level-2 line, for example "1 RESN
            ' locked" and "2 RESN locked".
            If chkResn(i).Checked Then a1ResnEli.Add("1 RESN " & sResn(i)) : a2ResnEli.Add("2 RESN " & sResn(i))
        Next
        boResnEli = a1ResnEli.Count > 0
        boResnNote = chkResnNote.Checked
        boDateYYYY = chkOutYYYY.Checked : boOutYYYY = chkListYYYY.Checked
        Dim chkDs() As CheckBox = {chkDprReplLoc, chkDprBaseDat, chkDprRepVnam, chkDprSupDate, chkDprSuprLoc, chkDpr1Vnam, chkDprDateYr, chkDprSupIndi}
        ' The flag indexes follow the order of the checkbox arrays; SetDataProtection reads
        ' boDs1(7) and boDsSf(0..10) by these positions.
        For i As Integer = 0 To 7 : boDs1(i) = chkDs(i).Checked : Next
        Dim chkSf() As CheckBox = {chkDprSfAddNoDate, chkDprSfAftDate, chkDprSfAftDate, chkDprSfAftAll, chkDprSfDeat, chkDprSfAddEltKi, chkDprSfRemKiElt, chkDprSfPaddP, chkDprSfRemPP, chkDprSfRemEltKi, chkDprSfRemNoDE}
        For i As Integer = 0 To 10 : boDsSf(i) = chkSf(i).Checked : Next
        ' This value is 2 for the second protection method and 1 for every other method.
        bDs1Typ = If(rdbDs2.Checked, 2, 1)
        ' This is the year that is nudGeburt years before the current one, followed by ".00.00";
        ' its first four characters are the year limit that SetDataProtection and AnyRel use.
        sDatAft = CStr(Year(Now) - nudGeburt.Value) & ".00.00"
        sDatAftElKi = sDatAft
    End Sub

    ' Person selection of PaFrm into bPaA, sPaA, sPaAd, bPaB and sPaEinf.
    Private Sub PrepPersSel()
        Dim df() As ComboBox = {PaFrm.cmbDf0, PaFrm.cmbDf1, PaFrm.cmbDf2, PaFrm.cmbDf3, PaFrm.cmbDf4}
        Dim dv() As ComboBox = {PaFrm.cmbDv0, PaFrm.cmbDv1, PaFrm.cmbDv2, PaFrm.cmbDv3, PaFrm.cmbDv4}
        Dim tf() As TextBox = {PaFrm.txtDf0, PaFrm.txtDf1, PaFrm.txtDf2, PaFrm.txtDf3, PaFrm.txtDf4}
        Dim vd() As TextBox = {PaFrm.txtVd0, PaFrm.txtVd1, PaFrm.txtVd2}, bd() As TextBox = {PaFrm.txtBd0, PaFrm.txtBd1, PaFrm.txtBd2}
        For i As Integer = 0 To 4
            ' An unselected combo (-1) is stored as 0.
            bPaA(i, 0) = CShort(Math.Max(0, df(i).SelectedIndex)) : bPaA(i, 1) = CShort(Math.Max(0, dv(i).SelectedIndex))
            ' A trailing ";" is added to each formula text.
            sPaA(i, 0) = tf(i).Text.Trim & ";"
            ' Only the first three rows have from/to fields.
            If i < 3 Then sPaAd(i, 0) = vd(i).Text : sPaAd(i, 1) = bd(i).Text
        Next
        Dim w1() As ComboBox = {PaFrm.cmbW10, PaFrm.cmbW11, PaFrm.cmbW12, PaFrm.cmbW13}, wv() As ComboBox = {PaFrm.cmbWv0, PaFrm.cmbWv1, PaFrm.cmbWv2, PaFrm.cmbWv3}
        Dim w2() As ComboBox = {PaFrm.cmbW20, PaFrm.cmbW21, PaFrm.cmbW22, PaFrm.cmbW23}
        For i As Integer = 0 To 3
            bPaB(i, 0) = Math.Max(0, w1(i).SelectedIndex) : bPaB(i, 1) = Math.Max(0, wv(i).SelectedIndex) : bPaB(i, 2) = Math.Max(0, w2(i).SelectedIndex)
        Next
        iAnzPaEinf = PaFrm.lstTextDef.Items.Count
        ' Math.Max keeps at least one column, so the array exists even when the list is empty.
        ReDim sPaEinf(1, Math.Max(0, iAnzPaEinf - 1))
        For i As Integer = 0 To iAnzPaEinf - 1
            ' The ";" that is added makes sure the split gives at least two parts: "Miller"
            ' becomes {"Miller", ""}, which is stored as ("miller", "*"). An empty part becomes
            ' "*".
            Dim a() As String = (PaFrm.lstTextDef.Items(i).ToString & ";").Split(";"c)
            sPaEinf(0, i) = If(a(0).Trim = "", "*", a(0).Trim.ToLower) : sPaEinf(1, i) = If(a(1).Trim = "", "*", a(1).Trim.ToLower)
        Next
    End Sub

    ' Additional field formula of tab tabAddSel into bZaA, sZaA, sZaAd and bZaB.
    Private Sub PrepZusSel()
        Dim df() As ComboBox = {cmbDf0, cmbDf1, cmbDf2, cmbDf3}, dv() As ComboBox = {cmbDv0, cmbDv1, cmbDv2, cmbDv3}
        Dim tf() As TextBox = {txtDf0, txtDf1, txtDf2, txtDf3}
        For i As Integer = 0 To 3
            ' As in PrepPersSel, an unselected combo is stored as 0; here there are four rows, and
            ' only two have from/to fields.
            bZaA(i, 0) = CShort(Math.Max(0, df(i).SelectedIndex)) : bZaA(i, 1) = CShort(Math.Max(0, dv(i).SelectedIndex))
            sZaA(i, 0) = tf(i).Text.Trim & ";"
        Next
        sZaAd(0, 0) = txtVd0.Text : sZaAd(0, 1) = txtBd0.Text : sZaAd(1, 0) = txtVd1.Text : sZaAd(1, 1) = txtBd1.Text
        Dim w1() As ComboBox = {cmbW10, cmbW11, cmbW12}, wv() As ComboBox = {cmbWv0, cmbWv1, cmbWv2}, w2() As ComboBox = {cmbW20, cmbW21, cmbW22}
        For i As Integer = 0 To 2
            bZaB(i, 0) = Math.Max(0, w1(i).SelectedIndex) : bZaB(i, 1) = Math.Max(0, wv(i).SelectedIndex) : bZaB(i, 2) = Math.Max(0, w2(i).SelectedIndex)
        Next
    End Sub

    ''' <summary>
    ''' The selected persons become the probands in iFndI(0 .. iAnzI - 1).
    ''' </summary>
    Private Sub Prep_iFndI()
        iAnzI = 0
        ' At least one slot is kept; iAnzI counts the filled entries at the front.
        ReDim iFndI(Math.Max(0, iRecId - 1))
        For i As Integer = 0 To iRecId - 1
            ' Example: if only records 2 and 5 are selected, iFndI starts {2, 5} and iAnzI is 2.
            If boDaI(i_Sel, i) Then iFndI(iAnzI) = i : iAnzI += 1
        Next
    End Sub

    ''' <summary>
    ''' Lets the user pick the probands out of the selected persons (not in quiet mode). A family
    ''' line (Stammliste) needs exactly one proband. False stops the reduction.
    ''' </summary>
    Private Function ChooseProbands() As Boolean
        ' With no selected person there is nothing to choose, and the run goes on.
        If iAnzI = 0 Then Return True
        If Not boQuiet Then
            frmProbAuswahl.iAnzLbAva = iAnzI
            ' The proband table has five rows per selected person.
            ReDim frmProbAuswahl.sProbA(4, iAnzI)
            frmProbAuswahl.BuildsProbA()
            frmProbAuswahl.SortsProbAS(bProbSrtIdx, True, False)
            ' OK replaces the front of iFndI with the chosen subset. Ignore keeps every selected
            ' person. Any other result stops the run.
            Select Case PrSel.ShowDialog(Me)
                Case DialogResult.OK
                    iAnzI = frmProbAuswahl.iProbSel.Count
                    For k As Integer = 0 To iAnzI - 1 : iFndI(k) = frmProbAuswahl.iProbSel(k) : Next
                Case DialogResult.Ignore
                Case Else
                    Return False
            End Select
            ' A warning limit of 0 turns the warning off; any answer other than Yes stops the run.
            If nudWarn.Value > 0 AndAlso iAnzI > nudWarn.Value Then
                If MessageBox.Show(Base.InsDat(lMs(92), CStr(iAnzI)), lMs(91), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Return False
            End If
        End If
        ' This check runs in quiet mode too, which skips the dialog. With any count other than
        ' one, the family line is switched off and the run continues.
        If boStamm AndAlso iAnzI <> 1 Then
            WriteTss(lMs(93))
            boStamm = False : boStV = False : boStM = False
        End If
        Return True
    End Function
#End Region

#Region "Datenschutz"
    ''' <summary>
    ''' Sets the status of every person (iDaI(i_Status, )) for the data protection: 9 for persons
    ''' who may be alive after the chosen method and special rules, 4 if those are to be suppressed,
    ''' and 1-4 from the individual code of the profile (DS individuell). Families of a protected
    ''' spouse get 9. Runs before the selection, which never takes suppressed persons.
    ''' </summary>
    Private Sub SetDataProtection()
        Dim i, k As Integer
        Dim iYr As Integer = Year(Now)
        ' The year limit is the first four characters of sDatAft.
        Dim iDat As Integer = CInt(sDatAft.Substring(0, 4))
        ' Column 0 of bDaI is reset for everyone, so a run with protection off leaves every person
        ' unprotected.
        For i = 0 To iRecId - 1 : bDaI(0, i) = 0 : Next
        If boDs Then
            For i = 0 To iRecId - 1
                ' These are the birth, death and marriage years and one more year; 0 means
                ' unknown. The marriage year is the first four characters of column 40.
                Dim bY As Integer = iDaI(0, i), dY As Integer = iDaI(1, i), mY As Integer = CInt(sDaI(40, i).Substring(0, 4)), lY As Integer = iDaI(2, i)
                Dim boNoDate As Boolean = bY = 0 AndAlso dY = 0 AndAlso mY = 0
                Dim r As Integer = -1
                ' Two text columns are joined behind "¤" marks, so "AFT" or "NACH" is found only
                ' at the start of either column.
                Dim sAft As String = ("¤" & sDaI(3, i) & "¤" & sDaI(9, i)).ToUpper
                ' The rules run in order: the death rule gives 4, an AFT/NACH match overrides it
                ' with 3, and the AFT-date rule applies only if neither matched.
                If boDsSf(4) AndAlso boDaI(4, i) AndAlso dY = 0 Then r = 4
                If boDsSf(3) AndAlso (sAft.IndexOf("¤AFT") > -1 OrElse sAft.IndexOf("¤NACH") > -1) Then r = 3
                ' For example, with a year limit of L, an AFT entry whose birth or death year is
                ' above L gives r = 1.
                If boDsSf(1) AndAlso r < 0 AndAlso (sAft.IndexOf("¤AFT") > -1) AndAlso Math.Max(bY, dY) > iDat Then r = 1
                If r < 0 AndAlso Not boNoDate Then
                    ' Select Case True takes the first checked method. Case Else is the method
                    ' used when none of the other three is checked.
                    Select Case True
                        Case rdbDs2.Checked
                            boDaI(2, i) = bY > 0 AndAlso iYr - bY < nudGeburt.Value
                            boDaI(3, i) = dY > 0 AndAlso iYr - dY < nudTod.Value
                            If boDaI(2, i) OrElse boDaI(3, i) Then r = 2
                        Case rdbDs3.Checked
                            ' This method checks the last of the four years against the smallest
                            ' of the three age limits.
                            If lY > 0 AndAlso iYr - lY < Math.Min(nudTod.Value, Math.Min(nudHeirat.Value, nudGeburt.Value)) Then r = 1
                        Case rdbDs4.Checked
                            ' This method uses the death year, else the birth year, else the
                            ' marriage year; Case Else uses the death year, else the marriage
                            ' year, else the birth year.
                            If If(dY > 0, iYr - dY < nudTod.Value, If(bY > 0, iYr - bY < nudGeburt.Value, iYr - mY < nudHeirat.Value)) Then r = 1
                        Case Else
                            If If(dY > 0, iYr - dY < nudTod.Value, If(mY > 0, iYr - mY < nudHeirat.Value, iYr - bY < nudGeburt.Value)) Then r = 1
                    End Select
                End If
                ' A person with no date at all is protected only if the matching rule is on, with
                ' r = 0.
                If r < 0 AndAlso boNoDate AndAlso boDsSf(0) Then r = 0
                ' Stored as r + 1, so 0 means unprotected. For example, r = 2 from the second
                ' method is stored as 3.
                bDaI(0, i) = r + 1
            Next
            ' rules after the method: persons without date get or lose the protection of relatives
            For i = 0 To iRecId - 1
                ' Updates take effect during the loop, so a person raised here counts as protected
                ' for relatives visited later in the same loop.
                If bDaI(0, i) = 0 AndAlso NoDate(i) Then
                    If boDsSf(5) AndAlso AnyRel(i_Ehem, i, True) Then bDaI(0, i) = 6
                    ' The second relative rule runs only if the first one did not already protect
                    ' the person.
                    If boDsSf(7) AndAlso bDaI(0, i) = 0 AndAlso AnyRel(i_Ehep, i, True) Then bDaI(0, i) = 8
                End If
            Next
            For i = 0 To iRecId - 1
                ' Only persons protected by the no-date rule (value 1) can lose protection here. A
                ' negative code records which rule removed it, and the last matching rule wins.
                If bDaI(0, i) = 1 AndAlso NoDate(i) Then
                    If boDsSf(10) AndAlso sDaI(i_Ehem, i) = "" Then bDaI(0, i) = -11
                    If boDsSf(8) AndAlso AnyRel(i_Ehep, i, False) Then bDaI(0, i) = -9
                    If boDsSf(9) AndAlso AnyRel(i_Ehem, i, False) Then bDaI(0, i) = -10
                    If boDsSf(6) AndAlso AnyRel(iKind, i, False) Then bDaI(0, i) = -7
                End If
            Next
            For i = 0 To iRecId - 1
                ' Any positive value, including the relative codes 6 and 8, means protected;
                ' negative values and 0 do not.
                iDaI(i_Status, i) = If(bDaI(0, i) > 0, If(boDs1(7), satYes.Göttin, satYes.Schutz), satYes.Keiner)
            Next
        End If
        ' DS individuell: code 1-4 of the person, taken only where its box is checked
        If boDsSp Then
            Dim chkCod() As CheckBox = {chkDsSpCod1, chkDsSpCod2, chkDsSpCod3, chkDsSpCod4}
            For i = 0 To iRecId - 1
                ' Column 1 of bDaI holds the person's individual code; 0 means no code.
                k = bDaI(1, i)
                ' The individual code overwrites the status set by the method above.
                If k > 0 AndAlso chkCod(k - 1).Checked Then iDaI(i_Status, i) = k
            Next
        End If
        For k = 0 To iRecFd - 1
            iDaF(i_Status, k) = satYes.Keiner
            ' Spouse references are 1-based with 0 for none, so after subtracting 1 a missing
            ' spouse becomes -1 and is skipped.
            For Each p As Integer In {iDaF(i_Mann, k) - 1, iDaF(i_Frau, k) - 1}
                ' A family becomes protected only when a spouse has the plain protection status;
                ' other status values leave it unprotected.
                If p > -1 AndAlso iDaI(i_Status, p) = satYes.Schutz Then iDaF(i_Status, k) = satYes.Schutz
                ' With the second method, a family is flagged when its first year lies within
                ' nudHeirat years.
                If p > -1 AndAlso rdbDs2.Checked Then boDaF(4, k) = iDaF(0, k) > 0 AndAlso iYr - iDaF(0, k) < nudHeirat.Value
            Next
        Next
    End Sub

    Private Function NoDate(i As Integer) As Boolean
        ' Birth and death years must be 0 and column 40 must start with "0000".
        Return iDaI(0, i) = 0 AndAlso iDaI(1, i) = 0 AndAlso sDaI(40, i).StartsWith("0000")
    End Function

    ' True if a relative in column col is protected (boProt) or unprotected with a date before sDatAft.
    Private Function AnyRel(col As Integer, i As Integer, boProt As Boolean) As Boolean
        ' The column holds record indexes separated by ";"; an empty column means no relatives.
        If sDaI(col, i) = "" Then Return False
        For Each s As String In sDaI(col, i).Split(";"c)
            Dim p As Integer = CInt(s)
            If boProt AndAlso bDaI(0, p) > 0 Then Return True
            ' An unprotected relative counts only if they have some date and the later of their
            ' birth and death years is before the year limit.
            If Not boProt AndAlso bDaI(0, p) <= 0 AndAlso Not NoDate(p) AndAlso Math.Max(iDaI(0, p), iDaI(1, p)) < CInt(sDatAft.Substring(0, 4)) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' List of the persons under data protection with the reason (sDsMsg), sorted by name or ID.
    ''' Persons whose protection a special rule removed are listed with "-"; suppressed ones too.
    ''' </summary>
    Private Sub AusDsPers()
        Dim a As New List(Of String)
        For i As Integer = 0 To iRecId - 1
            ' Every non-zero code is listed, including removals (negative) and protected persons
            ' who are selected or suppressed.
            If bDaI(0, i) <> 0 AndAlso (boDaI(i_Sel, i) OrElse iDaI(i_Status, i) = satYes.Göttin) Then
                Dim s As String = (sDaI(1, i) & ", " & sDaI(0, i)).PadRight(30) & " " & sDaI(26, i).PadRight(10) & " " &
                                  frmProbAuswahl.PrepDateB2D(sDaI(34, i), sDaI(37, i))
                ' Example: code -7 shows "- " and the text sDsMsg(6). With sort option 1, column
                ' 26 goes in front so the list is sorted by it.
                a.Add(If(cmbNameSrt.SelectedIndex = 1, sDaI(26, i) & " ", "") & s & "  -> " & If(bDaI(0, i) < 0, "- ", "") & sDsMsg(Math.Abs(bDaI(0, i)) - 1))
            End If
        Next
        ' Sorting compares text without regard to letter case, so any digits in the leading column
        ' are ordered character by character.
        a.Sort(StringComparer.CurrentCultureIgnoreCase)
        Using w As New StreamWriter(sDsPersFile, False, Encoding.UTF8)
            w.WriteLine(Base.InsDat(lMb(36), CStr(Now)))
            w.WriteLine(Base.InsDat(lMs(84), sGedFiNaO))
            w.WriteLine("-".PadRight(80, "-"c))
            For Each s As String In a : w.WriteLine(s) : Next
            w.WriteLine(Base.InsDat(lMs(96), CStr(a.Count)))
        End Using
    End Sub
#End Region

#Region "Auswahl-Status und Farben"
    Public Sub SetOrtAuswColor()
        ' There are nine place flags; the event and residence checkboxes share a flag per row.
        Dim chk() As Boolean = {chkOrtGeburt.Checked, chkOrtTauf.Checked, chkOrtLeben.Checked, chkOrtSterbe.Checked, chkOrtBestatt.Checked,
                                chkOrtBuerger.Checked, chkOrtHeirat.Checked, chkOrtEvenI.Checked OrElse chkOrtResiI.Checked, chkOrtEvenF.Checked OrElse chkOrtResiF.Checked}
        Dim boAny As Boolean = False
        For i As Integer = 0 To 8 : boOrt(i) = chk(i) : boAny = boAny OrElse chk(i) : Next
        ' Spaces and semicolons at either end of the filter text are ignored.
        sOrtFilt = txtOrtFilt.Text.Trim(" "c, ";"c)
        boOrtNamInc = rdbOrtNamInc.Checked
        ' A place selection needs at least one checked place type and a non-empty filter text.
        boSelPlac = boAny AndAlso sOrtFilt.Length > 0
        ' Green means active, red means a filter with no checked place type, and tomato means no
        ' filter.
        lblAuswOrt.ForeColor = If(boSelPlac, Color.Green, If(sOrtFilt.Length > 0, Color.Red, Color.Tomato))
        SetVerknuepf()
    End Sub

    Public Sub SetZusatzAuswColor(b As Integer)
        ' An additional-field selection is active only when its formula has no error and at least
        ' one formula index exists.
        boSelZus = boZusNoErr AndAlso iZusIdxFmax >= 0
        lblAuswZusatz.ForeColor = If(boSelZus, Color.Green, If(boZusNoErr, Color.Tomato, Color.Red))
        lblAddSel2.Visible = boSelZus
        SetVerknuepf()
    End Sub

    Public Sub SetPersAuswColor(b As Integer)
        ' The person parameters are rebuilt first so that iAnzPaEinf is current.
        PrepPersSel()
        ' In simple mode at least one text line is needed; otherwise the formula must have at
        ' least one index.
        boSelIndi = boPaNoErr AndAlso If(PaFrm.rdbEinfSelect.Checked, iAnzPaEinf > 0, iIdxFmax >= 0)
        cmdPersAusw.ForeColor = If(Not boPaNoErr, Color.Red, If(boSelIndi, Color.Green, SystemColors.ControlText))
        lblPaRmk2.Visible = boSelIndi
        SetVerknuepf()
    End Sub

    Public Sub SetEliAuswColor()
        ' The two elimination texts get level prefixes "1 " and "2 ".
        sZusEliPers(0) = "1 " & txtEliT11.Text.Trim : sZusEliPers(1) = "2 " & txtEliT12.Text.Trim
        boZusEliPers = txtEliT11.Text.Trim.Length > 0
        boSuch2 = boZusEliPers AndAlso txtEliT12.Text.Trim.Length > 0
        For i As Integer = 0 To 1
            ' After the prefix, a space at a position above 0 gives 0, otherwise 1. For example,
            ' "1 OCCU Farmer" gives 0 and "1 OCCU" gives 1.
            bZusEliPers(i) = CByte(If(sZusEliPers(i).Substring(2).IndexOf(" ") > 0, 0, 1))
            ' A trailing "*" is removed and forces 1, so "1 OCCU X*" becomes "1 OCCU X" with 1.
            If sZusEliPers(i).EndsWith("*") Then sZusEliPers(i) = sZusEliPers(i).TrimEnd("*"c).TrimEnd : bZusEliPers(i) = 1
        Next
        lblAuswEli.ForeColor = If(boZusEliPers, Color.Green, Color.Tomato)
        lblEliRmk2.Visible = boZusEliPers : lblEliRmk3.Visible = boZusEliPers
    End Sub

    ' AND/OR links between place, additional and person selection
    Private Sub SetVerknuepf()
        grpAnceDesc.Enabled = boSelPlac OrElse boSelZus OrElse boSelIndi
        ' An AND/OR choice is offered only when both sides it links are active.
        pnlOrtZus.Enabled = boSelPlac AndAlso boSelZus
        pnlOzPers.Enabled = (boSelPlac OrElse boSelZus) AndAlso boSelIndi
        ' The links are stored as 1 for the first option and 2 for the second.
        bOrtZus = CByte(If(rdbOrtZus1.Checked, 1, 2))
        bOzPer = CByte(If(rdbOzPers1.Checked, 1, 2))
    End Sub

    ''' <summary>
    ''' Enables the data protection controls that fit the chosen options and the profile.
    ''' </summary>
    Public Sub CheckDsEnabled()
        ' These are the same eight checkboxes that PrepSelParam copies into boDs1.
        boDs = chkDprReplLoc.Checked OrElse chkDprBaseDat.Checked OrElse chkDprRepVnam.Checked OrElse chkDprSupDate.Checked OrElse
               chkDprSuprLoc.Checked OrElse chkDpr1Vnam.Checked OrElse chkDprDateYr.Checked OrElse chkDprSupIndi.Checked
        lblDsAkt1.Visible = Not boDs : lblDsAkt2.Visible = boDs
        grpDsJahre.Enabled = boDs : grpDsMethode.Enabled = boDs : pnlDprList.Enabled = boDs
        txtRepLoc.Enabled = chkDprReplLoc.Checked : txtRepVn.Enabled = chkDprRepVnam.Checked
        chkDprSfAftDateB.Enabled = chkDprSfAftDate.Checked
        grpDprSfKind.Enabled = chkDprSfDeat.Checked OrElse chkDprSfAddNoDate.Checked
        Dim boSf As Boolean = chkDprSfDeat.Checked OrElse chkDprSfAftAll.Checked OrElse chkDprSfAftDate.Checked OrElse chkDprSfAddEltKi.Checked OrElse
                              chkDprSfPaddP.Checked OrElse chkDprSfAddNoDate.Checked
        lblDprSfSelect.Visible = boSf : lblDprSfNoSelect.Visible = Not boSf
        ' The individual codes need a profile that defines them and active data protection.
        chkDsIndi.Enabled = boDsSpDef AndAlso boDs
        pnlDsSp.Enabled = chkDsIndi.Enabled AndAlso chkDsIndi.Checked
        Dim boCod As Boolean = chkDsSpCod1.Checked OrElse chkDsSpCod2.Checked OrElse chkDsSpCod3.Checked OrElse chkDsSpCod4.Checked
        ' boDsSp also needs at least one of the four codes to be checked.
        boDsSp = pnlDsSp.Enabled AndAlso boCod
        lblDsSpNoProf.Visible = Not boDsSpDef
        lblDsSpImpos.Visible = boDsSpDef AndAlso Not boDs
        lblDsSpNotSel.Visible = chkDsIndi.Enabled AndAlso Not chkDsIndi.Checked
        lblDsSpSelect.Visible = pnlDsSp.Enabled
        lblDsSpCode.Visible = pnlDsSp.Enabled AndAlso Not boCod
        chkTransCode.Enabled = boDsSpDef
        ' The list buttons open files from an earlier run, so they need the file to exist.
        cmdDprPers.Enabled = chkDprPers.Checked AndAlso File.Exists(sDsPersFile)
        cmdDprRule.Enabled = chkDprRule.Checked AndAlso File.Exists(sDsRuleFile)
    End Sub

    Public Function GetClbItemsChecked(clb As CheckedListBox) As String
        Dim s As String = ""
        For Each o As Object In clb.CheckedItems
            ' Only the text before the first "=" is used, so items "A=x" and "C=y" give "A;C".
            ' With nothing checked, the result is "".
            s &= ";" & o.ToString.Split("="c)(0)
        Next
        Return s.TrimStart(";"c)
    End Function

    ''' <summary>
    ''' The media source folder must exist when media files are to be copied; else it turns pink.
    ''' </summary>
    Public Function CheckFolderExistsMed() As Boolean
        ' An empty path counts as valid.
        Dim bo As Boolean = txtObjePathF.Text.Length = 0 OrElse Directory.Exists(txtObjePathF.Text)
        txtObjePathF.BackColor = If(bo, SystemColors.Window, Color.Pink)
        Return bo
    End Function
#End Region

#Region "Dateien"
    Public Sub SetGedFileColor(ByVal sFina As String, ByVal grp As Char)
        If File.Exists(sFina) AndAlso sFina.ToLower.EndsWith(".ged") Then
            ' A status text is cleared only when the box was pink, since it then belongs to the
            ' earlier file error.
            If txtGedDatei.BackColor.ToString = "Color [Pink]" Then WriteTss("")
            txtGedDatei.BackColor = SystemColors.Control
            ' A valid file still needs an acceptable output folder before Start is enabled.
            cmdStart.Enabled = Base.CheckOutFolder_Ok(sFina, sAppDir, lMb(14), lMb(5))
        Else
            cmdStart.Enabled = False
            Select Case grp
                Case "G"c : WriteTss(lMb(26))
                ' For "L", an empty name leaves the box unmarked, while for "T" even an empty name
                ' turns it pink.
                Case "L"c : If sFina.Length > 0 Then txtGedDatei.BackColor = Color.Pink : WriteTss(Base.InsDat(lMb(33), "ged"))
                Case "T"c : txtGedDatei.BackColor = Color.Pink : WriteTss(Base.InsDat(lMb(If(sFina.Length > 0, 33, 35)), "ged"))
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Reads the header: True for a UTF-8 file. boGedErr reports an unusable file.
    ''' </summary>
    Private Function CheckHeaderData(ByVal sFina As String) As Boolean
        Dim bError As Byte, sCoTr As String = ""
        Dim boReturn As Boolean
        If File.Exists(sFina) Then
            ' A file inside the program folder is rejected with error 8.
            boGedErr = Base.CheckPgmFolder(sFina, sAppDir, "", "")
            If boGedErr Then
                boReturn = True : bError = 8
            Else
                sGedVers = ""
                boGedErr = Base.GetHeadData_G7(sFina, iCntGedMax, bCharset, sCharSet, sCoTr, bError, lMs(11), lMb(13), sGedVers)
                ' On success, a charset value of 0 means UTF-8. On every error path the result is
                ' also True.
                boReturn = (bCharset = 0)
            End If
        Else
            ' A missing file gives error 9, which shows only a status text.
            boGedErr = True : boReturn = True : bError = 9
        End If
        If boGedErr Then
            ' Codes 1, 2, 4 and 8 also show a message box, code 3 shows only a status text, and
            ' any other code shows nothing.
            Select Case bError
                Case 1 : WriteTss(lMb(82)) : MessageBox.Show(Base.InsDat(lMb(20), "ged"), Base.InsDat(lMb(17), "ged"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case 2 : WriteTss(lMb(82)) : MessageBox.Show(lMb(39) & Base.InsDat(lMb(81), "1"), Base.InsDat(lMb(17), "ged"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case 3 : WriteTss(lMb(82))
                Case 4 : WriteTss(lMb(82)) : MessageBox.Show(lMb(70), Base.InsDat(lMb(17), "ged"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case 8 : WriteTss(lMb(82)) : MessageBox.Show(Base.InsDat(lMb(75), sFina), Base.InsDat(lMb(17), "ged"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case 9 : WriteTss(Base.InsDat(lMb(33), "ged"))
            End Select
        End If
        Return boReturn
    End Function

    ''' <summary>
    ''' sDatFile may be a .ged or a zipped .gdz; sGedFiNaO gets the GEDCOM file to read.
    ''' </summary>
    Public Sub Prepare_Ged_Gdz()
        Dim sInfos() As String = {lMb(103) & lMb(104), lMb(103) & lMb(105), lMb(103) & lMb(97), lMb(107)}
        ' An empty result means success; otherwise the first character is a code and the rest is
        ' the message.
        Dim sHinw As String = Base.ExtractGedGdz(sDatFile, sGedFiNaO, boGdz, sInfos)
        If sHinw.Length > 0 Then
            txtGedDatei.BackColor = Color.Pink
            WriteTss(Base.InsDat(lMb(33), "ged"))
            ' Code "2" marks the file without showing a message box.
            If sHinw(0) <> "2"c Then MessageBox.Show(sHinw.Substring(1), lMb(102), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            txtGedDatei.BackColor = SystemColors.Control
        End If
    End Sub

    ''' <summary>
    ''' Reads the GEDCOM profile named in sGxpdFiNa; the profile box turns pink if it is unusable.
    ''' </summary>
    Public Sub GxpdLade()
        txtGxpdDatei.Text = sGxpdFiNa
        If Gein.ReadGxpdData() Then
            txtGxpdDatei.BackColor = SystemColors.Control
        Else
            txtGxpdDatei.BackColor = Color.Pink
            WriteTss(Base.InsDat(lMs(36), sGxpdFiNa))
        End If
        ' The data protection controls are refreshed after every load attempt, whether it
        ' succeeded or not.
        CheckDsEnabled()
    End Sub

    Private Sub Add1CmbGrsdDatei(ByVal sTxt As String)
        If File.Exists(sTxt) Then
            ' The loop runs backwards so that RemoveAt does not skip entries; every exact,
            ' case-sensitive match is removed.
            For i As Integer = cmbGrsdDatei.Items.Count - 1 To 0 Step -1
                If CStr(cmbGrsdDatei.Items(i)) = sTxt Then cmbGrsdDatei.Items.RemoveAt(i)
            Next
            ' The file then moves to the top as the current entry.
            cmbGrsdDatei.Items.Insert(0, sTxt)
            cmbGrsdDatei.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Loads the definition shown in cmbGrsdDatei unless it is the one already loaded.
    ''' </summary>
    Public Sub GrsdLade(ByVal cTyp As Char)
        If cmbGrsdDatei.Text.Length > 0 AndAlso sGrsdFileLoaded <> cmbGrsdDatei.Text Then
            ' With type "C", changes to the definition already loaded can be saved before it is
            ' replaced.
            If cTyp = "C"c AndAlso sGrsdFileLoaded.Length > 0 Then Grxd.Check4SaveGrsd()
            WriteTss("")
            Grxd.InitFormGrsd()
            sGrsdFileLoaded = cmbGrsdDatei.Text
            Grxd.ReadGrsdData(cmbGrsdDatei.Text)
            Grxd.TransMaskGrsdData(MskOldS)
            tabContRed.SelectTab(0)
            ' The header is checked only if the profile box is not pink and the GEDCOM file
            ' exists.
            If txtGxpdDatei.BackColor.ToString <> "Color [Pink]" AndAlso File.Exists(sGedFiNaO) Then
                boUtf8RW = CheckHeaderData(sGedFiNaO)
                If boGedErr Then txtGedDatei.BackColor = Color.Pink
            End If
        End If
        ' The output name is worked out again even when nothing new was loaded.
        sGedFiNaM = GetFiNaM()
    End Sub

    ''' <summary>
    ''' Saves the definition under a name chosen in the save dialog (not in the program folder).
    ''' </summary>
    Public Sub GrsdSpeicher()
        Dim sFilOld As String = sGrsdFileLoaded
        WriteTss("")
        fileSave.FileName = If(sGrsdFileLoaded.Length > 0, sGrsdFileLoaded, "")
        fileSave.InitialDirectory = If(sGrsdFileLoaded.Length > 0, Path.GetDirectoryName(sGrsdFileLoaded), sBaseDir)
        fileSave.Filter = lFd(0)
        If fileSave.ShowDialog() = DialogResult.OK Then
            ' A target inside the program folder is refused, and the definition is not written.
            If Base.CheckPgmFolder(fileSave.FileName, sAppDir, lMb(87), lMb(10)) Then
                WriteTss(Base.InsDat(lMb(88), Path.GetDirectoryName(fileSave.FileName)))
            Else
                sGrsdFileLoaded = fileSave.FileName
                Grxd.WriteGrsdData(fileSave.FileName)
                Grxd.TransMaskGrsdData(MskOldS)
                ' boLoad is False only while the combo list is updated, and is set back to True
                ' right after.
                boLoad = False
                ' The list changes only when the save used a new name.
                If sFilOld <> sGrsdFileLoaded Then Add1CmbGrsdDatei(fileSave.FileName)
                boLoad = True
            End If
        Else
            WriteTss(lMb(26))
        End If
    End Sub
#End Region

End Class

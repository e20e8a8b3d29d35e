' Sets up and loads the parameter set for an output run; it is kept in OFD files as name=value
' lines whose values are split into fields by ¤. InitOfdData fills the mask with default values
' through TransOfdData and then reinitialises the dependent option, preface, statistics and name
' forms. ReadOfdData checks the version on the file's first line and falls back to InitOfdData
' when the file is rejected. Otherwise it updates values saved by older versions as it reads them,
' passes each pair to TransOfdData and may write the file back. Both routines call
' TransMaskOfbData(OFB.MskOld) once all values are set.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class OfdInOut

    '******************************************************************************************
    ' Öffentliche Initialisierungsroutinen
    '******************************************************************************************

    'Initialisiert die OFD-Maske: Allgemein
    Public Sub InitOfdData()
        ' Default author is OFB.lFd(3); it is replaced only when exactly one licence is active.
        Dim sAutor As String = OFB.lFd(3)
        OFB.InitSortDatAll()
        OFB.cmdBrowser.Enabled = False
        OFB.cmdUsb.Enabled = False

        TransOfdData("DataFile", "")
        TransOfdData("GedProfFile", "")
        ' The output directory is cleared before Build_sAusPath, so the output path is rebuilt
        ' from an empty directory.
        OFB.sAusVerz = ""
        OFB.txtAusgabeVerz.Text = ""
        OFB.Build_sAusPath()
        ' The following are default values whose fields are separated by ¤, in the same form that
        ' ReadOfdData passes to TransOfdData.
        TransOfdData("GeneralDef1", "01000200000030¤100")
        TransOfdData("GeneralOpt2", "0¤¤¤")
        If OFB.iAnzLic = 1 Then
            'Wenn nur eine Lizenz aktiviert, nimm Namen des Autors
            sAutor = OFB.sLic(0)
            OFB.cmbAutor.SelectedIndex = 0
        End If
        TransOfdData("SelectLoc", "1111111¤0¤1")
        TransOfdData("SelectPersA", "1000¤1000¤1000¤1000¤1000")
        TransOfdData("SelectPersB", "10010¤10010¤10010¤10010")
        TransOfdData("Autor", sAutor)
        TransOfdData("OutTitl", OFB.lFd(3))
        TransOfdData("NameOfb", "")
        TransOfdData("Footer", (OFB.lOu(38) & "¤0"))
        TransOfdData("TgtFrame", "")
        TransOfdData("VerzList2", "0¤2¤0")
        TransOfdData("VerzListOpt1", "0¤¤¤¤¤¤¤¤¤¤¤¤0")
        OFB.chkJaTaBirt.Checked = True
        OFB.chkJaTaDeat.Checked = True
        OFB.chkJaTaMarr.Checked = True
        TransOfdData("VerzListCol1", "0¤0¤0¤50;50;50;50;50¤33;33;33;33;33")
        TransOfdData("DataProtect", "0¤30¤110¤80¤001¤0")
        TransOfdData("OthOptCont2", "")
        TransOfdData("OthOptLayO_11", "04")
        TransOfdData("OthOptLayO_21", "")
        TransOfdData("ColFont", "")
        TransOfdData("NamFile", "")
        TransOfdData("PrefFile", "")
        TransOfdData("CssPref", "")
        TransOfdData("PhonFile", "")
        TransOfdData("Cover", "1")
        TransOfdData("StatBase", "")
        TransOfdData("StatDeta", "")
        TransOfdData("PlacesT3", "00000000¤13¤0¤0¤65;36;-22;30¤60;30;17;129")
        OFB.cmdPersAusw.ForeColor = System.Drawing.SystemColors.ControlText
        OFB.txtDokAktual.Text = "01.01.2021"
        OFB.txtDokAktual2.Text = "30"

        ' Runs after the defaults above are in place; GetBaseSetting is called later, so anything
        ' it sets is applied on top of them.
        OFB.DfOpt.InitOptionForm()
        ' An empty name marks that no OFD file is loaded.
        OFB.sOfdFileLoaded = ""

        OFB.GetBaseSetting()

        OFB.SetFrm.chkEinDatOut.Checked = False

        TransMaskOfbData(OFB.MskOld)
        OFB.InitPreface()
        OFB.StFrm.InitStat(99)
        OFB.NaFrm.InitOndData()
        OFB.WriteTss(OFB.lMs(44))
    End Sub

    '******************************************************************************************
    ' Öffentliche Lesen-Schreiben-Routinen für Konfigurationsparameter (OFD-Dateien)
    '******************************************************************************************
    'Liest die OFD-Datei ein
    Public Sub ReadOfdData()
        Dim objReader As IO.StreamReader
        Dim line As String
        Dim sNam, sVal, sPgmVers As String
        Dim bAddMissingParam As Boolean
        Dim bSrtFevenChanged As Boolean
        Dim bSrt2TagChanged As Boolean
        Dim bOthOptCont2Changed As Boolean
        Dim bOptCont2Changed As Boolean
        Dim bNamePrintFontChanged As Boolean
        Dim bSrtSourChanged As Boolean
        Dim bLzChanged As Boolean
        Dim bOthOptLayO_11Changed As Boolean
        Dim bSortOthrChanged As Boolean
        Dim bVers814dChanged As Boolean

        ' The save-age check runs before the file goes through CheckAndConvert2Utf8N, and its
        ' result later decides, with the version flags, whether the file is rewritten.
        bAddMissingParam = OFB.Base.IsLastSaveOlderThan(OFB.iDaysSave, OFB.cmbOfdDatei.Text)

        OFB.Base.CheckAndConvert2Utf8N(OFB.cmbOfdDatei.Text, True)
        OFB.InitSortDatAll()
        ' PrefFile is cleared before reading, so a file with no PrefFile line leaves it empty
        ' rather than keeping an earlier value.
        TransOfdData("PrefFile", "")

        OFB.sDefDir = IO.Path.GetDirectoryName(OFB.cmbOfdDatei.Text)
        objReader = New IO.StreamReader(OFB.cmbOfdDatei.Text, System.Text.Encoding.Default)
        Try

        line = objReader.ReadLine()
        ' The last word of the header line is taken and cut to five characters. Versions are
        ' compared as strings, character by character; for example "7.0.9" < "7.1.4", so such a
        ' file is rejected and the defaults are loaded.
        sPgmVers = line.Substring(line.LastIndexOf(" ") + 1).Substring(0, 5)
        If sPgmVers < "7.1.4" Then  'Vor 7.1.4 enthaltene Versionen nicht unterstützen
            line = OFB.Base.InsDat(OFB.lMb(3), OFB.cmbOfdDatei.Text, "", "", "")
            MessageBox.Show(line, OFB.Base.InsDat(OFB.lMb(21), "ofd", "", "", ""), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            objReader.Close()
            InitOfdData()
            Exit Sub
        End If

        ' Both version strings are padded to the same length before comparing. When the program
        ' version is greater, the user is asked to continue, with No as the default button; No
        ' restores the defaults.
        sNam = line.Substring(line.LastIndexOf(" ") + 1)
        sVal = OFB.PgmVers
        If sNam.Length < sVal.Length Then sNam = sNam.PadRight(sVal.Length)
        If sVal.Length < sNam.Length Then sVal = sVal.PadRight(sNam.Length)
        If sVal > sNam Then
            Dim ret As DialogResult = MessageBox.Show(OFB.Base.InsDat(OFB.lMs(45), OFB.cmbOfdDatei.Text, sNam, "ofd", ""), OFB.Base.InsDat(OFB.lMb(21), "ofd", "", "", ""), MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
            If ret = System.Windows.Forms.DialogResult.No Then
                OFB.WriteTss(OFB.lMb(26))   'Abbruch durch Nutzer
                objReader.Close()
                InitOfdData()
                Exit Sub
            End If
        End If
        ' Padding to six characters makes a version without a letter sort before its lettered
        ' variants. For example, "7.1.4 " < "7.1.4a" is true because a space sorts before letters,
        ' so bSrtFevenChanged is set. A file marked "8.1.2k" sets only bVers814dChanged among
        ' these flags.
        sPgmVers = line.Substring(line.LastIndexOf(" ") + 1).PadRight(6)
        bSrtFevenChanged = (sPgmVers < "7.1.4a")
        bSrt2TagChanged = (sPgmVers < "7.3.7d")
        bOthOptCont2Changed = (sPgmVers < "7.5.0x")
        bOptCont2Changed = (sPgmVers < "7.5.3x")
        bSortOthrChanged = (sPgmVers < "7.5.5c")
        bNamePrintFontChanged = (sPgmVers < "7.6.1a")
        bSrtSourChanged = (sPgmVers < "7.7.3f")
        bOthOptLayO_11Changed = (sPgmVers < "8.1.1j")
        bLzChanged = (sPgmVers < "8.1.2k")
        bVers814dChanged = (sPgmVers < "8.1.4d")
        While Not line Is Nothing
            ' The header line already read goes through this filter first. Lines starting with
            ' "//" or a space, and empty lines, are skipped.
            If Not (line.StartsWith("//") OrElse line.StartsWith(" ") OrElse line.Length = 0) Then
                OFB.Base.SplitNameText(sNam, sVal, line, "="c)
                ' The updates below run only for a non-empty name, but TransOfdData is still
                ' called for an empty one.
                If Not sNam = "" Then
                    'Anpassungen, wenn die OFD-Datei mit einer älteren Version gespeichert wurde

                    If bSrtFevenChanged Then
                        'Von Dokumentation 7.1.4 zu 7.1.4a: neues Feld in SrtFeven
                        If sNam = "SrtFeven" AndAlso sVal.Length = 30 Then
                            sVal &= "14;"
                        ElseIf sNam = "Srt2Tag" AndAlso sVal.IndexOf("16;") < 0 Then
                            ' This Srt2Tag case is tested only when bSrtFevenChanged is set.
                            ' Adding "16;17;" only when "16;" is missing keeps it from being added
                            ' twice.
                            sVal &= "16;17;"
                        End If
                    End If
                    If bOthOptCont2Changed AndAlso sNam = "OthOptCont2" AndAlso OFB.bTyp >= 4 AndAlso OFB.bTyp <= 8 Then
                        'Bei bTyp = 4 bis 8
                        line = sVal
                        sVal = line.Insert(10, "xxx")
                    End If
                    ' Inserting "0¤" at index 2 puts ¤ at index 3. For example, "00123" becomes
                    ' "000¤123", so the test fails on a second pass.
                    If bSrt2TagChanged AndAlso sNam = "OthOptCont2" AndAlso sVal(3) <> "¤" Then
                        line = sVal
                        sVal = line.Insert(2, "0¤")
                    End If
                    If bNamePrintFontChanged AndAlso sNam = "PrintFont" Then
                        ' Keeps the second ¤ field up to its last ';' and replaces the rest with
                        ' "(..)". For example, "Arial;12;Bold" becomes "Arial;12;(..)"; a field
                        ' without ';' is left unchanged.
                        Dim Warr() As String = sVal.Split("¤"c)
                        Dim iPos As Int32 = Warr(1).LastIndexOf(";")
                        If iPos > -1 Then
                            Warr(1) = Warr(1).Substring(0, iPos + 1) & "(..)"
                        End If
                        sVal = Join(Warr, "¤")
                    End If
                    If bSrtSourChanged AndAlso sNam = "SrtSour" AndAlso sVal.IndexOf("20;") < 0 Then
                        'Von Dokumentation 7.7.3e zu 7.7.3f: neues Feld in SrtSour
                        sVal &= "20;"
                    End If
                    If bOthOptLayO_11Changed AndAlso sNam = "OthOptLayO_11" Then
                        ' Padding with zeros is used only for the test. If the second character is
                        ' "0", it becomes "4" and nudLzHei is set to 4. Otherwise it becomes "0"
                        ' and nudLzHei is set to 0; for example, the default "04" turns into "00".
                        If sVal.PadRight(21, "0"c)(1) = "0" Then
                            OFB.DfOpt.nudLzHei.Value = 4
                            sVal = sVal(0) & "4" & sVal.Substring(2)
                        Else
                            OFB.DfOpt.nudLzHei.Value = 0
                            sVal = sVal(0) & "0" & sVal.Substring(2)
                        End If
                    End If
                    If bSortOthrChanged AndAlso sNam = "SortOthr" Then
                        ' Appending "¤¤" ensures at least three fields, and fields beyond the
                        ' third are dropped. The second field gets its own first character
                        ' appended, with "0" for an empty field. For example, "1¤ab" gives
                        ' "1¤aba¤" and "1" gives "1¤0¤".
                        Dim w() As String = (sVal & "¤¤").Split("¤"c)
                        w(0) = w(0).PadRight(1, "0"c)
                        line = w(1)
                        line = line.PadRight(3, "0"c)
                        w(1) &= line(0)
                        sVal = w(0) & "¤" & w(1) & "¤" & w(2)
                    End If
                End If
                TransOfdData(sNam, sVal)
            End If
            line = objReader.ReadLine()
        End While
        Finally
            objReader.Close()
        End Try
        ' A directory shorter than three characters, such as the empty result for a bare file
        ' name, falls back to sBaseDir.
        If OFB.sDefDir.Length < 3 Then OFB.sDefDir = OFB.sBaseDir
        ' This is set after the read loop, so for files older than 7.5.3x it overrides whatever
        ' the file held for these controls.
        If bOptCont2Changed Then
            OFB.DfOpt.chkCont2.Checked = True
            OFB.DfOpt.txtCont2.Text = ", "
        End If
        TransMaskOfbData(OFB.MskOld)
        ' Any update or the save-age check causes WriteOfdData to rewrite the loaded file from the
        ' current mask.
        If bAddMissingParam OrElse bVers814dChanged OrElse bLzChanged OrElse bOthOptLayO_11Changed OrElse bSrtSourChanged OrElse bNamePrintFontChanged OrElse bSortOthrChanged OrElse bOptCont2Changed OrElse bOthOptCont2Changed OrElse bSrt2TagChanged OrElse bSrtFevenChanged Then
            'Fehlende OFD-Parameter updaten
            WriteOfdData(OFB.cmbOfdDatei.Text)
        End If
        ' The selection formula is checked only after all values, including updated ones, are in
        ' the mask; the result is kept in boPaErr.
        OFB.boPaErr = OFB.PaFrm.CheckFormel() 'Check gelesene Auswahl-Formel
        OFB.DfOpt.CheckSrtSoDat(False)
    End Sub

End Class

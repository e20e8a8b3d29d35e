Partial Public Class frmMerge
    Inherits System.Windows.Forms.Form

#Region "Windows-Form-Designer generated code"
#End Region

    Private Sub GedMerge_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        AddHandler lstIndiN.DrawItem, AddressOf DrawItemHandlerIN
        AddHandler lstIndi2.DrawItem, AddressOf DrawItemHandlerI2
        AddHandler lstFamN.DrawItem, AddressOf DrawItemHandlerFN
        AddHandler lstFam2.DrawItem, AddressOf DrawItemHandlerF2

        boSaveRec = False           ' boSaveRec  -> Treffer IDs    in Zustand in Datei g_geddup.ged_log geschrieben
        boSaveFile = False          ' boSaveFile -> g_geddup.log in Zustand in Datei g_geddup.ged_log geschrieben
        boSaveMerge = False         ' boSaveMerge-> merge     Log gespeichert
        boMsgClr = True             ' FrmGedMerge-tssLab = lNum(32) löschen mit nächstem Klick
        boNotAutoCopyMoveHW = True  ' Flag für AutoCopy oder Move Haus-Wohnort
        ' Lines are marked only when automatic copying of lines is switched off in the options.
        GedDup.boMarkACM = Not GedDup.Mopt.chkAutoCopyLines.Checked
        GedDup.boEditL = True        ' false = .Enabled Def, true = .Visible Def für Merge-Controls

        cmdSaveRec.ForeColor = SystemColors.ControlText
        cmdSaveFile.ForeColor = SystemColors.ControlText
        cmdReturn.ForeColor = SystemColors.ControlText

        VisibilityOfButtons()
        ' Shows the valid upper limit of the 1-based pair number entered in txtZielDup.
        lblZielDup.Text = GedDup.lMs(35) & "<" & GedDup.iAnzGd + 1
        boFams = False ' Flag für - and +-Markierung PF
        boFamc = False ' - dto - KF
        boHW = False ' - dto - Haus-Wohnort
        boChil = False ' - dto - Kind
        cmdFams.Visible = True
        cmdFamsB.Visible = False
        cmdFamc.Visible = True
        cmdFamcB.Visible = False
        cmdHW.Visible = True
        cmdHWB.Visible = False
        cmdChil.Visible = True
        cmdChilB.Visible = False
        SetMergeEgPk() ' Merge möglich

        GedDup.iGedDupRel.Clear()      ' löschen ID-Liste
        GedDup.boGedDupVis = True
        tssLabIF.Text = GedDup.Base.InsDat(GedDup.lMs(135), CStr(GedDup.aIndiId.Count), CStr(GedDup.aFamId.Count), "", "")
        ListBoxSetup(GedDup.iFontSize(1))
        InitScreen()

        If Me.txtZielDup.Text.Length > 0 Then
            Try
                ' The field holds a 1-based pair number, clamped to the 0-based range 0 to
                ' iAnzGd-1. Example: "5" with iAnzGd = 3 gives Min(2, 4) = 2. With iAnzGd = 0 the
                ' Max still yields 0. Text that CInt cannot convert, including values too large
                ' for Integer, falls back to the first pair.
                iShow = Math.Max(0, Math.Min(GedDup.iAnzGd - 1, CInt(Me.txtZielDup.Text) - 1))
            Catch ex As Exception
                iShow = 0
            End Try
        Else
            iShow = 0
        End If
        ' The clamp is repeated because the empty-text branch skips the one above. Correct_iShow
        ' gets an index already inside the valid range.
        iShow = Correct_iShow(Math.Max(0, Math.Min(GedDup.iAnzGd - 1, iShow)), True)
        FillListBox_1_2("I"c, True)
        GetDupTmp()                       ' abgleich mit arrGdTmp für Farbe
        FillListBox_N_aus1(False)         ' Merge-Board "N" from "1"
        'Merge START
        sGedFiNaO = My.Forms.GedDup.txtGedDatei.Text
        ' ".GED" is lowered first so that both upper- and lower-case extensions get the suffix.
        ' Example: "Family.GED" becomes "Family_mer.ged".
        sGedFiNaN = My.Forms.GedDup.txtGedDatei.Text.Replace(".GED", ".ged").Replace(".ged", "_mer.ged")
        sGedFiNaT = ""
        GetTempMergeFiNa()                      ' default -> sGedFilNaT = App.Path & "\" & "TempGed.t3m"
        sGedFiNaS = GedDup.Mopt.txtMergeSortFile.Text  ' Sort-File
        ' The merge log sits beside the duplicate log. Example: "x_dup.log" becomes "x_mer.log".
        sMergeFile = GedDup.sLogFile.Replace("_dup.log", "_mer.log")
        ' Backups are taken only after both output names are set, and before anything in this form
        ' writes to them.
        My.Forms.GedDup.FileBackup(sGedFiNaN)
        My.Forms.GedDup.FileBackup(sMergeFile)
        Me.lblGedNew.Text = GedDup.lMs(133) & sGedFiNaN    'geänderte &
        'Merge END
        cmdNoDup.Enabled = My.Forms.GedDup.cmdNoDup.Enabled
        ' The NoDup count is taken again from arrNoDupO each time the form opens.
        GedDup.iNoDup = GedDup.arrNoDupO.Count
        cmdNoDup.Text = "NoDup: " & GedDup.iNoDup

        ' sGedFiNaS was taken from the options above, so the sort file is read only when that
        ' option is checked.
        If GedDup.Mopt.chkMergeSortFile.Checked Then
            ReadWriteGedData(sGedFiNaS, False) ' Output-File lesen und partiell sortieren
            WriteTss(GedDup.lMs(136))                                              ' Sortfil eingelesen
        End If
        cmdEditGed.Enabled = False ' bei Merge-Start   änderbares   geänderte Gedcom-Datei  disable
        cmdMergeLog.Enabled = False ' bei Merge-Start   änderbares         Merge-Log        disable
        lblGedNew.ForeColor = SystemColors.ControlText ' bei Merge-Start  geänderte &      'm' unterstrichen
        cmdGedTmp.Enabled = False ' Merge-Start abgebende   g_geddup_T.log nicht vorhanden
        SetButtonColor()
        ' Runs last, after the buttons and colours are set, using the current base-person choice.
        SelectGroup(rdbBasePers.Checked)
    End Sub
End Class

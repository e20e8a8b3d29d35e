''' <summary>
''' Saves and restores the settings of the GedRed form as a "grsd" text file of name=value lines,
''' each value a packed string of "1"/"0" flags, numbers and texts separated by ";" or "¤".
''' TransData decodes one line into the controls, and TransMaskGrsdData encodes the controls back
''' into a 22-slot string array, using the same character positions. ReadGrsdData feeds every file
''' line through TransData, and WriteGrsdData writes the encoded array after three comment lines.
''' InitFormGrsd pushes default values through TransData and snapshots the result into
''' GedRed.MskOldS. Check4SaveGrsd re-encodes into GedRed.MskNewS and compares it with that snapshot
''' to decide whether to offer a save, so the snapshot must be taken after every control is set.
''' </summary>
Public Class GrxdInOut
    ''' <summary>
    ''' Reader shared between the open and close steps of ReadGrsdData; it is created there on each
    ''' call and closed on every path out of that method.
    ''' </summary>
    Dim oFiR As IO.StreamReader          ' File Reader für Initialisierungsdatei ...
    '
    Sub InitFormGrsd()
        ' Defaults go through the same decoder as file lines, so its padding rules apply: "0;1;0"
        ' splits into "0", "1", "0" and empty fields. The first field is padded to 20 zeros (all
        ' relationship boxes off), the second to "100" (only chkFamDatAll on), and the generation
        ' counts become 0; the empty fifth field selects rdbStdSelect.
        TransData("SelectOpt", "0;1;0")
        ' "0;" leaves every flag at zero, so TransData's fallbacks pick rdbObjeT1 and rdbObjeTag4
        ' and both path boxes become empty.
        TransData("ObjeOpt", "0;")
        TransData("BaseOpt", "0")
        ' "0" clears all eleven place boxes; "1" in the second field selects rdbOrtNamInc with an
        ' empty filter; the missing third field is padded with "1" and selects rdbOzPers1.
        TransData("SelectLoc", "0" & "¤" & "1")
        TransData("OthOptLoc", "0")
        TransData("NoteSour", "0")
        ' Nine "¤" fields: no privacy flags, the year limits 30, 110 and 80, "001" padded to 15
        ' characters so that only rdbDs3 is set, "01111" for chkDsSpCod1 to chkDsSpCod4 without
        ' chkDsIndi, and the three replacement texts taken from GedRed.lFd.
        TransData("PrivProtect", "0" & "¤" & "30" & "¤" & "110" & "¤" & "80" & "¤" & "001" & "¤" & _
                  "01111" & "¤" & GedRed.lFd(16) & "¤" & GedRed.lFd(16) & "¤" & GedRed.lFd(17))
        ' Runs the same GedFile branch as a loaded file, so the name field and the routines that
        ' branch calls are driven with an empty name.
        TransData("GedFile", "")
        ' The second field "0" has length 1, so no "10" is appended; it pads to "00000" and
        ' rdbSortOut1 is then forced on. The warning value becomes 5, and the empty sixth field
        ' turns into "10", selecting rdbDiffMerge1.
        TransData("Option", "0;0;5;;;")
        TransData("SelDatOpt", "10")
        ' Each of the three parts is empty, so a1Sel, a2Sel and aTySel each end up holding one
        ' empty string; sSelDatTxtOld becomes "SelDatTxt=¤¤".
        TransData("SelDatTxt", "¤" & "¤")
        TransData("SelectEliP", "¤" & "¤")
        '
        '-------- Form clear --------------
        GedRed.clbLvl1Tag.Items.Clear()
        GedRed.clbLvl2Tag.Items.Clear()
        GedRed.clbTypeTxt.Items.Clear()
        ' No SelectPersA, SelectPersB or SelectPersEinf defaults are passed to TransData above, so
        ' the person-selection controls are reset through PaFrm instead.
        GedRed.PaFrm.InitPersA()
        GedRed.PaFrm.InitPersEinf()
        GedRed.sGxpdFiNa = ""
        GedRed.txtGxpdDatei.Text = ""
        GedRed.tabContRed.SelectTab(0)
        '
        GedRed.sGrsdFileLoaded = ""
        GedRed.rdbObjeT2.Text = GedRed.lFd(2)
        GedRed.WriteTss(GedRed.lMs(0))  ' <- Statuszeile
        '
        GedRed.PrSel.cmbSrt.SelectedIndex = 1 ' Nach Person A und Problemart
        GedRed.bProbSrtIdx = 1
        '
        TransMaskGrsdData(GedRed.MskOldS)
        GedRed.sGedFiNaM = GedRed.GetFiNaM()
        '
        GedRed.cmdPersAusw.ForeColor = SystemColors.ControlText
        GedRed.cmdGxpdReload.Enabled = False
    End Sub

    ''' <summary>
    ''' Applies a settings file to the form line by line. It stops before touching any control if
    ''' the file is empty or the version on its first line is too old, and it rewrites the file in
    ''' the current layout when it counts as old.
    ''' </summary>
    Sub ReadGrsdData(fina As String)
        Dim sLin, sTxt, nam As String, oldVers As Boolean
        '
        oldVers = GedRed.Base.IsLastSaveOlderThan(360, fina)
        '
        ' Umstellung auf UTF-8
        If GedRed.Base.CheckAndConvert2Utf8N(fina, True) Then
            ' read file with UTF-8N char Encoding
            oFiR = New IO.StreamReader(fina, System.Text.Encoding.UTF8)
        Else
            ' The file is not treated as UTF-8, so it is read with the system default code page.
            oFiR = New IO.StreamReader(fina, System.Text.Encoding.Default)
        End If
        GedRed.WriteTss("")
        '
        sLin = oFiR.ReadLine()
        ' ReadLine returns Nothing at the end of the stream, so an empty file shows an error and
        ' leaves the form unchanged.
        If sLin Is Nothing Then
            MessageBox.Show(GedRed.Base.InsDat(GedRed.lMb(20), "grsd"), GedRed.Base.InsDat(GedRed.lMb(17), "grsd"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            oFiR.Close()
            Exit Sub
        End If
        '
        If "3.1.1" > sLin.Substring(1 + sLin.LastIndexOf(" ")).PadRight(5, " "c).Substring(0, 5) Then
            ' The text after the last space of the first line is cut or padded to five characters
            ' and compared as a string: a header ending "Version 3.1.0" gives "3.1.0", which sorts
            ' before "3.1.1", so the file is rejected here. A line without a space is compared
            ' from its start, because LastIndexOf returns -1.
            sLin = GedRed.Base.InsDat(GedRed.lMb(3), fina)
            MessageBox.Show(sLin, GedRed.Base.InsDat(GedRed.lMb(21), "grsd"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            oFiR.Close()
            Exit Sub
        End If
        ' Same token padded to six characters: "3.1.4" becomes "3.1.4 ", and the space sorts
        ' before "b", so such files are marked old and rewritten; "3.1.4b" and later are not.
        oldVers = oldVers OrElse ("3.1.4b" > sLin.Substring(1 + sLin.LastIndexOf(" ")).PadRight(6, " "c))
        '
        Try
            ' The header line already read is the first one processed; the "//" lines written by
            ' WriteGrsdData are skipped. Each other line is split at the first "=" and dispatched.
            ' Later lines override earlier ones with the same name, and names TransData does not
            ' know fall through to Case Else.
            Do While Not sLin Is Nothing
                If sLin.Length > 0 AndAlso Not sLin.StartsWith("//") Then
                    sTxt = ""
                    nam = ""
                    GedRed.Base.SplitNameText(nam, sTxt, sLin, "="c)
                    TransData(nam, sTxt)
                End If
                sLin = oFiR.ReadLine()
            Loop
        Finally
            ' The reader is closed even when a TransData branch throws; the exception still leaves
            ' this method, and the steps after the loop are skipped.
            oFiR.Close()
        End Try
        ' WriteGrsdData re-encodes the controls, so the file gets the current layout and any
        ' values that the decoder padded or defaulted.
        If oldVers Then WriteGrsdData(fina)
        '
        GedRed.WriteTss(GedRed.Base.InsDat(GedRed.lMs(2), "grsd", ""))  ' <- Statuszeile
        '
        GedRed.boPaNoErr = GedRed.PaFrm.CheckFormel()
        GedRed.boMedFld = GedRed.CheckFolderExistsMed()
        '
        GedRed.SetPersAuswColor(2)
        GedRed.SetOrtAuswColor()
        '
        GedRed.boZusNoErr = GedRed.CheckFormelAdd()
        GedRed.SetZusatzAuswColor(2)
        GedRed.SetEliAuswColor()
        GedRed.SetDataAuswColor()
        '
    End Sub

    ''' <summary>
    ''' Overwrites the file with three "//" header lines followed by every slot of MskNewS, one per
    ''' line. Failures are reported in a message box and not rethrown.
    ''' </summary>
    Sub WriteGrsdData(fina As String)
        Dim oFiw As IO.StreamWriter = Nothing          ' File Writer für Initialisierungsdatei ...
        Dim i As Byte
        '
        TransMaskGrsdData(GedRed.MskNewS)
        GedRed.Base.Copy2Bak(fina)
        '
        Try
            ' False replaces the whole file rather than appending to it.
            oFiw = New IO.StreamWriter(fina, False, System.Text.Encoding.UTF8)
            ' The program version ends this first line after a space; ReadGrsdData compares
            ' exactly that last token against its thresholds.
            oFiw.WriteLine("// " & GedRed.lMs(1) & ", Version " & GedRed.PgmVer)
            ' The caption text after "-  " is appended. If the marker is absent, IndexOf gives -1,
            ' and the caption is used from its second character onward.
            oFiw.WriteLine("// " & GedRed.lMb(90) & GedRed.Text.Substring(2 + GedRed.Text.IndexOf("-  ")))
            oFiw.WriteLine("// " & GedRed.Base.InsDat(GedRed.lMb(16), GedRed.PgmName))
            With GedRed
                ' Slots are written in index order, so the GedFile line always comes before the
                ' other settings and is applied first when the file is read back.
                For i = 0 To CByte(.MskNewS.Length - 1)
                    oFiw.WriteLine(.MskNewS(i))
                Next
            End With
            oFiw.Close()
            GedRed.WriteTss(GedRed.lMb(29))  ' <- "Ausgabedatei mit data erstellt ..."
            '
        Catch ex As Exception
            ' The writer may already be closed or may never have been created; a second close
            ' failure is swallowed so that the message below is still shown.
            If oFiw IsNot Nothing Then
                Try
                    oFiw.Close()
                Catch
                End Try
            End If
            GedRed.WriteTss(GedRed.lMs(4))
            MessageBox.Show(GedRed.Base.InsDat(GedRed.lMb(6), "WriteGrsdData", "StreamWriter") & ex.Message, GedRed.lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        '
    End Sub

    ''' <summary>
    ''' Asks whether to save when the form differs from the snapshot in GedRed.MskOldS.
    ''' </summary>
    Sub Check4SaveGrsd()
        Dim i As Byte
        Dim diff As Boolean = False

        ' Refreshes MskNewS from the controls; the comparison is therefore on encoded strings, not
        ' on the controls themselves.
        TransMaskGrsdData(GedRed.MskNewS)
        ' Arrays of different length count as a change without comparing their contents.
        If GedRed.MskOldS.Length = GedRed.MskNewS.Length Then
            For i = 0 To CByte(GedRed.MskOldS.Length - 1)
                If GedRed.MskOldS(i) <> GedRed.MskNewS(i) Then
                    ' Slot 13 holds SelDatTxt. It counts as unchanged when the freshly encoded
                    ' text equals the raw line that TransData stored while loading, even if it
                    ' differs from the snapshot.
                    If i = 13 AndAlso GedRed.MskNewS(i) = GedRed.sSelDatTxtOld Then
                        ' andere Reihenfolge nach erster Bearbeitung ohne 'ObjPri'
                    Else
                        diff = True
                        Exit For
                    End If
                End If
            Next
        Else
            diff = True
        End If
        If diff Then
            ' Yes saves through GrsdSpeicher. No adopts the current state as the new snapshot, so
            ' the same changes are not asked about again.
            Dim res As DialogResult = MessageBox.Show(GedRed.Base.InsDat(GedRed.lMb(11), "grsd"), GedRed.lMb(10) & " grsd-" & GedRed.lMb(9), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If res = Windows.Forms.DialogResult.Yes Then
                GedRed.GrsdSpeicher()
            Else
                GedRed.MskOldS = GedRed.MskNewS.Clone
            End If
        End If
        '
    End Sub

    ''' <summary>
    ''' Fills slots 0 to 21 of Arr from the controls, so the array must have at least 22 elements.
    ''' Each flag is written as "1" or "0" at a fixed position that the matching TransData branch
    ''' reads back by the same index; reordering anything here requires the same change there.
    ''' </summary>
    Sub TransMaskGrsdData(ByRef Arr() As String)
        Dim s As String

        ' Slot 0 is compared in Check4SaveGrsd like all the others, so loading a different GED
        ' file also counts as a change.
        Arr(0) = "GedFile=" & GedRed.sDatFile
        Arr(1) = "GxpdFile=" & GedRed.sGxpdFiNa
        ' Layout: 20 flags ; 3 flags ; two-digit forward generations ; two-digit backward
        ' generations ; one flag. For example, 3 and 12 generations give "03;12", which TransData
        ' checks against the range 0 to 99.
        Arr(2) = "SelectOpt=" & IIf(GedRed.chkPartner.Checked, "1", "0") & IIf(GedRed.chkKind.Checked, "1", "0") & IIf(GedRed.chkAsso.Checked, "1", "0") & _
                 IIf(GedRed.chkVorF.Checked, "1", "0") & IIf(GedRed.chkNachK.Checked, "1", "0") & IIf(GedRed.chkObje.Checked, "1", "0") & _
                 IIf(GedRed.chkParent.Checked, "1", "0") & IIf(GedRed.chkElternPartn.Checked, "1", "0") & _
                 IIf(GedRed.chkPartPart.Checked, "1", "0") & IIf(GedRed.chkPartKind.Checked, "1", "0") & IIf(GedRed.chkEltPartKind.Checked, "1", "0") & IIf(GedRed.chkPartPartKind.Checked, "1", "0") & _
                 IIf(GedRed.chkStammVat.Checked, "1", "0") & IIf(GedRed.chkStammMut.Checked, "1", "0") & _
                 IIf(GedRed.chkNebElternU.Checked, "1", "0") & IIf(GedRed.chkNebElternA.Checked, "1", "0") & IIf(GedRed.chkNebElternP.Checked, "1", "0") & IIf(GedRed.chkNebElternS.Checked, "1", "0") & IIf(GedRed.chkElternU.Checked, "1", "0") & IIf(GedRed.chkGeschw.Checked, "1", "0") & ";" & _
                 IIf(GedRed.chkFamDatAll.Checked, "1", "0") & IIf(GedRed.chkFamDatMin.Checked, "1", "0") & IIf(GedRed.chkAssoDat.Checked, "1", "0") & ";" & _
                 GedRed.nudGeneratVorF.Value.ToString("00") & ";" & GedRed.nudGeneratNachK.Value.ToString("00") & ";" & IIf(GedRed.PaFrm.rdbEinfSelect.Checked, "1", "0")
        '    Ortsbezogene Personenauswahl: ----------- 07.03.2016 ---
        Arr(3) = "ObjeOpt=" & IIf(GedRed.chkObjeCopy.Checked, "1", "0") & IIf(GedRed.rdbObjeT1.Checked, "1", "0") & IIf(GedRed.rdbObjeT2.Checked, "1", "0") & IIf(GedRed.rdbObjeT3.Checked, "1", "0") & _
                                 IIf(GedRed.rdbObjeTag1.Checked, "1", "0") & IIf(GedRed.rdbObjeTag2.Checked, "1", "0") & IIf(GedRed.rdbObjeTag3.Checked, "1", "0") & IIf(GedRed.rdbObjeTag4.Checked, "1", "0") & _
                                 IIf(GedRed.rdbObjeT0.Checked, "1", "0") & IIf(GedRed.chkObjeDel.Checked, "1", "0") & _
                                 ";" & GedRed.txtObjePathF.Text & ";" & GedRed.txtObjePathT.Text
        ' TransData reads back only the first character of this value.
        Arr(4) = "OthOptLoc=" & GedRed.nudOptPlac.Value
        Arr(5) = "BaseOpt=" & IIf(GedRed.chkInsGrsd.Checked, "1", "0")
        '
        Arr(6) = "SelectLoc=" & _
                  IIf(GedRed.chkOrtGeburt.Checked, "1", "0") & IIf(GedRed.chkOrtTauf.Checked, "1", "0") & _
                  IIf(GedRed.chkOrtLeben.Checked, "1", "0") & IIf(GedRed.chkOrtHeirat.Checked, "1", "0") & _
                  IIf(GedRed.chkOrtSterbe.Checked, "1", "0") & IIf(GedRed.chkOrtBestatt.Checked, "1", "0") & _
                  IIf(GedRed.chkOrtBuerger.Checked, "1", "0") & IIf(GedRed.chkOrtEvenI.Checked, "1", "0") & _
                  IIf(GedRed.chkOrtEvenF.Checked, "1", "0") & IIf(GedRed.chkOrtResiI.Checked, "1", "0") & IIf(GedRed.chkOrtResiF.Checked, "1", "0") & _
                 "¤" & IIf(GedRed.rdbOrtNamInc.Checked, "1", "0") & GedRed.txtOrtFilt.Text & "¤" & IIf(GedRed.rdbOzPers1.Checked, "1", "0")
        '
        Dim j As Integer = Math.Max(0, GedRed.PaFrm.cmbDf0.SelectedIndex)
        ' The type index is stored plus 10, so it always takes two digits. For an index below
        ' bIdxDat, operator 1, flag on and text "Ort", the entry is "12" & "1" & "1" & "Ort" =
        ' "1211Ort". The reader takes Mid(1,2) minus 10 = 2, Mid(3,1), Mid(4,1) and Mid(5). Date
        ' types instead store two 10-character date fields followed by the flag.
        If j >= GedRed.bIdxDat Then
            s = (j + 10).ToString & Mid(GedRed.PaFrm.txtVd0.Text, 1, 10) & Mid(GedRed.PaFrm.txtBd0.Text, 1, 10) & IIf(GedRed.PaFrm.chkTb0.Checked, "1", "0")
        Else
            s = (j + 10).ToString & (Math.Max(0, GedRed.PaFrm.cmbDv0.SelectedIndex)).ToString & IIf(GedRed.PaFrm.chkTb0.Checked, "1", "0") & GedRed.PaFrm.txtDf0.Text
        End If
        ' The five entries are joined with "¤", in the same order TransData reads indata(0) to
        ' indata(4).
        Arr(7) = "SelectPersA=" & s
        j = Math.Max(0, GedRed.PaFrm.cmbDf1.SelectedIndex)
        If j >= GedRed.bIdxDat Then
            s = (j + 10).ToString & Mid(GedRed.PaFrm.txtVd1.Text, 1, 10) & Mid(GedRed.PaFrm.txtBd1.Text, 1, 10) & IIf(GedRed.PaFrm.chkTb1.Checked, "1", "0")
        Else
            s = (j + 10).ToString & (Math.Max(0, GedRed.PaFrm.cmbDv1.SelectedIndex)).ToString & IIf(GedRed.PaFrm.chkTb1.Checked, "1", "0") & GedRed.PaFrm.txtDf1.Text
        End If
        Arr(7) &= "¤" & s
        j = Math.Max(0, GedRed.PaFrm.cmbDf2.SelectedIndex)
        If j >= GedRed.bIdxDat Then
            s = (j + 10).ToString & Mid(GedRed.PaFrm.txtVd2.Text, 1, 10) & Mid(GedRed.PaFrm.txtBd2.Text, 1, 10) & IIf(GedRed.PaFrm.chkTb2.Checked, "1", "0")
        Else
            s = (j + 10).ToString & (Math.Max(0, GedRed.PaFrm.cmbDv2.SelectedIndex)).ToString & IIf(GedRed.PaFrm.chkTb2.Checked, "1", "0") & GedRed.PaFrm.txtDf2.Text
        End If
        Arr(7) &= "¤" & s
        ' The fourth and fifth entries never use the date layout; TransData bounds them by bIdxMax
        ' instead of bIdxMaxD.
        s = (10 + Math.Max(0, GedRed.PaFrm.cmbDf3.SelectedIndex)).ToString & _
            (Math.Max(0, GedRed.PaFrm.cmbDv3.SelectedIndex)).ToString & IIf(GedRed.PaFrm.chkTb3.Checked, "1", "0") & GedRed.PaFrm.txtDf3.Text
        Arr(7) &= "¤" & s
        s = (10 + Math.Max(0, GedRed.PaFrm.cmbDf4.SelectedIndex)).ToString & _
            (Math.Max(0, GedRed.PaFrm.cmbDv4.SelectedIndex)).ToString & IIf(GedRed.PaFrm.chkTb4.Checked, "1", "0") & GedRed.PaFrm.txtDf4.Text
        Arr(7) &= "¤" & s
        ' Each SelectPersB entry is a two-digit index plus 10, a one-digit operator and another
        ' two-digit index plus 10. For example, indices 3, 1 and 0 give "13110", which the reader
        ' splits as Mid(1,2), Mid(3,1) and Mid(4,2).
        s = (10 + Math.Max(0, GedRed.PaFrm.cmbW10.SelectedIndex)).ToString & _
            (Math.Max(0, GedRed.PaFrm.cmbWv0.SelectedIndex)).ToString & (10 + Math.Max(0, GedRed.PaFrm.cmbW20.SelectedIndex)).ToString
        Arr(8) = "SelectPersB=" & s
        s = (10 + Math.Max(0, GedRed.PaFrm.cmbW11.SelectedIndex)).ToString & _
            (Math.Max(0, GedRed.PaFrm.cmbWv1.SelectedIndex)).ToString & (10 + Math.Max(0, GedRed.PaFrm.cmbW21.SelectedIndex)).ToString
        Arr(8) &= "¤" & s
        s = (10 + Math.Max(0, GedRed.PaFrm.cmbW12.SelectedIndex)).ToString & _
            (Math.Max(0, GedRed.PaFrm.cmbWv2.SelectedIndex)).ToString & (10 + Math.Max(0, GedRed.PaFrm.cmbW22.SelectedIndex)).ToString
        Arr(8) &= "¤" & s
        s = (10 + Math.Max(0, GedRed.PaFrm.cmbW13.SelectedIndex)).ToString & _
            (Math.Max(0, GedRed.PaFrm.cmbWv3.SelectedIndex)).ToString & (10 + Math.Max(0, GedRed.PaFrm.cmbW23.SelectedIndex)).ToString
        Arr(8) &= "¤" & s
        ' Math.Max turns "no selection" (-1) into 0, as in every combo box index stored here.
        Arr(9) = "SelProb=" & Math.Max(0, GedRed.PrSel.cmbSrt.SelectedIndex).ToString
        '
        Arr(10) = "Option=" & IIf(GedRed.chkNoteSel.Checked, "1", "0") & IIf(GedRed.chkSourSel.Checked, "1", "0") & IIf(GedRed.chkSuppDateInLog.Checked, "1", "0") & _
                  ";" & IIf(GedRed.chkOut.Checked, "1", "0") & IIf(GedRed.chkOutLen.Checked, "1", "0") & IIf(GedRed.rdbSortOut1.Checked, "1", "0") & IIf(GedRed.rdbSortOut2.Checked, "1", "0") & IIf(GedRed.chkDateListTxt.Checked, "1", "0") & _
                        ";" & GedRed.nudWarn.Value & ";" & IIf(GedRed.chkResnConf.Checked, "1", "0") & IIf(GedRed.chkResnLock.Checked, "1", "0") & IIf(GedRed.chkResnPriv.Checked, "1", "0") & IIf(GedRed.chkResnNote.Checked, "1", "0") & GedRed.nudAusPlac.Value & ";" & _
                        IIf(GedRed.chkTransCode.Checked, "1", "0") & IIf(GedRed.chk1PersFam.Checked, "1", "0") & IIf(GedRed.chkOutUnkown.Checked, "1", "0") & IIf(GedRed.chkSupVoidHWC.Checked, "1", "0") & IIf(GedRed.chkOutChan.Checked, "1", "0") & IIf(GedRed.chkOutYYYY.Checked, "1", "0") & IIf(GedRed.chkListYYYY.Checked, "1", "0") & ";" & _
                        IIf(GedRed.rdbDiffMerge1.Checked, "1", "0") & IIf(GedRed.rdbDiffMerge2.Checked, "1", "0") & _
                        ";" & IIf(GedRed.chkDateInD.Checked, "1", "0") & IIf(GedRed.chkDateInM.Checked, "1", "0") & IIf(GedRed.chkDateInY.Checked, "1", "0")
        ' Ten flags followed by the name-sort index as an eleventh character; TransData selects
        ' index 1 only when that character is "1", and index 0 otherwise.
        s = IIf(GedRed.chkDprReplLoc.Checked, "1", "0") & IIf(GedRed.chkDprBaseDat.Checked, "1", "0") & IIf(GedRed.chkDprRepVnam.Checked, "1", "0") & IIf(GedRed.chkDprSupDate.Checked, "1", "0") & IIf(GedRed.chkDprSuprLoc.Checked, "1", "0") & IIf(GedRed.chkDpr1Vnam.Checked, "1", "0") & IIf(GedRed.chkDprDateYr.Checked, "1", "0") & IIf(GedRed.chkDprSupIndi.Checked, "1", "0") & IIf(GedRed.chkDprPers.Checked, "1", "0") & IIf(GedRed.chkDprRule.Checked, "1", "0") & Math.Max(0, GedRed.cmbNameSrt.SelectedIndex).ToString
        ' Fields: flags, three numbers, 15 flags, 5 flags and three replacement texts, in the
        ' order TransData reads indata(0) to indata(8).
        Arr(11) = "PrivProtect=" & s & "¤" & GedRed.nudTod.Value & "¤" & GedRed.nudGeburt.Value & "¤" & _
                  GedRed.nudHeirat.Value & "¤" & _
                  IIf(GedRed.rdbDs1.Checked, "1", "0") & IIf(GedRed.rdbDs2.Checked, "1", "0") & IIf(GedRed.rdbDs3.Checked, "1", "0") & _
                  IIf(GedRed.chkDprSfAddNoDate.Checked, "1", "0") & IIf(GedRed.chkDprSfDeat.Checked, "1", "0") & IIf(GedRed.chkDprSfAftAll.Checked, "1", "0") & IIf(GedRed.chkDprSfAftDate.Checked, "1", "0") & IIf(GedRed.chkDprSfAftDateB.Checked, "1", "0") & IIf(GedRed.chkDprSfAddEltKi.Checked, "1", "0") & IIf(GedRed.chkDprSfRemKiElt.Checked, "1", "0") & IIf(GedRed.chkDprSfPaddP.Checked, "1", "0") & IIf(GedRed.chkDprSfRemPP.Checked, "1", "0") & IIf(GedRed.rdbDs4.Checked, "1", "0") & IIf(GedRed.chkDprSfRemEltKi.Checked, "1", "0") & IIf(GedRed.chkDprSfRemNoDE.Checked, "1", "0") & "¤" & _
                  IIf(GedRed.chkDsIndi.Checked, "1", "0") & IIf(GedRed.chkDsSpCod1.Checked, "1", "0") & IIf(GedRed.chkDsSpCod2.Checked, "1", "0") & _
                  IIf(GedRed.chkDsSpCod3.Checked, "1", "0") & IIf(GedRed.chkDsSpCod4.Checked, "1", "0") & "¤" & _
                  GedRed.txtRepLoc.Text & "¤" & GedRed.txtRepVn.Text & "¤" & GedRed.txtRepNam.Text
        '
        Arr(12) = "SelDatOpt=" & IIf(GedRed.rdbDataSel1.Checked, "1", "0") & IIf(GedRed.rdbDataSel2.Checked, "1", "0") & _
                  IIf(GedRed.chkRecNote.Checked, "1", "0") & IIf(GedRed.chkRecSour.Checked, "1", "0") & IIf(GedRed.chkRecRepo.Checked, "1", "0") & _
                      IIf(GedRed.chkRecLoc.Checked, "1", "0") & IIf(GedRed.chkRecAsso.Checked, "1", "0")

        ' Three parts joined with "¤"; when reading, TransData splits each part on ";" into a1Sel,
        ' a2Sel and aTySel rather than into the list boxes.
        Arr(13) = "SelDatTxt=" & GedRed.GetClbItemsChecked(GedRed.clbLvl1Tag) & "¤" & _
                                 GedRed.GetClbItemsChecked(GedRed.clbLvl2Tag) & "¤" & _
                                 GedRed.GetClbItemsChecked(GedRed.clbTypeTxt)

        ' Combo index followed by four texts separated by ";"; the reader takes only the first
        ' character of the index, within 0 to 2.
        Arr(14) = "txtAddT1=" & Math.Max(0, GedRed.cmbAdd1.SelectedIndex).ToString & ";" & GedRed.txtAddT11.Text & ";" & GedRed.txtAddT12.Text & ";" & GedRed.txtAddT13.Text & ";" & GedRed.txtAddT1T.Text
        Arr(15) = "txtAddT2=" & Math.Max(0, GedRed.cmbAdd2.SelectedIndex).ToString & ";" & GedRed.txtAddT21.Text & ";" & GedRed.txtAddT22.Text & ";" & GedRed.txtAddT23.Text & ";" & GedRed.txtAddT2T.Text
        Arr(16) = "txtAddT3=" & Math.Max(0, GedRed.cmbAdd3.SelectedIndex).ToString & ";" & GedRed.txtAddT31.Text & ";" & GedRed.txtAddT32.Text & ";" & GedRed.txtAddT33.Text & ";" & GedRed.txtAddT3T.Text
        Arr(17) = "txtAddT4=" & Math.Max(0, GedRed.cmbAdd4.SelectedIndex).ToString & ";" & GedRed.txtAddT41.Text & ";" & GedRed.txtAddT42.Text & ";" & GedRed.txtAddT43.Text & ";" & GedRed.txtAddT4T.Text

        '
        j = Math.Max(0, GedRed.cmbDf0.SelectedIndex)
        ' SelectAddA uses GedRed's own cmbDf0 to cmbDf3, not PaFrm's, and stores a one-digit index
        ' with no offset. Index 0 never uses the date layout; otherwise boZusDate(j - 1) decides
        ' between dates and operator plus text, matching the test in TransData.
        If j > 0 AndAlso GedRed.boZusDate(j - 1) Then
            s = j.ToString & Mid(GedRed.txtVd0.Text, 1, 10) & Mid(GedRed.txtBd0.Text, 1, 10)
        Else
            s = j.ToString & (Math.Max(0, GedRed.cmbDv0.SelectedIndex)).ToString & GedRed.txtDf0.Text
        End If
        ' Entries are separated by "¤"; the third and fourth entries below always use the
        ' operator-plus-text layout.
        Arr(18) = "SelectAddA=" & s
        j = Math.Max(0, GedRed.cmbDf1.SelectedIndex)
        If j > 0 AndAlso GedRed.boZusDate(j - 1) Then
            s = j.ToString & Mid(GedRed.txtVd1.Text, 1, 10) & Mid(GedRed.txtBd1.Text, 1, 10)
        Else
            s = j.ToString & (Math.Max(0, GedRed.cmbDv1.SelectedIndex)).ToString & GedRed.txtDf1.Text
        End If
        Arr(18) &= "¤" & s
        s = (Math.Max(0, GedRed.cmbDf2.SelectedIndex)).ToString & _
            (Math.Max(0, GedRed.cmbDv2.SelectedIndex)).ToString & GedRed.txtDf2.Text
        Arr(18) &= "¤" & s
        s = (Math.Max(0, GedRed.cmbDf3.SelectedIndex)).ToString & _
            (Math.Max(0, GedRed.cmbDv3.SelectedIndex)).ToString & GedRed.txtDf3.Text
        Arr(18) &= "¤" & s
        ' SelectAddB entries are three single digits: first index, operator and second index, each
        ' read back by a one-character Mid.
        s = (Math.Max(0, GedRed.cmbW10.SelectedIndex)).ToString & _
            (Math.Max(0, GedRed.cmbWv0.SelectedIndex)).ToString & (Math.Max(0, GedRed.cmbW20.SelectedIndex)).ToString
        Arr(19) = "SelectAddB=" & s
        s = (Math.Max(0, GedRed.cmbW11.SelectedIndex)).ToString & _
            (Math.Max(0, GedRed.cmbWv1.SelectedIndex)).ToString & (Math.Max(0, GedRed.cmbW21.SelectedIndex)).ToString
        Arr(19) &= "¤" & s
        s = (Math.Max(0, GedRed.cmbW12.SelectedIndex)).ToString & _
            (Math.Max(0, GedRed.cmbWv2.SelectedIndex)).ToString & (Math.Max(0, GedRed.cmbW22.SelectedIndex)).ToString
        Arr(19) &= "¤" & s
        '
        s = ""
        ' Each item gets a leading "¤", and Trim removes the separators at both ends, so an empty
        ' list yields "". Items that begin or end with "¤" lose those characters as well.
        With GedRed.PaFrm
            For j = 0 To .lstTextDef.Items.Count - 1
                s &= "¤" & .lstTextDef.Items.Item(j)
            Next
            Arr(20) = "SelectPersEinf=" & s.Trim("¤"c)
        End With
        '
        Arr(21) = "SelectEliP=" & GedRed.txtEliT11.Text & "¤" & GedRed.txtEliT12.Text

    End Sub

    ''' <summary>
    ''' Decodes one setting value u, selected by its name t, into the controls. Split inputs are
    ''' extended with spare separators so that missing trailing fields become empty strings instead
    ''' of causing index errors, and flag strings are padded with "0" so that shorter values leave
    ''' the remaining options unchecked.
    ''' </summary>
    Sub TransData(t As String, u As String)
        Dim s As String
        Dim i As Integer

        Select Case t
            Case "SelectOpt"
                ' A seven-character value with no separator is split after six characters:
                ' "1100101" becomes "110010;1", giving six relationship flags and one family-data
                ' flag.
                If u.Length = 7 Then u = u.Insert(6, ";")
                ' Chr(59) is ";". Appending four of them guarantees that indata(4) exists even for
                ' a bare "0".
                Dim indata() As String = (u & ";;;;").Split(Chr(59))
                With GedRed
                    u = indata(0).PadRight(20, "0"c)
                    .chkPartner.Checked = "1" = u(0)
                    .chkKind.Checked = "1" = u(1)
                    .chkAsso.Checked = "1" = u(2)
                    .chkVorF.Checked = "1" = u(3)
                    .chkNachK.Checked = "1" = u(4)
                    .chkObje.Checked = "1" = u(5)
                    .chkParent.Checked = "1" = u(6)
                    .chkElternPartn.Checked = "1" = u(7)
                    .chkPartPart.Checked = "1" = u(8)
                    .chkPartKind.Checked = "1" = u(9)
                    .chkEltPartKind.Checked = "1" = u(10)
                    .chkPartPartKind.Checked = "1" = u(11)
                    .chkStammVat.Checked = "1" = u(12)
                    .chkStammMut.Checked = "1" = u(13)
                    .chkNebElternU.Checked = "1" = u(14)
                    .chkNebElternA.Checked = "1" = u(15)
                    .chkNebElternP.Checked = "1" = u(16)
                    .chkNebElternS.Checked = "1" = u(17)
                    .chkElternU.Checked = "1" = u(18)
                    .chkGeschw.Checked = "1" = u(19)
                    u = indata(1).PadRight(3, "0"c)
                    .chkFamDatAll.Checked = "1" = u(0)
                    .chkFamDatMin.Checked = "1" = u(1)
                    .chkAssoDat.Checked = "1" = u(2)
                    ' An empty generation field becomes "0" before ChkRange is called with the
                    ' bounds 0 and 99.
                    If indata(2).Length = 0 Then indata(2) = "0"
                    .nudGeneratVorF.Value = GedRed.Base.ChkRange(0, 99, indata(2), "grsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    If indata(3).Length = 0 Then indata(3) = "0"
                    .nudGeneratNachK.Value = GedRed.Base.ChkRange(0, 99, indata(3), "grsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    u = indata(4).PadRight(3, "0"c)
                    GedRed.PaFrm.rdbEinfSelect.Checked = "1" = u(0)
                    ' The two radio buttons are kept opposite so that exactly one selection mode
                    ' is shown.
                    GedRed.PaFrm.rdbStdSelect.Checked = Not GedRed.PaFrm.rdbEinfSelect.Checked
                End With
                '
            Case "ObjeOpt"
                ' Three spare separators guarantee indata(1) and indata(2) for the two path texts.
                Dim indata() As String = (u & ";;;").Split(Chr(59))
                With GedRed
                    u = indata(0).PadRight(10, "0"c)
                    .chkObjeCopy.Checked = "1" = u(0)
                    .rdbObjeT1.Checked = "1" = u(1)
                    .rdbObjeT2.Checked = "1" = u(2)
                    .rdbObjeT3.Checked = "1" = u(3)
                    .rdbObjeTag1.Checked = "1" = u(4)
                    .rdbObjeTag2.Checked = "1" = u(5)
                    .rdbObjeTag3.Checked = "1" = u(6)
                    .rdbObjeTag4.Checked = "1" = u(7)
                    .rdbObjeT0.Checked = "1" = u(8)
                    .chkObjeDel.Checked = "1" = u(9)
                    ' falls keine Vorgabewerte 'GedRed.sGrsdFileLoaded="' ...
                    If (Not .rdbObjeT0.Checked AndAlso Not .rdbObjeT1.Checked AndAlso Not .rdbObjeT2.Checked AndAlso Not .rdbObjeT3.Checked) Then .rdbObjeT1.Checked = True
                    ' As on the line above, a value that sets no radio button in a group gets a
                    ' default, here rdbObjeTag4; InitFormGrsd's "0;" relies on both fallbacks.
                    If (Not .rdbObjeTag1.Checked AndAlso Not .rdbObjeTag2.Checked AndAlso Not .rdbObjeTag3.Checked AndAlso Not .rdbObjeTag4.Checked) Then .rdbObjeTag4.Checked = True
                    .txtObjePathF.Text = indata(1)
                    .txtObjePathT.Text = indata(2)
                End With
                '
            Case "BaseOpt"
                ' An empty value is padded to "0", so chkInsGrsd ends up unchecked.
                u = u.PadRight(1, "0"c)
                GedRed.chkInsGrsd.Checked = "1" = u(0)
                '
            Case "SelectLoc"
                ' Four spare "¤" separators make indata(1) and indata(2) exist even when the value
                ' has only the flag field.
                Dim indata() As String = (u & "¤" & "¤" & "¤" & "¤").Split("¤"c)
                With GedRed
                    s = indata(0).PadRight(11, "0"c)
                    .chkOrtGeburt.Checked = "1" = s(0)
                    .chkOrtTauf.Checked = "1" = s(1)
                    .chkOrtLeben.Checked = "1" = s(2)
                    .chkOrtHeirat.Checked = "1" = s(3)
                    .chkOrtSterbe.Checked = "1" = s(4)
                    .chkOrtBestatt.Checked = "1" = s(5)
                    .chkOrtBuerger.Checked = "1" = s(6)
                    .chkOrtEvenI.Checked = "1" = s(7)
                    .chkOrtEvenF.Checked = "1" = s(8)
                    .chkOrtResiI.Checked = "1" = s(9)
                    .chkOrtResiF.Checked = "1" = s(10)
                    ' The second field is an include/exclude digit followed by the filter:
                    ' "1Berlin;" selects rdbOrtNamInc, and the filter becomes "Berlin" after the
                    ' first character is dropped and the semicolons are trimmed.
                    s = indata(1)
                    .rdbOrtNamInc.Checked = s.StartsWith("1")
                    .rdbOrtNamExc.Checked = Not .rdbOrtNamInc.Checked
                    If s.StartsWith("0") OrElse s.StartsWith("1") Then s = Mid(s, 2)
                    .txtOrtFilt.Text = s.Trim(";"c)
                    ' A missing third field is padded with "1"; only a value of exactly "1"
                    ' selects rdbOzPers1.
                    s = indata(2).PadRight(1, "1"c)
                    .rdbOzPers1.Checked = "1" = s
                    .rdbOzPers2.Checked = Not .rdbOzPers1.Checked
                End With
                '
            Case "OthOpt", "OthOptLoc"
                ' Both the name OthOpt and the name OthOptLoc land here; only the first character
                ' becomes the numeric value.
                u = u.PadRight(1, "0"c)
                GedRed.nudOptPlac.Value = CDec(u(0).ToString)
                '
            Case "SelectPersA"
                ' The entries mirror slot 7 of TransMaskGrsdData. The first three can use the date
                ' layout (from date at 3-12, to date at 13-22, flag at 23) or the operator layout
                ' (operator at 3, flag at 4, text from 5).
                Dim indata() As String = (u & "¤" & "¤" & "¤" & "¤").Split("¤"c)
                With GedRed.PaFrm
                    s = indata(0)       ' erster Datumswert ...
                    ' The stored index includes an offset of 10, so it is range-checked from 10
                    ' and then reduced. The layout test below reads the combo box's index after it
                    ' is set, the same value the writer tests.
                    .cmbDf0.SelectedIndex = -10 + GedRed.Base.ChkRange(10, GedRed.bIdxMaxD, Mid(s, 1, 2), "grsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    If .cmbDf0.SelectedIndex >= GedRed.bIdxDat Then  ' Datumsfeld ...
                        .txtVd0.Text = Mid(s, 3, 10)
                        .txtBd0.Text = Mid(s, 13, 10)
                        .chkTb0.Checked = "1" = Mid(s, 23, 1)
                    Else
                        ' nur Verarbeitung bei <Datum ...> ...
                        .cmbDv0.SelectedIndex = GedRed.Base.ChkRange(0, 2, Mid(s, 3, 1), "grsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                        .chkTb0.Checked = "1" = Mid(s, 4, 1)
                        .txtDf0.Text = Mid(s, 5)
                    End If
                    '
                    s = indata(1)       ' zweiter Datumswert ...
                    .cmbDf1.SelectedIndex = -10 + GedRed.Base.ChkRange(10, GedRed.bIdxMaxD, Mid(s, 1, 2), "grsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    If .cmbDf1.SelectedIndex >= GedRed.bIdxDat Then  ' Datumsfeld ...
                        .txtVd1.Text = Mid(s, 3, 10)
                        .txtBd1.Text = Mid(s, 13, 10)
                        .chkTb1.Checked = "1" = Mid(s, 23, 1)
                    Else
                        ' nur Verarbeitung bei <Datum ...> ...
                        .cmbDv1.SelectedIndex = GedRed.Base.ChkRange(0, 2, Mid(s, 3, 1), "grsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                        .chkTb1.Checked = "1" = Mid(s, 4, 1)
                        .txtDf1.Text = Mid(s, 5)
                    End If
                    '
                    s = indata(2)       ' dritter Datumswert ...
                    .cmbDf2.SelectedIndex = -10 + GedRed.Base.ChkRange(10, GedRed.bIdxMaxD, Mid(s, 1, 2), "grsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    If .cmbDf2.SelectedIndex >= GedRed.bIdxDat Then  ' Datumsfeld ...
                        .txtVd2.Text = Mid(s, 3, 10)
                        .txtBd2.Text = Mid(s, 13, 10)
                        .chkTb2.Checked = "1" = Mid(s, 23, 1)
                    Else
                        ' nur Verarbeitung bei <Datum ...> ...
                        .cmbDv2.SelectedIndex = GedRed.Base.ChkRange(0, 2, Mid(s, 3, 1), "grsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                        .chkTb2.Checked = "1" = Mid(s, 4, 1)
                        .txtDf2.Text = Mid(s, 5)
                    End If
                    '
                    s = indata(3)       ' vierter Datumswert ...
                    ' Fourth and fifth entries are bounded by bIdxMax and always use the operator
                    ' layout, as the writer encodes them.
                    .cmbDf3.SelectedIndex = -10 + GedRed.Base.ChkRange(10, GedRed.bIdxMax, Mid(s, 1, 2), "grsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    ' immer nur  df=<Datum ...> ...
                    .cmbDv3.SelectedIndex = GedRed.Base.ChkRange(0, 2, Mid(s, 3, 1), "grsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    .chkTb3.Checked = "1" = Mid(s, 4, 1)
                    .txtDf3.Text = Mid(s, 5)
                    '
                    s = indata(4)       ' fünfter Datumswert ...
                    .cmbDf4.SelectedIndex = -10 + GedRed.Base.ChkRange(10, GedRed.bIdxMax, Mid(s, 1, 2), "grsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    ' immer nur  df=<Datum ...> ...
                    .cmbDv4.SelectedIndex = GedRed.Base.ChkRange(0, 2, Mid(s, 3, 1), "grsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    .chkTb4.Checked = "1" = Mid(s, 4, 1)
                    .txtDf4.Text = Mid(s, 5)
                    '
                End With
                '
            Case "SelectPersB"
                ' The upper bounds grow by one per row: 15, 16, 17 and 18, each with the offset of
                ' 10 removed.
                Dim indata() As String = (u & "¤" & "¤" & "¤" & "¤").Split("¤"c)
                With GedRed.PaFrm
                    s = indata(0)                 ' erste Werte ...
                    .cmbW10.SelectedIndex = -10 + GedRed.Base.ChkRange(10, 15, Mid(s, 1, 2), "grsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    .cmbWv0.SelectedIndex = GedRed.Base.ChkRange(0, 2, Mid(s, 3, 1), "grsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    .cmbW20.SelectedIndex = -10 + GedRed.Base.ChkRange(10, 15, Mid(s, 4, 2), "grsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    '
                    s = indata(1)                 ' zweite Werte ...
                    .cmbW11.SelectedIndex = -10 + GedRed.Base.ChkRange(10, 16, Mid(s, 1, 2), "grsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    .cmbWv1.SelectedIndex = GedRed.Base.ChkRange(0, 2, Mid(s, 3, 1), "grsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    .cmbW21.SelectedIndex = -10 + GedRed.Base.ChkRange(10, 16, Mid(s, 4, 2), "grsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    '
                    s = indata(2)                 ' dritte Werte ...
                    .cmbW12.SelectedIndex = -10 + GedRed.Base.ChkRange(10, 17, Mid(s, 1, 2), "grsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    .cmbWv2.SelectedIndex = GedRed.Base.ChkRange(0, 2, Mid(s, 3, 1), "grsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    .cmbW22.SelectedIndex = -10 + GedRed.Base.ChkRange(10, 17, Mid(s, 4, 2), "grsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    '
                    s = indata(3)                 ' vierte Werte ...
                    .cmbW13.SelectedIndex = -10 + GedRed.Base.ChkRange(10, 18, Mid(s, 1, 2), "grsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    .cmbWv3.SelectedIndex = GedRed.Base.ChkRange(0, 2, Mid(s, 3, 1), "grsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    .cmbW23.SelectedIndex = -10 + GedRed.Base.ChkRange(10, 18, Mid(s, 4, 2), "grsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                End With
                '
            Case "SelectPersEinf"
                ' Splitting "" yields one empty item, so the length check keeps an empty value
                ' from adding a blank entry to the list.
                Dim indata() As String = u.Split("¤"c)
                GedRed.PaFrm.lstTextDef.Items.Clear()
                If u.Length > 0 Then GedRed.PaFrm.lstTextDef.Items.AddRange(indata)
                '
            Case "SelProb"
                ' An empty value is padded to "1", the same default index that InitFormGrsd sets.
                ' Up to two digits are accepted, bounded by the number of combo box items.
                s = u.PadRight(1, "1"c)
                GedRed.PrSel.cmbSrt.SelectedIndex = GedRed.Base.ChkRange(0, GedRed.PrSel.cmbSrt.Items.Count - 1, Mid(s, 1, 2), "grsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                GedRed.bProbSrtIdx = GedRed.PrSel.cmbSrt.SelectedIndex
                '
            Case "Option"
                ' Six spare separators guarantee indata(0) to indata(6).
                Dim indata() As String = (u & ";;;;;;").Split(Chr(59))
                With GedRed
                    u = indata(0).PadRight(3, "0"c)
                    .chkNoteSel.Checked = "1" = u(0)
                    .chkSourSel.Checked = "1" = u(1)
                    .chkSuppDateInLog.Checked = "1" = u(2)
                    ' A two-character second field is extended with "10": "11" becomes "1110",
                    ' padded to "11100", so rdbSortOut1 is set and chkDateListTxt is not.
                    If indata(1).Length = 2 Then indata(1) &= "10"
                    u = indata(1).PadRight(5, "0"c)
                    .chkOut.Checked = "1" = u(0)
                    .chkOutLen.Checked = "1" = u(1)
                    .rdbSortOut1.Checked = "1" = u(2)
                    .rdbSortOut2.Checked = "1" = u(3)
                    .chkDateListTxt.Checked = "1" = u(4)
                    ' When the second sort option is off, the first is forced on, so one of the
                    ' two is always selected.
                    If Not .rdbSortOut2.Checked Then .rdbSortOut1.Checked = True
                    ' An empty warning field falls back to 5; otherwise CDec converts the text.
                    .nudWarn.Value = CDec(IIf(indata(2) = "", 5, indata(2)))
                    u = indata(3).PadRight(5, "0"c)
                    .chkResnConf.Checked = "1" = u(0)
                    .chkResnLock.Checked = "1" = u(1)
                    .chkResnPriv.Checked = "1" = u(2)
                    .chkResnNote.Checked = "1" = u(3)
                    .nudAusPlac.Value = CDec(u(4).ToString)
                    '
                    s = indata(4).PadRight(7, "0"c)
                    .chkTransCode.Checked = "1" = s(0)
                    .chk1PersFam.Checked = "1" = s(1)
                    .chkOutUnkown.Checked = "1" = s(2)
                    .chkSupVoidHWC.Checked = "1" = s(3)
                    .chkOutChan.Checked = "1" = s(4)
                    .chkOutYYYY.Checked = "1" = s(5)
                    .chkListYYYY.Checked = "1" = s(6)
                End With
                ' An empty or "00" field becomes "10", so rdbDiffMerge1 is selected when neither
                ' merge option was stored.
                u = indata(5).PadRight(2, "0"c)
                If u.StartsWith("00") Then u = "1" & u.Substring(1)
                GedRed.rdbDiffMerge1.Checked = "1" = u(0)
                GedRed.rdbDiffMerge2.Checked = "1" = u(1)
                u = indata(6).PadRight(3, "0"c)
                GedRed.chkDateInD.Checked = "1" = u(0)
                GedRed.chkDateInM.Checked = "1" = u(1)
                GedRed.chkDateInY.Checked = "1" = u(2)
                '
            Case "GxpdFile", "GrpdFile"    ' .grpd, wenn nicht vorhanden .gxpd ...
                ' A missing ".grpd" file is replaced by its ".gxpd" name only if that file exists;
                ' otherwise the stored name is kept. The data is loaded only when the final name
                ' exists.
                GedRed.sGxpdFiNa = u
                If Not IO.File.Exists(u) AndAlso u.EndsWith(".grpd") Then
                    u = u.Replace(".grpd", ".gxpd")
                    If IO.File.Exists(u) Then GedRed.sGxpdFiNa = u
                End If
                GedRed.txtGxpdDatei.Text = GedRed.sGxpdFiNa
                If IO.File.Exists(GedRed.sGxpdFiNa) Then GedRed.GxpdLade()
                '
            Case "GedFile"
                ' Slot 0 is written first, so in files from WriteGrsdData this branch runs before
                ' all other settings. The colour marker uses sGedFiNaO when it is set, and the new
                ' name otherwise.
                GedRed.sDatFile = u
                GedRed.txtGedDatei.Text = GedRed.sDatFile
                GedRed.Prepare_Ged_Gdz()
                GedRed.sGedFiNaM = GedRed.GetFiNaM()
                GedRed.tabContRed.SelectTab(0)
                GedRed.SetGedFileColor(If(GedRed.sGedFiNaO = "", u, GedRed.sGedFiNaO), "T"c)
                '
            Case "PrivProtect"
                ' Eleven spare separators guarantee indata(0) to indata(8).
                Dim indata() As String = (u & "¤¤¤¤¤¤¤¤¤¤¤").Split("¤"c)
                With GedRed
                    u = indata(0).PadRight(11, "0"c)
                    .chkDprReplLoc.Checked = "1" = u(0)
                    .chkDprBaseDat.Checked = "1" = u(1)
                    .chkDprRepVnam.Checked = "1" = u(2)
                    .chkDprSupDate.Checked = "1" = u(3)
                    .chkDprSuprLoc.Checked = "1" = u(4)
                    .chkDpr1Vnam.Checked = "1" = u(5)
                    .chkDprDateYr.Checked = "1" = u(6)
                    .chkDprSupIndi.Checked = "1" = u(7)
                    .chkDprPers.Checked = "1" = u(8)
                    .chkDprRule.Checked = "1" = u(9)
                    ' The eleventh flag character chooses the name-sort index: "1" gives 1,
                    ' anything else gives 0.
                    .cmbNameSrt.SelectedIndex = IIf(u(10) = "1", 1, 0)
                    ' The three year limits are range-checked against 0-100, 0-200 and 0-200.
                    .nudTod.Value = GedRed.Base.ChkRange(0, 100, indata(1), "ofd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    .nudGeburt.Value = GedRed.Base.ChkRange(0, 200, indata(2), "ofd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    .nudHeirat.Value = GedRed.Base.ChkRange(0, 200, indata(3), "ofd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    '
                    u = indata(4).PadRight(15, "0"c)
                    .rdbDs1.Checked = "1" = u(0)
                    .rdbDs2.Checked = "1" = u(1)
                    .rdbDs3.Checked = "1" = u(2)
                    .chkDprSfAddNoDate.Checked = "1" = u(3)
                    .chkDprSfDeat.Checked = "1" = u(4)
                    .chkDprSfAftAll.Checked = "1" = u(5)
                    .chkDprSfAftDate.Checked = "1" = u(6)
                    .chkDprSfAftDateB.Checked = "1" = u(7)
                    .chkDprSfAddEltKi.Checked = "1" = u(8)
                    .chkDprSfRemKiElt.Checked = "1" = u(9)
                    .chkDprSfPaddP.Checked = "1" = u(10)
                    .chkDprSfRemPP.Checked = "1" = u(11)
                    .rdbDs4.Checked = "1" = u(12)
                    .chkDprSfRemEltKi.Checked = "1" = u(13)
                    .chkDprSfRemNoDE.Checked = "1" = u(14)
                    '
                    u = indata(5).PadRight(5, "0"c)
                    .chkDsIndi.Checked = "1" = u(0)
                    .chkDsSpCod1.Checked = "1" = u(1)
                    .chkDsSpCod2.Checked = "1" = u(2)
                    .chkDsSpCod3.Checked = "1" = u(3)
                    .chkDsSpCod4.Checked = "1" = u(4)
                    .txtRepLoc.Text = indata(6)
                    .txtRepVn.Text = indata(7)
                    .txtRepNam.Text = indata(8)
                    ' Runs only after all privacy fields are set, because it depends on their
                    ' combined state.
                    .CheckDsEnabled()
                End With
                '
            Case "SelDatOpt"
                ' Seven flags; a short value leaves the rest unchecked, and "10" from InitFormGrsd
                ' selects only rdbDataSel1.
                u = u.PadRight(7, "0"c)
                GedRed.rdbDataSel1.Checked = "1" = u(0)
                GedRed.rdbDataSel2.Checked = "1" = u(1)
                GedRed.chkRecNote.Checked = "1" = u(2)
                GedRed.chkRecSour.Checked = "1" = u(3)
                GedRed.chkRecRepo.Checked = "1" = u(4)
                GedRed.chkRecLoc.Checked = "1" = u(5)
                GedRed.chkRecAsso.Checked = "1" = u(6)
                '
            Case "SelDatTxt"
                ' Two spare separators guarantee all three parts. Each part is split on ";" into a
                ' list, replacing that list's previous contents.
                Dim indata() As String = (u & "¤" & "¤").Split("¤"c)
                GedRed.a1Sel.Clear()
                GedRed.a2Sel.Clear()
                GedRed.aTySel.Clear()
                GedRed.a1Sel.AddRange(indata(0).Split(Chr(59)))
                GedRed.a2Sel.AddRange(indata(1).Split(Chr(59)))
                GedRed.aTySel.AddRange(indata(2).Split(Chr(59)))
                ' Keeps the line exactly as TransMaskGrsdData would format slot 13, so
                ' Check4SaveGrsd can ignore an unchanged selection that merely re-encodes
                ' differently.
                GedRed.sSelDatTxtOld = t & "=" & u
                '
            Case "txtAddT1"
                ' Four spare separators guarantee indata(4). Only the first character of the index
                ' field is read, within 0 to 2.
                Dim indata() As String = (u & ";;;;").Split(Chr(59))
                With GedRed
                    u = indata(0).PadRight(1, "0"c)
                    .cmbAdd1.SelectedIndex = GedRed.Base.ChkRange(0, 2, Mid(u, 1, 1), "glsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    .txtAddT11.Text = indata(1)
                    .txtAddT12.Text = indata(2)
                    .txtAddT13.Text = indata(3)
                    .txtAddT1T.Text = indata(4)
                End With
                '
            Case "txtAddT2"
                Dim indata() As String = (u & ";;;;").Split(Chr(59))
                With GedRed
                    u = indata(0).PadRight(1, "0"c)
                    .cmbAdd2.SelectedIndex = GedRed.Base.ChkRange(0, 2, Mid(u, 1, 1), "glsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    .txtAddT21.Text = indata(1)
                    .txtAddT22.Text = indata(2)
                    .txtAddT23.Text = indata(3)
                    .txtAddT2T.Text = indata(4)
                End With
                '
            Case "txtAddT3"
                Dim indata() As String = (u & ";;;;").Split(Chr(59))
                With GedRed
                    u = indata(0).PadRight(1, "0"c)
                    .cmbAdd3.SelectedIndex = GedRed.Base.ChkRange(0, 2, Mid(u, 1, 1), "glsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    .txtAddT31.Text = indata(1)
                    .txtAddT32.Text = indata(2)
                    .txtAddT33.Text = indata(3)
                    .txtAddT3T.Text = indata(4)
                End With
                '
            Case "txtAddT4"
                Dim indata() As String = (u & ";;;;;").Split(Chr(59))
                With GedRed
                    u = indata(0).PadRight(1, "0"c)
                    .cmbAdd4.SelectedIndex = GedRed.Base.ChkRange(0, 2, Mid(u, 1, 1), "glsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    .txtAddT41.Text = indata(1)
                    .txtAddT42.Text = indata(2)
                    .txtAddT43.Text = indata(3)
                    .txtAddT4T.Text = indata(4)
                End With
                '
            Case "SelectAddA"
                ' SelectAddA entries use a one-digit index with no offset, within 0 to 4. The date
                ' layout (from date at 2-11, to date at 12-21) applies only when the index is
                ' above 0 and boZusDate(index - 1) is set; otherwise an operator digit at 2 is
                ' followed by text from 3.
                Dim indata() As String = (u & "¤" & "¤" & "¤").Split("¤"c)
                With GedRed
                    s = indata(0)       ' erster Datumswert ...
                    .cmbDf0.SelectedIndex = GedRed.Base.ChkRange(0, 4, Mid(s, 1, 1), "glsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    i = .cmbDf0.SelectedIndex
                    If i > 0 AndAlso GedRed.boZusDate(i - 1) Then  ' Datumsfeld ...
                        .txtVd0.Text = Mid(s, 2, 10)
                        .txtBd0.Text = Mid(s, 12, 10)
                    Else
                        .cmbDv0.SelectedIndex = GedRed.Base.ChkRange(0, 2, Mid(s, 2, 1), "glsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                        .txtDf0.Text = Mid(s, 3)
                    End If
                    '
                    s = indata(1)       ' zweiter Datumswert ...
                    .cmbDf1.SelectedIndex = GedRed.Base.ChkRange(0, 4, Mid(s, 1, 1), "glsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    i = .cmbDf1.SelectedIndex
                    If i > 0 AndAlso GedRed.boZusDate(i - 1) Then  ' Datumsfeld ...
                        .txtVd1.Text = Mid(s, 2, 10)
                        .txtBd1.Text = Mid(s, 12, 10)
                    Else
                        .cmbDv1.SelectedIndex = GedRed.Base.ChkRange(0, 2, Mid(s, 2, 1), "glsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                        .txtDf1.Text = Mid(s, 3)
                    End If
                    '
                    s = indata(2)       ' dritter Datumswert ...
                    ' The third and fourth entries always use the operator layout, as the writer
                    ' encodes them.
                    .cmbDf2.SelectedIndex = GedRed.Base.ChkRange(0, 4, Mid(s, 1, 1), "glsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    .cmbDv2.SelectedIndex = GedRed.Base.ChkRange(0, 2, Mid(s, 2, 1), "glsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    .txtDf2.Text = Mid(s, 3)
                    '
                    s = indata(3)       ' vierter Datumswert ...
                    .cmbDf3.SelectedIndex = GedRed.Base.ChkRange(0, 4, Mid(s, 1, 1), "glsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    .cmbDv3.SelectedIndex = GedRed.Base.ChkRange(0, 2, Mid(s, 2, 1), "glsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    .txtDf3.Text = Mid(s, 3)
                End With
                '
            Case "SelectAddB"
                ' The upper bounds are 4, 5 and 6 for the three rows; each entry holds three
                ' single-digit values.
                Dim indata() As String = (u & "¤" & "¤").Split("¤"c)
                With GedRed
                    s = indata(0)       ' erste Werte ...
                    .cmbW10.SelectedIndex = GedRed.Base.ChkRange(0, 4, Mid(s, 1, 1), "glsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    .cmbWv0.SelectedIndex = GedRed.Base.ChkRange(0, 2, Mid(s, 2, 1), "glsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    .cmbW20.SelectedIndex = GedRed.Base.ChkRange(0, 4, Mid(s, 3, 1), "glsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    '
                    s = indata(1)       ' zweite Werte ...
                    .cmbW11.SelectedIndex = GedRed.Base.ChkRange(0, 5, Mid(s, 1, 1), "glsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    .cmbWv1.SelectedIndex = GedRed.Base.ChkRange(0, 2, Mid(s, 2, 1), "glsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    .cmbW21.SelectedIndex = GedRed.Base.ChkRange(0, 5, Mid(s, 3, 1), "glsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    '
                    s = indata(2)       ' dritte Werte ...
                    .cmbW12.SelectedIndex = GedRed.Base.ChkRange(0, 6, Mid(s, 1, 1), "glsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    .cmbWv2.SelectedIndex = GedRed.Base.ChkRange(0, 2, Mid(s, 2, 1), "glsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    .cmbW22.SelectedIndex = GedRed.Base.ChkRange(0, 6, Mid(s, 3, 1), "glsd - " & t, GedRed.lMs(22), GedRed.lMs(21))
                    '
                End With
                '
            Case "SelectEliP"
                ' Two spare separators guarantee both text fields; the colour marker is updated
                ' from the new texts.
                Dim indata() As String = (u & "¤" & "¤").Split("¤"c)
                With GedRed
                    .txtEliT11.Text = indata(0)
                    .txtEliT12.Text = indata(1)
                    .SetEliAuswColor()
                End With
                '
            Case Else
        End Select


    End Sub

End Class

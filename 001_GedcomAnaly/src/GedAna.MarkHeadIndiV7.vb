' Checks the level-1 lines of GEDCOM 7 HEAD and INDI records, and prepares the input file before
' analysis. MarkHead7 and MarkIndi7 read the current record block from the shared sTag_Att array,
' where column 0 holds the tag and column 1 its value, and from iTag, the highest index in use.
' Each starts at index 1 and picks a branch by tag. A branch checks the line itself, and only when
' iTag > i does it step down to the following lines or hand them to a Check helper.
' Prepare_Ged_Gdz passes the data file to Base.ExtractGedGdz and shows the outcome in the file box
' and the status text.
Imports OFB_Base
Partial Public Class GedAna
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the first child is examined directly. Deeper lines go to helpers or are marked with
    ''' Mark_sOut codes.
    ''' </summary>
    Private Sub MarkHead7()
        Dim i As Integer = 1
        Select Case sTag_Att(i, 0)
            Case "SUBM" ' -  M  0:1
                CheckAttr_At(i)
                ' Any line below SUBM is marked with code 8 without its tag being looked at.
                If iTag > i Then Mark_sOut(8)
            Case "COPR", "DEST", "LANG" ' - M  0:1
                CheckMissAttr(i)
                ' Continuation lines start at the next index and go to CheckCont7 with True.
                ' PLAC.FORM passes False instead.
                If iTag > i Then CheckCont7(i + 1, True)
            Case "DATE" ' -  M  0:1
                CheckMissAttr(i)
                ' i is advanced to the single child line. A TIME child with further lines below it
                ' gets code 8. Any other tag goes to CheckTagU_Code_8_0.
                If iTag > i Then
                    i += 1
                    Select Case sTag_Att(i, 0)
                        Case "TIME"
                            CheckMissAttr(i)
                            If iTag > i Then Mark_sOut(8)
                        Case Else
                            CheckTagU_Code_8_0(i)
                    End Select
                End If
            Case "SCHMA" ' -  M  0:1
                CheckNoAttr(i)
                If iTag > i Then
                    i += 1
                    Select Case sTag_Att(i, 0)
                        Case "TAG"
                            CheckMissAttr(i)
                            If iTag > i Then Mark_sOut(8)
                        Case Else
                            CheckTagU_Code_8_0(i)
                    End Select
                End If
            Case "GEDC" ' -  M  1:1
                CheckNoAttr(i)
                If iTag > i Then
                    i += 1
                    Select Case sTag_Att(i, 0)
                        Case "VERS"
                            CheckMissAttr(i)
                            If iTag > i Then Mark_sOut(8)
                        Case Else
                            CheckTagU_Code_8_0(i)
                    End Select
                End If
            Case "NOTE" ' -  O  0:1
                CheckNote7(i)
            Case "PLAC" ' -  O  0:1
                CheckNoAttr(i)
                If iTag > i Then
                    i += 1
                    Select Case sTag_Att(i, 0)
                        Case "FORM"
                            CheckMissAttr(i)
                            If iTag > i Then CheckCont7(i + 1, False)
                        Case Else
                            CheckTagU_Code_8_0(i)
                    End Select
                End If
            Case "SOUR" ' -  M  0:1
                ' SOUR calls nothing when no line follows it. Its sub-lines, starting at index 2,
                ' go to CheckHead_Sour7.
                If iTag > i Then CheckHead_Sour7(i + 1)
            Case Else
                ' Any tag not listed for the header is marked with code 0.
                Mark_sOut(0)
        End Select
    End Sub

    ''' <summary>
    ''' Uses the same index scheme as MarkHead7, but for the first level-1 line of an INDI block.
    ''' </summary>
    Private Sub MarkIndi7()
        ' Gliederungs-Tags:
        ' SubMp: LdsIndiM  SubMp: EventS
        ' SubMp: LdsIndiO  SubMp: ChanM, CreaO, NoteM, SourM, ObjeM,
        '                      AnciM, DesiM, RestO, ExidM, RefnM, RinM, IdnoM, PermO
        Dim i As Integer = 1
        Select Case sTag_Att(i, 0)
            Case "NAME" ' -  M  0:n
                ' A NAME with an empty value gets code 10, and its sub-lines are not inspected.
                If sTag_Att(i, 1) = "" Then
                    Mark_sOut(10)
                Else
                    If iTag > i Then CheckIndi_Name7(i + 1)
                End If
            Case "RESN", "SEX" ' -  M  0:1
                CheckMissAttr(i)
                ' The value check on the tag code runs only while boMarkCode is set.
                If boMarkCode Then CheckTagCode(i)
                If iTag > i Then Mark_sOut(8)
            Case "BIRT", "CHR" ' - SubMp:EventS:  0:1, M
                CheckNoAttr_Y(i)
                If iTag > i Then
                    i += 1
                    Select Case sTag_Att(i, 0)
                        ' Under BIRT/CHR, only a FAMC child is handled here. Every other child tag
                        ' is passed to CheckEvtDetI7 at its own index.
                        Case "FAMC" ' -  O  0:1
                            CheckAttr_At(i)
                            If iTag > i Then Mark_sOut(8)
                        Case Else
                            CheckEvtDetI7(i)
                    End Select
                End If
            Case "ADOP" ' - SubMp: EventS:  0:1, M
                CheckNoAttr_Y(i)
                If iTag > i Then
                    i += 1
                    Select Case sTag_Att(i, 0)
                        Case "FAMC" ' -  M  0:1
                            CheckAttr_At(i)
                            If iTag > i Then
                                i += 1
                                ' This inverted Select, with a constant selector and the array
                                ' element as the Case, works like If sTag_Att(i, 0) = "ADOP".
                                ' Trace: 1 ADOP, 2 FAMC, 3 ADOP, 4 PHRASE moves i through 2, 3 and
                                ' 4, and ends in CheckPhrase7(4).
                                Select Case "ADOP"
                                    Case sTag_Att(i, 0) ' -  M  0:1
                                        CheckMissAttr(i)
                                        If boMarkCode Then CheckTagCode(i)
                                        If iTag > i Then
                                            i += 1
                                            Select Case "PHRASE"
                                                Case sTag_Att(i, 0) ' -  O  0:1
                                                    CheckPhrase7(i)
                                                Case Else
                                                    ' Here i already points at the non-PHRASE line. Code
                                                    ' 8 is set only if yet another line follows it. With
                                                    ' iTag = 4 and DATE at index 4, nothing is marked.
                                                    If iTag > i Then Mark_sOut(8)
                                            End Select
                                        End If
                                    Case Else
                                        CheckTagU_Code_8_0(i)
                                End Select
                            End If
                        Case Else
                            CheckEvtDetI7(i)
                    End Select
                End If
            Case "FAMC" ' -  M  0:n without SUbM EventI
                CheckAttr_At(i)
                If iTag > i Then CheckFamc7(i + 1)
            Case "FAMS" ' -  M  0:n without SUbM EventI
                CheckAttr_At(i)
                If iTag > i Then CheckNote7(i + 1)
            Case "ALIA", "ANCI", "DESI", "SUBM" ' -  M  0:n with Phrase
                CheckAttr_At(i)
                If iTag > i Then
                    ' i is still 1 at this point, so the test reads the record's own tag. Only
                    ' ALIA looks for a PHRASE child.
                    If sTag_Att(i, 0) = "ALIA" Then
                        i += 1
                        Select Case "PHRASE"
                            Case sTag_Att(i, 0) ' -  O  0:1
                                CheckPhrase7(i)
                            Case Else
                                If iTag > i Then Mark_sOut(8)
                        End Select
                    Else
                            ' ANCI, DESI and SUBM accept no sub-lines, so any sub-line is marked
                            ' with code 8.
                            If iTag > i Then Mark_sOut(8)
                    End If
                End If
            Case "REFN", "EXID" ' - M 0:n
                CheckMissAttr(i)
                ' The line after REFN/EXID is passed to CheckType.
                If iTag > i Then CheckType(i + 1)
            Case "UID" ' - M 0:n
                CheckMissAttr(i)
                If iTag > i Then Mark_sOut(8)
            Case "IDNO", "NCHI", "NMR", "NO", "SSN" ' -  M  0:n without Sub
                CheckMissAttr(i)
                If iTag > i Then CheckEvtDetI7(i + 1)
            Case "NOTE" ' -  M  0:n
                CheckNote7(i)
            Case "SNOTE" ' -  M  0:n
                CheckSnote7(i)
            Case "SOUR" ' -  M  0:n
                CheckSour7(i)
            Case "OBJE" ' -  M  0:n
                CheckObje7(i)
            Case "ASSO" ' -  O  0:n                                ->rest
                CheckAttr_At(i)
                If iTag > i Then CheckAsso7(i + 1)
            Case "RESI" ' - SubMp: EventS:  M 0:n                 ->rest
                ' RESI has no own-value check here. Its sub-lines go straight to CheckEvtDetI7.
                If iTag > i Then CheckEvtDetI7(i + 1)
            Case "BAPM", "BARM", "BASM", "BLES", "BURI", "CENS", "CHRA", "CONF",
                     "CREM", "EMIG", "DEAT", "FCOM", "GRAD", "IMMI", "NATU", "ORDN",
                     "PROB", "RETI", "WILL" ' -  SubMp:EventS: as BIRT, etc.
                CheckNoAttr_Y(i)
                If iTag > i Then CheckEvtDetI7(i + 1)
            Case "CAST", "DSCR", "EDUC", "EVEN", "FACT", "NATI",
                     "OCCU", "PROP", "RELI", "TITL" ' - SubMp: EventS: M 0:n
                CheckMissAttr(i)
                If iTag > i Then
                    ' Index 2 equals i + 1 because i is still 1, so one CONT line right after the
                    ' tag is skipped. Example: OCCU, CONT, DATE with iTag = 3 gives i = 2 and
                    ' CheckEvtDetI7(3). With iTag = 2, nothing further is checked.
                    If sTag_Att(2, 0) = "CONT" Then i += 1
                    If iTag > i Then CheckEvtDetI7(i + 1)
                End If
            Case "BAPL", "CONL", "ENDL", "INIL", "SLGC" ' -  M with LDS Detail
                CheckNoAttr(i)
                If iTag > i Then CheckLdsDet7(i + 1)
            Case "CHAN", "CREA" ' - M
                ' CHAN and CREA always get code 13, whatever lines follow them.
                Mark_sOut(13)
            Case Else
                Mark_sOut(0)
        End Select
    End Sub

    Private Sub LblGedVers1_TextChanged(sender As Object, e As EventArgs) Handles lblGedVers1.TextChanged
        ' The checkbox is enabled only for the exact text "5.5.1". Any other version label
        ' disables it.
        chkCodeCase.Enabled = (lblGedVers1.Text = "5.5.1")
    End Sub

    Private Sub Prepare_Ged_Gdz()
        Dim ssGdz As String = ""
        ' sGExt(3) declares four elements, indices 0 to 3, and all four are filled and passed.
        Dim sGExt(3) As String

        sGExt(0) = lMb(103) & lMb(104) ' 'ged.gdz' // txt.gdz
        sGExt(1) = lMb(103) & lMb(105) ' 'ged.zip' // txt.zip
        sGExt(2) = lMb(103) & lMb(97) ' 'ged.bak' // txt.bak
        sGExt(3) = lMb(107) ' 'ged.ansel'
        ' An empty return means success. A non-empty return means failure: its first character is
        ' a code and the rest is the message.
        ssGdz = Base.ExtractGedGdz(sDatFile, sDataFile, boGdz, sGExt)
        boGdzErr = (ssGdz.Length > 0)
        If boGdzErr Then
            txtGedDatei.BackColor = Color.Pink
            WriteTss(Base.InsDat(lMb(33), "ged", "", "", ""))
            ' A leading "2" suppresses the dialog. Otherwise Substring(1) drops the code
            ' character, so "1abc" shows "abc". Chars(0) cannot fail here because the length was
            ' already checked as greater than zero.
            If Not (ssGdz.Chars(0) = "2") Then
                MessageBox.Show(ssGdz.Substring(1), lMb(102),
                            MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End If
            ssGdz = ""
        Else
            ' On success the normal colour comes back and the status text is cleared, which
            ' removes any error display left from an earlier file.
            txtGedDatei.BackColor = SystemColors.Control
            WriteTss("")
        End If
    End Sub
End Class

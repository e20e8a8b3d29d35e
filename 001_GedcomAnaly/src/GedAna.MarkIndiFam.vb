' Validates the level-1 line of a GEDCOM individual (INDI) or family (FAM) record and the lines
' that follow it, reporting each problem through Mark_sOut. The lines are held in the shared array
' sTag_Att, where column 0 is the tag and column 1 its value, and row 1 is the level-1 line. The
' shared count iTag tells how many rows exist, so a test such as iTag > iCount means more rows
' follow the current one. MarkIndi and MarkFam pick a rule set by tag, check the level-1 line, and
' pass the next row index to a detail checker. The flags bo55 and boMarkCode decide which
' attribute check runs and whether tag codes are checked.
Partial Public Class GedAna
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles an INDI record line by line, starting at row 1, and sometimes looks one or two rows
    ''' further for tags that have a fixed child (FAMC under BIRT, CHR or ADOP, and CONC/CONT under
    ''' DSCR).
    ''' </summary>
    Private Sub MarkIndi()
        ' The row index starts at 1. Cases that inspect a child line move it forward so that the
        ' later iTag tests count from that child.
        Dim iCount As Integer = 1
        Select Case sTag_Att(iCount, 0)
            Case "NAME"
                If sTag_Att(iCount, 1) = "" Then

                    ' NAME-Tag darf nicht leer sein
                    Mark_sOut(10)
                Else
                    ' A non-empty NAME is passed on with its following rows only when such rows
                    ' exist.
                    If iTag > iCount Then
                        CheckIndi_Name(iCount + 1)
                    End If
                End If
                Exit Select
            ' These tags carry a plain value and may not have children. Every one of them goes
            ' through the missing-attribute check.
            Case "AFN", "RESN", "RFN", "RIN", "SEX"
                CheckMissAttr(iCount)
                If boMarkCode Then
                    ' Of this group, only RESN and SEX are checked for valid codes, and only when
                    ' boMarkCode is set.
                    If sTag_Att(iCount, 0) = "RESN" OrElse sTag_Att(iCount, 0) = "SEX" Then
                        CheckTagCode(iCount)
                    End If
                End If
                ' Any row after a childless tag is reported with marker 8.
                If iTag > iCount Then
                    Mark_sOut(8)
                End If
                Exit Select
            ' For BIRT and CHR, a FAMC child gets a pointer check and must be the last row. Any
            ' other child starts the event-detail check at that row.
            Case "BIRT", "CHR"
                CheckNoAttr_Y(iCount)
                If iTag > iCount Then
                    iCount = iCount + 1
                    Select Case sTag_Att(iCount, 0)
                        Case "FAMC"
                            CheckAttr_At(iCount)
                            If iTag > iCount Then
                                Mark_sOut(8)
                            End If
                            Exit Select
                        Case Else
                            CheckEvtDetI(iCount)
                    End Select
                End If
                Exit Select
            Case "DEAT"
                CheckNoAttr_Y(iCount)
                If iTag > iCount Then
                    CheckEvtDetI(iCount + 1)
                End If
                Exit Select
            Case "ADOP"
                ' bo55 chooses between the two attribute checks for ADOP. The same choice is made
                ' for the large event list further down.
                If bo55 Then
                    CheckNoAttr_Y(iCount)
                Else
                    CheckNoAttr(iCount)
                End If
                If iTag > iCount Then
                    iCount = iCount + 1
                    Select Case sTag_Att(iCount, 0)
                        Case "FAMC"
                            ' Example with rows 1 ADOP, 2 FAMC @F1@, 3 ADOP BOTH: row 2 gets the
                            ' pointer check. Row 3 is ADOP, so it gets the attribute and code
                            ' checks, and a row 4 would get marker 8. If row 3 held any other tag,
                            ' CheckTagU_Code_8_0 would handle it.
                            CheckAttr_At(iCount)
                            If iTag > iCount Then
                                iCount = iCount + 1
                                If "ADOP" = sTag_Att(iCount, 0) Then
                                    CheckMissAttr(iCount)
                                    If boMarkCode Then
                                        CheckTagCode(iCount)
                                    End If
                                    If iTag > iCount Then
                                        Mark_sOut(8)
                                    End If
                                Else
                                    CheckTagU_Code_8_0(iCount)
                                End If
                            End If
                            Exit Select
                        Case Else
                            CheckEvtDetI(iCount)
                    End Select
                End If
                Exit Select
            Case "FAMC"
                CheckAttr_At(iCount)
                If iTag > iCount Then
                    ' The rows under an individual FAMC are passed to CheckFamc. Those under FAMS
                    ' go to CheckNote.
                    CheckFamc(iCount + 1)
                End If
                Exit Select
            Case "FAMS"
                CheckAttr_At(iCount)
                If iTag > iCount Then
                    CheckNote(iCount + 1)
                End If
                Exit Select
            Case "ALIA", "ANCI", "DESI", "SUBM"
                CheckAttr_At(iCount)
                If iTag > iCount Then
                    Mark_sOut(8)
                End If
                Exit Select
            Case "REFN"
                CheckMissAttr(iCount)
                If iTag > iCount Then
                    CheckType(iCount + 1)
                End If
                Exit Select
            ' _UID has its own missing-attribute check (CheckGedLMissAtt). Any child row gets
            ' marker 8.
            Case "_UID"
                CheckGedLMissAtt(iCount)
                If iTag > iCount Then
                    Mark_sOut(8)
                End If
                Exit Select
            ' NOTE, SOUR and OBJE are passed whole to their checkers at row 1, with no iTag test
            ' here.
            Case "NOTE"
                CheckNote(iCount)
                Exit Select
            Case "SOUR"
                CheckSour(iCount)
                Exit Select
            Case "OBJE"
                CheckObje(iCount)
                Exit Select
            Case "ASSO"
                CheckAttr_At(iCount)
                If iTag > iCount Then
                    CheckAsso(iCount + 1)
                End If
                Exit Select
            ' EVEN and RESI have no check on their own value. Only their child rows get the
            ' event-detail check.
            Case "EVEN", "RESI"
                If iTag > iCount Then
                    CheckEvtDetI(iCount + 1)
                End If
                Exit Select
            Case "BAPM", "BARM", "BASM", "BLES", "BURI", "CENS", "CHRA", "CONF", "CREM", "EMIG", "FCOM", "GRAD", "IMMI", "NATU", "ORDN", "PROB", "RETI", "WILL"
                If bo55 Then
                    CheckNoAttr_Y(iCount)
                Else
                    CheckNoAttr(iCount)
                End If
                If iTag > iCount Then
                    CheckEvtDetI(iCount + 1)
                End If
                Exit Select
            ' These attribute-type tags require a value, and their children are then checked as
            ' event details.
            Case "CAST", "EDUC", "FACT", "IDNO", "NATI", "NCHI", "NMR", "OCCU", "PROP", "RELI", "SSN", "TITL"
                CheckMissAttr(iCount)
                If iTag > iCount Then
                    CheckEvtDetI(iCount + 1)
                End If
                Exit Select
            ' A DSCR continued by CONC or CONT may not have more rows after that continuation
            ' line. Any other child goes to the event-detail check.
            Case "DSCR"
                CheckMissAttr(iCount)
                If iTag > iCount Then
                    iCount = iCount + 1
                    Select Case sTag_Att(iCount, 0)
                        Case "CONC", "CONT"
                            If iTag > iCount Then
                                Mark_sOut(8)
                            End If
                            Exit Select
                        Case Else
                            CheckEvtDetI(iCount)
                    End Select
                End If
                Exit Select
            ' The LDS ordinance tags take no value, and their children go to CheckLdsDet.
            Case "BAPL", "CONL", "ENDL", "SLGC"
                CheckNoAttr(iCount)
                If iTag > iCount Then
                    CheckLdsDet(iCount + 1)
                End If
                Exit Select
            Case "CHAN", "_CREAT"
                ' unzulässiges 5.5-GEDCOM-L-Tag CHAN oder _CREAT
                Mark_sOut(13)
                Exit Select
            ' A tag that matches none of the cases gets marker 0.
            Case Else
                ' kein Level-1-Tag
                Mark_sOut(0)
        End Select
    End Sub
    ''' <summary>
    ''' Handles a FAM record's level-1 line the same way, but the family events use CheckEvtDetF
    ''' instead of the individual check.
    ''' </summary>
    Private Sub MarkFam()
        Dim i As Integer = 1
        Select Case sTag_Att(i, 0)
            ' These family tags must hold a pointer and have no child rows.
            Case "CHIL", "HUSB", "SUBM", "WIFE"
                CheckAttr_At(i)
                If iTag > i Then
                    Mark_sOut(8)
                End If
                Exit Select
            Case "NCHI", "RESN", "RIN"
                CheckMissAttr(i)
                ' Only RESN is code-checked here, and only when boMarkCode is set.
                If boMarkCode AndAlso sTag_Att(i, 0) = "RESN" Then
                    CheckTagCode(i)
                End If
                If iTag > i Then
                    Mark_sOut(8)
                End If
                Exit Select
            Case "MARR"
                CheckNoAttr_Y(i)
                If iTag > i Then
                    CheckEvtDetF(i + 1)
                End If
                Exit Select
            Case "REFN"
                CheckMissAttr(i)
                If iTag > i Then
                    CheckType(i + 1)
                End If
                Exit Select
            Case "_UID"
                CheckGedLMissAtt(i)
                If iTag > i Then
                    Mark_sOut(8)
                End If
                Exit Select
            ' _STAT needs a value and may be code-checked. Its child rows go to Check_Stat.
            ' CheckGedL_Code_12_0 runs on both branches.
            Case "_STAT"
                CheckMissAttr(i)
                If boMarkCode Then
                    CheckTagCode(i)
                End If
                If iTag > i Then
                    Check_Stat(i + 1)
                Else
                    CheckGedL_Code_12_0()
                End If
                CheckGedL_Code_12_0()
                Exit Select
            ' _ASSO needs a pointer, and its children are checked by Check_Asso, which is separate
            ' from the individual CheckAsso.
            Case "_ASSO"
                CheckAttr_At(i)
                If iTag > i Then
                    Check_Asso(i + 1)
                Else
                    CheckGedL_Code_12_0()
                End If
                CheckGedL_Code_12_0()
                Exit Select
            Case "NOTE"
                CheckNote(i)
                Exit Select
            Case "SOUR"
                CheckSour(i)
                Exit Select
            Case "OBJE"
                CheckObje(i)
                Exit Select
            ' The family EVEN has no value check, but RESI does go through CheckNoAttr.
            Case "EVEN"
                If iTag > i Then
                    CheckEvtDetF(i + 1)
                End If
                Exit Select
            Case "RESI"
                CheckNoAttr(i)
                If iTag > i Then
                    CheckEvtDetF(i + 1)
                End If
                Exit Select
            ' As in MarkIndi, bo55 decides which attribute check these family events get.
            Case "ANUL", "CENS", "DIV", "DIVF", "ENGA", "MARB", "MARC", "MARL", "MARS"
                If bo55 Then
                    CheckNoAttr_Y(i)
                Else
                    CheckNoAttr(i)
                End If
                If iTag > i Then
                    CheckEvtDetF(i + 1)
                End If
                Exit Select
            Case "SLGS"
                CheckNoAttr(i)
                If iTag > i Then
                    CheckLdsDet(i + 1)
                End If
                Exit Select
            ' CHAN and _CREAT are rejected with marker 13 at this level, whatever rows follow.
            Case "CHAN", "_CREAT"
                ' unzulässiges 5.5-GEDCOM-L-Tag CHAN oder _CREAT
                Mark_sOut(13)
                Exit Select
            Case Else
                Mark_sOut(0)
        End Select
    End Sub
End Class

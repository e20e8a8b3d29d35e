' Checks the substructure lines of GEDCOM 7 shared-note, multimedia, repository, source and family
' records, with one routine for each of these record types. Each routine reads the tag at depth 1
' from sTag_Att(1, 0) and picks the helper that validates that tag and the levels under it. iTag
' gives how deep the current tag chain goes, so each "iTag > i" test checks that a deeper tag
' exists before position i + 1 is read. Tags that a record does not allow go to Mark_sOut(0), CHAN
' and CREA go to Mark_sOut(13), and children under tags that take none go to Mark_sOut(8).
Partial Public Class GedAna
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Unlike the other routines, this one checks the attribute of the record line itself (position
    ''' 0) before it looks at the substructure tag.
    ''' </summary>
    Private Sub MarkSnote()
        Dim i As Integer
        i = 1
        CheckMissAttr(0)
        Select Case sTag_Att(i, 0)
            ' CONT takes no children here, so any tag beneath it is marked with code 8.
            Case "CONT" : If iTag > i Then Mark_sOut(8)
            Case "REFN", "EXID" : CheckMissAttr(i) : If iTag > i Then CheckType(i + 1)
            Case "UID" : CheckMissAttr(i) : If iTag > i Then Mark_sOut(8)
            Case "SOUR" : CheckSour7(i)
            Case "CHAN", "CREA" : Mark_sOut(13)
            Case "MIME", "LANG", "TRAN" : CheckMissAttr(i) : If iTag > i Then CheckMiLa7(i + 1)
            Case Else : Mark_sOut(0)
        End Select
    End Sub

    Private Sub MarkObje7()
        Dim i As Integer
        i = 1
        ' FILE is walked one level at a time: TITL, FORM or TRAN under it, then MEDI under FORM,
        ' then PHRASE under MEDI. i is raised only after iTag shows that a deeper tag exists.
        Select Case sTag_Att(i, 0)
            Case "FILE" : CheckMissAttr(i)
                If iTag > i Then
                    i = i + 1
                    Select Case sTag_Att(i, 0)
                        Case "TITL" : CheckMissAttr(i) : If iTag > i Then CheckCont7(i + 1, True)
                        Case "FORM" : CheckMissAttr(i)
                            If iTag > i Then
                                i = i + 1
                                If "MEDI" = sTag_Att(i, 0) Then
                                    CheckMissAttr(i)
                                    ' The tag-code check runs only when boMarkCode is True, and
                                    ' the same switch gates the RESN checks in both objects and
                                    ' families.
                                    If boMarkCode = True Then CheckTagCode(i)
                                    If iTag > i Then
                                        i = i + 1
                                        ' PHRASE is the only tag handled under MEDI, and any other
                                        ' deeper tag is marked 8. For example,
                                        ' FILE/FORM/MEDI/PHRASE with an iTag of 4 reaches
                                        ' CheckPhrase7(4).
                                        If "PHRASE" = sTag_Att(i, 0) Then
                                            CheckPhrase7(i)
                                        ElseIf iTag > i Then
                                            Mark_sOut(8)
                                        End If
                                    End If
                                Else
                                    ' A tag other than MEDI directly under FORM is handed to
                                    ' CheckTagU_Code_8_0.
                                    CheckTagU_Code_8_0(i)
                                End If
                            End If
                        Case "TRAN" : CheckMissAttr(i) : If iTag > i Then CheckForm7(i + 1)
                        Case Else : CheckTagU_Code_8_0(i)
                    End Select
                End If
            Case "RESN" : CheckMissAttr(i) : If boMarkCode = True Then CheckTagCode(i)
                If iTag > i Then Mark_sOut(8)
            Case "NOTE" : CheckNote7(i)
            Case "SNOTE" : CheckSnote7(i)
            Case "SOUR" : CheckSour7(i)
            Case "REFN", "EXID" : CheckMissAttr(i) : If iTag > i Then CheckType(i + 1)
            Case "UID" : CheckMissAttr(i) : If iTag > i Then Mark_sOut(8)
            Case "CHAN", "CREA" : Mark_sOut(13)
            Case Else : Mark_sOut(0)
        End Select
    End Sub

    Private Sub MarkRepo7()
        Dim i As Integer
        i = 1
        Select Case sTag_Att(i, 0)
            Case "NAME" : CheckMissAttr(i) : If iTag > i Then Mark_sOut(8)
            Case "NOTE" : CheckNote7(i)
            Case "SNOTE" : CheckSnote7(i)
            Case "REFN", "EXID" : CheckMissAttr(i) : If iTag > i Then CheckType(i + 1)
            Case "UID" : CheckMissAttr(i) : If iTag > i Then Mark_sOut(8)
            Case "ADDR" : CheckMissAttr(i) : If iTag > i Then CheckAddr(i + 1)
            Case "EMAIL", "FAX", "PHON", "WWW" : CheckMissAttr(i) : If iTag > i Then CheckCont7(i + 1, False)
            Case "CHAN", "CREA" : Mark_sOut(13)
            Case Else : Mark_sOut(0)
        End Select
    End Sub

    Private Sub MarkSour7()
        Dim i As Integer
        i = 1
        Select Case sTag_Att(i, 0)
            Case "ABBR", "AUTH", "PUBL", "TITL" : CheckMissAttr(i) : If iTag > i Then CheckCont7(i + 1, True)
            ' The inner single-line If only moves i past a CONT at position 2, and the next line
            ' runs either way. With TEXT/CONT/MIME and iTag 3, i becomes 2 and CheckMiLa7(3) runs,
            ' while TEXT/LANG checks position 2.
            Case "TEXT" : CheckMissAttr(i) : If iTag > i Then If sTag_Att(2, 0) = "CONT" Then i = i + 1
                If iTag > i Then CheckMiLa7(i + 1)
            Case "NOTE" : CheckNote7(i)
            Case "SNOTE" : CheckSnote7(i)
            Case "OBJE" : CheckObje7(i)
            ' REPO is checked with CheckAttr_At rather than CheckMissAttr, like the pointer tags
            ' CHIL, HUSB, WIFE, SUBM and ASSO in families.
            Case "REPO" : CheckAttr_At(i) : If iTag > i Then CheckRepo7(i + 1)
            Case "DATA" : CheckNoAttr(i) : If iTag > i Then CheckData7(i + 1)
            Case "REFN", "EXID" : CheckMissAttr(i) : If iTag > i Then CheckType(i + 1)
            Case "UID" : CheckMissAttr(i) : If iTag > i Then Mark_sOut(8)
            Case "CHAN", "CREA" : Mark_sOut(13)
            Case Else : Mark_sOut(0)
        End Select
    End Sub

    Private Sub MarkFam7()
        Dim i As Integer
        i = 1
        Select Case sTag_Att(i, 0)
            ' A pointer tag may carry only a PHRASE, and anything else under it is marked 8.
            Case "CHIL", "HUSB", "WIFE" : CheckAttr_At(i)
                If iTag > i Then
                    i = i + 1
                    If "PHRASE" = sTag_Att(i, 0) Then
                        CheckPhrase7(i)
                    ElseIf iTag > i Then
                        Mark_sOut(8)
                    End If
                End If
            Case "RESN" : CheckMissAttr(i) : If boMarkCode = True Then CheckTagCode(i)
                If iTag > i Then Mark_sOut(8)
            Case "SUBM" : CheckAttr_At(i) : If iTag > i Then Mark_sOut(8)
            Case "REFN", "EXID" : CheckMissAttr(i) : If iTag > i Then CheckType(i + 1)
            Case "UID" : CheckMissAttr(i) : If iTag > i Then Mark_sOut(8)
            Case "NCHI", "NO" : CheckMissAttr(i) : If iTag > i Then CheckEvtDetF7(i + 1)
            Case "NOTE" : CheckNote7(i)
            Case "SNOTE" : CheckSnote7(i)
            Case "SOUR" : CheckSour7(i)
            Case "OBJE" : CheckObje7(i)
            Case "ASSO" : CheckAttr_At(i) : If iTag > i Then CheckAsso7(i + 1)
            Case "ANUL", "CENS", "DIV", "DIVF", "ENGA", "MARB", "MARC", "MARL", "MARR", "MARS"
                ' The line value of a family event goes through CheckNoAttr_Y, and any deeper
                ' lines go to CheckEvtDetF7.
                CheckNoAttr_Y(i) : If iTag > i Then CheckEvtDetF7(i + 1)
            ' RESI has no attribute check and goes straight to the event-detail check when deeper
            ' lines exist.
            Case "RESI" : If iTag > i Then CheckEvtDetF7(i + 1)
            ' This skips a CONT the same way TEXT does in sources, so FACT/CONT/DATE starts the
            ' detail check at position 3.
            Case "FACT", "EVEN" : CheckMissAttr(i) : If iTag > i Then If sTag_Att(2, 0) = "CONT" Then i = i + 1
                If iTag > i Then CheckEvtDetF7(i + 1)
            ' SLGS must have no line value, and its children are checked as LDS ordinance details.
            Case "SLGS" : CheckNoAttr(i) : If iTag > i Then CheckLdsDet7(i + 1)
            Case "CHAN", "CREA" : Mark_sOut(13)
            Case Else : Mark_sOut(0)
        End Select
    End Sub

End Class

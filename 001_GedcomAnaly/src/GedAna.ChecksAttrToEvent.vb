' Classifies one line of a GEDCOM record by walking down the tags on its path. sTag_Att holds the
' tag (column 0) and value (column 1) at each level. Each checker looks at the tag at level lvl
' and compares lvl with iTag. When iTag is greater, the line under test lies below that tag, so
' the checker either marks it or hands the next level, lvl + 1, to a child checker. Results go out
' through Mark_sOut as numeric codes. The flags boMarkGedL, boMarkCode and bo55 and the lists
' aTagUnkn and sCodeResn steer which codes are chosen, and the "7" methods cover tags such as
' SNOTE, PHRASE and CREA.
Partial Public Class GedAna
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' lvl is fixed at 1, so sTag_Att(1, 0) picks the branch. Value-bearing tags go through
    ''' CheckMissAttr. ADDR, the contact tags and REFN/EXID pass the next level down to their own
    ''' child checkers.
    ''' </summary>
    Private Sub MarkSubm7()
        Dim lvl As Integer = 1
        Select Case sTag_Att(lvl, 0)
            Case "LANG", "NAME"
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    Mark_sOut(8)
                End If
            Case "NOTE"
                CheckNote7(lvl)
            Case "SNOTE"
                CheckSnote7(lvl)
            Case "OBJE"
                CheckObje7(lvl)
            Case "ADDR"
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    CheckAddr(lvl + 1)
                End If
            Case "EMAIL", "FAX", "PHON", "WWW"
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    CheckCont7(lvl + 1, False)
                End If
            Case "REFN", "EXID"
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    CheckType(lvl + 1)
                End If
            Case "UID"
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    Mark_sOut(8)
                End If
            ' CHAN and CREA lines and everything beneath them get code 13 with no further checks.
            ' An unlisted tag gets code 0 here instead of going through CheckTagU_Code_8_0.
            Case "CHAN", "CREA"
                Mark_sOut(13)
            Case Else
                Mark_sOut(0)
        End Select
    End Sub
    ''' <summary>
    ''' Marks code 14 when the value does not begin with "@". An empty value also fails StartsWith,
    ''' so it is marked as well.
    ''' </summary>
    Private Sub CheckAttr_At(ByVal lvl As Integer)
        If sTag_Att(lvl, 1).StartsWith("@") = False Then
            Mark_sOut(14)
        End If
    End Sub
    ''' <summary>
    ''' Accepts an empty value or "y" in any letter case. Any other value, for example "yes" or "N",
    ''' gets code 15.
    ''' </summary>
    Private Sub CheckNoAttr_Y(ByVal lvl As Integer)
        If sTag_Att(lvl, 1) <> "" AndAlso sTag_Att(lvl, 1).ToLower <> "y" Then
            Mark_sOut(15)
        End If
    End Sub

    ''' <summary>
    ''' With boMarkGedL set, CheckMissAttrG always marks 12, and adds 10 when the value is empty.
    ''' Otherwise the line gets code 0 whatever its value.
    ''' </summary>
    Private Sub CheckGedLMissAtt(ByVal lvl As Integer)
        If boMarkGedL Then
            CheckMissAttrG(lvl)
        Else
            Mark_sOut(0)
        End If
    End Sub
    Private Sub CheckGedL_Code_12_0()
        If boMarkGedL Then
            Mark_sOut(12)
        Else
            Mark_sOut(0)
        End If
    End Sub
    ''' <summary>
    ''' Differs from CheckGedL_Code_12_0 only in the fallback: code 8 instead of 0 when boMarkGedL
    ''' is off.
    ''' </summary>
    Private Sub CheckGedL_Code_12_8()
        If boMarkGedL Then
            Mark_sOut(12)
        Else
            Mark_sOut(8)
        End If
    End Sub
    ''' <summary>
    ''' Tags found in aTagUnkn get code 0 and any other tag gets code 8. The child checkers below
    ''' use this as their common fallback for tags they do not list.
    ''' </summary>
    Private Sub CheckTagU_Code_8_0(ByVal lvl As Integer)
        If aTagUnkn.IndexOf(sTag_Att(lvl, 0)) < 0 Then
            Mark_sOut(8)
        Else
            Mark_sOut(0)
        End If
    End Sub
    ''' <summary>
    ''' Only an empty value is marked, with code 10. Callers run it whether the line under test is
    ''' the tag itself or one of its descendants.
    ''' </summary>
    Private Sub CheckMissAttr(ByVal lvl As Integer)
        If sTag_Att(lvl, 1) = "" Then
            Mark_sOut(10)
        End If
    End Sub
    ''' <summary>
    ''' Both branches mark 12. An empty value adds 10 after it, so the codes arrive in the order 12,
    ''' then 10.
    ''' </summary>
    Private Sub CheckMissAttrG(ByVal lvl As Integer)
        If sTag_Att(lvl, 1) <> "" Then
            Mark_sOut(12)
        Else
            Mark_sOut(12)
            Mark_sOut(10)
        End If
    End Sub
    ''' <summary>
    ''' Splits the value at commas and trims each item, so "A, B" is looked up as "A" and "B" in
    ''' sCodeResn. The first item not found marks code 16 once and ends the loop. An empty value
    ''' gives one empty item to look up.
    ''' </summary>
    Private Sub CheckMultiCode(ByVal sCode() As String, ByVal sAtt As String)
        Dim sMC() As String = sAtt.Split(","c)
        For lvl As Integer = 0 To sMC.Length - 1
            If Array.IndexOf(sCodeResn, sMC(lvl).Trim) < 0 Then
                Mark_sOut(16)
                Return
            End If
        Next
    End Sub
    ''' <summary>
    ''' Name pieces and LANG follow one rule: a value is required, and any line below them gets code
    ''' 8.
    ''' </summary>
    Private Sub CheckName7(ByVal lvl As Integer)
        Select Case sTag_Att(lvl, 0)
            Case "NPFX", "GIVN", "NICK", "SPFX", "SURN", "NSFX"
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    Mark_sOut(8)
                End If
            Case "LANG"
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    Mark_sOut(8)
                End If
            Case Else
                CheckTagU_Code_8_0(lvl)
        End Select
    End Sub
    ''' <summary>
    ''' The reverse of CheckMissAttr: any value at all gets code 15.
    ''' </summary>
    Private Sub CheckNoAttr(ByVal lvl As Integer)
        If sTag_Att(lvl, 1) <> "" Then
            Mark_sOut(15)
        End If
    End Sub
    ''' <summary>
    ''' CONT gets no value check. _NAME is marked through CheckGedLMissAtt, so its result depends on
    ''' boMarkGedL.
    ''' </summary>
    Private Sub CheckAddr(ByVal lvl As Integer)
        Select Case sTag_Att(lvl, 0)
            Case "ADR1", "ADR2", "ADR3", "CITY", "STAE", "CTRY", "POST"
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    Mark_sOut(8)
                End If
            Case "CONT"
                If iTag > lvl Then
                    Mark_sOut(8)
                End If
            Case "_NAME"
                CheckGedLMissAtt(lvl)
                If iTag > lvl Then
                    Mark_sOut(8)
                End If
            Case Else
                CheckTagU_Code_8_0(lvl)
        End Select
    End Sub
    ''' <summary>
    ''' RELA passes its own lvl to CheckConXG, which steps down to lvl + 1 itself. TYPE is accepted
    ''' only when bo55 is set; without bo55 it falls to the unknown-tag path.
    ''' </summary>
    Private Sub CheckAsso(ByVal lvl As Integer)
        Select Case sTag_Att(lvl, 0)
            Case "RELA"
                CheckMissAttr(lvl)
                If boMarkCode Then CheckTagCode(lvl)
                If iTag > lvl Then
                    CheckConXG(lvl)
                End If
            Case "NOTE"
                CheckNote(lvl)
            Case "SOUR"
                CheckSour(lvl)
            Case Else
                If bo55 AndAlso sTag_Att(lvl, 0) = "TYPE" Then
                    CheckMissAttr(lvl)
                    If boMarkCode Then CheckTagCode(lvl)
                    If iTag > lvl Then
                        Mark_sOut(8)
                    End If
                Else
                    CheckTagU_Code_8_0(lvl)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' ROLE may carry a PHRASE child, which is handed to CheckPhrase7 before returning. A different
    ''' child of ROLE is not marked itself; only lines below that child get code 8.
    ''' </summary>
    Private Sub CheckAsso7(ByVal lvl As Integer)
        Select Case sTag_Att(lvl, 0)
            Case "ROLE"
                CheckMissAttr(lvl)
                If boMarkCode Then CheckTagCode(lvl)
                If iTag > lvl Then
                    lvl += 1
                    If "PHRASE" = sTag_Att(lvl, 0) Then
                        CheckPhrase7(lvl)
                        Return
                    End If
                    If iTag > lvl Then
                        Mark_sOut(8)
                    End If
                End If
            Case "NOTE"
                CheckNote7(lvl)
            Case "SNOTE"
                CheckSnote7(lvl)
            Case "SOUR"
                CheckSour7(lvl)
            Case "PHRASE"
                CheckPhrase7(lvl)
            Case Else
                CheckTagU_Code_8_0(lvl)
        End Select
    End Sub
    ''' <summary>
    ''' Matches CheckAsso except for the bo55 TYPE branch, so here TYPE always goes to
    ''' CheckTagU_Code_8_0.
    ''' </summary>
    Private Sub Check_Asso(ByVal lvl As Integer)
        Select Case sTag_Att(lvl, 0)
            Case "RELA"
                CheckMissAttr(lvl)
                If boMarkCode Then CheckTagCode(lvl)
                If iTag > lvl Then
                    CheckConXG(lvl)
                End If
            Case "NOTE"
                CheckNote(lvl)
            Case "SOUR"
                CheckSour(lvl)
            Case Else
                CheckTagU_Code_8_0(lvl)
        End Select
    End Sub
    ''' <summary>
    ''' CONC and CONT lines themselves get no mark; only lines below them get code 8.
    ''' </summary>
    Private Sub CheckConX(ByVal lvl As Integer)
        Select Case sTag_Att(lvl, 0)
            Case "CONC", "CONT"
                If iTag > lvl Then
                    Mark_sOut(8)
                End If
            Case Else
                CheckTagU_Code_8_0(lvl)
        End Select
    End Sub
    ''' <summary>
    ''' Increments lvl first, so callers pass the parent's level rather than lvl + 1 as they do for
    ''' CheckAddr. A continuation line gets 12 or 8 depending on boMarkGedL. Depth below the
    ''' continuation line is not compared with iTag.
    ''' </summary>
    Private Sub CheckConXG(ByVal lvl As Integer)
        lvl += 1
        Select Case sTag_Att(lvl, 0)
            Case "CONC", "CONT"
                CheckGedL_Code_12_8()
            Case Else
                CheckTagU_Code_8_0(lvl)
        End Select
    End Sub
    ''' <summary>
    ''' With boAcc True (as AGNC in CheckData7 uses it), CONT and everything under it stay unmarked.
    ''' With False, lines below CONT get code 8. Only CONT is recognised; CONC takes the unknown-tag
    ''' path.
    ''' </summary>
    Private Sub CheckCont7(ByVal lvl As Integer, ByVal boAcc As Boolean)
        Select Case sTag_Att(lvl, 0)
            Case "CONT"
                If Not boAcc Then
                    If iTag > lvl Then
                        Mark_sOut(8)
                    End If
                End If
            Case Else
                CheckTagU_Code_8_0(lvl)
        End Select
    End Sub
    Private Sub CheckCrop7(ByVal lvl As Integer)
        Select Case sTag_Att(lvl, 0)
            Case "TOP", "LEFT", "HEIGHT", "WIDTH"
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    Mark_sOut(8)
                End If
            Case Else
                CheckTagU_Code_8_0(lvl)
        End Select
    End Sub
    ''' <summary>
    ''' AGNC continuations go through CheckConXG. EVEN may hold DATE and PLAC: lines below DATE get
    ''' code 8, while children of PLAC are passed on to CheckPlac.
    ''' </summary>
    Private Sub CheckData(ByVal lvl As Integer)
        Select Case sTag_Att(lvl, 0)
            Case "AGNC"
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    CheckConXG(lvl)
                End If
            Case "EVEN"
                CheckMissAttr(lvl)
                If boMarkCode Then CheckTagCode(lvl)
                If iTag > lvl Then
                    lvl += 1
                    Select Case sTag_Att(lvl, 0)
                        Case "DATE"
                            CheckMissAttr(lvl)
                            If iTag > lvl Then
                                Mark_sOut(8)
                            End If
                        Case "PLAC"
                            CheckMissAttr(lvl)
                            If iTag > lvl Then
                                CheckPlac(lvl + 1)
                            End If
                        Case Else
                            CheckTagU_Code_8_0(lvl)
                    End Select
                End If
            Case "NOTE"
                CheckNote(lvl)
            Case Else
                CheckTagU_Code_8_0(lvl)
        End Select
    End Sub
    ''' <summary>
    ''' Same shape as CheckData, with these differences: DATE children go to CheckDate7 and PLAC
    ''' children to CheckPlac7. AGNC continuations use CheckCont7 with boAcc True, and SNOTE is
    ''' allowed alongside NOTE.
    ''' </summary>
    Private Sub CheckData7(ByVal lvl As Integer)
        Select Case sTag_Att(lvl, 0)
            Case "AGNC"
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    CheckCont7(lvl + 1, True)
                End If
            Case "EVEN"
                CheckMissAttr(lvl)
                If boMarkCode Then CheckTagCode(lvl)
                If iTag > lvl Then
                    lvl += 1
                    Select Case sTag_Att(lvl, 0)
                        Case "DATE"
                            CheckMissAttr(lvl)
                            If iTag > lvl Then
                                CheckDate7(lvl + 1)
                            End If
                        Case "PLAC"
                            CheckMissAttr(lvl)
                            If iTag > lvl Then
                                CheckPlac7(lvl + 1)
                            End If
                        Case Else
                            CheckTagU_Code_8_0(lvl)
                    End Select
                End If
            Case "NOTE"
                CheckNote7(lvl)
            Case "SNOTE"
                CheckSnote7(lvl)
            Case Else
                CheckTagU_Code_8_0(lvl)
        End Select
    End Sub
    ''' <summary>
    ''' TIME has no depth check, so lines below TIME receive no mark from this method.
    ''' </summary>
    Private Sub CheckDate7(ByVal lvl As Integer)
        Select Case sTag_Att(lvl, 0)
            Case "PHRASE"
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    Mark_sOut(8)
                End If
            Case "TIME"
                CheckMissAttr(lvl)
            Case Else
                CheckTagU_Code_8_0(lvl)
        End Select
    End Sub
    ''' <summary>
    ''' HUSB and WIFE must carry no value and accept only an AGE child. For other tags the parent
    ''' tag is read at lvl - 1, so lvl must be at least 1. TYPE is handled here only under MARR;
    ''' everything else goes to CheckEvtDet.
    ''' </summary>
    Private Sub CheckEvtDetF(ByVal lvl As Integer)
        Select Case sTag_Att(lvl, 0)
            Case "HUSB", "WIFE"
                CheckNoAttr(lvl)
                If iTag > lvl Then
                    lvl += 1
                    If "AGE" = sTag_Att(lvl, 0) Then
                        CheckMissAttr(lvl)
                        If boMarkCode Then CheckTagCode(lvl)
                        If iTag > lvl Then
                            Mark_sOut(8)
                        End If
                    Else
                        CheckTagU_Code_8_0(lvl)
                    End If
                End If
            Case Else
                If "MARR" = sTag_Att(lvl - 1, 0) Then
                    Select Case sTag_Att(lvl, 0)
                        Case "TYPE"
                            CheckMissAttr(lvl)
                            If boMarkCode Then CheckTagCode(lvl)
                            If iTag > lvl Then
                                Mark_sOut(8)
                            End If
                        Case Else
                            CheckEvtDet(lvl)
                    End Select
                Else
                    CheckEvtDet(lvl)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Like CheckEvtDetF, but AGE may have a PHRASE child. A different child of AGE is not marked
    ''' itself; only lines below it get code 8.
    ''' </summary>
    Private Sub CheckEvtDetF7(ByVal lvl As Integer)
        Select Case sTag_Att(lvl, 0)
            Case "HUSB", "WIFE"
                CheckNoAttr(lvl)
                If iTag > lvl Then
                    lvl += 1
                    If "AGE" = sTag_Att(lvl, 0) Then
                        CheckMissAttr(lvl)
                        If boMarkCode Then CheckTagCode(lvl)
                        If iTag > lvl Then
                            lvl += 1
                            If "PHRASE" = sTag_Att(lvl, 0) Then
                                CheckPhrase7(lvl)
                            Else
                                If iTag > lvl Then
                                    Mark_sOut(8)
                                End If
                            End If
                        End If
                    Else
                        CheckTagU_Code_8_0(lvl)
                    End If
                End If
            Case Else
                If "MARR" = sTag_Att(lvl - 1, 0) Then
                    Select Case sTag_Att(lvl, 0)
                        Case "TYPE"
                            CheckMissAttr(lvl)
                            If boMarkCode Then CheckTagCode(lvl)
                            If iTag > lvl Then
                                Mark_sOut(8)
                            End If
                        Case Else
                            CheckEvtDet7(lvl)
                    End Select
                Else
                    CheckEvtDet7(lvl)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Only AGE is handled here. Any other tag is delegated to CheckEvtDet.
    ''' </summary>
    Private Sub CheckEvtDetI(ByVal lvl As Integer)
        Select Case sTag_Att(lvl, 0)
            Case "AGE"
                CheckMissAttr(lvl)
                If boMarkCode Then CheckTagCode(lvl)
                If iTag > lvl Then
                    Mark_sOut(8)
                End If
            Case Else
                CheckEvtDet(lvl)
        End Select
    End Sub
    ''' <summary>
    ''' AGE may carry a PHRASE child for CheckPhrase7. Other tags go to CheckEvtDet7.
    ''' </summary>
    Private Sub CheckEvtDetI7(ByVal lvl As Integer)
        Select Case sTag_Att(lvl, 0)
            Case "AGE"
                CheckMissAttr(lvl)
                If boMarkCode Then CheckTagCode(lvl)
                If iTag > lvl Then
                    lvl += 1
                    If "PHRASE" = sTag_Att(lvl, 0) Then
                        CheckPhrase7(lvl)
                    Else
                        If iTag > lvl Then
                            Mark_sOut(8)
                        End If
                    End If
                End If
            Case Else
                CheckEvtDet7(lvl)
        End Select
    End Sub
End Class

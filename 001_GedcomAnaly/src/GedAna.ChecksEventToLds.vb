' Validates the tag path of the current GEDCOM line. Each routine reads the tag stored for level
' lvl in sTag_Att and checks it against the tags it allows. When iTag shows the line lies deeper
' than lvl, the routine hands the next level to a more specific checker or reports it with
' Mark_sOut(8). Tags a routine does not list go to CheckTagU_Code_8_0. Routines ending in 7 accept
' a second tag set that adds SNOTE, PHRASE, SDATE, UID and ASSO, and they pass deeper lines to
' CheckCont7 where the others use CheckConXG. Value codes are checked by CheckTagCode only while
' boMarkCode is set.
Imports OFBase

Partial Public Class GedAna
    Inherits System.Windows.Forms.Form

#Region " Level 1 checks "

    '=============================================================================================
    Private Sub CheckEvtDet(ByVal lvl As Integer)

        ' Only column 0 of sTag_Att is read, the tag at level lvl; each case states whether that
        ' tag may sit here and how any deeper level of the current line is checked.
        Select Case sTag_Att(lvl, 0)
            Case "AGNC", "CAUS", "DATE", "RELI", "RESN", "TYPE"
                CheckMissAttr(lvl)
                ' RESN is the only tag of this group whose value is checked against a code list,
                ' and only when boMarkCode is on.
                If boMarkCode AndAlso sTag_Att(lvl, 0) = "RESN" Then
                    CheckTagCode(lvl)
                End If
                ' CheckConXG receives the tag's own level, not lvl+1, whereas PLAC and ADDR pass
                ' lvl+1 to their structure checkers.
                If iTag > lvl Then
                    CheckConXG(lvl)
                End If
            Case "PLAC" ' PLAC
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    CheckPlac(lvl + 1)
                End If
            ' These underscore tags are checked with CheckGedLMissAtt rather than CheckMissAttr,
            ' and here the child check runs before the value check.
            Case "_WITN", "_GODP" ' _WITN,  _GODP
                If iTag > lvl Then
                    CheckConXG(lvl)
                End If
                CheckGedLMissAtt(lvl)

            ' NOTE, SOUR and OBJE take lvl itself, so their checkers start from the tag at this
            ' level rather than from its child.
            Case "NOTE"
                CheckNote(lvl)
            Case "SOUR"
                CheckSour(lvl)
            Case "OBJE"
                CheckObje(lvl)

                ' Address structure
            Case "ADDR"
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    CheckAddr(lvl + 1)
                End If
            Case "EMAIL", "FAX", "PHON", "WWW"
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    CheckConXG(lvl)
                End If
                ' Association ====================================================
            Case "_ASSO"
                ' _ASSO is validated with CheckAttr_At instead of CheckMissAttr, and deeper lines
                ' go to Check_Asso at lvl+1.
                CheckAttr_At(lvl)
                If iTag > lvl Then
                    Check_Asso(lvl + 1)
                Else
                    CheckGedL_Code_12_0()
                End If
                CheckGedL_Code_12_0()
            Case Else
                ' SNOTE, SDATE, UID and ASSO without underscore are not listed here, so they land
                ' in this branch; only CheckEvtDet7 accepts them.
                CheckTagU_Code_8_0(lvl)
        End Select
    End Sub

    '=============================================================================================
    Private Sub CheckEvtDet7(ByVal lvl As Integer)
        ' The tag set of CheckEvtDet plus SNOTE, SDATE, UID and ASSO; deeper lines go to
        ' CheckCont7 at lvl+1, with True for AGNC, CAUS, RELI, TYPE, _WITN and _GODP and False for
        ' RESN and the contact tags.
        Select Case sTag_Att(lvl, 0)
            Case "RESN"
                CheckMissAttr(lvl)
                If boMarkCode Then
                    CheckTagCode(lvl)
                End If
                If iTag > lvl Then
                    CheckCont7(lvl + 1, False)
                End If
            Case "AGNC", "CAUS", "RELI", "TYPE"
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    CheckCont7(lvl + 1, True)
                End If
            ' DATE and SDATE share one checker: a line at level lvl+1 under either is passed to
            ' CheckDate7.
            Case "DATE", "SDATE"
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    CheckDate7(lvl + 1)
                End If
            Case "PLAC"
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    CheckPlac7(lvl + 1)
                End If
            Case "_WITN", "_GODP"
                CheckGedLMissAtt(lvl)
                If iTag > lvl Then
                    CheckCont7(lvl + 1, True)
                End If

            Case "NOTE"
                CheckNote7(lvl)
            Case "SNOTE"
                CheckSnote7(lvl)
            Case "SOUR"
                CheckSour7(lvl)
            Case "OBJE"
                CheckObje7(lvl)

                ' Address structure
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
                ' Association ====================================================
            Case "ASSO"
                CheckAttr_At(lvl)
                If iTag > lvl Then
                    CheckAsso7(lvl + 1)
                End If
            ' UID accepts no children; any deeper line is reported with code 8.
            Case "UID"
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    Mark_sOut(8)
                End If
            Case Else
                CheckTagU_Code_8_0(lvl)
        End Select
    End Sub

    '=============================================================================================
    Private Sub CheckFamc(ByVal lvl As Integer)
        ' PEDI and STAT accept no children, so a deeper line is reported with code 8, while NOTE
        ' is handed to CheckNote with its own subtree.
        Select Case sTag_Att(lvl, 0)
            Case "PEDI", "STAT"
                CheckMissAttr(lvl)
                If boMarkCode Then
                    CheckTagCode(lvl)
                End If
                If iTag > lvl Then
                    Mark_sOut(8)
                End If
            Case "NOTE"
                CheckNote(lvl)
            Case Else
                CheckTagU_Code_8_0(lvl)
        End Select
    End Sub

    '=============================================================================================
    Private Sub CheckFamc7(ByVal lvl As Integer)
        ' Unlike CheckFamc, PEDI and STAT may carry a PHRASE child here, and SNOTE is accepted.
        Select Case sTag_Att(lvl, 0)
            Case "PEDI", "STAT"
                CheckMissAttr(lvl)
                If boMarkCode Then
                    CheckTagCode(lvl)
                End If
                If iTag > lvl Then
                    ' lvl is a ByVal copy, so incrementing it only moves this routine's view to
                    ' the child level; the caller's level is unchanged.
                    lvl += 1
                    If "PHRASE" = sTag_Att(lvl, 0) Then
                        CheckPhrase7(lvl)
                    ElseIf iTag > lvl Then
                        Mark_sOut(8)
                    End If
                End If
            Case "NOTE"
                CheckNote7(lvl)
            Case "SNOTE"
                CheckSnote7(lvl)
            Case Else
                CheckTagU_Code_8_0(lvl)
        End Select
    End Sub

    '=============================================================================================
    Private Sub CheckFileT(ByVal lvl As Integer)
        ' FORM may carry a MEDI child, and the two underscore tags accept no children.
        Select Case sTag_Att(lvl, 0)
            Case "FORM"
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    ' Worked path: for a line at level 3 tagged MEDI under FORM at level 2, lvl
                    ' becomes 3 and MEDI matches; because iTag equals 3 the Select is left before
                    ' CheckConXG, while a line at level 4 would reach CheckConXG(3).
                    lvl += 1
                    If "MEDI" = sTag_Att(lvl, 0) Then
                        CheckMissAttr(lvl)
                        If boMarkCode Then
                            CheckTagCode(lvl)
                        End If
                        ' Exit Select skips CheckConXG when the current line ends at MEDI itself.
                        If iTag <= lvl Then
                            Exit Select
                        End If
                        CheckConXG(lvl)
                    Else
                        CheckTagU_Code_8_0(lvl)
                    End If
                End If
            Case "_PRIM_CUTOUT" ' _PRIM_CUTOUT
                If iTag > lvl Then
                    Mark_sOut(8)
                End If
                CheckGedLMissAtt(lvl)
            Case "_POSITION" ' _POSITION
                If iTag > lvl Then
                    Mark_sOut(8)
                End If
                CheckGedLMissAtt(lvl)
            Case Else
                CheckTagU_Code_8_0(lvl)
        End Select
    End Sub

    '=============================================================================================
    Private Sub CheckFileT7(ByVal lvl As Integer)
        ' The same FORM and MEDI rule as CheckFileT, but lines below MEDI go to CheckCont7, and
        ' the two underscore tags fall to the unknown-tag handler.
        Select Case sTag_Att(lvl, 0)
            Case "FORM"
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    lvl += 1
                    If "MEDI" = sTag_Att(lvl, 0) Then
                        CheckMissAttr(lvl)
                        If boMarkCode Then
                            CheckTagCode(lvl)
                        End If
                        If iTag > lvl Then
                            CheckCont7(lvl + 1, False)
                        End If
                    Else
                        CheckTagU_Code_8_0(lvl)
                    End If
                End If
            Case Else
                CheckTagU_Code_8_0(lvl)
        End Select
    End Sub

    '=============================================================================================
    Private Sub CheckForm7(ByVal lvl As Integer)
        ' Only FORM is allowed at this level, and it takes no children.
        Select Case sTag_Att(lvl, 0)
            Case "FORM"
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    Mark_sOut(8)
                End If
            Case Else
                CheckTagU_Code_8_0(lvl)
        End Select
    End Sub

    '=============================================================================================
    Private Sub CheckIndi_Name(ByVal lvl As Integer)

        ' All name pieces are leaf tags; TYPE alone has its value checked against codes when
        ' boMarkCode is set.
        Select Case sTag_Att(lvl, 0)
            Case "NPFX", "GIVN", "NICK", "SPFX", "SURN", "NSFX", "TYPE"
                CheckMissAttr(lvl)
                If boMarkCode AndAlso sTag_Att(lvl, 0) = "TYPE" Then
                    CheckTagCode(lvl)
                End If
                If iTag > lvl Then
                    Mark_sOut(8)
                End If
            Case "_RUFNAME" ' _RUFNAME
                If iTag > lvl Then
                    Mark_sOut(8)
                End If
                CheckGedLMissAtt(lvl)
            Case "NOTE" ' NOTE
                CheckNote(lvl)
            Case "SOUR" ' SOUR
                CheckSour(lvl)
            ' FONE and ROMN are reported with code 13 without any check of their value or
            ' children.
            Case "FONE", "ROMN"
                Mark_sOut(13)
            Case Else
                CheckTagU_Code_8_0(lvl)
        End Select
    End Sub

    '=============================================================================================
    Private Sub CheckIndi_Name7(ByVal lvl As Integer)

        ' TYPE is split out here so it can carry a PHRASE child, and SNOTE, a direct PHRASE and
        ' TRAN are accepted as well.
        Select Case sTag_Att(lvl, 0)
            Case "NPFX", "GIVN", "NICK", "SPFX", "SURN", "NSFX"
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    Mark_sOut(8)
                End If
            Case "TYPE"
                CheckMissAttr(lvl)
                If boMarkCode Then
                    CheckTagCode(lvl)
                End If
                If iTag > lvl Then
                    ' For example, with TYPE at level 2 and a PHRASE at level 3, lvl becomes 3 and
                    ' CheckPhrase7(3) checks it.
                    lvl += 1
                    If "PHRASE" = sTag_Att(lvl, 0) Then
                        CheckPhrase7(lvl)
                    ElseIf iTag > lvl Then
                        Mark_sOut(8)
                    End If
                End If
            Case "_RUFNAME"
                If iTag > lvl Then
                    Mark_sOut(8)
                End If
                CheckGedLMissAtt(lvl)
            Case "NOTE"
                CheckNote7(lvl)
            Case "SNOTE"
                CheckSnote7(lvl)
            Case "SOUR"
                CheckSour7(lvl)
            Case "PHRASE"
                CheckPhrase7(lvl)
            ' The children of TRAN are handed at lvl+1 to CheckName7.
            Case "TRAN"
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    CheckName7(lvl + 1)
                End If
            Case Else
                CheckTagU_Code_8_0(lvl)
        End Select
    End Sub

    '=============================================================================================
    Private Sub CheckLang7(ByVal lvl As Integer)
        ' Only LANG is accepted, and only as a leaf.
        Select Case sTag_Att(lvl, 0)
            Case "LANG"
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    Mark_sOut(8)
                End If
            Case Else
                CheckTagU_Code_8_0(lvl)
        End Select
    End Sub

    '=============================================================================================
    Private Sub CheckLdsDet(ByVal lvl As Integer)
        ' DATE and TEMP are leaves, STAT may carry a DATE child that is itself a leaf, and FAMC is
        ' accepted only under SLGC.
        Select Case sTag_Att(lvl, 0)
            Case "DATE", "TEMP"
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    Mark_sOut(8)
                End If
            Case "PLAC"
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    CheckPlac(lvl + 1)
                End If
            Case "STAT"
                CheckMissAttr(lvl)
                If boMarkCode Then
                    CheckTagCode(lvl)
                End If
                If iTag > lvl Then
                    lvl += 1
                    ' Any child of STAT other than DATE goes to the unknown-tag handler at the
                    ' child level.
                    If "DATE" = sTag_Att(lvl, 0) Then
                        CheckMissAttr(lvl)
                        If iTag > lvl Then
                            Mark_sOut(8)
                        End If
                    Else
                        CheckTagU_Code_8_0(lvl)
                    End If
                End If
            Case "NOTE"
                CheckNote(lvl)
            Case "SOUR"
                CheckSour(lvl)
            Case "FAMC"
                ' This reads the parent tag at lvl-1, so lvl must be at least 1 here; under any
                ' parent other than SLGC, FAMC is treated as unknown.
                If sTag_Att(lvl - 1, 0) = "SLGC" Then
                    CheckAttr_At(lvl)
                    If iTag > lvl Then
                        Mark_sOut(8)
                    End If
                Else
                    CheckTagU_Code_8_0(lvl)
                End If
            Case Else
                CheckTagU_Code_8_0(lvl)
        End Select
    End Sub

#End Region

End Class

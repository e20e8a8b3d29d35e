' Validates GEDCOM substructures one level at a time. Each routine reads the tag at one level of
' the current path in sTag_Att (column 0 the tag, column 1 the value) and dispatches on it. When
' iTag, the deepest filled level, exceeds that level, a routine either steps lvl down itself or
' hands the child to another routine; unrecognised tags go to CheckTagU_Code_8_0. Routines ending
' in 7 accept SNOTE, TRAN, EXID, CROP and PHRASE, while the others consult bo55. CheckNote,
' CheckSour, CheckObje and CheckSnote7 take lvl at the tag itself; CheckPlac, CheckRepo,
' CheckLdsDet7 and similar take lvl at its child.
Partial Public Class GedAna
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' lvl points at a child of the ordinance tag, not at the ordinance itself, so callers pass the
    ''' child level.
    ''' </summary>
    Private Sub CheckLdsDet7(ByVal lvl As Integer) ' 5.5 Check LDS Ordinance Detail, recursiv
        Select Case sTag_Att(lvl, 0)
            Case "FAMC"
                ' The parent is read from lvl - 1, so lvl must be at least 1; FAMC is accepted
                ' only directly under SLGC and treated as an unknown tag anywhere else.
                If sTag_Att(lvl - 1, 0) = "SLGC" Then '#### SLGC.FAMC existiert auch in 7.0.6
                    ' The FAMC value goes to CheckAttr_At, and FAMC may have no children of its
                    ' own, so any deeper level is marked.
                    CheckAttr_At(lvl) '#### SLGC.FAMC.@1.@#=IndividualPointer , muß die entsprechende FAM mit selbem SLGC und .PEDI haben
                    If iTag > lvl Then
                        Mark_sOut(8)
                    End If
                Else
                    CheckTagU_Code_8_0(lvl)
                End If

            ' The DATE value is checked at this level, then its child level is passed to
            ' CheckDate7, which takes lvl + 1.
            Case "DATE"
                CheckMissAttr(lvl)   ' .@remove@.DATE.@0.@# , DATE remove
                If iTag > lvl Then
                    CheckDate7(lvl + 1)    '.DATE.@1.@# , GedX-Date7
                End If

            Case "TEMP"  ' U_Code # .TEMP remove
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    Mark_sOut(8)
                End If

            Case "PLAC"
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    CheckPlac7(lvl + 1)  '.PLAC.@1.@# , GedL-PLAC.PLAC7
                End If

            Case "STAT"
                CheckMissAttr(lvl)
                ' The code check runs only when boMarkCode is set, and before the descent below,
                ' so it still sees the STAT level.
                If boMarkCode Then CheckTagCode(lvl)  '#### STAT.@0.@# , Status als Code 
                If iTag > lvl Then
                    ' lvl is ByVal, so this increment moves only this routine's cursor. STAT
                    ' accepts only a DATE child, DATE only a TIME child, and TIME must be a leaf.
                    lvl = lvl + 1
                    If sTag_Att(lvl, 0) = "DATE" Then
                        CheckMissAttr(lvl)    '#### STAT.@1.@#.DATE.@0.@# , ist das Datum des Status invalid? 
                        If iTag > lvl Then
                            lvl = lvl + 1
                            If sTag_Att(lvl, 0) = "TIME" Then
                                CheckMissAttr(lvl)   '#### STAT.@1.@#.DATE.@1.@#.TIME.@0.@#, ist die Zeit des Status invalid? 
                                If iTag > lvl Then
                                    Mark_sOut(8) 'remove
                                End If
                            Else
                                CheckTagU_Code_8_0(lvl)
                            End If
                        End If
                    Else
                        CheckTagU_Code_8_0(lvl)
                    End If
                End If

            ' NOTE, SNOTE and SOUR are passed at the same lvl because those routines expect lvl at
            ' the tag itself.
            Case "NOTE"
                CheckNote7(lvl)  '.NOTE.@1.@# , GedL-NOTE.NOTE7

            Case "SNOTE"
                CheckSnote7(lvl)

            Case "SOUR"
                CheckSour7(lvl) '.SOUR.@1.@# , GedL-SOUR.SOUR7

            Case Else
                CheckTagU_Code_8_0(lvl)
        End Select
    End Sub

    ''' <summary>
    ''' lvl points at a child of a name. DATE and LANG must be leaves, ABBR may carry a single TYPE
    ''' leaf, and SOUR goes to the non-7 CheckSour.
    ''' </summary>
    Private Sub CheckLoc_Name(ByVal lvl As Integer) 'RecTag ###################################################################################################
        Select Case sTag_Att(lvl, 0)
            Case "DATE", "LANG"
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    Mark_sOut(8)
                End If

            Case "SOUR"
                CheckSour(lvl) '.SOUR. .@1.@# , GedL-SOUR.SOUR

            Case "ABBR"    '------------------.NAME.ABBR
                CheckMissAttr(lvl)   '.NAME.ABBR.@0.@#
                If iTag > lvl Then
                    lvl = lvl + 1
                    Select Case sTag_Att(lvl, 0)
                        Case "TYPE"   '------------------.NAME.ABBR.TYPE
                            CheckMissAttr(lvl)
                            If iTag > lvl Then
                                Mark_sOut(8)
                            End If
                        Case Else
                            CheckTagU_Code_8_0(lvl)
                    End Select
                End If

            Case Else
                CheckTagU_Code_8_0(lvl)
        End Select
    End Sub

    '-------------------------------------------------------------------------------------------------------------------------
    Private Sub CheckMiLa7(ByVal lvl As Integer) ' RecTag 5.5,  .MIME / .LANG
        ' Called with lvl + 1 from NOTE.MIME/LANG/TRAN, so it examines the level below those tags;
        ' only a LANG or MIME leaf is accepted there.
        Select Case sTag_Att(lvl, 0)
            Case "LANG", "MIME"   'GedL-X
                CheckMissAttr(lvl)   'Kommentar: ist bei GedLUnknTag7() ?
                If iTag > lvl Then
                    Mark_sOut(8)
                End If
            Case Else
                CheckTagU_Code_8_0(lvl)
        End Select
    End Sub

    Private Sub CheckNote(ByVal lvl As Integer) 'RecTag <5.5  '.NOTE.@[1].@# , 
        ' If the path is shallower than lvl, nothing is checked at all; the same guard opens
        ' CheckNote7, CheckObje, CheckObje7, CheckSnote7 and CheckSour.
        If iTag >= lvl Then
            ' A pointer value makes this a note reference, which may have no children; an inline
            ' note passes its first child on.
            If sTag_Att(lvl, 1).StartsWith("@") Then
                If iTag > lvl Then
                    Mark_sOut(8)
                End If
            Else
                If iTag > lvl Then
                    ' Only the single child at lvl + 1 in the current path is inspected. SOUR is
                    ' routed to CheckSour only when bo55 is set; everything else goes to
                    ' CheckConX.
                    If bo55 AndAlso sTag_Att(lvl + 1, 0) = "SOUR" Then
                        CheckSour(lvl + 1)
                    Else
                        CheckConX(lvl + 1)
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub CheckNote7(ByVal lvl As Integer)
        If iTag >= lvl Then
            If sTag_Att(lvl, 1).StartsWith("@") Then      '.NOTE.@1.@# Reference to SNOTE
                ' A pointer value is allowed only on SNOTE, so a NOTE carrying a pointer is marked
                ' whether or not it has children. Pointer-valued tags are never descended into
                ' here.
                If sTag_Att(lvl, 0) <> "SNOTE" Then Mark_sOut(8)

            Else
                ' Inline notes accept CONT, MIME, LANG, TRAN and SOUR children. Any other child is
                ' marked with Mark_sOut(0) rather than handed to CheckTagU_Code_8_0.
                CheckMissAttr(lvl)   '.NOTE.@1.@# , remove attr
                If iTag > lvl Then
                    lvl = lvl + 1

                    Select Case sTag_Att(lvl, 0)
                        Case "CONT"   'NTE.@1.@#.CONT , GedL-SkipLs besonders bei SNOTE.CONT zum leereren Aufräumen!
                            ' CONT itself may not have children.
                            If iTag > lvl Then Mark_sOut(8)

                        Case "MIME", "LANG", "TRAN"   ' RecTag '.NOTE.MIME / .LANG / .TRAN
                            CheckMissAttr(lvl)
                            ' MIME, LANG and TRAN pass their own children on at lvl + 1, so
                            ' CheckMiLa7 sees the grandchildren of NOTE.
                            If iTag > lvl Then CheckMiLa7(lvl + 1)

                        Case "SOUR"   ' GedL-rSOUR.SOUR7
                            ' SOUR is passed at its own level because CheckSour7 takes lvl at the
                            ' tag itself.
                            CheckSour7(lvl)

                        Case Else
                            Mark_sOut(0)
                    End Select
                End If
            End If
        End If
    End Sub

    Private Sub CheckObje(ByVal lvl As Integer) 'RecTag <5.5  
        If iTag >= lvl Then  '-------------------.OBJE.@1.@#
            ' The value decides the branch: a pointer value means an object reference, anything
            ' else is treated as an inline file description.
            If sTag_Att(lvl, 1).StartsWith("@") Then  'Unterscheidung xref oder File!
                If iTag > lvl Then            '        [,_PRIM, '5.5.1 
                    lvl = lvl + 1
                    Select Case sTag_Att(lvl, 0)   '-------------------.OBJE.@1.@#._PRIM (nur 5.5)
                        Case "_PRIM"
                            ' For a referenced object only _PRIM is accepted. Its children are
                            ' marked before CheckGedLMissAtt checks its value; the inline branch
                            ' below does these two steps in the opposite order.
                            If iTag > lvl Then      ', {RecTag = _PRIM5 },Can be 'Y' or 'N' (optional).
                                Mark_sOut(8)
                            End If
                            CheckGedLMissAtt(lvl)   'Kommentar: nach GedL-Y/N ist kein RecTag7() oder GedLUnknTag7() nötig???

                        Case Else
                            CheckTagU_Code_8_0(lvl)
                    End Select
                End If
            Else      'Check ob Link auf File:xxx , xxx ist Datei
                ' The inline branch checks the OBJE level with CheckNoAttr, not CheckMissAttr as
                ' used for most other tags.
                CheckNoAttr(lvl)     '-------------------.SOUR.@1.@#   [,_PRIM, 
                If iTag > lvl Then
                    lvl = lvl + 1

                    Select Case sTag_Att(lvl, 0)
                        Case "FILE"   '-------------------.SOUR.@1.@#._FILE, GedL-File_Code   [,MEDI, [,MIME, 'aus FILE
                            CheckMissAttr(lvl)
                            ' FILE hands its child level to CheckFileT at lvl + 1.
                            If iTag > lvl Then CheckFileT(lvl + 1)   '-------------------.SOUR.@1.@#.FILE.@1.@#

                        Case "TITL"   '-------------------.SOUR.@1.@#._TITL, GedLX-SkipLs und evtl LANG   ',_LANG,'
                            CheckMissAttr(lvl)
                            ' TITL passes its own lvl, not lvl + 1, to CheckConXG, unlike FILE
                            ' above.
                            If iTag > lvl Then CheckConXG(lvl)

                        Case "_PRIM"   '-------------------.SOUR.@1.@#._PRIM, siehe gedcom lines.doc (nur 5.5)
                            CheckGedLMissAtt(lvl)   'Kommentar: nach GedL-Y/N ist kein RecTag7() oder GedLUnknTag7() nötig???
                            If iTag > lvl Then
                                Mark_sOut(8)
                            End If

                        Case Else
                            ' FORM and NOTE are accepted under an inline object only when bo55 is
                            ' set; without it they fall through to the unknown-tag check.
                            If bo55 Then   '-------------------.SOUR.@1.@#
                                Select Case sTag_Att(lvl, 0)
                                    Case "FORM"   '-------------------.SOUR.@1.@#.FORM, GedL-SkipLs und evtl LANG   ',_LANG,'
                                        CheckMissAttr(lvl)
                                        If iTag > lvl Then CheckConXG(lvl)

                                    Case "NOTE"   '-------------------.SOUR.@1.@#.NOTE, GedL-rNOTE.NOTE   ',_LANG,'
                                        CheckNote(lvl)

                                    Case Else
                                        CheckTagU_Code_8_0(lvl)
                                End Select

                            Else
                                CheckTagU_Code_8_0(lvl)
                            End If
                    End Select
                End If
            End If
        End If
    End Sub

    '------------------------------------------------------------------------------------------------------------------------------
    Private Sub CheckObje7(ByVal lvl As Integer) ' RecTag
        ' Same split as CheckObje, but a referenced object also accepts CROP (children go to
        ' CheckCrop7) and a TITL leaf, and no bo55 branch exists.
        If iTag >= lvl Then  '-------------------.OBJE.@1.@#
            If sTag_Att(lvl, 1).StartsWith("@") Then  'Unterscheidung xref oder File!
                If iTag > lvl Then
                    lvl = lvl + 1
                    Select Case sTag_Att(lvl, 0) '-------------------.OBJE.@1.@#._PRIM
                        Case "_PRIM"
                            If iTag > lvl Then Mark_sOut(8)  ', {RecTag = _PRIM5 },Can be 'Y' or 'N' (optional).
                            CheckGedLMissAtt(lvl)   'Kommentar: nach GedL-Y/N ist kein RecTag7() oder GedLUnknTag7() nötig???
                        Case "CROP"   '-------------------.OBJE.@1.@#.CROP existiert nur in 7.0.1-7.0.5
                            ' CROP is checked with CheckNoAttr rather than CheckMissAttr.
                            CheckNoAttr(lvl)
                            If iTag > lvl Then CheckCrop7(lvl + 1)
                        Case "TITL"   '-------------------.OBJE.@1.@#.TITL
                            CheckMissAttr(lvl)   '.OBJE.@1.@#.TITL.@0.@# , remove attr
                            If iTag > lvl Then Mark_sOut(8)
                        Case Else
                            CheckTagU_Code_8_0(lvl)
                    End Select
                End If
            Else      'Check ob Link auf File:xxx , xxx ist Datei
                CheckNoAttr(lvl)     '-------------------.OBJE.@1.@#   remove attr
                If iTag > lvl Then
                    lvl = lvl + 1
                    Select Case sTag_Att(lvl, 0)                            '-------------------.OBJE.@1.@#.FILE
                        Case "FILE"   '-------------------.OBJE.@1.@#._FILE, GedL-File_Code   [,MEDI, [,MIME, 'aus FILE
                            CheckMissAttr(lvl)
                            ' FILE children go to CheckFileT7, the counterpart of CheckFileT in
                            ' CheckObje.
                            If iTag > lvl Then CheckFileT7(lvl + 1)   '-------------------.OBJE.@1.@#.FILE.@1.@# , GedL-fFile.FILE7 '#### < 50
                        Case "TITL"   '-------------------.OBJE.@1.@#.TITL
                            CheckMissAttr(lvl)   '-------------------.OBJE.@1.@#.TITL.@1.@# , remove attr
                            ' TITL continuation lines go to CheckCont7 with True here; PLAC.FORM
                            ' in CheckPlac7 passes False.
                            If iTag > lvl Then CheckCont7(lvl + 1, True)

                        Case Else
                            CheckTagU_Code_8_0(lvl)
                    End Select
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' lvl is the PHRASE tag itself: its value is checked and it must be a leaf.
    ''' </summary>
    Private Sub CheckPhrase7(ByVal lvl As Integer)   'trans
        CheckMissAttr(lvl)
        If iTag > lvl Then Mark_sOut(8)
    End Sub


    '-----------------------------------------------
    ' bei dieser wird Lang nicht behandelt

    Private Sub CheckPlac(ByVal lvl As Integer) 'RecTag 
        ' lvl points at a child of PLAC, so callers pass the level below the PLAC tag.
        Select Case sTag_Att(lvl, 0)  'SNr ---------.PLAC.@[1].@#
            Case "FORM"  ' GedLX-SkipLs
                CheckMissAttr(lvl)
                If iTag > lvl Then CheckConXG(lvl)

            ' Worked example: path levels 2 MAP, 3 LATI with iTag = 3, called with lvl = 2.
            ' CheckNoAttr(2) runs, 3 > 2 moves lvl to 3, LATI is value-checked, and since 3 is not
            ' greater than 3 nothing is marked. A level 4 under LATI would be marked.
            Case "MAP"   '--------.PLAC.MAP.@1.@#   ',LATI,' ',LONG,'
                CheckNoAttr(lvl)
                If iTag > lvl Then
                    lvl = lvl + 1
                    Select Case sTag_Att(lvl, 0)
                        Case "LATI", "LONG"   '--------.PLAC.MAP.LATI,LONG.@1.@#
                            CheckMissAttr(lvl)
                            ' LATI and LONG values get a code check only when boMarkCode is set.
                            If boMarkCode Then CheckTagCode(lvl)   '#### LATI.@0.@#, richtige Koordinaten-Codierung
                            If iTag > lvl Then Mark_sOut(8)

                        Case Else
                            CheckTagU_Code_8_0(lvl)
                    End Select
                End If

            ' _GOV and _MAIDENHEAD values go through CheckGedLMissAtt, and these tags may have no
            ' children.
            Case "_GOV", "_MAIDENHEAD"   ' '--------.PLAC._GOV   ',_LANG,'=========== nur _POST und _GOV '
                CheckGedLMissAtt(lvl)   'Kommentar: nach GedL-Y/N ist kein RecTag7() oder GedLUnknTag7() nötig???
                If iTag > lvl Then Mark_sOut(8)

            Case "NOTE"  ' <p 47,  '.PLAC.NOTE
                CheckNote(lvl)       ' GedL-rNOTE.NOTE

            ' _POST may carry one DATE leaf; any other child goes to the unknown-tag check.
            Case "_POST"    ' <p 47, existiert nur in 5.5, existiert auch '.GEDC.SCHMA.@1.@#.TAG.@1.@#._POST
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    lvl = lvl + 1
                    If sTag_Att(lvl, 0) = "DATE" Then
                        CheckMissAttr(lvl)
                        If iTag > lvl Then Mark_sOut(8)
                    Else
                        CheckTagU_Code_8_0(lvl)
                    End If
                    ' CheckGedL_Code_12_0 runs after _POST in both branches, whether or not it has
                    ' children; it takes no level argument.
                    CheckGedL_Code_12_0()
                Else
                    CheckGedL_Code_12_0()
                End If

            Case "_LOC"
                ' The _LOC value goes to CheckAttr_At, children are marked, then the same
                ' parameterless check as _POST runs.
                CheckAttr_At(lvl) '.PLAC._LOC.@1.@#=@    entsprechender Eintrag muß im Individuel Record stehen
                If iTag > lvl Then Mark_sOut(8)
                CheckGedL_Code_12_0()

            Case "FONE", "ROMN"   ' <p 79 '.PLAC.@4.@# , ' siehe 5.3 --- 5.5 . . . RES.@[0-4].@# , in Fremdsoftware
                ' FONE and ROMN are marked with Mark_sOut(13) directly, without checking their
                ' value or children.
                Mark_sOut(13)  '.@4.@ an Location (PLAC), Religious Establishment (RELI), etc.

            Case Else
                ' SOUR under PLAC is accepted only when bo55 is set.
                If bo55 AndAlso sTag_Att(lvl, 0) = "SOUR" Then   '<<<<<<<<<<<<<<<<<<< falsch , nur in 5.5, GedL-rSOUR.SOUR
                    CheckSour(lvl)
                Else
                    CheckTagU_Code_8_0(lvl)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Takes lvl at a child of PLAC, like CheckPlac, but also accepts SNOTE, EXID, TRAN and LANG.
    ''' NOTE and SNOTE use the 7 routines.
    ''' </summary>
    Private Sub CheckPlac7(ByVal lvl As Integer) 'trans
        Select Case sTag_Att(lvl, 0)   '----------.PLAC.@1.@#
            Case "FORM"  '----------.PLAC.FORM.@1.@# , GedL-SkipLs
                CheckMissAttr(lvl)
                ' FORM continuation lines are checked by CheckCont7 with False.
                If iTag > lvl Then CheckCont7(lvl + 1, False)

            Case "MAP"   '----------.PLAC.MAP.@1.@# '-------------------.PLAC.MAP.@2.@# ',LATI,' ',LONG,'
                CheckNoAttr(lvl)
                If iTag > lvl Then
                    lvl = lvl + 1
                    Select Case sTag_Att(lvl, 0)

                        Case "LATI", "LONG"   '-------------------.PLAC.MAP.@2.@#.LATI
                            CheckMissAttr(lvl)
                            If boMarkCode Then CheckTagCode(lvl)   '#### LATI.@0.@#, richtige Koordinaten-Codierung
                            If iTag > lvl Then Mark_sOut(8)

                        Case Else
                            CheckTagU_Code_8_0(lvl)
                    End Select
                End If

            Case "_GOV", "_MAIDENHEAD"
                CheckGedLMissAtt(lvl)   'Kommentar: nach GedL-Y/N ist kein RecTag7() oder GedLUnknTag7() nötig???
                If iTag > lvl Then Mark_sOut(8)

            Case "NOTE"  ' '.PLAC.NOTE   GedL-rNOTE.NOTE7
                CheckNote7(lvl)
            Case "SNOTE"  ' '.PLAC.SNOTE
                CheckSnote7(lvl)

            Case "EXID"   '----------.PLAC.EXID.@1.@# ,_EXID, GedL-EXID.@2.@# '#### < 50
                CheckMissAttr(lvl)
                ' EXID children are passed to CheckType at lvl + 1.
                If iTag > lvl Then CheckType(lvl + 1)

            Case "_POST"   '----------.PLAC._POST.@1.@#
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    lvl = lvl + 1
                    If sTag_Att(lvl, 0) = "DATE" Then
                        CheckMissAttr(lvl)
                        If iTag > lvl Then Mark_sOut(8)
                    Else
                        CheckTagU_Code_8_0(lvl)
                    End If
                    CheckGedL_Code_12_0()
                Else
                    CheckGedL_Code_12_0()
                End If

            Case "_LOC"   '----------.PLAC._LOC.@1.@#
                CheckAttr_At(lvl)
                If iTag > lvl Then Mark_sOut(8)
                CheckGedL_Code_12_0()


            Case "TRAN"   '----------.PLAC.TRAN original   ',_LANG,'
                ' TRAN's own value is not checked here; only its children go to CheckLang7 at lvl
                ' + 1. LANG below is passed at its own level.
                If iTag > lvl Then CheckLang7(lvl + 1)
            Case "LANG"   '----------.PLAC.LANG   ',_LANG,'
                CheckLang7(lvl)

            Case Else
                CheckTagU_Code_8_0(lvl)
        End Select
    End Sub
    '----------------------------------------------------------------------------------------------------
    Private Sub CheckRepo(ByVal lvl As Integer) 'RecTag
        ' lvl points at a child of the repository reference. CALN accepts only a MEDI child, which
        ' gets a code check when boMarkCode is set.
        Select Case sTag_Att(lvl, 0)    'Reference type to Repository "Library", "Cemetary". 2- or 3-letter code.
            Case "NOTE"    '--------------.REPO.NOTE
                CheckNote(lvl)

            Case "CALN"   'Evtl. existiert das Repository nicht als Datensatz
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    lvl = lvl + 1
                    If sTag_Att(lvl, 0) = "MEDI" Then
                        CheckMissAttr(lvl)    '--------------.REPO.CALN.MEDI.@0.@#
                        If boMarkCode Then CheckTagCode(lvl)   '#### MEDI Code
                        ' CheckConXG is given the MEDI level itself, not lvl + 1.
                        If iTag > lvl Then CheckConXG(lvl)
                    Else
                        CheckTagU_Code_8_0(lvl)
                    End If
                End If

            Case Else
                CheckTagU_Code_8_0(lvl)
        End Select
    End Sub

    ''' <summary>
    ''' Same layout as CheckRepo, using the 7 note routines, plus SNOTE. MEDI may in turn carry a
    ''' PHRASE child.
    ''' </summary>
    Private Sub CheckRepo7(ByVal lvl As Integer) ' <p 80
        Select Case sTag_Att(lvl, 0)
            Case "NOTE"   ' .REPO.NOTE
                CheckNote7(lvl)       'GedL-NOTE.NOTE7
            Case "SNOTE"   ' .REPO.SNOTE
                CheckSnote7(lvl)
                '                               .REPO.CALN
            Case "CALN"   ' <p 81
                CheckMissAttr(lvl)
                If iTag > lvl Then
                    lvl = lvl + 1
                    If sTag_Att(lvl, 0) = "MEDI" Then    '                           .REPO.CALN, .MEDI.@0.@#
                        CheckMissAttr(lvl)  'remove Attr MEDI
                        If boMarkCode Then CheckTagCode(lvl)   '#### MEDI Code, .REPO.CALN, .MEDI.@0.@#
                        If iTag > lvl Then
                            lvl = lvl + 1
                            If sTag_Att(lvl, 0) = "PHRASE" Then  '                RecTag7 {GedL-rPHRASE.PHRASE7 } CALN.PHRASE7
                                ' PHRASE is passed at its own level, because CheckPhrase7 checks
                                ' the tag's value as well as its children.
                                CheckPhrase7(lvl)
                            Else
                                ' When the child of MEDI is not PHRASE, it is handed to the
                                ' unknown-tag check.
                                CheckTagU_Code_8_0(lvl)
                            End If
                        End If
                    Else
                        CheckTagU_Code_8_0(lvl)
                    End If
                End If

            Case Else
                CheckTagU_Code_8_0(lvl)
        End Select
    End Sub
    '-----------------------------------------------------------------------------------------------------------
    Private Sub CheckSnote7(ByVal lvl As Integer) 'trans
        ' Only a pointer-valued SNOTE is examined, and it must be a leaf; an inline SNOTE passes
        ' through without any check.
        If iTag >= lvl Then
            If sTag_Att(lvl, 1).StartsWith("@") Then
                If iTag > lvl Then Mark_sOut(8)
            End If
        End If
    End Sub

    Private Sub CheckSour(ByVal lvl As Integer) 'RecTag  '.SOUR.@1.@#
        If iTag >= lvl Then
            ' A pointer value selects the citation branch (PAGE, QUAY, NOTE, OBJE, EVEN, DATA); an
            ' inline source takes CONC, CONT, TEXT, QUAY, NOTE and OBJE.
            If sTag_Att(lvl, 1).StartsWith("@") Then           'Record-Reference?  '@1.@#=SourcePointer
                If iTag > lvl Then    '.SOUR.@1.@#.PAGE
                    lvl = lvl + 1
                    Select Case sTag_Att(lvl, 0)
                        Case "PAGE", "QUAY"   'GedL-SkipLs , GedL-rQUAY , '.SOUR.@1.@#.QUAY.@1.@# 
                            CheckMissAttr(lvl)
                            ' Only QUAY gets the code check; PAGE shares the other steps but is
                            ' never code-checked.
                            If boMarkCode AndAlso sTag_Att(lvl, 0) = "QUAY" Then CheckTagCode(lvl)   '#### QUAY, Code
                            If iTag > lvl Then Mark_sOut(8)

                        Case "NOTE"   'RecTag '.SOUR.@1.@#.NOTE
                            CheckNote(lvl)   'RecTag<5.5 '.NOTE. .@[1].@# , fehlt SNOTE, 

                        Case "OBJE"   'RecTag                      '#### < 50
                            CheckObje(lvl)  'RecTag<5.5  .OBJE. .@1.@#

                        Case "EVEN"   '#### < 50    GedL-SkipLs ,  RecTag7 {GedL-SOUR/EVEN.ROLE7 }       
                            CheckMissAttr(lvl)  '.SOUR.@1.@#.EVEN.@0.@# , 
                            If boMarkCode Then CheckTagCode(lvl)   '#### EVEN Code
                            If iTag > lvl Then
                                ' Worked example: levels 1 SOUR @S1@, 2 EVEN BIRT, 3 ROLE CHIL
                                ' with iTag = 3, called with lvl = 1. The pointer value selects
                                ' this branch; lvl becomes 2 for EVEN, then 3 for ROLE. Both
                                ' values are checked, and no mark follows because 3 is not greater
                                ' than 3.
                                lvl = lvl + 1
                                If sTag_Att(lvl, 0) = "ROLE" Then
                                    CheckMissAttr(lvl)    '.SOUR.@1.@#.EVEN.ROLE.@0.@# , remove attr
                                    If boMarkCode Then CheckTagCode(lvl)   '#### ROLE Code
                                    If iTag > lvl Then Mark_sOut(8)
                                Else
                                    CheckTagU_Code_8_0(lvl)
                                End If
                            End If

                        Case "DATA"   '#### < 50              '.SOUR.@1.@#.DATA.  .@0.@#
                            ' DATA carries no value and accepts DATE as a leaf and TEXT with
                            ' continuation lines passed to CheckConX.
                            CheckNoAttr(lvl)
                            If iTag > lvl Then
                                lvl = lvl + 1
                                Select Case sTag_Att(lvl, 0)
                                    Case "DATE"   '-------------------.SOUR.@1.@#.DATA.DATE.@1.@#
                                        CheckMissAttr(lvl)  'remove @1
                                        If iTag > lvl Then Mark_sOut(8)
                                    Case "TEXT"   '-------------------.SOUR.@1.@#.DATA.TEXT.@1.@# , GedL-X-Multi 
                                        CheckMissAttr(lvl)
                                        If iTag > lvl Then CheckConX(lvl + 1)
                                    Case Else
                                        CheckTagU_Code_8_0(lvl)
                                End Select
                            End If

                        Case Else
                            CheckTagU_Code_8_0(lvl)
                    End Select
                End If
            Else          '                              '-------------------.SOUR. .@2.@#   'Werden die sources mehrfach validiert?
                ' In an inline source, CONC and CONT must be leaves.
                CheckMissAttr(lvl)     ' remove attr
                If iTag > lvl Then
                    lvl = lvl + 1                     '-------------------.SOUR. .@NULL@.CONT , GedL-SkipLs
                    Select Case sTag_Att(lvl, 0)
                        Case "CONC", "CONT"   'GedL-SkipLs
                            If iTag > lvl Then Mark_sOut(8)

                        Case "TEXT"   'RecTag            '_TEXTL
                            CheckMissAttr(lvl)
                            If iTag > lvl Then CheckConX(lvl + 1)

                        Case "QUAY"   'RecTag  GedL-xQUAY    '#### Quellenqualität immer 0 ?
                            ' QUAY here gets no code check, unlike QUAY in the pointer branch
                            ' above.
                            CheckMissAttr(lvl)
                            If iTag > lvl Then Mark_sOut(8)

                        Case "NOTE"   'RecTag
                            CheckNote(lvl)

                        Case "OBJE"
                            ' NOTE and OBJE are handled by the non-7 routines in both branches.
                            CheckObje(lvl)   'RecTag  _OBJE5

                        Case Else
                            CheckTagU_Code_8_0(lvl)
                    End Select
                End If
            End If
        End If
    End Sub

End Class

' Classifies the lines inside location, note, media object, repository, source and submitter
' records by the tag found at each level, and passes each line to a check routine or to Mark_sOut
' with a code. All six methods read the shared sTag_Att table and iTag, and call them only after
' those hold the current line's tags. Each method keeps a local level index i that starts at 1 and
' is raised by one to inspect a child tag. A deeper level exists only while iTag > i, so every
' descent is guarded by that test. Tags a record does not list get code 0, CHAN and _CREAT get
' code 13, and children under tags that take none get code 8.
Option Strict Off
Option Explicit On

Imports System.IO
Imports VB = Microsoft.VisualBasic


Partial Public Class GedAna
    Inherits System.Windows.Forms.Form

    '=======================================================

    Private Sub MarkLoc()
        ' i indexes levels in sTag_Att, and column 0 holds the tag. Level 1 is the tag directly
        ' under the LOC record, and branches raise i to read the child one level deeper.
        Dim i As Integer = 1 'LOC
        Select Case sTag_Att(i, 0)
            Case "NAME"
                CheckMissAttr(i)
                ' When the line goes deeper than NAME, validation of that next level is handed to
                ' CheckLoc_Name, starting at i + 1.
                If iTag > i Then CheckLoc_Name(i + 1)
            Case "TYPE"
                CheckMissAttr(i)
                ' Example: TYPE at level 1 with a DATE child and iTag = 3. i becomes 2, DATE
                ' matches, and 3 > 2 sends code 8 because DATE takes no children.
                If iTag > i Then 'level 4
                    i += 1
                    Select Case sTag_Att(i, 0)
                        Case "DATE" 'not in gedcom 5.5.1
                            CheckMissAttr(i)
                            If iTag > i Then Mark_sOut(8)
                        Case "SOUR"
                            CheckSour(i)
                        Case "_GOVTYPE" 'hier aber nicht zugelassen?
                            CheckMissAttr(i)
                            CheckGedL_Code_12_0()
                        Case Else
                            CheckTagU_Code_8_0(i)
                    End Select
                End If
            Case "_POST"
                CheckMissAttr(i)
                If iTag > i Then 'level 4
                    i += 1
                    Select Case sTag_Att(i, 0)
                        Case "DATE" 'not in gedcom 5.5.1
                            CheckMissAttr(i)
                            If iTag > i Then Mark_sOut(8)
                        Case "SOUR"
                            CheckSour(i)
                        Case Else
                            CheckTagU_Code_8_0(i)
                    End Select
                    ' _POST runs CheckGedL_Code_12_0 whether or not it has a child; the Else
                    ' branch below covers the case with no child.
                    CheckGedL_Code_12_0()
                Else
                    CheckGedL_Code_12_0()
                End If

            ' _GOV and _MAIDENHEAD go through CheckGedLMissAtt rather than CheckMissAttr, like
            ' _UID, and any child gets code 8.
            Case "_GOV", "_MAIDENHEAD" ' must not have attributes Zt. 2.7.04 in first spec
                CheckGedLMissAtt(i)
                If iTag > i Then Mark_sOut(8)

            Case "_UID"
                CheckGedLMissAtt(i)              '5.5
                If iTag > i Then Mark_sOut(8)

            Case "MAP"
                'kein Level 3 in FTW 5.21 und ? FTE 5.03
                CheckNoAttr(i)
                ' MAP itself goes through CheckNoAttr, unlike its siblings, and only LATI and LONG
                ' are accepted as its children.
                If iTag > i Then
                    i += 1                         'level 4
                    Select Case sTag_Att(i, 0)
                        Case "LATI", "LONG"
                            CheckMissAttr(i)
                            ' The tag code check runs only when boMarkCode is set.
                            If boMarkCode Then CheckTagCode(i)
                            If iTag > i Then Mark_sOut(8)
                        Case Else
                            CheckTagU_Code_8_0(i)
                    End Select
                End If
            Case "NOTE"
                CheckNote(i)     '>> ok
            Case "SOUR"
                CheckSour(i)     '>> test
            Case "OBJE"
                CheckObje(i)     '>>
            Case "EVEN"
                ' EVEN gets no attribute check at level 1; only its child level is validated,
                ' starting at i + 1.
                If iTag > i Then  'not level 4
                    CheckEvtDet(i + 1)
                End If
            Case "_LOC" '>> ged Zt. 2004 (besser: PLAC) Attribut ref not in ged but useful ref to place
                '* if ref then reference to a single _LOC Note: no level in description
                '* if no ref, then substructure
                CheckAttr_At(i)
                ' _LOC is first checked with CheckAttr_At, then at most one child level is
                ' inspected.
                If iTag > i Then
                    i += 1
                    Select Case sTag_Att(i, 0)
                        Case "DATE", "TYPE" 'ged 5.5.1 Attribute: DATE and TYPE
                            CheckMissAttr(i)
                            ' DATE and TYPE share this case, but only TYPE goes through
                            ' CheckTagCode.
                            If boMarkCode AndAlso sTag_Att(i, 0) = "TYPE" Then CheckTagCode(i)
                            If iTag > i Then Mark_sOut(8)
                        Case "SOUR"
                            CheckSour(i)
                        Case Else
                            CheckTagU_Code_8_0(i)
                    End Select
                    CheckGedL_Code_12_0()
                Else
                    CheckGedL_Code_12_0()
                End If
            Case "_AIDN", "_DMGD"
                ' _AIDN: Ahnentafelnummer, _DMGD: Doubled Marked Gedcom Data ??
                CheckMissAttr(i)       'not in ged file (new tagging based for BACK-UP-PROGRAM)
                If iTag > i Then
                    i += 1                         'level 4
                    Select Case sTag_Att(i, 0)
                        Case "DATE", "TYPE" 'ged 5.5.1 Attribute : DATE and TYPE
                            CheckMissAttr(i)
                            If iTag > i Then Mark_sOut(8)
                        Case "SOUR"
                            CheckSour(i)
                        Case Else
                            CheckTagU_Code_8_0(i)
                    End Select
                    CheckGedL_Code_12_0()
                Else
                    CheckGedL_Code_12_0()
                End If
            ' Change and creation structures are not descended into; the whole line gets code 13.
            Case "CHAN", "_CREAT"
                Mark_sOut(13)
            ' Any tag not listed for a LOC record gets code 0.
            Case Else
                Mark_sOut(0)
        End Select
        ' Runs after every branch of the Select, including branches that already called it.
        CheckGedL_Code_12_0()
    End Sub
    'Note: Same in FTE/FTW; #C42C42F in FTE not marked; 'too difficult to interpolate probable in PROGRAM and no user interface

    Private Sub MarkNote()
        Dim i As Integer = 1 'NOTE
        '>> check FTE 2.7.04
        Select Case sTag_Att(i, 0) 'Structure
            ' Continuation lines get no attribute check; only a child level below them triggers
            ' code 8.
            Case "CONC", "CONT"
                If iTag > i Then Mark_sOut(8)
            Case "RIN"
                CheckMissAttr(i)
                If iTag > i Then Mark_sOut(8)
            Case "REFN"
                CheckMissAttr(i)                '5.5
                ' The REFN child level goes to CheckType, starting at i + 1.
                If iTag > i Then CheckType(i + 1)
            Case "_UID"
                CheckGedLMissAtt(i)              '5.5
                If iTag > i Then Mark_sOut(8)
            Case "SOUR"
                CheckSour(i)
            Case "CHAN", "_CREAT"
                Mark_sOut(13)
            Case Else
                Mark_sOut(0)
        End Select
    End Sub

    Private Sub MarkObje()
        Dim i As Integer = 1 'ichObjeTagU
        Select Case sTag_Att(i, 0)
            Case "FILE"
                CheckMissAttr(i)
                ' Under FILE only TITL, FORM and _PRIM are recognised as children, and anything
                ' else goes to CheckTagU_Code_8_0.
                If iTag > i Then
                    i += 1                         'not level 4
                    Select Case sTag_Att(i, 0)
                        Case "TITL"
                            CheckMissAttr(i)  '5.5
                            If iTag > i Then CheckConXG(i)
                        Case "FORM"
                            CheckMissAttr(i)                 '5.5
                            If iTag > i Then
                                i += 1
                                ' FORM accepts only TYPE as its child. TYPE may take no further
                                ' level, and its tag code is checked only when boMarkCode is set.
                                If "TYPE" = sTag_Att(i, 0) Then
                                    CheckMissAttr(i)
                                    If boMarkCode Then CheckTagCode(i)
                                    If iTag > i Then Mark_sOut(8)
                                Else
                                    CheckTagU_Code_8_0(i)
                                End If
                            End If
                        Case "_PRIM"
                            ' _PRIM uses the CheckNoAttr_Y variant, followed by
                            ' CheckGedL_Code_12_0.
                            CheckNoAttr_Y(i)
                            CheckGedL_Code_12_0()
                        Case Else
                            CheckTagU_Code_8_0(i)
                    End Select
                End If
            Case "RIN"
                CheckMissAttr(i)
                If iTag > i Then Mark_sOut(8)
            Case "NOTE"
                CheckNote(i)
            Case "SOUR"
                CheckSour(i)
            Case "REFN"
                CheckMissAttr(i)
                If iTag > i Then CheckType(i + 1)
            Case "_UID"
                CheckGedLMissAtt(i)
                If iTag > i Then Mark_sOut(8)
            Case "CHAN", "_CREAT"
                Mark_sOut(13)
            Case Else
                ' FORM and TITL are accepted directly at level 1 only when bo55 is set; otherwise
                ' they get code 0 like other unknown tags.
                If bo55 Then
                    Select Case sTag_Att(i, 0)
                        Case "FORM", "TITL"
                            CheckMissAttr(i)
                            ' CheckConXG receives the current index i, whereas CheckConX in
                            ' MarkSour receives the child index i + 1.
                            If iTag > i Then CheckConXG(i)
                        Case Else
                            Mark_sOut(0)
                    End Select
                Else
                    Mark_sOut(0)
                End If
        End Select
    End Sub

    Private Sub MarkRepo()
        '>> ged 5.5
        Dim i As Integer = 1 'ichRepoTagInt
        Select Case sTag_Att(i, 0)
            ' NAME and RIN take an attribute and no children.
            Case "NAME", "RIN"
                CheckMissAttr(i)
                If iTag > i Then Mark_sOut(8)
            Case "NOTE"
                CheckNote(i)
            Case "REFN"
                CheckMissAttr(i)                '5.5
                If iTag > i Then CheckType(i + 1)
            Case "_UID"
                CheckGedLMissAtt(i)              '5.5
                If iTag > i Then Mark_sOut(8)
            Case "ADDR"
                CheckMissAttr(i)
                If iTag > i Then CheckAddr(i + 1)
            ' The contact tags take an attribute, and any deeper level goes through CheckConXG at
            ' the current index.
            Case "EMAIL", "FAX", "PHON", "WWW"
                CheckMissAttr(i)                '-> FTE 5.5.1
                If iTag > i Then CheckConXG(i)
            Case "CHAN", "_CREAT"
                Mark_sOut(13)
            Case Else
                Mark_sOut(0)
        End Select
    End Sub

    Private Sub MarkSour()
        Dim i As Integer = 1 'SOUR
        Select Case sTag_Att(i, 0)
            ' These four tags send their child level to CheckConX at i + 1, while ABBR and RIN
            ' below call CheckConXG with i itself.
            Case "AUTH", "PUBL", "TEXT", "TITL"
                CheckMissAttr(i)
                If iTag > i Then CheckConX(i + 1)
            Case "ABBR", "RIN"
                CheckMissAttr(i)
                If iTag > i Then CheckConXG(i)
            Case "NOTE"
                CheckNote(i)
            Case "OBJE"
                CheckObje(i)
            Case "REPO"
                ' REPO has no attribute check at level 1; only its children are validated, through
                ' CheckRepo.
                If iTag > i Then CheckRepo(i + 1)
            Case "DATA" 'not in real source, experience: sources often contained events
                ' DATA must carry no attribute, and its children go to CheckData starting at i +
                ' 1.
                CheckNoAttr(i)
                If iTag > i Then CheckData(i + 1)
            Case "REFN"                  '-> not in FTE 5.5.1
                CheckMissAttr(i)
                If iTag > i Then CheckType(i + 1)
            Case "_UID"
                CheckGedLMissAtt(i)              '5.5
                If iTag > i Then Mark_sOut(8)
            Case "CHAN", "_CREAT"
                Mark_sOut(13)
            Case Else
                Mark_sOut(0)
        End Select
    End Sub



    Private Sub MarkSubm()
        Dim i As Integer = 1 'ichSubmTagU
        Select Case sTag_Att(i, 0)
            ' These tags take an attribute, and any child level gets code 8.
            Case "LANG", "NAME", "RFN", "RIN"
                '* NAME - line for family name, link between RIN and name necessary
                '* hash name from RIN
                '* because name and imprint for all sources same
                CheckMissAttr(i)
                If iTag > i Then Mark_sOut(8)

            Case "NOTE"
                '* only one NOTE
                '* NOTE with 70 characters, line1 owner, line2 disk
                '* should not contain personal data
                CheckSour(i) 'same as sour

            Case "OBJE"
                CheckObje(i)

            Case "ADDR"
                CheckMissAttr(i)
                If iTag > i Then CheckAddr(i + 1)

            Case "EMAIL", "FAX", "PHON", "WWW"
                CheckMissAttr(i)
                If iTag > i Then CheckConXG(i)
            Case "_UID" 'FTE, ftw
                '* (F5.21)+ x for loss of connections
                CheckGedLMissAtt(i)      '5.5
                If iTag > i Then Mark_sOut(8)

            Case "CHAN", "_CREAT"
                Mark_sOut(13)

            ' Any tag not listed for a submitter record gets code 0.
            Case Else
                Mark_sOut(0)
        End Select
    End Sub

End Class

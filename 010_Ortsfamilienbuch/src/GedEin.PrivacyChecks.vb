' Reads stored GEDCOM person and family records into row tables and marks which rows fall under
' privacy protection. GetIFrecDsData drives the pass: it splits each stored record into its
' "¤"-separated lines and puts them in the shared sBuff/iBuff/nBuff/xRef fields and the row
' counters iRecId/iRecFd. It then calls the per-record preparers, and the GetSubLvl helpers here
' read those same fields. Cross-record completion runs only after every record is loaded, and the
' privacy checks come last. The privacy checks add a configured span of years to an event year and
' compare the sum with iAktJahr.
Option Explicit On
Imports Ortsfamilienbuch.OFB

Partial Public Class GedEin

    ''' <summary>
    ''' i2ResnEli counts the blocks Remove2Resn has cut out; a2ResnEli holds the strings whose
    ''' enclosing level-1 block is cut.
    ''' </summary>
    Private i2ResnEli As Integer, a2ResnEli As ArrayList
    ''' <summary>
    ''' Person rows (0-based) of the partners found in the current family record, indexed by partner
    ''' slot minus one.
    ''' </summary>
    Private idxFamDat() As Integer
    ''' <summary>
    ''' One row per FAMC link: 0 running number, 1 the link value, 2/3 relation texts, 4 combined
    ''' code, 5/6 relation codes. iFamC is the next free row, so the array must be sized before the
    ''' links are read.
    ''' </summary>
    Private sFamC(,) As String, iFamC As Integer
    ''' <summary>
    ''' ReadOnly, so it can only be assigned in a constructor; every year comparison in
    ''' CalcDatenschutzBCDBM uses it.
    ''' </summary>
    Private ReadOnly iAktJahr As Integer

    ''' <summary>
    ''' Cuts from the last "¤1" before a match up to the next "¤1", or to the end if there is none.
    ''' For example "…¤1 NAME x¤1 RESN y¤2 z¤1 SEX M" with item "RESN y" becomes "…¤1 NAME x¤1 SEX
    ''' M", so the block's level-2 lines go with it. The search restarts on the shortened string
    ''' until the item no longer occurs.
    ''' </summary>
    Private Sub Remove2Resn(ByRef sBuffJ As String)
        Dim c As Integer, tAnf As Integer, tEnd As String, tStd As String
        For c = 0 To a2ResnEli.Count - 1
            tAnf = sBuffJ.IndexOf(a2ResnEli(c))
            Do While tAnf >= 0
                tEnd = sBuffJ.Substring(0, tAnf - 1)
                tStd = sBuffJ.Substring(tAnf)
                tAnf = tStd.IndexOf("¤1")
                If tAnf > -1 Then
                    tStd = tStd.Substring(tAnf)
                Else
                    tStd = ""
                End If
                tEnd = sBuffJ.Substring(0, tEnd.LastIndexOf("¤1"))
                sBuffJ = tEnd + tStd
                tAnf = sBuffJ.IndexOf(a2ResnEli(c))
                i2ResnEli += 1
            Loop
        Next
    End Sub

    Private Sub GetIFrecDsData()
        ' The bar is shown only for more than 1000 persons, but it is updated in both loops.
        OFB.prbMain.Visible = (iAnzP > 1000)
        If iAnzP > 0 Then
            OFB.prbMain.Maximum = iAnzP
            For iRecId = 0 To iAnzP - 1
                ' Status text and progress are refreshed every 100 persons (every 50 families
                ' below), and DoEvents keeps the window responsive during long imports.
                If (iRecId Mod 100) = 0 Then
                    OFB.WriteTss(lMs(63) + " INDI (=> " + iAnzP.ToString("#,##0") + " )")
                    OFB.prbMain.Value = iRecId
                    Application.DoEvents()
                End If
                ' The record string stores its GEDCOM lines joined by "¤", so after the split each
                ' sBuff element is one line starting with its level digit.
                sBuff = Split(CType(aIndiRec(iRecId), String), "¤")
                iBuff = sBuff.Length
                nBuff = CType(aIndiLn(iRecId), Integer)
                xRef = CType(aIndiId(iRecId), String)
                PrepRecIndiDsData()
            Next iRecId
        End If

        If iAnzF > 0 Then
            OFB.prbMain.Maximum = iAnzF
            For iRecFd = 0 To iAnzF - 1
                If (iRecFd Mod 50) = 0 Then
                    OFB.WriteTss(lMs(63) + " FAM (=> " + iAnzF.ToString("#,##0") + " )")
                    OFB.prbMain.Value = iRecFd
                    Application.DoEvents()
                End If
                sBuff = Split(CType(aFamRec(iRecFd), String), "¤")
                iBuff = sBuff.Length
                nBuff = CType(aFamLn(iRecFd), Integer)
                xRef = CType(aFamId(iRecFd), String)
                PrepRecFamDsData()
            Next iRecFd
        End If
        OFB.prbMain.Visible = False

        'inter-record steps
        CompleteRecsDs()
        'clear outhanging ";"
        For i = 0 To iRecId - 1
            sDaI(68, i) = sDaI(68, i).Trim(CType(";", Char))
        Next i

        CheckDatenschutzIF()
    End Sub

    ''' <summary>
    ''' Splits a GEDCOM name on slashes: "Johann /Meier/ jr" gives sDaI(0)="Johann" and
    ''' sDaI(1)="Meier". Text after the second slash is dropped. Without any slash, the whole value
    ''' goes to column 0 and column 1 is empty.
    ''' </summary>
    Private Sub BuildNameDs(att As String)
        Dim tSl As Integer

        tSl = att.IndexOf("/")
        If tSl < 0 Then
            sDaI(0, iRecId) = att
            sDaI(1, iRecId) = ""
        Else
            If tSl = 0 Then
                sDaI(0, iRecId) = ""
            Else
                sDaI(0, iRecId) = att.Substring(0, tSl)
            End If
            att = att.Substring(tSl + 1)
            tSl = att.IndexOf("/")
            If tSl < 0 Then
                sDaI(1, iRecId) = att
            Else
                sDaI(1, iRecId) = att.Substring(0, tSl)
            End If
        End If

        sDaI(0, iRecId) = OFB.Base.RemMultBlank(sDaI(0, iRecId).Trim)
        sDaI(1, iRecId) = OFB.Base.RemMultBlank(sDaI(1, iRecId).Trim)
    End Sub

    Private Sub GetSubLvlBCDBMds(cLvl As Char, typ As Integer, ByRef iB As Integer)
        Dim TagL As String = "", TagR As String = ""
        ' Consumes each following line whose level character is not below cLvl. iB is left on the
        ' last line consumed, so the caller resumes after the substructure. The comparison is by
        ' character, so it holds only for single-digit levels.
        Do While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
            iB += 1
            If sBuff(iB).StartsWith("2 DATE") Then
                SplitTagMerkmal(TagL, TagR, sBuff(iB))
                BuildDateEP_Ds(TagR, typ)
            End If
        Loop
    End Sub

    Private Sub GetSubLvlDiversDs(cLvl As Char, ByRef iB As Integer)
        Dim TagL As String = "", TagR As String = ""
        ' The last "2 NOTE" wins; the value is stored only if the marker line sTagDef(12,1)
        ' occurred and the note is a single digit 1–4.
        Dim NotiT As String = "0", bBaby As Boolean = False

        Do While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
            iB += 1
            If sBuff(iB) = sTagDef(12, 1) Then
                bBaby = True
            Else
                SplitTagMerkmal(TagL, TagR, sBuff(iB))
                If TagL = "2 NOTE" Then NotiT = TagR
            End If
        Loop

        If bBaby Then
            If NotiT.Length = 1 AndAlso NotiT >= "1" AndAlso NotiT <= "4" Then
                bDaI(8, iRecId) = CType(NotiT, Byte)
            End If
        End If
    End Sub

    Private Sub GetSubLvlEvenIds(cLvl As Char, att As String, ByRef iB As Integer)
        Dim TagL = "", TagR = ""
        Dim NotiT = "0"
        Dim bEven = False, bTAtt As Boolean = False, bTNul As Boolean = False
        Dim bType As Boolean = False

        ' bGedMeth(12) selects where the value 1–4 comes from. Mode 2 needs att to equal the
        ' configured text and takes the value from PLAC. Mode 3 takes it from a one-character att.
        ' Mode 4 needs an empty att and takes it from PLAC.
        If bGedMeth(12) = 2 AndAlso sTagDef(12, 2) = att Then
            bTAtt = True
        ElseIf bGedMeth(12) = 3 AndAlso att.Length = 1 Then
            bEven = True
        ElseIf bGedMeth(12) = 4 AndAlso att.Length = 0 Then
            bTNul = True
        End If

        Do While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
            iB += 1
            SplitTagMerkmal(TagL, TagR, sBuff(iB))
            If TagL = "2 TYPE" Then
                If TagR = sTagDef(12, 2) Then bType = True
            ElseIf TagL = "2 PLAC" Then
                If bGedMeth(12) <> 3 Then NotiT = TagR
            End If
        Loop

        ' Modes 3 and 4 need a matching "2 TYPE" line; mode 2 accepts the PLAC value with or
        ' without one.
        If bType Then
            If bEven Then
                If att >= "1" AndAlso att <= "4" Then
                    bDaI(8, iRecId) = CType(att, Byte)
                End If
            ElseIf (bTAtt OrElse bTNul) AndAlso (NotiT.Length = 1 AndAlso NotiT >= "1" AndAlso NotiT <= "4") Then
                bDaI(8, iRecId) = CType(NotiT, Byte)
            End If
        ElseIf bTAtt Then
            If (NotiT.Length = 1 AndAlso NotiT >= "1" AndAlso NotiT <= "4") Then
                bDaI(8, iRecId) = CType(NotiT, Byte)
            End If
        End If
    End Sub

    Private Sub GetSubLvlFamCds(cLvl As Char, att As String, ByRef iB As Integer)
        Dim PedT As String, RelT As Char
        Dim TagL As String = "", TagR As String = "", MemR As String = ""
        sFamC(0, iFamC) = iFamC.ToString
        sFamC(1, iFamC) = att
        sFamC(2, iFamC) = ""
        sFamC(3, iFamC) = ""
        sFamC(4, iFamC) = "00"
        sFamC(5, iFamC) = "9"
        sFamC(6, iFamC) = "9"

        ' Later sub-lines overwrite earlier ones, so "2 _FREL" after "2 PEDI" replaces the
        ' father-side code in column 5 only. Relation texts are kept only when the derived code is
        ' not "0".
        Do While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
            iB += 1
            ' With boAdopDef(1), the exact line "2 STAT challenged" is not split and is treated as
            ' the relation text "uncertain" for both parents.
            If boAdopDef(1) AndAlso sBuff(iB) = "2 STAT challenged" Then
                TagL = sBuff(iB)
                MemR = "uncertain"
            Else
                SplitTagMerkmal(TagL, MemR, sBuff(iB))
            End If
            PedT = MemR.ToLower
            RelT = GetRelChil2HusbWife(PedT)
            Select Case TagL
                Case "2 STAT challenged"
                    sFamC(2, iFamC) = MemR
                    sFamC(3, iFamC) = MemR
                    sFamC(5, iFamC) = CType(RelT, String)
                    sFamC(6, iFamC) = sFamC(5, iFamC)
                Case "2 PEDI"
                    sFamC(5, iFamC) = CType(RelT, String)
                    sFamC(6, iFamC) = CType(RelT, String)
                    If CType(RelT, String) <> "0" Then
                        sFamC(2, iFamC) = MemR
                        sFamC(3, iFamC) = MemR
                    End If
                Case "2 _FREL"
                    sFamC(5, iFamC) = CType(RelT, String)
                    If CType(RelT, String) <> "0" Then
                        sFamC(2, iFamC) = MemR
                    End If
                Case "2 _MREL"
                    sFamC(6, iFamC) = CType(RelT, String)
                    If CType(RelT, String) <> "0" Then
                        sFamC(3, iFamC) = MemR
                    End If
            End Select
        Loop

        ' Both side codes start at "9", so a link without PEDI/_FREL/_MREL lines still gets a
        ' combined code from "9","9".
        sFamC(4, iFamC) = BuildRelaTypeLH(sFamC(5, iFamC), sFamC(6, iFamC))
        iFamC += 1
    End Sub

    Private Sub CheckDatenschutzI(iRec As Integer)
        If bDs1Typ <= 0 Then Exit Sub
        ' "0000.00.00" means no date. The second date of each pair is used only when the first is
        ' missing, and the result type goes into bDaI(9).
        If bDs1(1) > 0 Then
            If sDaI(3, iRec) <> "0000.00.00" Then
                boDaI(2, iRec) = CalcDatenschutzBCDBM(sDaI(3, iRec), CType(bDaI(0, iRec), Byte), bDs1(1), bDaI(9, iRec))
            ElseIf sDaI(6, iRec) <> "0000.00.00" Then
                boDaI(2, iRec) = CalcDatenschutzBCDBM(sDaI(6, iRec), CType(bDaI(2, iRec), Byte), bDs1(1), bDaI(9, iRec))
            End If
        End If
        If bDs1(0) > 0 Then
            If sDaI(9, iRec) <> "0000.00.00" Then
                ' With boDsSf(2), a previous result of type 1 or 2 together with qualifier 2
                ' copies the flag from boDaI(2) instead of computing it from this date.
                If boDsSf(2) AndAlso (bDaI(9, iRec) = 1 OrElse bDaI(9, iRec) = 2) AndAlso bDaI(4, iRec) = 2 Then
                    boDaI(3, iRec) = boDaI(2, iRec)
                Else
                    boDaI(3, iRec) = CalcDatenschutzBCDBM(sDaI(9, iRec), CType(bDaI(4, iRec), Byte), bDs1(0), bDaI(9, iRec))
                End If
            ElseIf sDaI(12, iRec) <> "0000.00.00" Then
                If boDsSf(2) AndAlso (bDaI(9, iRec) = 1 OrElse bDaI(9, iRec) = 2) AndAlso bDaI(4, iRec) = 2 Then
                    boDaI(3, iRec) = boDaI(2, iRec)
                Else
                    boDaI(3, iRec) = CalcDatenschutzBCDBM(sDaI(12, iRec), CType(bDaI(6, iRec), Byte), bDs1(0), bDaI(9, iRec))
                End If
            End If
            ' With boDsSf(4), a row with neither date and no boDaI(0) flag is protected with type
            ' 12.
            If boDsSf(4) AndAlso sDaI(9, iRec) = "0000.00.00" AndAlso sDaI(12, iRec) = "0000.00.00" AndAlso
               Not boDaI(0, iRec) Then
                boDaI(3, iRec) = True
                bDaI(9, iRec) = 12
            End If
        End If
    End Sub

    Private Sub GetSubLvlHWCds(cLvl As Char, s1 As String,
                               s2 As String, idx As Integer, ByRef iB As Integer)
        ' aIndiIdSo must be sorted for BinarySearch; a negative result means the reference is
        ' unknown, and nothing is stored.
        Dim iCh As Integer, x As Integer = aIndiIdSo.BinarySearch(s2)
        If x > -1 Then
            iCh = iIndi(0, x)
        Else
            iCh = -1
        End If
        If iCh <= -1 Then Exit Sub
        If idx > 0 Then
            ' Partner slots store the person row plus one, so a stored link is never 0.
            iDaF(idx, iRecFd) = iCh + 1
            sDaF(idx + 7, iRecFd) = s2
            idxFamDat(idx - 1) = iCh
        Else
            If boDsSf56 Then GetSubLvlChilDs(cLvl, s1, s2, iB)
            ' Copies the family's partner slots 2 and 1 into the child. This gives the child the
            ' partners only if those lines came before this child line in the record.
            iDaI(1, iCh) = iDaF(2, iRecFd)
            iDaI(2, iCh) = iDaF(1, iRecFd)
        End If
    End Sub

    Private Function CalcDatenschutzBCDBM(sDat As String, bDat As Byte, bDs1 As Integer,
                                          ByRef bTyp As Integer) As Boolean
        ' The year is the first four characters. With iAktJahr 2030, "1935.04.01" and a span of
        ' 100: 1935+100=2035 ≥ 2030, so the result is True with type 2; 1925 would give False with
        ' type 1.
        CalcDatenschutzBCDBM = (CType(Mid(sDat, 1, 4), Double) + bDs1 >= iAktJahr)
        bTyp = 1
        If CalcDatenschutzBCDBM Then
            bTyp = 2
        ElseIf bDat = 2 AndAlso Not CalcDatenschutzBCDBM Then
            ' Only for qualifier 2. The dates use the yyyy.mm.dd form, so string order matches
            ' date order when compared with sDatAftKiEl. The results are type 9, or else type 11
            ' under boDsSf(3).
            If boDsSf(1) AndAlso sDat > sDatAftKiEl Then
                CalcDatenschutzBCDBM = True
                bTyp = 9
            ElseIf boDsSf(3) Then
                CalcDatenschutzBCDBM = True
                bTyp = 11
            End If
        End If
    End Function

    Private Sub CheckDatenschutzF(iRec As Integer)
        If bDs1Typ <= 0 Then Exit Sub
        'marriage
        If bDs1(2) > 0 AndAlso
            sDaF(0, iRec) <> "0000.00.00" Then
            boDaF(4, iRec) = CalcDatenschutzBCDBM(sDaF(0, iRec), CType(bDaF(0, iRec), Byte), bDs1(2), bDaF(5, iRec))
        End If
        If boDsSf(0) Then
            ' Recomputed on every call: true exactly when the family has no marriage date.
            boDaF(3, iRec) = (sDaF(0, iRec) = "0000.00.00")
        End If
    End Sub

End Class

' Translates one stored option, given as a key in s and a value in u, into import settings held in
' fields of GedEin. Most values are strings of '0'/'1' flags or ';'-separated texts. Flag strings
' are padded with '0', so missing trailing positions read as off. Keys come in pairs: a
' "grp...Meth" key stores its flags in the shared field sGed, and the matching "txt..." key reads
' sGed to choose a method number in bGedMeth and GEDCOM tag lines in one row of sTagDef. The
' "grpSpezDefN" flags in boGedDef gate most rows, so that key and each grp key must be processed
' before the keys that read them.
Imports OFB.Ged_Gedcom
Imports OFB_Base.clsNativeMethods
Partial Public Class GedEin
    ''' <summary>
    ''' u is passed ByVal, so padding and splitting it here never changes the caller's string. An
    ''' empty key is ignored silently. s must not be Nothing, because its Length is read first.
    ''' </summary>
    Private Sub TransOgpData(ByVal s As String, ByVal u As String)
        ' pm1 and pm2 start empty so that they hold defined values when they are passed to
        ' SplitTagMerkmal for the txtNonMar key.
        Dim un(), pm1, pm2 As String
        Dim i1, i2 As Integer
        pm1 = ""
        pm2 = ""
        If s.Length > 0 Then
            Select Case s
                Case "grpSpezDefN"
                    ' Pads to bGedDef + 1 characters so the loop over indexes 0 to bGedDef can
                    ' read every position. For example, with bGedDef = 14 the value "101" becomes
                    ' 15 characters, and only boGedDef(0) and boGedDef(2) become True.
                    u = u.PadRight(1 + bGedDef, "0"c)
                    For i1 = 0 To bGedDef
                        boGedDef(i1) = ("1" = u(i1))
                    Next i1
                    Exit Sub
                Case "grpKartNrMeth"
                    ' sGed is a single working field that every grp key overwrites, and the next
                    ' txt key reads it. Each txt key must therefore follow its own grp key. A
                    ' shorter sGed left by another group would put higher indexes such as sGed(4)
                    ' out of range.
                    sGed = u.PadRight(2, "0"c)
                    Exit Sub
                Case "txtKartNr"
                    If boGedDef(0) Then
                        ' The extra separators make sure un(0) and un(1) exist even when the value
                        ' has no ';'; for example "X" splits into "X", "", "". If neither flag is
                        ' set, row 0 and bGedMeth(0) keep their earlier values.
                        un = (u & ";;").Split(";"c)
                        If "1" = sGed(0) Then
                            sTagDef(0, 0) = "1 " & un(0) : sTagDef(0, 1) = "" : bGedMeth(0) = 1
                        ElseIf "1" = sGed(1) Then
                            ' Method 2 stores the second text unchanged in column 1, with no level
                            ' prefix, and leaves column 0 empty.
                            sTagDef(0, 0) = "" : sTagDef(0, 1) = un(1) : bGedMeth(0) = 2
                        End If
                    End If
                    Exit Sub
                Case "grpRelMeth"
                    sGed = u.PadRight(5, "0"c)
                    Exit Sub
                Case "txtRel2"
                    If boGedDef(1) Then
                        ' These are separate Ifs, not ElseIf, so when several flags are set the
                        ' last match decides bGedMeth(1). For example, sGed "11010" first gives
                        ' method 1 and then method 4, which leaves row 1 as "1 ASSO" with column 1
                        ' empty while row 8 keeps its method-2 lines. Position 4 also sets boAlia
                        ' and forces the method-1 lines.
                        boAlia = ("1" = sGed(4))
                        If boAlia OrElse "1" = sGed(0) Then
                            sTagDef(1, 0) = "1 ASSO" : sTagDef(1, 1) = "2 ROLE" : bGedMeth(1) = 1
                        End If
                        If "1" = sGed(1) Then
                            ' Methods 2 and 3 write to row 8 of sTagDef, not row 1. Method 2 uses
                            ' the whole value u as the tag instead of a split part.
                            sTagDef(8, 0) = "2 " & u : sTagDef(8, 1) = "3 TYPE" : bGedMeth(1) = 2
                        End If
                        If "1" = sGed(2) Then
                            sTagDef(8, 0) = "2 ASSO" : sTagDef(8, 1) = "3 ROLE" : bGedMeth(1) = 3
                        End If
                        If "1" = sGed(3) Then
                            sTagDef(1, 0) = "1 ASSO" : sTagDef(1, 1) = "" : bGedMeth(1) = 4
                        End If
                    End If
                    Exit Sub
                Case "grpBueOrtMeth"
                    sGed = u.PadRight(5, "0"c)
                    Exit Sub
                Case "txtBueOrt"
                    If boGedDef(2) Then
                        ' The value holds five ';'-separated texts, one per method, and only the
                        ' text for the chosen method is used. The flags are tested in order, so
                        ' the first set flag wins, and method 5 is the fallback when positions 0
                        ' to 3 are all off.
                        un = (u & ";;;;").Split(";"c)
                        If "1" = sGed(0) Then
                            sTagDef(2, 0) = "1 " & un(0) : sTagDef(2, 1) = "" : bGedMeth(2) = 1
                        ElseIf "1" = sGed(1) Then
                            sTagDef(2, 0) = "1 " & un(1) : sTagDef(2, 1) = "2 PLAC" : bGedMeth(2) = 2
                        ElseIf "1" = sGed(2) Then
                            ' Methods 3 to 5 leave column 0 empty and keep their text in column 2.
                            ' Methods 4 and 5 also place that text after "2 TYPE " in column 1.
                            sTagDef(2, 0) = "" : sTagDef(2, 1) = "2 PLAC" : sTagDef(2, 2) = un(2)
                            bGedMeth(2) = 3
                        ElseIf "1" = sGed(3) Then
                            sTagDef(2, 0) = "" : sTagDef(2, 1) = "2 TYPE " & un(3)
                            sTagDef(2, 2) = un(3) : bGedMeth(2) = 4
                        Else
                            sTagDef(2, 0) = "" : sTagDef(2, 1) = "2 TYPE " & un(4) : sTagDef(2, 2) = un(4)
                            bGedMeth(2) = 5
                        End If
                    End If
                    Exit Sub
                Case "grpLebOrtMeth"
                    sGed = u.PadRight(6, "0"c)
                    Exit Sub
                Case "txtLebOrt"
                    If boGedDef(3) Then
                        ' Same layout as the five-method case above, but with a sixth method as
                        ' the fallback. Method 6 carries no text and only a "2 PLAC" line.
                        un = (u & ";;;;").Split(";"c)
                        If "1" = sGed(0) Then
                            sTagDef(3, 0) = "1 " & un(0) : sTagDef(3, 1) = "" : bGedMeth(3) = 1
                        ElseIf "1" = sGed(1) Then
                            sTagDef(3, 0) = "1 " & un(1) : sTagDef(3, 1) = "2 PLAC" : bGedMeth(3) = 2
                        ElseIf "1" = sGed(2) Then
                            sTagDef(3, 0) = "" : sTagDef(3, 1) = "2 PLAC" : sTagDef(3, 2) = un(2)
                            bGedMeth(3) = 3
                        ElseIf "1" = sGed(3) Then
                            sTagDef(3, 0) = "" : sTagDef(3, 1) = "2 TYPE " & un(3)
                            sTagDef(3, 2) = un(3) : bGedMeth(3) = 4
                        ElseIf "1" = sGed(4) Then
                            sTagDef(3, 0) = "" : sTagDef(3, 1) = "2 TYPE " & un(4)
                            sTagDef(3, 2) = un(4) : bGedMeth(3) = 5
                        Else
                            sTagDef(3, 0) = "" : sTagDef(3, 1) = "2 PLAC" : bGedMeth(3) = 6
                        End If
                        ' A method-2 setting whose tag is RESI is turned into method 6 afterwards.
                        ' For example, u ";RESI" with sGed "010000" first gives "1 RESI" and "2
                        ' PLAC"; then column 0 is cleared and bGedMeth(3) becomes 6.
                        If bGedMeth(3) = 2 AndAlso "1 RESI" = sTagDef(3, 0) Then
                            bGedMeth(3) = 6 : sTagDef(3, 0) = ""
                        End If
                    End If
                    Exit Sub
                Case "grpMarNamMeth"
                    ' Two flag groups separated by ';': four method flags for sGed and two further
                    ' flags. For example, "0100;10" gives sGed "0100", boMarNam True and bMarNam
                    ' 0. A value with no ';' leaves both extra flags off.
                    un = (u & ";").Split(";"c)
                    sGed = un(0).PadRight(4, "0"c)
                    u = un(1).PadRight(2, "0"c)
                    boMarNam = ("1" = u(0))
                    bMarNam = CByte(IIf("1" = u(1), 1, 0))
                    Exit Sub
                Case "txtMarNam"
                    If boGedDef(4) Then
                        un = (u & ";;;").Split(";"c)
                        If "1" = sGed(0) Then
                            sTagDef(4, 0) = "1 " & un(0) : sTagDef(4, 1) = "" : bGedMeth(4) = 1
                        ElseIf "1" = sGed(1) Then
                            ' Method 2 builds a level-2 line, while method 1 builds a level-1
                            ' line.
                            sTagDef(4, 0) = "2 " & un(1) : sTagDef(4, 1) = "" : bGedMeth(4) = 2
                        ElseIf "1" = sGed(2) Then
                            sTagDef(4, 0) = "" : sTagDef(4, 1) = "2 TYPE " & un(2)
                            sTagDef(4, 2) = un(2) : bGedMeth(4) = 3
                        Else
                            sTagDef(4, 0) = "" : sTagDef(4, 1) = "2 TYPE " & un(3)
                            sTagDef(4, 2) = un(3) : bGedMeth(4) = 4
                        End If
                    End If
                    Exit Sub
                Case "grpNonMarMeth"
                    sGed = u.PadRight(4, "0"c)
                    Exit Sub
                Case "txtNonMar"
                    If boGedDef(5) Then
                        ' Position 2 of sGed is not tested, so method 3 is chosen whenever
                        ' positions 0, 1 and 3 are all off.
                        un = (u & ";;;;").Split(";"c)
                        If "1" = sGed(0) Then
                            ' SplitTagMerkmal receives the level-1 line. Whatever pm1 and pm2 hold
                            ' after the call goes into columns 1 and 2.
                            SplitTagMerkmal(pm1, pm2, "1 " & un(0))
                            sTagDef(5, 0) = "1 " & un(0) : sTagDef(5, 1) = pm1 : sTagDef(5, 2) = pm2
                            bGedMeth(5) = 1
                        ElseIf "1" = sGed(1) Then
                            SplitTagMerkmal(pm1, pm2, "1 " & un(1))
                            sTagDef(5, 0) = "1 " & un(1) : sTagDef(5, 1) = pm1 : sTagDef(5, 2) = pm2
                            bGedMeth(5) = 2
                        ElseIf "1" = sGed(3) Then
                            ' Method 4 uses un(3) as an optional EVEN value and un(4) as the TYPE
                            ' text. An empty un(3) gives the bare "1 EVEN" line.
                            sTagDef(5, 0) = CStr(IIf(un(3) = "", "1 EVEN", "1 EVEN " & un(3))) : sTagDef(5, 1) = ""
                            sTagDef(5, 2) = "2 TYPE " & un(4) : bGedMeth(5) = 4
                        Else
                            sTagDef(5, 0) = "" : sTagDef(5, 1) = "2 TYPE " & un(2)
                            bGedMeth(5) = 3
                        End If
                    End If
                    Exit Sub
                Case "grpOccuMeth"
                    sGed = u.PadRight(2, "0"c)
                    Exit Sub
                Case "txtOccu"
                    If boGedDef(9) Then
                        ' A value without ';' is treated as one text for method 2: sGed is forced
                        ' to "01" and the text is doubled. For example, "x" becomes "x;x", so
                        ' un(1) is "x" and method 2 is chosen whatever grpOccuMeth stored before.
                        If -1 = u.IndexOf(";") Then sGed = "01" : u = u & ";" & u
                        un = (u & ";").Split(";"c)
                        If "1" = sGed(0) Then
                            sTagDef(9, 0) = "" : sTagDef(9, 1) = "2 TYPE " & un(0)
                            sTagDef(9, 2) = un(0) : bGedMeth(9) = 1
                        Else
                            sTagDef(9, 0) = "" : sTagDef(9, 1) = "2 TYPE " & un(1)
                            sTagDef(9, 2) = un(1) : bGedMeth(9) = 2
                        End If
                    End If
                    Exit Sub
                Case "grpAddrMeth"
                    ' Unlike the other grp keys, this one is handled only while boGedDef(7) is
                    ' set; otherwise sGed and the boAddr flags stay as they were. A five-character
                    ' value is extended by repeating its last flag, so "10101" becomes "101011"
                    ' and boAddrWU copies boAddrEF.
                    If boGedDef(7) Then
                        If 5 = u.Length Then u &= u(4)
                        sGed = u.PadRight(6, "0"c)
                        boAddrN = ("1" = sGed(2)) : boAddrP = ("1" = sGed(3))
                        boAddrEF = ("1" = sGed(4)) : boAddrWU = ("1" = sGed(5))
                        ' Position 0 chooses method 1, a single ADDR line. Any other value chooses
                        ' method 2, an ADDR line under RESI.
                        If "1" = sGed(0) Then
                            sTagDef(7, 0) = "1 ADDR" : sTagDef(7, 1) = "" : sTagDef(7, 2) = ""
                            bGedMeth(7) = 1
                        Else
                            sTagDef(7, 0) = "1 RESI" : sTagDef(7, 1) = "2 ADDR" : sTagDef(7, 2) = ""
                            bGedMeth(7) = 2
                        End If
                    End If
                    Exit Sub
                Case "grpAdopMeth"
                    ' These flags only ever set boAdopDef entries to True, never back to False, so
                    ' True values from an earlier call survive. Only position 0 sets bGedMeth(10).
                    sGed = u.PadRight(4, "0"c)
                    If boGedDef(10) Then
                        If "1" = sGed(0) Then
                            bGedMeth(10) = 1 : boAdopDef(0) = True
                        End If
                        If "1" = sGed(1) Then boAdopDef(1) = True
                        If "1" = sGed(2) Then boAdopDef(2) = True
                        If "1" = sGed(3) Then boAdopDef(3) = True
                    End If
                    Exit Sub
                Case "txtElKiBez"
                    ' The lowercased value splits into four '¤'-separated lists, and each is
                    ' appended to its base list in the matching field ending in O. A part of two
                    ' characters or fewer adds nothing. For example, a first part ";adopt;" is
                    ' trimmed to "adopt", so sAdopted becomes sAdoptedO & "adopt;".
                    un = (u.ToLower & "¤¤¤").Split("¤"c)
                    sAdopted = sAdoptedO & IIf(un(0).Length > 2, un(0).Trim(";"c) & ";", "").ToString.ToLower
                    sBirth = sBirthO & IIf(un(1).Length > 2, un(1).Trim(";"c) & ";", "").ToString.ToLower
                    sUncertain = sUncertainO & IIf(un(2).Length > 2, un(2).Trim(";"c) & ";", "").ToString.ToLower
                    sFoster = sFosterO & IIf(un(3).Length > 2, un(3).Trim(";"c) & ";", "").ToString.ToLower
                    Exit Sub
                Case "grpRufMeth"
                    sGed = u.PadRight(3, "0"c)
                    Exit Sub
                Case "txtRuf"
                    If boGedDef(11) Then
                        ' Up to five texts: un(0) serves method 1, un(1) and un(2) serve method 2,
                        ' and un(3) and un(4) serve method 3.
                        un = (u & ";;;;;").Split(";"c)
                        If "1" = sGed(0) Then
                            sTagDef(11, 0) = "2 " & un(0) : sTagDef(11, 1) = "" : bGedMeth(11) = 1
                        ElseIf "1" = sGed(1) Then
                            ' Method 2 stores its two texts without level prefixes. When both are
                            ' a single space, bGedMeth(11) is set to 0, but the spaces stay in
                            ' sTagDef.
                            sTagDef(11, 0) = un(1) : sTagDef(11, 1) = un(2) : bGedMeth(11) = 2
                            If " " = un(1) AndAlso " " = un(2) Then bGedMeth(11) = 0
                        Else
                            ' The fallback, method 3, builds a level-1 tag from the fourth text
                            ' and a TYPE line from the fifth.
                            sTagDef(11, 0) = "1 " & un(3) : sTagDef(11, 1) = "2 TYPE " & un(4)
                            sTagDef(11, 2) = un(4) : bGedMeth(11) = 3
                        End If
                    End If
                    Exit Sub
                Case "grpDsSpMeth"
                    sGed = u.PadRight(5, "0"c)
                    Exit Sub
                Case "txtDsSp"
                    If boGedDef(12) Then
                        un = (u & ";;;;;").Split(";"c)
                        If "1" = sGed(0) Then
                            sTagDef(12, 0) = "1 " & un(0) : sTagDef(12, 1) = "" : bGedMeth(12) = 1
                        ElseIf "1" = sGed(1) Then
                            sTagDef(12, 0) = "" : sTagDef(12, 1) = "2 PLAC" : sTagDef(12, 2) = un(1)
                            bGedMeth(12) = 2
                        ElseIf "1" = sGed(2) Then
                            sTagDef(12, 0) = "" : sTagDef(12, 1) = "2 TYPE " & un(2)
                            sTagDef(12, 2) = un(2) : bGedMeth(12) = 3
                        ElseIf "1" = sGed(3) Then
                            sTagDef(12, 0) = "" : sTagDef(12, 1) = "2 TYPE " & un(3)
                            sTagDef(12, 2) = un(3) : bGedMeth(12) = 4
                        Else
                            ' The fallback, method 5, takes its tag from the sixth text and its
                            ' TITL value from the fifth.
                            sTagDef(12, 0) = "1 " & un(5) : sTagDef(12, 1) = "2 TITL " & un(4)
                            bGedMeth(12) = 5
                        End If
                    End If
                    Exit Sub
                Case "grpSpGp"
                    ' Sixteen flags are kept in sGed for the txtSpGp keys that follow. Each of
                    ' those keys passes its value to TransSpGrp with group index 0 to 7.
                    sGed = u.PadRight(16, "0"c)
                    Exit Sub
                Case "txtSpGp1"
                    TransSpGrp(u, 0)
                    Exit Sub
                Case "txtSpGp2"
                    TransSpGrp(u, 1)
                    Exit Sub
                Case "txtSpGp3"
                    TransSpGrp(u, 2)
                    Exit Sub
                Case "txtSpGp4"
                    TransSpGrp(u, 3)
                    Exit Sub
                Case "txtSpGp5"
                    TransSpGrp(u, 4)
                    Exit Sub
                Case "txtSpGp6"
                    TransSpGrp(u, 5)
                    Exit Sub
                Case "txtSpGp7"
                    TransSpGrp(u, 6)
                    Exit Sub
                Case "txtSpGp8"
                    TransSpGrp(u, 7)
                    Exit Sub
                Case "grpStdDef"
                    ' Four flags fill boStdDef(0) to boStdDef(3), and missing positions count as
                    ' off.
                    u = u.PadRight(4, "0"c)
                    For i1 = 0 To 3
                        boStdDef(i1) = ("1" = u(i1))
                    Next i1
                    Exit Sub
                Case "StdIattr"
                    ' Each selection string is padded to the length held in bIattr, bIeven, bFeven
                    ' or bLeven, so unlisted trailing entries count as '0'.
                    sStdTagSel(0) = u.PadRight(bIattr, "0"c)
                    Exit Sub
                Case "StdIeven"
                    sStdTagSel(1) = u.PadRight(bIeven, "0"c)
                    Exit Sub
                Case "StdFeven"
                    sStdTagSel(2) = u.PadRight(bFeven, "0"c)
                    Exit Sub
                Case "StdLeven"
                    sStdTagSel(3) = u.PadRight(bLeven, "0"c)
                    Exit Sub
                Case "SkipTag"
                    ' Entries ending in '*' go to aTag_Skip, and their count goes to nTag_Skip.
                    ' All other entries go to aTagSkip, which is then sorted. Both lists are
                    ' cleared first, and an empty value splits into one empty entry and hits the
                    ' early exit.
                    un = u.Split(";"c) : i1 = un.Length : aTagSkip.Clear() : aTag_Skip.Clear()
                    If i1 <= 0 OrElse (1 = i1 AndAlso 0 >= un(0).Length) Then Exit Sub
                    For i2 = 0 To i1 - 1
                        If un(i2).EndsWith("*") Then
                            aTag_Skip.Add(un(i2))
                        Else
                            aTagSkip.Add(un(i2))
                        End If
                    Next
                    aTagSkip.Sort() : nTag_Skip = aTag_Skip.Count
                    Exit Sub
                Case "SkipEtype"
                    un = u.Split(";"c) : i1 = un.Length
                    ' Every entry is added and the list is sorted. An empty value leaves the list
                    ' cleared.
                    aEtypeSkip.Clear()
                    If i1 <= 0 OrElse (1 = i1 AndAlso 0 >= un(0).Length) Then Exit Sub
                    For i2 = 0 To i1 - 1
                        aEtypeSkip.Add(un(i2))
                    Next
                    aEtypeSkip.Sort()
                    Exit Sub
                Case "grpSkipSubTag"
                    ' The loop reads positions 0 to 68, so iSsT must be at least 69 when the value
                    ' is shorter. The flag is inverted: '1' sets boSsT False, and any other
                    ' character, including a padding '0', sets it True.
                    u = u.PadRight(iSsT, "0"c)
                    For i1 = 0 To 68
                        boSsT(i1) = ("1" <> u(i1))
                    Next i1
                    Exit Sub
                Case "Tag1AddIattr"
                    ' Each Tag1Add key passes its value, its own target string field and an index
                    ' from 0 to 5 to TransAdd1Tags.
                    TransAdd1Tags(u, sOutT1TgIa, 0)
                    Exit Sub
                Case "Tag1AddIeven"
                    TransAdd1Tags(u, sOutT1TgIe, 1)
                    Exit Sub
                Case "Tag1AddFam"
                    TransAdd1Tags(u, sOutT1TgF, 2)
                    Exit Sub
                Case "Tag1AddNote"
                    TransAdd1Tags(u, sOutT1TgN, 3)
                    Exit Sub
                Case "Tag1AddRepo"
                    TransAdd1Tags(u, sOutT1TgR, 4)
                    Exit Sub
                Case "Tag1AddSour"
                    TransAdd1Tags(u, sOutT1TgS, 5)
                    Exit Sub
                Case "Tag2AddStd"
                    ' Each Tag2Add key passes its value and an index from 0 to 5 to TransAdd2Tags.
                    TransAdd2Tags(u, 0)
                    Exit Sub
                Case "Tag2AddName"
                    TransAdd2Tags(u, 1)
                    Exit Sub
                Case "Tag2AddBCDB"
                    TransAdd2Tags(u, 2)
                    Exit Sub
                Case "Tag2AddMD"
                    TransAdd2Tags(u, 3)
                    Exit Sub
                Case "Tag2Add1Tg"
                    TransAdd2Tags(u, 4)
                    Exit Sub
                Case "Tag2AddSpec"
                    TransAdd2Tags(u, 5)
                    Exit Sub
                Case "grpOpt"
                    ' Two flag groups separated by '¤'. The first is padded to 10 characters, and
                    ' its positions 4 and 5 are converted to numbers, so they must be digits or
                    ' CInt and CByte throw. Position 3 is not read.
                    un = (u & "¤").Split("¤"c)
                    u = un(0).PadRight(10, "0"c)
                    sLz = CStr(IIf("1" = u(0), " ", ""))
                    boMultMarr = ("1" = u(1))
                    boMultName = ("1" = u(2))
                    iPlacKomma = CInt(u(4).ToString())
                    bTitl = CByte(u(5).ToString())
                    ' sBapm holds the "1 BAPM" tag line when the flag is set, and the literal
                    ' "CCCC" otherwise.
                    sBapm = CStr(IIf("1" = u(6), "1 BAPM", "CCCC"))
                    boSkipEmptyName = ("1" = u(7))
                    boEliEmpCont = ("1" = u(8))
                    boTrimPlacKomma = ("1" = u(9))
                    ' A second group shorter than four characters, including a missing one, is
                    ' replaced by "0100". Its first flag is off, so bMultBCDB ends as 0.
                    If un(1).Length < 4 Then un(1) = "0100"
                    u = un(1).PadRight(4, "0"c)
                    boMultBCDB = ("1" = u(0))
                    ' Position 2 takes priority over position 3, and 1 is the default. For
                    ' example, "1010" gives 2, "1001" gives 3 and "1000" gives 1, while any group
                    ' starting with '0' becomes 0 in the last step.
                    If "1" = u(2) Then
                        bMultBCDB = 2
                    ElseIf "1" = u(3) Then
                        bMultBCDB = 3
                    Else
                        bMultBCDB = 1
                    End If
                    bMultBCDB = CByte(IIf(boMultBCDB, bMultBCDB, 0))
                    Exit Sub
                Case "txtDiv1"
                    If boGedDef(6) Then
                        ' A single method: the whole value becomes a level-1 tag.
                        sTagDef(6, 0) = "1 " & u : sTagDef(6, 1) = "" : bGedMeth(6) = 1
                    End If
                    Exit Sub
                Case "grpNameMeth"
                    ' No text key follows this group. When boGedDef(13) is set, position 0 gives
                    ' method 1 and any other value gives method 2.
                    sGed = u.PadRight(2, "0"c)
                    If boGedDef(13) Then
                        If "1" = sGed(0) Then
                            bGedMeth(13) = 1
                        Else
                            bGedMeth(13) = 2
                        End If
                    End If
                    Exit Sub
                Case "grpHofNamMeth"
                    sGed = u.PadRight(5, "0"c)
                    Exit Sub
                Case "txtHofNam"
                    If boGedDef(14) Then
                        ' Same five-method layout as the txtBueOrt key, written to row 14.
                        un = (u & ";;;;").Split(";"c)
                        If "1" = sGed(0) Then
                            sTagDef(14, 0) = "1 " & un(0) : sTagDef(14, 1) = "" : bGedMeth(14) = 1
                        ElseIf "1" = sGed(1) Then
                            sTagDef(14, 0) = "1 " & un(1) : sTagDef(14, 1) = "2 PLAC" : bGedMeth(14) = 2
                        ElseIf "1" = sGed(2) Then
                            sTagDef(14, 0) = "" : sTagDef(14, 1) = "2 PLAC" : sTagDef(14, 2) = un(2)
                            bGedMeth(14) = 3
                        ElseIf "1" = sGed(3) Then
                            sTagDef(14, 0) = "" : sTagDef(14, 1) = "2 TYPE " & un(3)
                            sTagDef(14, 2) = un(3) : bGedMeth(14) = 4
                        Else
                            sTagDef(14, 0) = "" : sTagDef(14, 1) = "2 TYPE " & un(4) : sTagDef(14, 2) = un(4)
                            bGedMeth(14) = 5
                        End If
                    End If
                    Exit Sub
                Case Else
                    ' Any other key is reported in a warning box whose text Base.InsDat builds
                    ' from lMb(12) with the key inserted. Nothing is thrown, so the caller
                    ' continues with the next option.
                    MessageBox.Show(Base.InsDat(lMb(12), s, "", "", ""), Base.InsDat(lMs(41), "ogp", "", "", ""), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Select
        End If
    End Sub
End Class

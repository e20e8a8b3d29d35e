Option Explicit On

Imports System.IO
Imports System.ComponentModel

Partial Public Class GedSor
   Inherits System.Windows.Forms.Form

   ' Indi-Fam

   'Indi-Fam Chil

   'alg,Indi,Fam,Sour,Note,

   ' ..........................................................
   Private Sub SortRec()  ' Satzweise nach Sort-Array sortieren
      Dim iBuf As Integer
      Dim iBufQ As Integer
      Dim idx As Integer
      Dim iSrt As Integer

      Dim sTag1 As String = ""
      Dim sMerk1 As String = ""

      Dim sBuffS() As String = {""}
      FindDuplicates()  'Sort() eliminate duplicates
      If nS > 0 Then  ' Hauptstruktur für Sort

         ' sBuffS is a one-dimensional copy of the key column, so Array.IndexOf can find the first
         ' row carrying a given key; sSort(1, row) holds the original line position to emit for
         ' that row.
         ReDim sBuffS(nS)   'sorted key (with duplicates removed) of Sort() 
         For idx = 0 To nS
            sBuffS(idx) = sSort(0, idx)
         Next
      End If

      While iBuf < iBuff   ',#,w
         If iBuf > 0 Then
            With Base
               If nS > 0 AndAlso sBuff(iBuf).StartsWith("1") Then
                  .SplitTagMerkmal(sTag1, sMerk1, sBuff(iBuf), False)
                  If sTag1 = "1 EVEN" Then
                     iBufQ = iBuf
                     ' Scans the following lines whose first character is "2" or higher, looking
                     ' for the first 2 TYPE. That line turns the key into "E." plus its value, so
                     ' events of different types get separate keys. For example, 1 EVEN with 2
                     ' TYPE Graduation gives E.Graduation. Each buffered line must be non-empty,
                     ' since its first character is read.
                     Do While iBufQ < iBuff - 1 AndAlso "2" <= sBuff(iBufQ + 1)(0)
                        iBufQ += 1
                        .SplitTagMerkmal(sTag1, sMerk1, sBuff(iBufQ), True)
                        If sTag1 = "2 TYPE" Then
                           sTag1 = "E." & sMerk1
                           Exit Do
                        End If
                     Loop 'iBufQ
                     '-- binarysearch requires sorted array, but EVENT key may be in any order
                     idx = Array.IndexOf(sBuffS, sTag1)  'Index= -1 if not found

                     If idx >= 0 Then
                        ' Emits every row from the first match onward while the key stays the
                        ' same, stopping past nS. For example, if rows 3 and 4 both hold
                        ' E.Graduation, both original positions go to AusTag with True, so the
                        ' key's rows must be adjacent in sSort.
                        Do
                           iSrt = CInt(sSort(1, idx))  ' orig Satzpos
                           AusTag(iSrt, True)
                           idx += 1
                           If idx > nS Then Exit Do
                        Loop While sSort(0, idx) = sTag1
                     Else  ' nixfound
                        AusTag(iBuf, False)
                     End If
                  ElseIf sTag1 = "1 FACT" Then
                     iBufQ = iBuf
                     ' Same TYPE lookup as for EVEN, with the prefix "F." so fact keys never
                     ' collide with event keys.
                     Do While iBufQ < iBuff - 1 AndAlso "2" <= sBuff(iBufQ + 1)(0)
                        iBufQ += 1
                        .SplitTagMerkmal(sTag1, sMerk1, sBuff(iBufQ), True)
                        If sTag1 = "2 TYPE" Then
                           sTag1 = "F." & sMerk1
                           Exit Do
                        End If
                     Loop 'iBufQ
                     '-- binarysearch requires sorted array, but FACT key may be in any order
                     idx = Array.IndexOf(sBuffS, sTag1)  'Index= -1 if not found

                     If idx >= 0 Then
                        Do
                           iSrt = CInt(sSort(1, idx))  ' orig Satzpos
                           AusTag(iSrt, True)
                           idx += 1
                           If idx > nS Then Exit Do
                        Loop While sSort(0, idx) = sTag1
                     Else  ' nixfound
                        AusTag(iBuf, False)
                     End If
                  Else  ' no EVENT/FACT
                     '-- binarysearch requires sorted array, but OTHER key may be in any order
                     idx = Array.IndexOf(sBuffS, sTag1)  'Index= -1 if not found
                     If idx >= 0 Then
                        Do
                           iSrt = CInt(sSort(1, idx))  ' orig Satzpos
                           AusTag(iSrt, True)
                           idx += 1
                           If idx > nS Then Exit Do
                        Loop While sSort(0, idx) = sTag1
                     Else  ' nix gefunden mit 1 TAG
                        AusTag(iBuf, False)
                     End If
                  End If
               Else  ' nix Sortieren
                  If sBuff(iBuf) <> sRep Then AusTag(iBuf, False)
               End If
            End With

         Else  ' 0-Satz ausgeben
            oFiW.WriteLine(sBuff(iBuf))
         End If

         iBuf += 1
      End While 'iBuf
   End Sub   ' SortRec

   'Indi
   Private Sub GetIndiRec()
      Dim iL0 As Integer = 1
      Dim i, iPt As Integer
      Dim boSrt2 As Boolean
      Dim sTg1 As String

      For i = 0 To sOutI.Length - 1
         sOutI(i) = ""
      Next
      For i1 = 0 To 5
         sFixI(i1) = ""
      Next

      aOthI.Clear()
      oFiW.WriteLine(sBuff(0))  ' Indi- Notiz

      ' Only level-1 lines are dispatched. Each GetSubLvlTags call consumes that line plus its
      ' deeper lines and leaves iL0 on the next level-1 line or at iBuff. Stray lines are skipped
      ' one by one.
      While iL0 < iBuff
         If sBuff(iL0).StartsWith("1 ") Then  ' Tag 1. Stufe?
            sTg1 = Base.GetTag(sBuff(iL0))

            ' Repeated occurrences of a fixed or sort-bar tag are appended to the same slot, so
            ' they keep their input order.
            Select Case sTg1  '6 Special-Tags Outside (wg. Änderungssicherheit)
               Case "RESN"
                  GetSubLvlTags(sFixI(0), iL0)
               Case "NAME"  ' name
                  GetSubLvlTagsName(sFixI(1), iL0)
               Case "FAMC"
                  GetSubLvlTags(sFixI(2), iL0)
               Case "FAMS"
                  GetSubLvlTags(sFixI(3), iL0)
               Case "CREA"
                  GetSubLvlTags(sFixI(4), iL0)
               Case "CHAN"
                  GetSubLvlTags(sFixI(5), iL0)
               Case "ADDR"
                  If idxAddrI > -1 Then
                     GetSubLvlTags(sOutI(idxAddrI), iL0)
                  Else
                     GetSubLvlTags(aOthI, iL0)
                  End If
               ' Contact tags share the address slot when one is configured (idxAddrI > -1), so
               ' they are written together with ADDR. Otherwise each becomes its own "other"
               ' entry.
               Case "PHON", "EMAIL", "EMAI", "FAX", "WWW", "URL"
                  If idxAddrI > -1 Then
                     GetSubLvlTags(sOutI(idxAddrI), iL0)
                  Else
                     GetSubLvlTags(aOthI, iL0)
                  End If
               Case Else
                  ' Level-2 reordering is applied only when it is switched on and this tag is in
                  ' the list of tags chosen for it.
                  boSrt2 = (boSrtTag2I AndAlso -1 < aTag1_2Is.IndexOf(sTg1))
                  iPt = a1TagI.IndexOf(sTg1)
                  If iPt > -1 Then  ' Sort-Leiste vorhanden
                     GetSubLvlTags(sOutI(iPt), iL0, boSrt2)
                  Else  ' „Trash“ = other
                     GetSubLvlTags(aOthI, iL0, boSrt2)
                  End If
            End Select
         Else
            iL0 += 1
         End If
      End While

      ' Write order: RESN and NAME first, then the sort-bar slots in a1TagI order, then the
      ' alphabetically sorted "other" entries, and finally FAMC, FAMS, CREA and CHAN.
      PutSubLvlBuf(sFixI, 0, 1)
      PutSubLvlBuf(sOutI, 0, sOutI.Length - 1)
      If aOthI.Count > 0 Then PutSubLvlOth(aOthI)
      PutSubLvlBuf(sFixI, 2, 5)
   End Sub   ' GetIndiRec

   'Fam
   Private Sub GetFamRec()
      Dim iL0 As Integer = 1
      Dim i, iPt As Integer
      Dim boSrt2 As Boolean
      Dim sTg1 As String

      For i = 0 To sOutF.Length - 1
         sOutF(i) = ""
      Next
      For i1 = 0 To 5
         sFixF(i1) = ""
      Next

      aOthF.Clear()
      oFiW.WriteLine(sBuff(0))  ' Fam- Notiz

      While iL0 < iBuff
         If sBuff(iL0).StartsWith("1 ") Then  ' Tag 1. Stufe?
            sTg1 = Base.GetTag(sBuff(iL0))

            Select Case sTg1  ' 6 Special-Tags Outside (wg. Änderungssicherheit)
               Case "RESN"
                  GetSubLvlTags(sFixF(0), iL0)
               Case "HUSB"
                  GetSubLvlTags(sFixF(1), iL0)
               Case "WIFE"
                  GetSubLvlTags(sFixF(2), iL0)
               Case "CHIL"
                  GetSubLvlTags(sFixF(3), iL0)
               Case "CREA"
                  GetSubLvlTags(sFixF(4), iL0)
               Case "CHAN"
                  GetSubLvlTags(sFixF(5), iL0)
               Case "ADDR"
                  If idxAddrF > -1 Then
                     GetSubLvlTags(sOutF(idxAddrF), iL0)
                  Else
                     GetSubLvlTags(aOthF, iL0)
                  End If
               Case "PHON", "EMAIL", "EMAI", "FAX", "WWW", "URL"
                  If idxAddrF > -1 Then
                     GetSubLvlTags(sOutF(idxAddrF), iL0)
                  Else
                     GetSubLvlTags(aOthF, iL0)
                  End If

               Case Else
                  boSrt2 = (boSrtTag2F AndAlso -1 < aTag1_2Fs.IndexOf(sTg1))

                  iPt = a1TagF.IndexOf(sTg1)
                  If iPt > -1 Then  ' Sort-Leiste vorhanden
                     GetSubLvlTags(sOutF(iPt), iL0, boSrt2)
                  Else  ' „Trash“ = other
                     GetSubLvlTags(aOthF, iL0, boSrt2)
                  End If
            End Select
         Else
            iL0 += 1
         End If
      End While

      ' Write order: RESN, HUSB, WIFE, CHIL and CREA first, then the sort-bar slots, then the
      ' sorted "other" entries, and CHAN last.
      PutSubLvlBuf(sFixF, 0, 4)
      PutSubLvlBuf(sOutF, 0, sOutF.Length - 1)
      If aOthF.Count > 0 Then PutSubLvlOth(aOthF)
      PutSubLvlBuf(sFixF, 5, 5)
   End Sub   ' GetFamRec

   'sour
   Private Sub GetSourRec()
      Dim iL0 As Integer = 1
      Dim i, iPt As Integer
      Dim sTg1 As String

      For i = 0 To sOutS.Length - 1
         sOutS(i) = ""
      Next
      aOthS.Clear()
      oFiW.WriteLine(sBuff(0))  ' Sour- Notiz

      While iL0 < iBuff
         If sBuff(iL0).StartsWith("1 ") Then  ' Tag 1. Stufe?
            sTg1 = Base.GetTag(sBuff(iL0))
            ' Sources have no fixed slots and no level-2 reordering. A tag's position in
            ' aFixSourTag1 is its slot index.
            iPt = aFixSourTag1.IndexOf(sTg1)
            If iPt > -1 Then  ' Sort-Leiste vorhanden
               GetSubLvlTags(sOutS(iPt), iL0)
            Else  ' „Trash“ = other
               GetSubLvlTags(aOthS, iL0)
            End If
         Else
            iL0 += 1
         End If
      End While

      PutSubLvlBuf(sOutS, 0, sOutS.Length - 1)
      If aOthS.Count > 0 Then PutSubLvlOth(aOthS)
   End Sub   ' GetSourRec

   'place
   Private Sub GetLocRec()
      Dim iL0 As Integer = 1
      Dim i, iPt As Integer
      Dim sTg1 As String

      For i = 0 To sOutL.Length - 1
         sOutL(i) = ""
      Next
      aOthL.Clear()
      oFiW.WriteLine(sBuff(0))  ' Loc- Notiz

      While iL0 < iBuff
         If sBuff(iL0).StartsWith("1 ") Then  ' Tag 1. Stufe?
            sTg1 = Base.GetTag(sBuff(iL0))
            ' Places work as sources do, with aFixLocTag1 giving the slot order.
            iPt = aFixLocTag1.IndexOf(sTg1)
            If iPt > -1 Then  ' Sort-Leiste vorhanden
               GetSubLvlTags(sOutL(iPt), iL0)
            Else  ' „Trash“ = other
               GetSubLvlTags(aOthL, iL0)
            End If
         Else
            iL0 += 1
         End If
      End While

      PutSubLvlBuf(sOutL, 0, sOutL.Length - 1)
      If aOthL.Count > 0 Then PutSubLvlOth(aOthL)
   End Sub   ' GetLocRec

   ''' <summary>
   ''' Called with iB on the level-1 line. It appends every following line whose first character is
   ''' "2" or higher, and leaves iB on the first line that is not one of them.
   ''' </summary>
   Private Sub AddSubLvlTags(ByRef sTag As String, ByRef iB As Integer)
      iB += 1
      While iB < iBuff AndAlso "2" <= sBuff(iB)(0)
         sTag &= "¤" & sBuff(iB)
         iB += 1
      End While
   End Sub   ' AddSubLvlTags

   ''' <summary>
   ''' Appends the NAME line, then regroups its level-2 lines in the order TYPE, GIVN, SURN, NICK,
   ''' NPFX, SPFX, NSFX, then any others. For example, 2 SURN Doe followed by 2 GIVN John comes out
   ''' with GIVN before SURN.
   ''' </summary>
   Private Sub GetSubLvlTagsName(ByRef sTag As String, ByRef iB As Integer)
      Dim s As String
      Dim aBuf(7) As String
      Dim j, ic As Integer

      sTag &= IIf(sTag.Length > 0, "¤", "") & sBuff(iB)
      iB += 1
      While iB < iBuff AndAlso "2" <= sBuff(iB)(0)
         s = Base.GetTag(sBuff(iB))
         Select Case s
            Case "TYPE" : ic = 0
            Case "GIVN" : ic = 1
            Case "SURN" : ic = 2
            Case "NICK" : ic = 3
            Case "NPFX" : ic = 4
            Case "SPFX" : ic = 5
            Case "NSFX" : ic = 6
            Case Else : ic = 7
         End Select
         ' Each level-2 line carries its own level-3-and-deeper lines along. AddSubLvlTagsName
         ' moves iB past them, so the loop needs no extra increment. aBuf entries start as
         ' Nothing, which concatenates as empty.
         aBuf(ic) &= "¤" & sBuff(iB) & AddSubLvlTagsName("", iB)
      End While
      For j = 0 To 7
         sTag &= aBuf(j)
      Next j
   End Sub  ' GetSubLvlTagsName

   ''' <summary>
   ''' Starts at the line after the level-2 line and collects lines whose first character is "3" or
   ''' higher. It returns with iB on the next level-2 or level-1 line.
   ''' </summary>
   Private Function AddSubLvlTagsName(sTag As String, ByRef iB As Integer) As String
      iB += 1
      While iB < iBuff AndAlso "3" <= sBuff(iB)(0)
         sTag &= "¤" & sBuff(iB)
         iB += 1
      End While
      Return sTag
   End Function  ' AddSubLvlTagsName

   Private Sub GetSubLvlTags(ByRef sTag As String, ByRef iB As Integer)
      ' The separator is added only when the slot already holds an earlier occurrence, so the
      ' joined string never starts with ¤ and splitting it yields no empty first line.
      sTag &= IIf(sTag.Length > 0, "¤", "") & sBuff(iB)
      AddSubLvlTags(sTag, iB)
   End Sub   ' GetSubLvlTags

   ''' <summary>
   ''' Each occurrence becomes its own list entry, so the later alphabetic sort can move it
   ''' independently.
   ''' </summary>
   Private Sub GetSubLvlTags(ByRef aOth As ArrayList, ByRef iB As Integer)
      Dim sTag As String
      sTag = sBuff(iB)
      AddSubLvlTags(sTag, iB)
      aOth.Add(sTag)
   End Sub   ' GetSubLvlTags

   Private Sub GetSubLvlTags(ByRef sTag As String, ByRef iB As Integer,
                             bo1_2 As Boolean)
      sTag &= IIf(sTag.Length > 0, "¤", "") & sBuff(iB)

      AddSubLvlTags(sTag, iB)
      ' Reordering runs after all sub-lines are collected and touches only the last level-1 entry
      ' in the slot.
      If bo1_2 Then SortLevel2Tag(sTag)
   End Sub   ' GetSubLvlTags

   Private Sub GetSubLvlTags(ByRef aOth As ArrayList, ByRef iB As Integer,
                             bo1_2 As Boolean)
      Dim sTag As String
      sTag = sBuff(iB)
      AddSubLvlTags(sTag, iB)
      If bo1_2 Then SortLevel2Tag(sTag)
      aOth.Add(sTag)
   End Sub   ' GetSubLvlTags

   ''' <summary>
   ''' Splits off the last level-1 entry at its last "¤1". Everything before that point, including
   ''' the ¤, is kept as it is. When the string holds only one entry, there is no "¤1" and the whole
   ''' string is reordered. Known level-2 tags are placed by aFixTag2 order, CONC/CONT stay on the
   ''' level-1 line, and remaining tags follow, grouped per tag and sorted by tag name.
   ''' </summary>
   Private Sub SortLevel2Tag(ByRef sTag1 As String)
      Dim i, iT, iL As Integer
      Dim sTg1 As String
      Dim sPref, sSuff As String
      Dim a2() As String
      Dim iLast As Integer

      iL = sTag1.LastIndexOf("¤1")  ' last entry of LvL 1 
      If iL > -1 Then
         sPref = sTag1.Substring(iL + 1)  ' Start with Level 2
         sSuff = sTag1.Substring(0, iL + 1)
      Else  ' never, bcs. GetSubLvl did not add EOL
         sPref = sTag1
         sSuff = ""
      End If
      ' µ marks each boundary before a level-2 line. a2(0) is then the level-1 line, and each
      ' later element is one level-2 line with its deeper lines still ¤-joined.
      a2 = sPref.Replace("¤2 ", "µ2 ").Split("µ"c)  'temporary end-of-Lvl-(2)marker
      iLast = a2.Length - 1  ' last Level 2 entry
      ' With fewer than two level-2 entries there is nothing to reorder, and the string is left
      ' unchanged.
      If iLast > 1 Then  'Level 2 tags!
         For i = 0 To iLvl2Cnt
            sFix2(i) = ""
         Next i
         aOth2.Clear()
         aOth2Tag.Clear()

         sFix2(0) = a2(0)  ' Type vor 1. Sub-Tag

         For i = 1 To iLast  ' ohne Typ
            If a2(i).StartsWith("2 ") Then
               sTg1 = Base.GetTag(a2(i))  ' GetTag tested "2", query not nec. "CONT" blieb übrig???? FACT->TYPE->CONT
               iT = sTg1.IndexOf("¤")
               If iT > -1 Then  ' trim "ASSO@..."
                  sTg1 = sTg1.Substring(0, iT)
               End If

               ' The +1 reserves slot 0 for the level-1 line. A tag missing from aFixTag2 gives 0
               ' and falls through to the checks below.
               iT = 1 + aFixTag2.IndexOf(sTg1)

               If iT > 0 Then
                  sFix2(iT) &= "¤" & a2(i)
               ElseIf sTg1 = "CONC" OrElse sTg1 = "CONT" Then
                  sFix2(0) &= "¤" & a2(i)
               Else
                  ' aOth2Tag runs parallel to aOth2. Repeated unknown tags join their first group
                  ' in input order, and the group order is decided later by tag name.
                  iT = aOth2Tag.IndexOf(sTg1)
                  If iT > -1 Then
                     aOth2(iT) &= "¤" & a2(i)
                  Else
                     aOth2Tag.Add(sTg1)
                     aOth2.Add("¤" & a2(i))
                  End If
               End If
            End If
         Next i

         sTag1 = sSuff  'Level1 + ...
         For i = 0 To iLvl2Cnt
            If sFix2(i).Length > 0 Then sTag1 &= sFix2(i)
         Next i

         If aOth2.Count > 0 Then
            If aOth2.Count > 1 Then  ' sort tags again
               Dim aSrt As New ArrayList

               aSrt = DirectCast(aOth2Tag.Clone, ArrayList)
               aSrt.Sort()  ' alphabetic (no ¤2 in front of Tags
               ' Underscore tags are moved behind the others. For example, the sorted list _UID,
               ' NOTE, SOUR becomes NOTE, SOUR, _UID. When the last sorted tag already starts with
               ' "_", no rotation happens, which also keeps the loop from spinning when every tag
               ' starts with "_".
               If aSrt(aOth2.Count - 1).ToString(0) <> "_" Then  '_ notes last
                  Do While aSrt(0).ToString(0) = "_"  '-- #, RELA before _
                     aSrt.Add(aSrt(0))
                     aSrt.RemoveAt(0)
                  Loop
               End If

               For i = 0 To aOth2.Count - 1
                  iT = aOth2Tag.IndexOf(aSrt(i))
                  sTag1 &= aOth2(iT)
               Next i
            Else  ' just one 2 zu 1
               sTag1 &= aOth2(0)
            End If
         End If
      End If
   End Sub   ' SortLevel2Tag (in top Level tag, delimiter ¤)

   ''' <summary>
   ''' Writes slots vo to bi inclusive, one output line per ¤-separated part, and skips empty slots.
   ''' </summary>
   Private Sub PutSubLvlBuf(sArr() As String, vo As Integer, bi As Integer)
      Dim iB, iC As Integer
      Dim a2() As String

      For iB = vo To bi
         If sArr(iB).Length > 0 Then
            a2 = sArr(iB).Split("¤"c)
            For iC = 0 To a2.GetUpperBound(0)
               oFiW.WriteLine(a2(iC))
            Next
         End If
      Next
   End Sub

   Private Sub PutSubLvlOth(aOth As ArrayList)
      Dim iB, iC As Integer
      Dim a2() As String

      ' The default ArrayList sort compares the whole joined string, so entries are ordered mainly
      ' by their level-1 line text.
      aOth.Sort()  ' proper order before write
      For iB = 0 To aOth.Count - 1
         If aOth(iB).ToString.Length > 0 Then
            a2 = aOth(iB).Split("¤")
            For iC = 0 To a2.GetUpperBound(0)
               oFiW.WriteLine(a2(iC))
            Next
         End If
      Next
   End Sub

   Private Sub GetFamFamsData()
      Dim iB As Integer
      Dim sTag, sMerk As String

      sTag = "" : sMerk = ""
      ' The loop relies on GetDateBCM changing sSrtXdat away from sDat0 once it finds a date. The
      ' first MARR that yields one ends the scan, and a family without one keeps sDat0.
      If iBuff > 0 Then  ' if Fam rec is empty skip 
         sSrtXdat = sDat0
         iB = 1
         While iB < iBuff
            Base.SplitTagMerkmal(sTag, sMerk, sBuff(iB), False)

            If sTag = "1 MARR" Then
               GetDateBCM(4, 2, iB)  ' Date no PhrAdd
               If sSrtXdat <> sDat0 Then
                  Exit While
               End If
            End If
            iB += 1
         End While
         ' The id and date lists are filled in step, so equal indices describe the same record.
         aSrtFid.Add(Base.GetIdNo0(sBuff(0)))
         aSrtFdat.Add(sSrtXdat)
      End If
   End Sub   ' Format Date-Struct for sort for Fam rec if empty dft  '.2

   Private Sub GetIndiChilData()
      Dim iB As Integer
      Dim sTag, sMerk, sDat0Bp0, sDat0Bp1 As String

      sTag = "" : sMerk = ""
      sDat0Bp0 = CStr(sDat0) : sDat0Bp1 = sDat0Bp0  'default no Bp0
      If iBuff > 0 Then  ' if Indi rec ist leer skip 
         sSrtXdat = sDat0
         iB = 1
         While iB < iBuff
            Base.SplitTagMerkmal(sTag, sMerk, sBuff(iB), False)

            If sTag = "1 BIRT" Then
               GetDateBCM(0, 2, iB)
               If sSrtXdat <> sDat0 Then  'bcm found
                  Exit While
               End If
            ElseIf sTag = "1 CHR" Then
               ' A christening date is kept apart as a fallback, and sSrtXdat is reset so that it
               ' does not end the search as if a birth date had been found. Each CHR processed
               ' overwrites the fallback.
               If chkChr.Checked Then  ' try Bp1
                  GetDateBCM(1, 2, iB)
                  sDat0Bp1 = CStr(sSrtXdat)
                  sSrtXdat = sDat0 'reset bcm inidcator
               End If
            End If
            iB += 1
         End While
         ' If no birth date was found and christenings are enabled, the stored christening date is
         ' used. That value is still sDat0 when no CHR gave a date.
         If chkChr.Checked AndAlso sSrtXdat = sDat0 Then sSrtXdat = sDat0Bp1
         aSrtIid.Add(Base.GetIdNo0(sBuff(0)))
         aSrtIdat.Add(sSrtXdat)
      End If
   End Sub   ' Format Date-Struct for sort for Indi rec if empty dft

End Class

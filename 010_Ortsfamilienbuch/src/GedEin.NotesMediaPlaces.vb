' Parses the sub-levels of GEDCOM NOTE, OBJE and PLAC structures from the line buffer sBuff into
' output text and media entries. Each reader starts at the index iB, consumes every following line
' whose level character is at least cLvl, and dispatches on the "level tag" key from
' SplitTagMerkmal. Unrecognised keys go to SkipLogFile, and iB is left on the last line taken.
' Callers pass the child level, built as the character after the parent's. Fields carry state
' between calls: GetSubLvlObjeLink fills iCrop and sCropTit before GetSubLvlO_LS reads them,
' GetSubLvlPlac assembles a place in sOutL, and object pointers not found in aObjeId are queued in
' sMedBuf.
Option Explicit On


Imports System.IO


Partial Public Class GedEin


  ''' <summary>
  ''' Crop box as TOP, LEFT, WIDTH and HEIGHT in indices 0 to 3. GetSubLvlObjeLink resets it to four
  ''' zeros before each link, and GetSubLvlCrop relies on that because it writes into this array.
  ''' </summary>
  Private iCrop() As Integer
  ''' <summary>
  ''' TITL read under the latest OBJE link; when non-empty, GetSubLvlO_LS uses it instead of
  ''' building a title.
  ''' </summary>
  Private sCropTit As String

  ''' <summary>
  ''' EXID of the place being read; GetSubLvlPlac saves the caller's value and restores it on exit.
  ''' </summary>
  Private sExid As String

  ''' <summary>
  ''' Running list of referenced xrefs, each prefixed with "¤", fed by note pointers of record types
  ''' other than 9 and by object pointers in GetSubLvlO_LS.
  ''' </summary>
  Private sRecNSRLO As String
  Private boPhN As Boolean

  ''' <summary>
  ''' Flags by record type: [n,0] is set when a note pointer for type n is written between sPhN
  ''' markers, and [4,4] when the _LOC text contains sPhL.
  ''' </summary>
  Private boTransRec(,) As Boolean
  ''' <summary>
  ''' Place parts for GetSubLvlPlac: slot 9 holds _LOC text, and slots 0 to 8 otherwise form the
  ''' address.
  ''' </summary>
  Private sOutL() As String

  ''' <summary>
  ''' Read by GetSubLvlObje to default an empty title to the file name; in this code it is set only
  ''' in GetSubLvlO_LS.
  ''' </summary>
  Private boFot As Boolean
  Private boInet As Boolean

  ''' <summary>
  ''' Entries used in sMedBuf, which is also the next free column.
  ''' </summary>
  Private iRecMedBuf As Integer
  ''' <summary>
  ''' Deferred object links: row 0 holds the owner count iAnz as text, row 1 the object xref. Only
  ''' the last dimension grows, as ReDim Preserve requires.
  ''' </summary>
  Private sMedBuf(,) As String

  Private iMaxMedBuf As Integer

'#####################################################################################################################
Private Sub GetSubLvlNote(ByVal cLvl As Char, _
                          ByVal sLvl As String, _
                          ByVal att As String, _
                      ByRef iB As Integer, _
                            ByVal sT As String, _
                      ByRef dat As String, _
                Optional ByVal iRecTyp As Integer = 9, _
                Optional ByVal nam As String = "", _
                Optional ByVal nam2 As String = "")


  Dim sSub As Char = Chr(1 + Asc(cLvl))

  Dim src0 As String = ""
  Dim inf0 As String = ""
  Dim info As String = ""


  ' A value starting with @ is a note pointer. Record type 9 resolves it now through
  ' GetNRSLarrDat; any other type writes the xref between sPhN markers and records it in sRecNSRLO
  ' and boTransRec.
  If att.StartsWith("@") Then
    If iRecTyp = 9 Then
      dat &= (GetNRSLarrDat(att, "N", sT & nam & sSc(0, 14)))
      GetRecordIds(att)
    Else
      sRecNSRLO &= "¤" & att
      dat &= nam & sSc(0, 14) & sPhN & att & sPhN
      boPhN = True
      boTransRec(iRecTyp, 0) = True
    End If

    While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1).Chars(0)

      iB += 1
      SplitTagMerkmal(src0, inf0, sBuff(iB))

      Select Case src0
        Case cLvl & " SOUR" '------------------------------------------------------------
          info = ""
          GetSubLvlSour(sSub, src0, inf0, iB, ", ", info, iRecTyp, CStr(IIf(iRecTyp = 9, "", ", ") & sNam(29)), sNamSo(4))

          If boSsT(20) Then
            ' Replacing ", ," with "," collapses an empty part, so "x, , y" becomes "x, y".
            dat &= info.Replace(", ,", ",")
          End If


        Case Else
          SkipLogFile(src0, iB, sLvl, "")

      End Select

    End While

    ' The test looks at all of dat, so text that was already in dat before this call also adds the
    ' closing sSc(1,14) and nam2.
    If dat.Length > 0 Then
      dat &= sSc(1, 14) & nam2
    End If

  Else
    ' With boResnNote set, a note whose text starts with ~ is dropped. Its buffer position nBuff +
    ' iB and xRef are logged, and its sub-lines are skipped.
    If boResnNote AndAlso att.StartsWith("~") Then
      a1ResnEliLst.Add(CStr(nBuff + iB) & ": " & xRef)
      iResnEliN += 1
      SkipSubLvl(cLvl, iB)
      Exit Sub

    End If
    ' With boDelResnNote set instead, the note is kept and only the ~ is removed.
    If boDelResnNote AndAlso att <> "" AndAlso att.StartsWith("~") Then
      att = att.Substring(1)
    End If

    Dim info1 As String = att

    ' Escaped &lt; and &gt; become angle brackets again; CONT lines get the same treatment below.
    If boNtxtRestZei AndAlso info1.Length > 0 Then
      info1 = info1.Replace("&lt;", "<").Replace("&gt;", ">")
    End If


    While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1).Chars(0)

      iB += 1
      SplitTagMerkmal(src0, inf0, sBuff(iB))

      Select Case src0
        Case cLvl & " CONT"
          If boNtxtRestZei AndAlso inf0.Length > 0 Then
            inf0 = inf0.Replace("&lt;", "<").Replace("&gt;", ">")
          End If

          ' CONT joining with separator sT: an empty line adds sT only when sT is "<br>". Text
          ' ending in "." continues after a space unless sT is "<br>"; otherwise sT goes between.
          ' With sT ", ", "Born here." plus "Moved" gives "Born here. Moved", and "a" plus "b"
          ' gives "a, b".
          If inf0.Length = 0 Then
            If sT = "<br>" Then
              info1 &= sT
            End If

          ElseIf info1.EndsWith(".") AndAlso sT <> "<br>" Then
            info1 &= " " & inf0

          Else
            info1 &= sT & inf0
          End If


        Case cLvl & " SOUR" '------------------------------------------------------------
          info = ""
          GetSubLvlSour(sSub, src0, inf0, iB, ", ", info, iRecTyp, sNam(29), sNamSo(4))

          If boSsT(20) Then
            ' The source joins with ", " unless the note is still empty or the source text already
            ' begins with a comma.
            info1 &= IIf(info1.Length > 0 AndAlso Not info.StartsWith(","), ", ", "") & info.Replace(", ,", ",")
          End If


        Case cLvl & " LANG", cLvl & " TRAN", cLvl & " MIME" '----------------------------
          ' LANG, TRAN and MIME are reported as not analysed, and their subtree one level below
          ' the tag is skipped.
          AddNoAnalGedErr(sLvl & "." & src0)
          SkipSubLvl(Chr(1 + Asc(src0.Chars(0))), iB)


        Case Else
          SkipLogFile(src0, iB, sLvl, "")

      End Select

    End While

    info1 &= GetConcCont(cLvl, sLvl, iB, sT)

    ' A leading sCrErs marker of length lCrErs is cut off; text without it is kept whole.
    info1 = info1.Substring(CInt(IIf(info1.StartsWith(sCrErs), lCrErs, 0)))

    If info1.Length > 0 Then
      ' sT is left out when nam already starts with it, so the separator is not doubled.
      dat &= IIf(nam.StartsWith(sT), "", sT) & nam & sSc(0, 14) & _
             info1 & sSc(1, 14) & nam2

    End If

  End If

End Sub

'#####################################################################################################################
Private Sub GetSubLvlObje(ByVal cLvl As Char, ByVal sLvl As String, ByRef iB As Integer, ByRef medi As String, ByVal typ As Char)

  Dim sSub As Char = Chr(1 + Asc(cLvl))

  Dim src0 As String = ""
  Dim inf0 As String = ""

  Dim fil As String = ""
  Dim ffi As String = ""
  Dim objTitle As String = ""

  Dim oti0 As String = ""
  Dim info As String = ""

  ' Buffer index of the FILE line, handed to GetObjeFiNa.
  Dim [iF] As Integer
  Dim boPrim As Boolean = False

  Dim objType As String = ""

  While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1).Chars(0)

    iB += 1
    SplitTagMerkmal(src0, inf0, sBuff(iB))

    Select Case src0
      ' FILE and TITL are only taken when boMedAus is set; without a file, nothing is emitted
      ' after the loop.
      Case cLvl & " FILE"
        If boMedAus Then
          ffi = inf0
          fil = inf0
          [iF] = iB
        End If


      ' TITL and FORM are accepted directly under OBJE and one level deeper, under FILE.
      Case cLvl & " TITL", sSub & " TITL"
        If boMedAus Then
          objTitle = inf0
        End If


      Case cLvl & " NOTE", cLvl & " SNOTE"
        info = ""
        ' Note record type follows the owner: 3 for S, 4 for L, 9 otherwise.
        GetSubLvlNote(sSub, src0, inf0, iB, ", ", info, CInt(IIf(typ = "S", 3, IIf(typ = "L", 4, 9))), sObTgNam(2))
        If boSsT(33) Then
          oti0 &= info.Replace(", ,", ",")
        End If


      Case cLvl & " _PRIM"
        ' Only a one-character value counts. Once Y has been seen, later _PRIM lines cannot clear
        ' it, while an N still allows a later Y.
        If inf0.Length = 1 AndAlso Not boPrim Then
          boPrim = ("Y" = inf0)
        End If


      Case cLvl & " FORM", sSub & " FORM"
        objType = inf0


      Case Else
        SkipLogFile(src0, iB, sLvl, "")

    End Select

  End While

  ' fil is re-tested after each step, so processing stops as soon as a step leaves it empty.
  If fil.Length <> 0 Then
    objType = CheckObjeType(fil, objType)

    GetMediaTyp(fil, True, objType = "URL")
    If fil.Length <> 0 Then

      GetObjeFiNa(fil, [iF], sLvl)
      If fil.Length <> 0 Then

        ' boFot holds whatever GetSubLvlO_LS last set. The default title is the FILE value without
        ' folder and extension, so "img/ahn.jpg" gives "ahn".
        If boFotFiNam AndAlso boFot AndAlso objTitle.Length = 0 Then
          objTitle = System.IO.Path.GetFileNameWithoutExtension(ffi)
        End If


        '------------------------------------------------------------------
        If "IF".IndexOf(typ) > -1 AndAlso sLvl.Chars(0) > "1" Then
          CheckMedLinkTyp(typ)
        End If

        Select Case typ
          Case "I"c '  Individuum
            ' Individual and family counters are passed plus one, while S and L pass iAnzSr and
            ' iAnzLr as they are.
            TransObje2MedX(cLvl, boPrim, iRecId + 1, fil, objTitle, oti0, objType, "")


          Case "F"c '  Familie
            TransObje2MedX(cLvl, boPrim, iRecFd + 1, fil, objTitle, oti0, objType, "")


          Case "S"c '  Quelle
            TransObjeIFSL("S"c, iAnzSr, fil, objTitle, oti0, objType, "", 9)


          Case "L"c '  Vermerk
            TransObjeIFSL("L"c, iAnzLr, fil, objTitle, oti0, objType, "", 9)


          Case "X"c '  _Medien   --> MedienListe2

            ' Links accumulate in medi comma-separated, or each on a new line ("verlinkte Medien" in neuer Zeile).
            medi &= (If(DfOpt.chkNewLineMed.Checked, "<br>", If(medi.Length > 0, ", ", "")) & AusO.BuildObjeLink(fil, objTitle, oti0, objType, boInet))
            TransObjeImb(fil)
        End Select

      End If
    End If
  End If

End Sub

'#####################################################################################################################
Private Sub GetSubLvlObjeLink(ByVal cLvl As Char, ByVal sLvl As String, ByRef iB As Integer, ByRef boPrim As Boolean, ByVal typ As Char)

  Dim sSub As Char = Chr(1 + Asc(cLvl))

  Dim src0 As String = ""
  Dim inf0 As String = ""

  Dim scl As String = IIf("IF".IndexOf(typ) = -1, "X", cLvl)

  boPrim = False

  ' The crop box and title are cleared before reading, so nothing carries over from a previous
  ' link.
  ReDim iCrop(3)
  sCropTit = ""

  While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1).Chars(0)

    iB += 1
    SplitTagMerkmal(src0, inf0, sBuff(iB))

    Select Case src0
      Case scl & " _PRIM"
        If inf0.Length = 1 AndAlso Not boPrim Then
          boPrim = ("Y" = inf0)
        End If

      Case cLvl & " CROP"
        iCrop = GetSubLvlCrop(sSub, sLvl, iB)


      Case cLvl & " TITL"
        sCropTit = inf0


      Case Else
        SkipLogFile(src0, iB, sLvl, "")

    End Select

  End While

End Sub

'#####################################################################################################################
Private Function GetSubLvlCrop(ByVal cLvl As Char, _
                        ByVal sLvl As String, _
                    ByRef iB As Integer) As Integer()
  Dim src0 As String = ""
  Dim inf0 As String = ""

  Dim ip As Integer = 0

  Try

    ' Each of TOP, LEFT, WIDTH and HEIGHT is converted with CInt and counted in ip.
    While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1).Chars(0)

      iB += 1
      SplitTagMerkmal(src0, inf0, sBuff(iB))

      Select Case src0
        Case cLvl & " TOP"
          iCrop(0) = CInt(inf0)
          ip += 1

        Case cLvl & " LEFT"
          iCrop(1) = CInt(inf0)
          ip += 1

        Case cLvl & " WIDTH"
          iCrop(2) = CInt(inf0)
          ip += 1

        Case cLvl & " HEIGHT"
          iCrop(3) = CInt(inf0)
          ip += 1

        Case Else
          SkipLogFile(src0, iB, sLvl, "")

      End Select

    End While

  Catch ex As Exception
    ' A value CInt cannot convert, such as "abc", ends reading and returns a fresh zero box, with
    ' iB left on the failing line.
    Return New Integer() {0, 0, 0, 0}

  End Try

  ' Four recognised tags in any order keep their values; any other count gives 0,0,0,0, so TOP and
  ' LEFT alone are discarded.
  If ip <> 4 Then
    ReDim iCrop(3)
  End If

  Return iCrop

End Function

'#####################################################################################################################
Private Sub GetSubLvlO_IF(ByVal cLvl As Char, _
                          ByVal s1 As String, _
                          ByVal s2 As String, _
                    ByRef iB As Integer, _
                    ByRef medi As String, _
                          ByVal cTyp As Char)

  Dim sSub As Char = Chr(1 + Asc(cLvl))

  Dim boPrim As Boolean = False

  ' Only an OBJE tag at level cLvl is handled; anything else leaves iB untouched.
  If s1 = cLvl & " OBJE" Then

    If s2.StartsWith("@") Then
      GetSubLvlObjeLink(sSub, s1, iB, boPrim, "I"c)

      ' An id not found in aObjeId writes nothing but is still passed to GetRecordIds.
      Dim iObj As Integer = aObjeId.IndexOf(s2)
      If iObj > -1 Then
        GetObjeRecDatFIX(cLvl, cTyp, iObj, medi, boPrim)
      End If

      GetRecordIds(s2)

    Else
      GetSubLvlObje(Chr(1 + Asc(cLvl)), s1, iB, medi, cTyp)

    End If

  End If
End Sub

'#####################################################################################################################
Private Sub GetSubLvlO_LS(ByVal cLvl As Char, _
                          ByVal s1 As String, _
                          ByVal s2 As String, _
                    ByRef iB As Integer, _
                          ByVal cTyp As Char, _
                          ByVal iAnz As Integer)

  Dim sSub As Char = Chr(1 + Asc(cLvl))
  ' The lookup runs before the tag test, and iObj is used only for pointers.
  Dim iObj As Integer = aObjeId.IndexOf(s2)

  If s1 = cLvl & " OBJE" Then

    If s2.StartsWith("@") Then

      ' The primary flag is discarded here; only iCrop and sCropTit from the link are used.
      GetSubLvlObjeLink(sSub, s1, iB, False, "S"c)

      sRecNSRLO &= "¤" & s2

      If boMedAus Then
        If iObj > -1 Then
          boFot = IsObjeFoto(sObr(2, iObj), sObr(3, iObj) = "URL")
          Dim fn As String = BuildObjeCropFiNa(sObr(2, iObj))
          Dim tt As String

          ' A TITL under the link overrides the title built from sObr(1).
          If sCropTit = "" Then
            tt = BuildObjeCropTit(sObr(1, iObj), fn, sObr(2, iObj))
          Else
            tt = sCropTit
          End If

          TransObjeIFSL(cTyp, iAnz, fn, tt, sObr(0, iObj), sObr(3, iObj), sObr(5, iObj), 9)

        Else

          ' An unknown object is queued with its owner count. Capacity grows by 20 once the next
          ' index passes the last column, so iMaxMedBuf 19 with iRecMedBuf 20 grows to 39.
          If iRecMedBuf > iMaxMedBuf Then
            iMaxMedBuf += 20
            ReDim Preserve sMedBuf(1, iMaxMedBuf)
          End If
          sMedBuf(0, iRecMedBuf) = CStr(iAnz)
          sMedBuf(1, iRecMedBuf) = s2
          iRecMedBuf += 1

        End If
      End If

    Else
      GetSubLvlObje(sSub, s1, iB, "", cTyp)

    End If
  End If
End Sub

'#####################################################################################################################
Private Sub GetSubLvlPlac(ByVal cLvl As Char, _
                          ByVal sLvl As String, _
                      ByRef iB As Integer, _
                      ByRef dat As String, _
                Optional ByVal iRecTyp As Integer = 9)

  Dim sSub As Char = Chr(1 + Asc(cLvl))

  Dim src0 As String = ""
  Dim inf0 As String = ""

  Dim info As String
  Dim boLo As Boolean = False
  ' The caller's EXID is saved and restored after the loop, so only this place's EXID is printed
  ' here.
  Dim xid As String = sExid

  Dim i As Integer
  For i = 0 To 13
    sOutL(i) = ""
  Next

  sExid = ""

  While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1).Chars(0)

    iB += 1
    SplitTagMerkmal(src0, inf0, sBuff(iB))

    Select Case src0
      Case cLvl & " NOTE", cLvl & " SNOTE"
        info = ""
        ' The note label sNam(28) is used only when cLvl is below 3, unless boNam3N is set.
        GetSubLvlNote(sSub, src0, inf0, iB, ", ", info, iRecTyp, IIf(cLvl < "3" OrElse boNam3N, sNam(28), ""), sNamNo(4))
        If boSsT(23) Then
          ' ", " goes only between non-empty dat and info, and not when info already starts with a
          ' comma.
          dat &= IIf(dat.Length > 0 AndAlso info.Length > 0 AndAlso Not info.StartsWith(","), ", ", "") & info
        End If


      Case cLvl & " SOUR"
        info = ""
        GetSubLvlSour(sSub, src0, inf0, iB, ", ", info, iRecTyp, sNam(29), sNamSo(4))
        If boSsT(24) Then
          dat &= IIf(dat.Length > 0 AndAlso Not info.StartsWith(","), ", ", "") & info
        End If


      Case cLvl & " _LOC"
        info = ""
        GetSubLvlLocLoc(sSub, src0, inf0, iB, info, 9)
        ' _LOC text is kept only with a pointer value, boSsT(50) and boNORSL_List(4). When NoKomma
        ' holds, a space is used instead of ", ".
        If boSsT(50) AndAlso inf0.Length > 0 AndAlso boNORSL_List(4) Then
          If NoKomma(info, 0) Then
            sOutL(9) &= IIf(sOutL(9).Length > 0, " ", "") & info
          Else
            sOutL(9) &= IIf(sOutL(9).Length > 0, ", ", "") & info
          End If
          If sOutL(9).IndexOf(sPhL) > -1 Then
            boTransRec(4, 4) = True
          End If
          boLo = True
        End If


      Case cLvl & " EXID"
        GetSubLvlExid(sSub, src0, inf0, iB, sExid, "P"c)


      Case cLvl & " MAP", cLvl & " POST", cLvl & " _POST", cLvl & " _FPOST", _
           cLvl & " _FSTAE", cLvl & " _FCTRY", cLvl & " _GOV", _
           cLvl & " _MAIDENHEAD", cLvl & " _AIDN", cLvl & " _DMGD" '---------------
        ' These standard tags are read at this level and, like _LOC, switch the output to the
        ' location form.
        GetSubLvlLocStd(cLvl, src0, inf0, iB)
        boLo = True

      Case cLvl & " FONE", cLvl & " ROMN", cLvl & " TRAN", cLvl & " LANG" '------------------
        AddNoAnalGedErr(sLvl & "." & src0)
        SkipSubLvl(Chr(1 + Asc(src0.Chars(0))), iB)

      Case Else
        SkipLogFile(src0, iB, sLvl, "")

    End Select

  End While

  If sExid.Length > 0 AndAlso boSsT(65) Then
    dat &= IIf(dat.Length > 0, ", ", "") & sNam(36) & sExid
  End If

  sExid = xid

  If boLo Then
    ' _LOC text replaces the address parts. Its prefix is sLoTgNam(7), or a single space when that
    ' prefix is ", " and NoKomma holds.
    If sOutL(9).Length > 0 Then
      If NoKomma(sOutL(9), 0) AndAlso sLoTgNam(7) = ", " Then
        info = " " & sOutL(9)
      Else
        info = sLoTgNam(7) & sOutL(9)
      End If

    Else
      ' Slots 5, 11 and 12 merge into slot 5: the two-character separator at the front is cut and
      ' replaced by sLoTgNam(5). So "", ", 12345", "" becomes sLoTgNam(5) & "12345".
      info = sOutL(5) & sOutL(11) & sOutL(12)
      If info.Length > 0 Then
        sOutL(5) = sLoTgNam(5) & info.Substring(", ".Length)
      End If

      info = ""
      i = 0
      ' The address is slots 0 to 8 joined as they stand, so each slot carries its own separator.
      Do
        info &= sOutL(i)
        i += 1
      Loop While i <= 8

    End If

    ' Place text is appended without a separator; any leading separator comes from the parts.
    If 0 < info.Length Then
      dat &= info
    End If
  End If

End Sub

'#####################################################################################################################
End Class

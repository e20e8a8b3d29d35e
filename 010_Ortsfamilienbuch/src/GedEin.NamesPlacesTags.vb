Partial Public Class GedEin

  Private sOutEv() As String 'Matrix mit Ereignissdaten
  Private sOutEvTg() As String 'Matrix mit Titeln fuer Ereignissdaten
  ''' <summary>
  ''' Highest used slot of sOutEv, capped at 15.
  ''' </summary>
  Private shOutEv As Short 'Anzahl eingetragener Ereignisse
  Private sOutFa() As String 'Matrix for Family Facts
  Private sOutFaTg() As String 'Matrix with labels for each fact
  Private shOutFa As Short 'Anzahl eingetragener Ereignisse

  'Declare List ArrayLists once for the entire run
  ' Or in the first event of group, e.g. BURI/BURI//CREM/

  Private aSuppType As ArrayList ' Suppressed types (from Fussnoten-in-Ereigniszeile)


  'bSsT() is 0-indexed
  ' boolean, ob über Grenzlinie gemeinsamer Text bei N, R, S und L kombiniert werden soll?
  ' False bedeutet nur der gleiche Hinweis in der erster Datenzeile (die im Namen passiert)
  ' 0= Note, 1 = Repository, 2 = Source, 3 = Locations
  ' False means the combination is done only over one line (first line in name record)

  Private boTrimPlacKomma As Boolean 'Komma am Ende vom Ort abschneiden
  ''' <summary>
  ''' 1 keeps only the text before the first comma. 0 only normalises the commas.
  ''' </summary>
  Private iPlacKomma As Int32 'Anzahl der Kommata im Orte verkürzen

  Private boRufL As Boolean 'Schmalspurcodierungen vorhanden
  Private boRufG As Boolean 'Schmalspurcodierungen vorhanden

  Private Sub BuildName(ByVal att As String)
    'Name aus gedcom-Satz holen
    Dim sRest As String 'Gesamteintrag
    Dim pos1 As Integer 'Position der Namensgrenzen
    Dim pos2 As Integer 'Position der Namensgrenzen

    ' Splits "Given /Surname/ rest": "Johann /Müller/ jr." gives sDaI(0)="Johann",
    ' sDaI(1)="Müller" and sDaI(28)=" jr.".
    pos1 = att.IndexOf("/")
    If pos1 < 0 Then 'no "/" in name string
      OFB.sDaI(0, OFB.iRecId) = att.Trim
      OFB.sDaI(1, OFB.iRecId) = ""
      OFB.sDaI(28, OFB.iRecId) = "" 'Reset post additions
    ElseIf pos1 = 0 Then 'name string starts with slash
      OFB.sDaI(0, OFB.iRecId) = ""
    Else ' slash within name string
      OFB.sDaI(0, OFB.iRecId) = att.Substring(0, pos1).Trim
    End If

    If pos1 >= 0 Then 'Unterscheidung Alt- oder Neugedcom
      sRest = att.Substring(pos1 + 1)
      pos2 = sRest.IndexOf("/")
      If pos2 < 0 Then 'no "/" in name string
        OFB.sDaI(1, OFB.iRecId) = sRest.Trim
      Else 'Remove "/" from name string
        OFB.sDaI(1, OFB.iRecId) = sRest.Substring(0, pos2).Trim
        sRest = " " + sRest.Substring(pos2 + 1)
        ' sRest is only the added blank when nothing follows the closing slash, so sDaI(28) is
        ' then left as it was.
        If sRest.Length > 1 Then
          OFB.sDaI(28, OFB.iRecId) = sRest
        End If
      End If
    End If

    'Read new user-defined tag
    If OFB.bGedMeth(11) = 2 Then 'Spaltung mit Vorgabezeile aktiv
      If OFB.sDaI(0, OFB.iRecId).Length > 0 Then
        Dim sRest1 As String = OFB.sDaI(0, OFB.iRecId), sRes1 As String
        If sTagDef(11, 0) = " " Then 'Einzelschluessel 
          ' Only an end marker is set. The call name is the word that ends right before it. With
          ' "*", "Johann Peter* Paul" gives call name "Peter" and given name "Johann Peter Paul".
          pos1 = sRest1.IndexOf(sTagDef(11, 1))
          If pos1 > -1 Then
            sRes1 = sRest1.Substring(0, pos1) 'Text Rufname von Anfang bis vor dem Ende-Zeichen
            pos2 = sRes1.LastIndexOf(" ") 'letzte Blank vor Rufname
            If pos2 > -1 Then 'Rufname ohne vorhergehenden Namensteil
              sRes1 = sRes1.Remove(0, pos2 + 1) 'Namensteil vor Rufname nicht erfasst.
            End If
            OFB.sDaI(55, OFB.iRecId) = sRes1
            ' A marker with no word in front of it, as in "Peter *", yields an empty call name, so
            ' the marker stays in the given name.
            If sRes1 <> "" Then
              OFB.sDaI(0, OFB.iRecId) = sRest1.Remove(pos1, 1) 'Rufname muss nur gespeichert werden, wenn gleich Vorname. 
            End If
          End If
        ElseIf sTagDef(11, 1) = " " Then 'Einzelschluessel 
          ' Only a start marker is set. The call name runs from after the marker to the next
          ' blank, or to the end of the text.
          pos1 = sRest1.IndexOf(sTagDef(11, 0))
          If pos1 > -1 Then
            sRes1 = sRest1.Substring(pos1 + 1)
            pos2 = sRes1.IndexOf(" ")
            If pos2 > -1 Then
              sRes1 = sRes1.Substring(0, pos2)
            End If
            OFB.sDaI(55, OFB.iRecId) = sRes1
            If sRes1 <> "" Then
              OFB.sDaI(0, OFB.iRecId) = sRest1.Remove(pos1, 1)
            End If
          End If
        Else
          ' With these flags set, "&gt;" and "&lt;" in given names are turned back into ">" and
          ' "<" first, so HTML-encoded markers are still found.
          If boRufG Then sRest1 = sRest1.Replace("&gt;", ">")
          If boRufL Then sRest1 = sRest1.Replace("&lt;", "<")

          ' Both markers are set here, as in "Johann <Peter> Paul" with "<" and ">". The call name
          ' between them ("Peter") goes to sDaI(55), and both markers are removed, giving "Johann
          ' Peter Paul". Markers are taken as single characters. If no end marker follows, the
          ' given name keeps the start marker.
          pos1 = sRest1.IndexOf(sTagDef(11, 0))
          If pos1 > -1 Then
            sRes1 = sRest1.Substring(pos1 + 1)
            sRest1 = sRest1.Remove(pos1, 1)
            pos2 = sRes1.IndexOf(sTagDef(11, 1))
            If pos2 > -1 Then
              OFB.sDaI(55, OFB.iRecId) = sRes1.Substring(0, pos2)
              pos2 = sRest1.IndexOf(sTagDef(11, 1))
              OFB.sDaI(0, OFB.iRecId) = sRest1.Remove(pos2, 1)
            End If
          End If
        End If
      End If
    End If

    'Leichen separieren (Nachname)
    If OFB.iEliSpChar(0) > 0 AndAlso OFB.boEliRead Then
      OFB.sDaI(0, OFB.iRecId) = OFB.EliSpecChars(OFB.sDaI(0, OFB.iRecId), 0)
    End If
    'Leichen separieren (Vorname)
    If OFB.iEliSpChar(1) > 0 AndAlso OFB.boEliRead Then
      OFB.sDaI(1, OFB.iRecId) = OFB.EliSpecChars(OFB.sDaI(1, OFB.iRecId), 1)
    End If

    OFB.sDaI(0, OFB.iRecId) = OFB.Base.RemMultBlank(OFB.sDaI(0, OFB.iRecId).Trim)
    OFB.sDaI(1, OFB.iRecId) = OFB.Base.RemMultBlank(OFB.sDaI(1, OFB.iRecId).Trim)
  End Sub

  Private Function BuildPlac(ByVal att As String, Optional ByVal cTyp As Char = "N"c) As String
    'Ort aus gedcom-Satz holen
    '(Kreis-)Stadt (für Titel)
    'Parameter cTyp eliminiert, wenn nicht In, Fa, As, Wo
    '(Inhalt, Familienereignis, Anlasse, Gesellschaft, Wohnadresse)
    'Kopie von GetSubLvlPlac (nur ein ato)

    If boTrimPlacKomma Then
      att = TrimPlacKomma(att)
    End If
    If att.IndexOf(",") > 0 Then att = ReducePlacKomma(att, iPlacKomma)
    ' Under binary comparison, only a single lowercase letter a to z is uppercased.
    If att.Length = 1 AndAlso att Like "[a-z]" Then att = att.ToUpper

    'Leichen separieren
    If OFB.iEliSpChar(2) > 0 AndAlso OFB.boEliRead Then
      att = OFB.EliSpecChars(att, 2)
    End If

    ' The default "N" matches no case, so plain places are not looked up as residence entries.
    Select Case cTyp
      ' Erkennung und Behandlung
      Case "I"c
        If OFB.boOrt(7) Then GetEvenResiLoc(att, cTyp) 'Eintrag in NOR?
      Case "F"c
        If OFB.boOrt(8) Then GetEvenResiLoc(att, cTyp) 'Eintrag in FOR?
      Case "A"c
        If OFB.boOrt(9) Then GetEvenResiLoc(att, cTyp) 'Eintrag in AOR?
      Case "W"c
        If OFB.boOrt(10) Then GetEvenResiLoc(att, cTyp) 'Eintrag in WOR?
      Case Else
    End Select

    Return att
  End Function

  Private Function TrimPlacKomma(ByVal sPlac As String) As String
    'Komma aus Ortsbezeichnungen herausfiltern
    'SEINE Väter hatten dieses Hamburg, aber IHR Vater kam aus Dionathal,...
    'Aus Elmshorn, Kreis Pinneberg, Schleswig-Holstein, Deutschland
    Dim letzt As String = ""

    ' Trimming commas and blanks alternately repeats until nothing changes. " ,Hamburg , " needs
    ' two rounds to become "Hamburg".
    While Not letzt = sPlac 'solange mehrfaches Auftreten
      letzt = sPlac
      sPlac = sPlac.Trim(","c).Trim
    End While

    Return sPlac
  End Function

  Private Function ReducePlacKomma(ByVal sPlac As String, ByVal iPlac As Int32) As String
    Dim pos1 As Int32, pos2 As Int32
    Dim sRes As String = ""
    ' The caller passes only places with a comma after the first character, so pos1 > 0 here.
    ' Without a comma, Substring(0, -1) would throw.
    If iPlac = 1 Then 'only the first value
      pos1 = sPlac.IndexOf(",")
      sPlac = sPlac.Substring(0, pos1)
    Else 'Prepare ',' for splitting
      ' "Elmshorn ,Kreis Pinneberg,,Deutschland," becomes "Elmshorn, Kreis Pinneberg,
      ' Deutschland".
      sPlac = sPlac.TrimEnd.Replace(" ,", ",") 'vor Komma als Ortstrenner kein Blank. 
      sPlac = sPlac.TrimEnd(","c)
      Do Until sPlac.IndexOf(",,") = -1
        sPlac = sPlac.Replace(",,", ",") 'Replace double comma
      Loop
      'Add blanks after commas
      If sPlac Like "*,[! ]*" Then
        sRes = sPlac
        sPlac = ""
        While sRes.Length > 0
          pos1 = sRes.IndexOf(",")
          pos2 = sRes.IndexOf(", ")
          If pos1 = -1 Then 'Last value
            sPlac &= sRes
            Exit While
          ElseIf pos1 = pos2 Then 'after the last comma is a blank
            sPlac &= sRes.Substring(0, pos1 + 2)
            sRes = sRes.Remove(0, pos1 + 2)
          Else 'after the last comma is NO blank.Hinzufügen eins Blanks
            sPlac &= sRes.Substring(0, pos1 + 1) & " "
            sRes = sRes.Remove(0, pos1 + 1)
          End If
        End While
      End If

      ' iPlac 0 only normalises the commas. A larger value must fit in a Byte for CByte.
      If iPlac > 0 Then sPlac = OFB.Base.Reduce2Limit(sPlac, CByte(iPlac), ","c)
    End If

    ReducePlacKomma = sPlac
  End Function

  Private Function CheckAdd1Tag(ByVal sLvl As String, ByVal grp As Int32) As Int32
    'sADD1X(x,n,y)    (siehe dazu die Kapitel 4.B.01.c.1. und 4.B.01.d.3. der OFB-Richtlinien).
    'x kann darstellens    0 = Lebensdaten,        1 = Personalien, 
    '                      2 = Familiendaten,      3 = Associations,      4 = SourceCitation,
    '                      5 = Repositories,       6 = Locations,         7 = Repositories
    ' n variiert je nach Art des generischen Eintrags
    '                      Lebens- Personalien- Familien- Associa-  Quellen-  Reposit-  Locations-  Repository-
    '                      daten     eintrag    daten       tions     daten      orys     angaben     angaben
    'n\y                  (ADD1)   (NAME/ADD1)   (ADD1)    (ASSO/ADD1) (SOUR/ADD1) (REPO/ADD1) (PLAC/ADD1) (PLACADD1)
    'Add1.1 entspricht         0       0 bis 14                 (0)          ( )        (0)         (0)         (0)
    'Add1.2 entspricht         1      15 bis 29                (16)          ( )        ( )         ( )         ( )
    'Add1.3 entspricht         2      30 bis 44                (32)          ( )        ( )         ( )         ( )
    'Add1.4 entspricht         3      45 bis 59                (48)          ( )        ( )         ( )         ( )
    'Add1.5 entspricht         4      60 bis 74                 ( )          ( )        ( )         ( )         ( )
    'Add1.6 entspricht         5      75 bis 89                 ( )          ( )        ( )         ( )         ( )
    'Add1.7 entspricht         6      90 bis 104                ( )          ( )        ( )         ( )         ( )
    'Add1.8 entspricht         7     105 bis 119                ( )          ( )        ( )         ( )         ( )

    Dim iRet As Int32
    ' The first configured slot (0 to 7) whose tag equals sLvl wins. Without a match the result is
    ' -1.
    Select Case sLvl
      Case OFB.sAdd1X(grp, 0, 0)
        iRet = 0
      Case OFB.sAdd1X(grp, 1, 0)
        iRet = 1
      Case OFB.sAdd1X(grp, 2, 0)
        iRet = 2
      Case OFB.sAdd1X(grp, 3, 0)
        iRet = 3
      Case OFB.sAdd1X(grp, 4, 0)
        iRet = 4
      Case OFB.sAdd1X(grp, 5, 0)
        iRet = 5
      Case OFB.sAdd1X(grp, 6, 0)
        iRet = 6
      Case OFB.sAdd1X(grp, 7, 0)
        iRet = 7
      Case Else
        iRet = -1
    End Select
    Return iRet
  End Function

  Private Function GetConcCont(ByVal cLvl As Char, ByVal sLvl As String, ByRef iB As Int32, ByVal sep As String) As String
    'Ursprüngliche Werte der Datenposten einlesen
    Dim Tag As String = ""
    Dim sRes As String = ""
    Dim sDat As String = ""
    ' Stops at the last buffered line, so sBuff(iB + 1) stays in range. Reading continues while
    ' the next line's level character is at least cLvl. iB is left on the last line consumed.
    While iB < iBuff - 1
      If cLvl <= sBuff(iB + 1).Chars(0) Then
        iB += 1
      Else
        Exit While
      End If
      SplitTagMerkmal(Tag, sRes, sBuff(iB))
      Select Case Tag
        Case cLvl & " CONT" 'Mehrzeiligen Eintrag fortsetzen
          ' An empty CONT adds nothing, not even the separator. "CONT b" after "a" with sep "; "
          ' gives "a; b". The result holds only the continuation text, not the value of the
          ' starting line.
          sDat &= IIf(sRes.Length = 0, "", sep) & sRes
        Case cLvl & " CONC" 'Mehrzeiligen Eintrag fortsetzen (ohne Blank)
          sDat &= sRes
        Case Else
          If Tag.Chars(0) = cLvl Then ' überzähliger cLvl-Befehl
            ' A further line at level cLvl belongs to the caller, so iB steps back for it to be
            ' read again. A deeper line of another tag ends reading with iB left on it.
            iB -= 1 'iB wieder auf letztes verbliebenes setzen
          End If
          Exit While 'Überzählige Zeile verlassen
      End Select
    End While

    GetConcCont = sDat
  End Function

  Private Sub GetSubLvlNo(ByVal cLvl As Char, ByVal sLvl As String, ByVal att As String, ByRef iB As Int32, ByRef dat As String, Optional ByRef sVal As String = "", Optional ByVal boY As Boolean = False)
    'Ursprüngliche Werte der Datenposten einlesen
    'Data element with several fixed sub elements:
    Dim cLvl1 As Char = Chr(1 + Asc(cLvl))
    Dim Tag As String = ""
    Dim sRes As String = ""
    Dim sDat As String = "", sTyp As String = ""
    Dim sNor As String = ""
    Dim aAtt() As String = att.Split(","c)

    While iB < iBuff - 1
      If cLvl <= sBuff(iB + 1).Chars(0) Then
        iB += 1
      Else
        Exit While
      End If
      SplitTagMerkmal(Tag, sRes, sBuff(iB))
      Select Case Tag
        Case "2 DATE"
          sTyp = IIf(sRes.Length = 0, "", ", ")
          sDat = BuildDateGP(sRes, False, sLvl, iB, sTyp, boY) 'neutrale Verarbeitung (tot <999 ...), boY: nur Jahreszahl
          GetSubLvlDate("3"c, Tag, sDat, iB)
        Case "2 NOTE", "2 SNOTE" 'Note
          sTyp = ""
          GetSubLvlNote(cLvl1, Tag, sRes, iB, ", ", sTyp, 9, OFB.sNam(28), OFB.sNamNo(4))
          If boSsT(9) Then sNor &= sTyp
        Case "2 SOUR" 'Source
          sTyp = ""
          GetSubLvlSour(cLvl1, Tag, sRes, iB, ", ", sTyp, 9, OFB.sNam(29), OFB.sNamSo(4))
          If boSsT(10) Then sNor &= sTyp
        Case Else
          SkipLogFile(Tag, iB, sLvl, "")
      End Select
    End While

    Dim i1 As Int32, i2 As Int32
    For i1 = 0 To aAtt.Length - 1 ' Translate tag lvl 2+3
      ' BinarySearch requires aTagAllEve to be sorted. Its indexes must match aNamAllEve.
      ' Untranslated items stay as given.
      i2 = aTagAllEve.BinarySearch(aAtt(i1).Trim)
      If i2 >= 0 Then aAtt(i1) = CType(aNamAllEve(i2), String)
    Next

    ' With an empty att, only the date, note and source text remain. sVal: the bare value.
    sVal = Join(aAtt, ",").Replace(",", ", ")
    sTyp = sVal & sDat & sNor
    If sTyp.Length > 0 Then dat &= IIf(dat.Length = 0, "", ", ") & sTyp
  End Sub

  Private Sub GetSubLvlExid(ByVal cLvl As Char, ByVal sLvl As String, ByVal att As String, ByRef iB As Int32,
                            ByRef dat As String, ByVal cRec As Char)
    'Extended Identifier
    'Lesen der Subebene multipel "Identifier to other system"
    '0 @XI@ I 
    '1 RIN V1.3.1 ONB 
    '1 EXID Umschrift                                      4L
    '2 TYPE http://dnb.de/professions/       --> frei belegbar F:v12
    Dim Tag As String = ""
    Dim sRes As String = ""
    Dim att2 As String = ""
    Dim sTyp As String = "" 'Umfangreiche Typcodierung bei EXID
    Dim sId As String = "" 'Community ID (bisher nur GOV)
    Dim dMatch As Boolean = False

    While iB < iBuff - 1
      If cLvl <= sBuff(iB + 1).Chars(0) Then
        iB += 1
      Else
        Exit While
      End If
      SplitTagMerkmal(Tag, sRes, sBuff(iB))
      att2 = IIf(sRes.Length = 0, "", ", ")
      Select Case Tag
        Case cLvl & " TYPE"
          sId = sRes
          ' A base URI gets a trailing "/" unless it already ends in ":" or "/", so sId & att
          ' forms the full address.
          If sId.StartsWith("http") AndAlso Not (sId.EndsWith(":") OrElse sId.EndsWith("/")) Then sId &= "/"
        Case cLvl & " TITL"
          sTyp = sRes & IIf(sRes.Length > 0, ": ", "")
        Case Else
          SkipLogFile(Tag, iB, sLvl, "")
      End Select
    End While

    If sId.Length > 0 Then
      ' On an individual record whose TYPE matches the configured value, only the id is kept in
      ' sDaI(15). Any text already collected in dat is dropped.
      If OFB.bGedMeth(0) = 2 AndAlso sTagDef(0, 1) = sId AndAlso CType(cRec, String) = "I" Then
        OFB.sDaI(15, OFB.iRecId) = att 'immer nur die ID einsetzen
        dat = "" 'Set empty
        Exit Sub
      End If
      Dim sDt2 As String = sId & att 'Define here because both variables need it.
      ' dMatch starts False. With a TITL line ExidTypeRename is not called, so the id is printed
      ' as plain text.
      If sTyp.Length = 0 Then sTyp = ExidTypeRename(sId, True, dMatch)
      ' The full URI is written only for a matched http type. Otherwise just the id is written.
      ' With bExid = 1 it becomes an HTML link with the href and text encoded. Other values add
      ' nothing.
      If OFB.bExid = 0 OrElse Not dMatch OrElse Not sId.StartsWith("http") Then
        dat &= IIf(dat.Length = 0, "", att2) & sTyp & IIf(dMatch, sDt2, att)
      Else
        If OFB.bExid = 1 Then 'as link
          Dim sDoc As String = IIf(OFB.DfOpt.chkExidLink.Checked, """ target=""_blank"">", """>")
          dat &= IIf(dat.Length = 0, "", att2) & sTyp &
            "<a href=""" & System.Net.WebUtility.HtmlEncode(sDt2) & sDoc & System.Net.WebUtility.HtmlEncode(att) & "</a>"
        Else 'Do nothing.
        End If
      End If
    Else 'Keine TYPE-Zeile vorhanden
      ' nBuff + iB maps the buffer index back to the position in the whole file for the log.
      LogWrite(nBuff + iB + 1, xRef, "", sBuff(iB) & OFB.Base.InsDat(OFB.lMs(255), "TYPE", "", "", ""), "-", True, False)
    End If
  End Sub

  Private Function GetPhrase(ByVal cLvl As Char, ByVal sLvl As String, ByRef iB As Int32) As String
    'Sub level of items which should not be evaluated
    'So far it is only the source PHRASE because it can be anonymous/private
    Dim Tag As String = ""
    Dim sRes As String = ""
    Dim sDat As String = ""

    While iB < iBuff - 1
      If cLvl <= sBuff(iB + 1).Chars(0) Then
        iB += 1
      Else
        Exit While
      End If
      SplitTagMerkmal(Tag, sRes, sBuff(iB))
      ' Only the last PHRASE is kept. Every other tag is logged as skipped.
      If Tag = cLvl & " PHRASE" Then
        sDat = sRes
      Else
        SkipLogFile(Tag, iB, sLvl, "")
      End If
    End While
    Return sDat
  End Function

  Private Function GetNRSLarrDat(ByVal s2 As String, ByVal typ As Char, Optional ByVal tit As String = "") As String
    'Baut aus dem Eintrag zu einer Datenzeile aus Note, Repoitory, Source oder Location
    'die Titelzeile und die Daten zusammen.
    Dim Id As Int32
    Dim sRet As String = "" 'Return value
    Select Case typ
      Case "N"c
        ' Nothing is returned for an unknown id or an empty first text line. In list mode a
        ' numbered reference is built, with "@N12@" shown as "N12". The link target uses the list
        ' index, not the id.
        Id = OFB.aNoteId.IndexOf(s2)
        If -1 < Id AndAlso OFB.sNor(0, Id).Length > 0 Then
          If OFB.boNORSL_List(0) Then
            If OFB.boRefDel Then 'No link encoding
              sRet = tit & " " & RefO(typ) & OFB.sNamNr(0) &
                OFB.aNoteId(Id).Trim("@") & OFB.sNamNr(1) & RefC(typ) & " "
            Else
              sRet = tit & " <a href=""" & OFB.sFiNaNI & CType(Id, String) & """>" &
                RefO(typ) & OFB.sNamNr(0) &
                OFB.aNoteId(Id).Trim("@") &
                OFB.sNamNr(1) & RefC(typ) & "</a> "
            End If
          Else
            sRet = tit & OFB.sNor(0, Id)
          End If
        End If
      Case "R"c
        Id = OFB.aRepoId.IndexOf(s2)
        If -1 < Id AndAlso OFB.sRer(0, Id).Length > 0 Then
          If OFB.boNORSL_List(2) Then
            If OFB.boRefDel Then 'No link encoding
              sRet = tit & " " & RefO(typ) & OFB.sNamRr(0) &
                OFB.aRepoId(Id).trim("@") & OFB.sNamRr(1) & RefC(typ) & " "
            Else
              sRet = tit & " <a href=""" & OFB.sFiNaRI & CType(Id, String) & """>" &
                RefO(typ) & OFB.sNamRr(0) &
                OFB.aRepoId(Id).trim("@") &
                OFB.sNamRr(1) & RefC(typ) & "</a> "
            End If
          Else
            sRet = tit & OFB.sRer(0, Id)
          End If
        End If
      Case "S"c
        Id = OFB.aSourId.IndexOf(s2)
        If -1 < Id AndAlso OFB.sSor(0, Id).Length > 0 Then
          If OFB.boNORSL_List(3) Then
            If OFB.boRefDel Then 'No link encoding
              sRet = tit & " " & RefO(typ) & OFB.sNamSr(0) &
                                OFB.IdLbl(OFB.aSourId(Id)) & OFB.sNamSr(1) & RefC(typ) & " "
            Else
              sRet = tit & " <a href=""" & OFB.sFiNaSI & CType(Id, String) & """>" &
                RefO(typ) & OFB.sNamSr(0) &
                OFB.IdLbl(OFB.aSourId(Id)) &
                OFB.sNamSr(1) & RefC(typ) & "</a> "
            End If
          Else
            sRet = tit & OFB.sSor(0, Id)
          End If
        End If
      Case "L"c 'Locations
        Id = OFB.aLocId.IndexOf(s2)
        If -1 < Id AndAlso OFB.sLor(0, Id).Length > 0 Then
          If OFB.boNORSL_List(4) Then
            If OFB.boRefDel Then 'No link encoding
              sRet = tit & " " & RefO(typ) & OFB.sNamLr(0) &
                OFB.aLocId(Id).Trim("@") & OFB.sNamLr(1) & RefC(typ) & " "
            Else
              sRet = tit & " <a href=""" & OFB.sFiNaLI & CType(Id, String) & """>" &
                RefO(typ) & OFB.sNamLr(0) &
                OFB.aLocId(Id).Trim("@") &
                OFB.sNamLr(1) & RefC(typ) & "</a> "
            End If
          Else
            sRet = tit & OFB.sLor(0, Id) 'Location text
          End If
        End If
    End Select
    ' Removes the gap left by empty parts between commas.
    sRet = sRet.Replace(", ,", ",")
    GetNRSLarrDat = sRet
  End Function

  ' The reference marks of notes, repositories and sources are superscript when chkNoteSup,
  ' chkRepoSup or chkSourSup is set (places use the style sSc(19) of their caller).
  Private Shared Function RefSup(typ As Char) As Boolean
    Return (typ = "N"c AndAlso OFB.chkNoteSup.Checked) OrElse (typ = "R"c AndAlso OFB.chkRepoSup.Checked) OrElse (typ = "S"c AndAlso OFB.chkSourSup.Checked)
  End Function

  Private Shared Function RefO(typ As Char) As String
    Return OFB.sSc(0, 16) & If(RefSup(typ), "<sup>", "")
  End Function

  Private Shared Function RefC(typ As Char) As String
    Return If(RefSup(typ), "</sup>", "") & OFB.sSc(1, 16)
  End Function

  Public Function NoKomma(ByVal sDat As String, ByVal iSpace As Byte) As Boolean
    'Komma beim Hinzufügen vermeiden
    'ein erstes Leerzeichen wird abgeschnitten
    Dim bRet As Boolean
    ' With iSpace = 2, the span or link is expected after two or three leading blanks instead of
    ' none or one; data starting on a new line ("<br>") take no comma either.
    If iSpace = 2 Then
      bRet = sDat.StartsWith("  <span class=""sup"">") OrElse sDat.StartsWith("   <span class=""ref"">") OrElse
          sDat.StartsWith("   <a href=") OrElse sDat.StartsWith("<br>")
    Else
      bRet = sDat.StartsWith("<span class=""sup"">") OrElse sDat.StartsWith(" <span class=""ref"">") OrElse sDat.StartsWith(" <a href=")
    End If

    Return bRet
  End Function

  Private Function RenumSourId(ByVal sId As String) As String
    'Renumbering of SOURs which were already used for other XREF (user generated sources).
    ' Add some characters and return value
    Dim sRet As String = "@€S€€" & sId & "€S€€@"
    Return sRet
  End Function

  Private Function TagNameTrans(ByVal sTxt As String) As String
    'Match in List with text. 
    Dim pos1 As Int32 'Position einer tglVer 
    'aTagAllEve wird an DatumEva nicht übergeben, da alle Child Elemente dort bibliothekiert sind. 
    pos1 = aTagAsso.BinarySearch(sTxt) 'Bearbeiten des Tags
    TagNameTrans = sTxt
    If pos1 >= 0 Then
      If aNamAsso(pos1).length > 0 Then TagNameTrans = aNamAsso(pos1)
    End If
  End Function

  Private Sub TransDat2OutEv(ByVal sTit As String, ByVal dat As String, ByVal type As String)
    'Übergabe in eine sOutEv ähnliche Liste
    Dim i As Int32
    ' A new title takes the next slot, from shOutEv+1 up to 14. Once 15 is reached, every further
    ' kind shares slot 15, where the title is written in front of each entry. Each sOutEv entry
    ' must already be a string, not Nothing, or .Length fails.
    i = Array.IndexOf(sOutEvTg, sTit)
    If aSuppType.IndexOf(type) < 0 Then '#/EN/#SuppressTypes:
      If i = -1 Then 'erstes Auftreten der Ereignisart
        shOutEv += 1
        If shOutEv > 15 Then shOutEv = 15
        i = shOutEv
        If i < 15 Then sOutEvTg(i) = sTit
      End If

      If i = 15 Then
        sOutEv(i) &= IIf(sOutEv(i).Length = 0, "", OFB.sMuE) & sTit & dat
      Else
        sOutEv(i) &= IIf(sOutEv(i).Length = 0, "", OFB.sMuE) & dat
      End If
    End If
  End Sub

  Private Sub TransDat2OutFa(ByVal sTit As String, ByVal dat As String, ByVal type As String)
    'Übergabe in eine sOutEv ähnliche Liste
    Dim i As Int32
    ' Same slot rules as TransDat2OutEv: slot 15 collects every title beyond the first 14 new
    ' ones.
    i = Array.IndexOf(sOutFaTg, sTit)
    If aSuppType.IndexOf(type) < 0 Then '#/EN/#SuppressTypes:
      If i = -1 Then 'erstes Auftreten der Ereignisart
        shOutFa += 1
        If shOutFa > 15 Then shOutFa = 15
        i = shOutFa
        If i < 15 Then sOutFaTg(i) = sTit
      End If

      If i = 15 Then
        sOutFa(i) &= IIf(sOutFa(i).Length = 0, "", OFB.sMuE) & sTit & dat
      Else
        sOutFa(i) &= IIf(sOutFa(i).Length = 0, "", OFB.sMuE) & dat
      End If
    End If
  End Sub

End Class

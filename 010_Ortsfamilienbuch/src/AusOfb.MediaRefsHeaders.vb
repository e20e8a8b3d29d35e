Option Explicit On
Imports System.IO

Partial Public Class AusOfb

    ''' <summary>
    ''' Zero-based index of the split output file being written. The file name and the "n of m"
    ''' title both use iSplitCnt + 1. Check_PrntSplit is the only place that increments it, and it
    ''' stops one short of iPrntSplit.
    ''' </summary>
    Private iSplitCnt As Integer ' laf. Nr. einer Ausgabedatei wie angegeben oder in DevOpt-txtSplitnn  (nn = iSplitcnt + 1)
    ''' <summary>
    ''' Suffix that Titelzeilen appends to the h2 subtitle, and only for "G" output. Check_PrntSplit
    ''' sets it for each new split file. KopfzeilenPrint clears it when boPrtKopfFuss is off.
    ''' </summary>
    Private sSplitTit As String

    ''' <summary>
    ''' Passed to FusszeilenText for "E" footers. When set, the footer body is written only as an
    ''' HTML comment.
    ''' </summary>
    Private boSupAutor As Boolean

    ''' <summary>
    ''' BuildObjeLink takes a parameter with the same name, which hides this field inside that
    ''' function.
    ''' </summary>
    Private boInet As Boolean
    ''' <summary>
    ''' When set, every split file gets its own title lines and footer text. When not set,
    ''' KopfzeilenPrint writes the titles only for the first file.
    ''' </summary>
    Private boPrtKopfFuss As Boolean

    ''' <summary>
    ''' Places collected by AddPlaces3 for one person, separated by "¤". AusPlaces3 clears it on
    ''' each call, and a length under 3 counts as empty.
    ''' </summary>
    Private sPlacesPers As String
    ''' <summary>
    ''' Returns the HTML for one media link and may copy the file. Internet output of the "URL"
    ''' form, or Internet output without media copy, links the file reference unchanged. Every other
    ''' case gets its names from AusMedFnCreate and copies the file when boMedCopy is set. boTitlLnk
    ''' chooses between the two BuildObjeLink1 overloads.
    ''' </summary>
    Public Function BuildObjeLink(ByVal file As String, ByVal tit As String, ByVal txt As String, ByVal frm As String, ByVal boInet As Boolean) As String

        ' build OBJE-link
        Dim sFiNa, sPath1, sPath2 As String
        ' Turns escaped angle brackets in the title and text back into "<" and ">", so any markup
        ' they hold reaches the page as markup.
        If boFotRestZei Then tit = tit.Replace("&lt;", "<").Replace("&gt;", ">") : txt = txt.Replace("&lt;", "<").Replace("&gt;", ">")

        If boInet Then ' save to Inet
            If boMedCopyInet AndAlso frm <> "URL" Then ' LINK und Imbedded und Media copy to INet
                sPath1 = "" : sPath2 = "" : sFiNa = ""
                ' The three strings are reset just before this call. The link is then built from
                ' sPath2 & sPath1, so this call must fill them.
                AusMedFnCreate(file, sPath1, sPath2, sFiNa, boInet)
                If boMedCopy Then AusMedFileCopy(sFiNa, sPath1, boInet)
                ' With boTitlLnk the title becomes the link text, and an empty title falls back to
                ' the file name. Without it, the title is a label placed before a link that shows
                ' the name.
                If boTitlLnk Then
                    If tit = "" Then tit = sPath1
                    Return BuildObjeLink1(tit, sPath2 & sPath1, txt)
                Else
                    Return BuildObjeLink1(tit, sPath2 & sPath1, sPath1, txt)
                End If
            Else
                If boTitlLnk Then
                    If tit = "" Then tit = file
                    Return BuildObjeLink1(tit, file, txt)
                Else
                    Return BuildObjeLink1(tit, file, file, txt)
                End If
            End If
        Else ' save local
            sPath1 = "" : sPath2 = "" : sFiNa = ""
            AusMedFnCreate(file, sPath1, sPath2, sFiNa, boInet)
            If boMedCopy Then AusMedFileCopy(sFiNa, sPath1, boInet)
            If boTitlLnk Then
                If tit = "" Then tit = sPath1
                Return BuildObjeLink1(tit, sPath2 & sPath1, txt)
            Else
                Return BuildObjeLink1(tit, sPath2 & sPath1, sPath1, txt)
            End If
        End If

    End Function

    ''' <summary>
    ''' Writes the title in style 37 followed by ":&amp;nbsp;" as a label, then a link to sFiNa1
    ''' whose visible text is sFiNa2 in style 38, then a space and txt. An empty title leaves out
    ''' the label and its colon.
    ''' </summary>
    Private Function BuildObjeLink1(ByVal tit As String, ByVal sFiNa1 As String, ByVal sFiNa2 As String, ByVal txt As String) As String
        If tit.Length > 0 Then
            Return sSc(0, 37) & tit & ":&nbsp;" & sSc(1, 37) & "<a href=""" & sFiNa1 & """ target=""_blank"">" &
                sSc(0, 38) & sFiNa2 & sSc(1, 38) & "</a> " & txt
        Else
            Return "<a href=""" & sFiNa1 & """ target=""_blank"">" &
                 sSc(0, 38) & sFiNa2 & sSc(1, 38) & "</a> " & txt
        End If
    End Function
    ''' <summary>
    ''' Here the title itself is the link text in style 37. An empty title gives a link with no
    ''' visible text between the style tags.
    ''' </summary>
    Private Function BuildObjeLink1(ByVal tit As String, ByVal sFiNa As String, ByVal txt As String) As String
        Return "<a href=""" & sFiNa & """ target=""_blank"">" & sSc(0, 37) & tit & sSc(1, 37) & "</a> " & txt

    End Function
    ''' <summary>
    ''' Appends the family's media rows for idF to the shared sMed/iMed buffer and advances iRecMed.
    ''' Type 0 rows are taken when person or partner photos are enabled, and type 1 rows when person
    ''' or partner media are enabled. Each row's file name is also recorded for the later media copy
    ''' check.
    ''' </summary>
    Private Sub SelectMedienF(ByVal idF As Integer)

        Dim boFot, boMed, bo1 As Boolean

        boFot = (boFotPe OrElse boFotPa)
        boMed = (boMedPe OrElse boMedPa)
        bo1 = True

        For i = 0 To iRecMeF - 1
            If iMeF(0, i) = idF Then
                If (iMeF(1, i) = 0 AndAlso boFot) OrElse (iMeF(1, i) = 1 AndAlso boMed) Then
                    If bo1 OrElse iMeF(1, i) = 1 Then
                        ' The arrays have an upper bound of iMaxMed, so index iRecMed fits until
                        ' it exceeds that bound. The bound then grows by 20, for example from 20
                        ' to 40 when iRecMed reaches 21. ReDim Preserve may only change the last
                        ' dimension, which is the one grown here.
                        If iRecMed > iMaxMed Then
                            iMaxMed += 20
                            ReDim Preserve sMed(4, iMaxMed), iMed(3, iMaxMed)
                        End If

                        iMed(0, iRecMed) = iMeF(0, i)
                        ' With boFotLnk set, every row is stored as type 1, so photos are then
                        ' handled like other linked media.
                        iMed(1, iRecMed) = CInt(IIf(boFotLnk, 1, iMeF(1, i)))

                        sMed(0, iRecMed) = sMeF(0, i)
                        sMed(1, iRecMed) = sMeF(1, i)
                        sMed(2, iRecMed) = sMeF(2, i)
                        sMed(3, iRecMed) = sMeF(3, i)
                        sMed(4, iRecMed) = sMeF(4, i)
                        iRecMed += 1
                        ' The name is stored as given, whereas the embedded variants store it in
                        ' lower case.
                        aMedCopy.Add(sMeF(0, i)) ' save to file array to check for media copy
                    End If
                End If
            End If
        Next i

    End Sub
    ''' <summary>
    ''' Adds nothing to sMed. It only records the lower-cased embedded file names of family idF for
    ''' the media copy check.
    ''' </summary>
    Private Sub SelectMedienImbF(ByVal idF As Integer)

        ' prepare media file array to check later for media copy
        If boFotPe OrElse boFotPa OrElse boMedPe OrElse boMedPa Then
            For i = 0 To iRecMeImbF - 1
                If iMeImbF(i) = idF Then
                    aMedCopy.Add(sMeImbF(i).ToLower) ' save to file array to check for media copy
                End If
            Next i
        End If

    End Sub
    ''' <summary>
    ''' bCat picks the flag set: 0 for person, 1 for partner, 2 for child. Any other value throws an
    ''' IndexOutOfRangeException at the array index.
    ''' </summary>
    Private Sub SelectMedienI(ByVal idP As Integer, ByVal bCat As Integer)

        Dim boFot, boMed, bo1 As Boolean

        boFot = (New Boolean() {boFotPe, boFotPa, boFotCh})(bCat)
        boMed = (New Boolean() {boMedPe, boMedPa, boMedCh})(bCat)
        bo1 = True

        For i = 0 To iRecMeI - 1
            If iMeI(0, i) = idP Then
                If (iMeI(1, i) = 0 AndAlso boFot) OrElse (iMeI(1, i) = 1 AndAlso boMed) Then
                    If bo1 OrElse iMeI(1, i) = 1 Then
                        If iRecMed > iMaxMed Then
                            iMaxMed += 20
                            ReDim Preserve sMed(4, iMaxMed), iMed(3, iMaxMed)
                        End If

                        iMed(0, iRecMed) = iMeI(0, i)
                        iMed(1, iRecMed) = CInt(IIf(boFotLnk, 1, iMeI(1, i)))

                        sMed(0, iRecMed) = sMeI(0, i)
                        sMed(1, iRecMed) = sMeI(1, i)
                        sMed(2, iRecMed) = sMeI(2, i)
                        sMed(3, iRecMed) = sMeI(3, i)
                        sMed(4, iRecMed) = sMeI(4, i)
                        iRecMed += 1
                        aMedCopy.Add(sMeI(0, i)) ' save to file array to check for media copy
                    End If
                End If
            End If
        Next i

    End Sub

    ''' <summary>
    ''' Only two flags exist per array here, so bCat must be 0 or 1. A child category of 2 would
    ''' throw.
    ''' </summary>
    Private Sub SelectMedienImbI(ByVal idP As Integer, ByVal bCat As Integer)

        ' prepare media file array to check later for media copy
        If (New Boolean() {boFotPe, boFotPa})(bCat) OrElse (New Boolean() {boMedPe, boMedPa})(bCat) Then
            For i = 0 To iRecMeImbI - 1
                If iMeImbI(i) = idP Then
                    aMedCopy.Add(sMeImbI(i).ToLower) ' save to file array to check for media copy
                End If
            Next i
        End If

    End Sub

    ''' <summary>
    ''' Inputs of 2 characters or fewer are ignored. While the list is still shorter than 3
    ''' characters, the input replaces it whole, without being split or checked for duplicates.
    ''' Later inputs are split on "¤", and each part not yet present is appended with a trailing
    ''' "¤".
    ''' </summary>
    Private Sub AddPlaces3(ByVal sPl As String)
        Dim sPlaces() As String
        Dim i As Integer

        If sPl.Length > 2 Then
            If sPlacesPers.Length < 3 Then
                sPlacesPers = sPl
            Else
                ' Trimming the outer "¤" keeps Split from producing an empty first or last entry.
                sPlaces = sPl.Trim(CChar("¤")).Split(CChar("¤"))
                For i = 0 To sPlaces.Length - 1
                    ' The delimiters on both sides stop a place named "A" from matching inside
                    ' "AB". As a result, the duplicate test only finds the first entry if the list
                    ' starts with "¤".
                    If sPlacesPers.IndexOf("¤" & sPlaces(i) & "¤") < 0 Then
                        sPlacesPers &= sPlaces(i) & "¤"
                    End If
                Next i
            End If
        End If

    End Sub

    ' The places of the person and of its families, each with the chosen map links where the
    ' GEDCOM gives a GOV id or coordinates (sPlaces: 0 GOV, 1 LATI, 2 LONG).
    Private Sub AusPlaces3(ByVal iA As Integer)
        ' Short alias for the option form whose controls decide which map links are written.
        Dim D As FrmDatenfelder = OFB.DfOpt
        sPlacesPers = ""
        ' Places that data protection hides in the entry (AusDatumZfI, AusDatumZfF) stay out here too.
        Dim hid As Func(Of Integer, Boolean, Boolean) = Function(m, b) m = 2 OrElse m = 3 OrElse (m = 9 AndAlso b AndAlso OFB.boDs1(4))
        ' Appending "" turns a Nothing entry into an empty string, so AddPlaces3 can read its
        ' Length. For the person, either month-and-year flag counts toward hiding the place.
        If Not hid(OFB.bDaI(8, iA), OFB.boDaI(2, iA) OrElse OFB.boDaI(3, iA)) Then AddPlaces3(OFB.sPlI(0, iA) & "")
        For i As Integer = 0 To OFB.iAnzF - 1
            ' sSortF(0, i) holds the family record number as text. A value of -1 marks a slot
            ' without a family and is skipped.
            Dim k As Integer = CInt(OFB.sSortF(0, i))
            If k > -1 AndAlso Not hid(OFB.bDaF(4, k), OFB.boDaF(2, k)) Then AddPlaces3(OFB.sPlF(0, k) & "")
        Next
        ' Nothing was collected, so not even the heading row is written.
        If sPlacesPers.Length < 3 Then Exit Sub
        OfbAus("<tr><td>&nbsp;</td><td colspan=3><span class=""gpn"">" & OFB.sParT(9) & ":</span></td></tr>")
        For Each sP As String In sPlacesPers.Trim("¤"c).Split("¤"c)
            ' Places not found in aPlaces still get a row, just without link icons.
            Dim k As Integer = OFB.aPlaces.IndexOf(sP), sL As String = ""
            If k > -1 Then
                ' z is the zoom level shared by the OSM, Wikimapia and both Historic Place links.
                Dim sLa As String = OFB.sPlaces(1, k), sLo As String = OFB.sPlaces(2, k), z As String = CStr(D.nudOptLaLo.Value)
                If D.chkPlacesGov.Checked AndAlso OFB.sPlaces(0, k) <> "" Then sL &= MapLink("http://www.gov.genealogy.net/item/show/" & OFB.sPlaces(0, k), "compgen_k.png", "GOV")
                ' Only the latitude text is tested for being empty. A missing longitude still
                ' produces links with an empty value.
                If sLa <> "" Then
                    ' Val reads a leading number with "." as the decimal separator regardless of
                    ' culture. Text that is not numeric gives 0.
                    Dim la As Double = Val(sLa), lo As Double = Val(sLo)
                    If D.chkPlacesGoMap.Checked Then sL &= MapLink("https://www.google.com/maps/search/?api=1&query=" & sLa & "," & sLo, "googlemap.png", "Google Map")
                    If D.chkPlacesOsm.Checked Then sL &= MapLink("https://www.openstreetmap.org/?mlat=" & sLa & "&mlon=" & sLo & "#map=" & z & "/" & sLa & "/" & sLo, "osm.png", "Open Street Map")
                    If D.chkPlacesWiMap.Checked Then sL &= MapLink("http://wikimapia.org/#z=" & z & "&lat=" & sLa & "&lon=" & sLo, "wikimapia.png", "Wikimapia")
                    ' The link is written only when the coordinates fall inside the box set by the
                    ' four text fields, with the bounds included.
                    If D.chkPlacesHist.Checked AndAlso la <= Val(D.txtHistLaO.Text) AndAlso la >= Val(D.txtHistLaU.Text) AndAlso lo <= Val(D.txtHistLoO.Text) AndAlso lo >= Val(D.txtHistLoU.Text) Then _
                        sL &= MapLink("https://gk.historic.place/historische_objekte/l/" & D.cmbOptHist.Text & "/index.html?zoom=" & z & "&lat=" & sLa & "&lon=" & sLo, "histplac.png", "Historic Place")
                    If D.chkPlacesHistSpec.Checked AndAlso la <= Val(D.txtHistSpLaO.Text) AndAlso la >= Val(D.txtHistSpLaU.Text) AndAlso lo <= Val(D.txtHistSpLoO.Text) AndAlso lo >= Val(D.txtHistSpLoU.Text) Then _
                        sL &= MapLink("https://www.historic.place/themes/" & D.cmbOptHistSpec.Text & "/index.html?zoom=" & z & "&lat=" & sLa & "&lon=" & sLo, "aquaeduct.png", "Historic Place " & D.cmbOptHistSpec.Text)
                    ' uMap needs a non-blank map id and takes its zoom from its own control, not
                    ' from z.
                    If D.chkPlacesUmap.Checked AndAlso D.txtPlacesUmap.Text.Trim <> "" Then _
                        sL &= MapLink("https://" & D.cmbPlacesUmapSer.Text & "/map/" & D.txtPlacesUmap.Text.Trim & "#" & D.nudPlacesUmap.Value & "/" & sLa & "/" & sLo, "umap.png", "uMap")
                End If
            End If
            OfbAus("<tr><td colspan=2>&nbsp;</td><td colspan=2>" & sP & sL & "</td></tr>")
        Next
    End Sub

    ''' <summary>
    ''' Only the URL has "&amp;" escaped to "&amp;amp;" for the attribute value. The image name and
    ''' alt text go in unescaped.
    ''' </summary>
    Private Function MapLink(ByVal sUrl As String, ByVal sImg As String, ByVal sAlt As String) As String
        Return " <a href=""" & sUrl.Replace("&", "&amp;") & """ target=""_blank""><img src=""" & sImg & """ alt=""" & sAlt & """ title=""" & sAlt & """ border=""0""></a>"
    End Function

    Public Function AddSd(ByVal i As Integer, Optional ByVal bo As Boolean = True) As String
        ' Subfolder prefix for entry i when boTypSdEd is set; otherwise an empty string. The
        ' folder number is Round(0.499 + i / siAnzEdInSd), clamped to 1..iAnzSdEd and padded to
        ' two digits. For example, with 100 entries per folder, i 100 gives 1.499, which becomes
        ' "01/", and i 101 gives 1.509, which becomes "02/". i 0 gives 0, which is clamped to
        ' "01/".
        Return If(boTypSdEd, (If(bo, sRpat, "")) & Math.Max(1, Math.Min(iAnzSdEd, Math.Round(0.499 + (i / siAnzEdInSd)))).ToString.PadLeft(2, CChar("0")) & "/", "")
    End Function

    Private Function CalcColW(Optional ByVal iMul As Single = 1) As Integer
        ' Width is 9 units per character of the longest entry number, meaning prefix plus iAdNr +
        ' iAnzP plus one, with at least 6 characters, times iMul. For example, an empty prefix and
        ' 12345 give 5 + 1 = 6 characters, which is 54 units.
        Return CInt(iMul * 9.0F * Math.Max(6, 1 + (sPreNr & CStr(iAdNr + iAnzP)).Length))
    End Function
    ''' <summary>
    ''' Only in print mode is a differing separator replaced by sTrS. Otherwise sT is left as
    ''' passed.
    ''' </summary>
    Private Sub Adjust_sTrS(ByRef sT As String)
        If sT <> sTrS Then
            If boPrt Then
                sT = sTrS
            End If
        End If
    End Sub
    Private Sub Adjust_sTCm(ByRef sT As String)
        If sT <> sTCm Then
            If boPrt Then
                sT = sTCm
            End If
        End If
    End Sub
    ''' <summary>
    ''' Records a triple: current entry number iLfdNr, person record, and reference type. Persons
    ''' with code 3 get no reference. The table grows by P300 when the count reaches its upper
    ''' bound.
    ''' </summary>
    Private Sub FillRefVerzP(ByVal RnrP As Integer, ByVal typ As Integer)

        If bDaI(8, RnrP) <> 3 Then ' typ

            If iAnzRp = iRefMaxP Then iRefMaxP += P300 : ReDim Preserve iRefVerzP(2, iRefMaxP)
            iRefVerzP(0, iAnzRp) = iLfdNr
            iRefVerzP(1, iAnzRp) = RnrP
            iRefVerzP(2, iAnzRp) = typ
            iAnzRp += 1
        End If

    End Sub

    Private Sub FillRefPall(ByVal RnrP As Integer)

        ' Only a repeat of the last stored number is skipped, so duplicates that are not adjacent
        ' stay in the list.
        If iAnzPall = 0 OrElse iRefPall(iAnzPall - 1) <> RnrP Then
            If iAnzPall = iRefMaxPall Then iRefMaxPall += P500 : ReDim Preserve iRefPall(iRefMaxPall)
            iRefPall(iAnzPall) = RnrP
            iAnzPall += 1
        End If

    End Sub
    Private Sub FillRefVerzE(ByVal RnrE As Integer)
        ' Families with code 3 get no reference, the same rule as for persons.
        If bDaF(4, RnrE) <> 3 Then
            If iAnzRe = iRefMaxE Then iRefMaxE += E300 : ReDim Preserve iRefVerzE(1, iRefMaxE)
            iRefVerzE(0, iAnzRe) = iLfdNr
            iRefVerzE(1, iAnzRe) = RnrE
            iAnzRe += 1
        End If
    End Sub

    ''' <summary>
    ''' Fills iRef with the sorted 1-based entry numbers that refer to person iRnrP. It always
    ''' starts with the person's own id. With boPart and sDaI(19) "F", it adds ids from the family
    ''' records listed in sDaI(49) and from the partner column of the iD2RpM rows keyed by this
    ''' person. Ids beyond iD2RsP's upper bound are dropped so the conversion below stays in range.
    ''' </summary>
    Private Sub FindRefIdP(ByVal iRnrP As Integer, ByRef iRef() As Integer, ByVal boPart As Boolean, Optional ByVal boVM_K As Boolean = False)

        ' collect active relationshipts
        ' used in PagePers
        ' used in AsObdP1 to fill iRefVerzP()
        ' iDaI(0, ) = Single id of a person [RecKey]
        ' iD2RsP(0, ) = record number of person
        ' iDaI(0, Rnr) = id of person Rnr
        ' iDaF(1, ) = Single id of family of person Rnr
        ' iD2RsP(2, iD2RsP(1, iDaF(1, iDaI(2, ) )) = id of second partner of marriage of person Rnr
        ' iD2RsP(2, ) = record number of second partner
        ' iD2RpU(0, ) = record number of participant of event
        ' iD2RsP_U(1, ) = single id of participant

        Dim x1D2RsP As Integer
        ' Start capacity of 11 slots. It grows by 10 whenever the count reaches iRefMax, before
        ' each write.
        Dim iRefMax As Integer = 10
        Dim iIdxNr() As Integer = New Integer(iRefMax) {}
        Dim iAnz As Integer
        Dim x1Max, k, idx As Integer

        iAnz = 1
        iIdxNr(0) = iDaI(0, iRnrP)

        If boPart Then
            ' add id from FAMC & FAMS
            ' used in MySummary1 and PrintPersDet1-JobPart
            If sDaI(19, iRnrP) = "F" Then
                If sDaI(49, iRnrP) <> "" Then
                    For Each sRecIdF As String In sDaI(49, iRnrP).Split(CChar("¤"))
                        If iAnz = iRefMax Then
                            iRefMax += 10
                            ReDim Preserve iIdxNr(iRefMax)
                        End If
                        ' Zero or negative ids are skipped.
                        If iDaF(1, CInt(sRecIdF)) > 0 Then
                            x1D2RsP = CInt(iDaF(1, CInt(sRecIdF)))
                            If x1D2RsP <= iD2RsP.GetUpperBound(1) Then
                                iIdxNr(iAnz) = x1D2RsP
                                iAnz += 1
                            End If
                        End If
                    Next
                End If

                ' The search runs over rows 0 to iRecId - 1 for the person's own id in column 1. A
                ' result of -1 means no partner rows exist.
                idx = Base.FindLowest(iD2RpM, CInt(0), iRecId - 1, iIdxNr(0), 1)
                If idx > -1 Then
                    ' This person's rows must be contiguous. The loop ends at the first row with a
                    ' different key or at the end of the table.
                    Do While iDaI(0, iRnrP) = iD2RpM(1, idx)

                        If iDaI(2, iD2RpM(0, idx)) <> 0 Then
                            If iAnz = iRefMax Then
                                iRefMax += 10
                                ReDim Preserve iIdxNr(iRefMax)
                            End If

                            x1D2RsP = CInt(iDaI(2, iD2RpM(0, idx)))

                            If x1D2RsP <= iD2RsP.GetUpperBound(1) Then
                                iIdxNr(iAnz) = x1D2RsP
                                iAnz += 1
                            End If
                        End If

                        idx += 1
                        If idx >= iRecId Then Exit Do
                    Loop
                End If
            End If
        End If

        ' dedup sort
        ReDim iRef(iAnz - 1)
        For i = 0 To iAnz - 1
            ' Each id is mapped through iD2RsP(0, …) and shifted by one. A lookup of -1 therefore
            ' becomes 0, which the fallback below detects.
            iRef(i) = 1 + iD2RsP(0, iIdxNr(i))
        Next i
        If iAnz > 1 Then Base.SortInt_1Dbu(iRef, 0, iAnz - 1)

        ' If the only number found is 0, the person has no entry of their own, so a related entry
        ' is looked up instead.
        If iAnz = 1 AndAlso iRef(0) = 0 Then
            If boVM_K AndAlso bTyp <> 2 AndAlso bTyp <> 9 Then
                ' Uses iDaI(2, …) when it is positive, otherwise iDaI(1, …), and converts that id
                ' the same way as above.
                iIdxNr(0) = CInt(IIf(iDaI(2, iRnrP) > 0, iDaI(2, iRnrP), iDaI(1, iRnrP)))
                iRef(0) = 1 + iD2RsP(0, iIdxNr(0))
            Else
                ' Special KDS for divorsed people
                ' no 2. Partner in marage table with record of 1. Partner
                iRef(0) = 1 + Find_VatMutIdx_Kind(iRnrP)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Looks up the iSortP29_0 rows keyed by iDaI(2, …), or by iDaI(1, …) if the first key finds
    ''' nothing. It returns the first row whose sSortP(6, …) equals iDaI(1, …) - 1, or -1 when none
    ''' matches, which the caller turns into entry 0.
    ''' </summary>
    Private Function Find_VatMutIdx_Kind(ByVal iRnrP As Integer) As Integer
        Dim idx0, idx2 As Integer
        Dim iId As Integer
        idx0 = -1
        idx2 = -1

        iId = iDaI(2, iRnrP)
        If iId > 0 Then idx0 = Base.FindLowest(iSortP29_0, 0, iAnzP - 1, iId, 1)

        If idx0 < 0 Then
            iId = iDaI(1, iRnrP)
            If iId > 0 Then idx0 = Base.FindLowest(iSortP29_0, 0, iAnzP - 1, iId, 1)
        End If

#Disable Warning BC42016 ' Konvertierung von "Double" in "Integer".
        If idx0 > -1 Then
            ' The rows for one id are contiguous. The scan stops at a different key or at iAnzP.
            Do While iId = iSortP29_0(1, idx0)
                If sSortP(6, iSortP29_0(0, idx0)) = iDaI(1, iRnrP) - 1 Then ' Ehen Elternteil
                    idx2 = iSortP29_0(0, idx0)
                    Exit Do
                End If
                idx0 += 1
                If idx0 >= iAnzP Then Exit Do
            Loop
        End If
#Enable Warning BC42016 ' Konvertierung von "Double" in "Integer".
        Return idx2
    End Function

    ''' <summary>
    ''' sDaI(54, k) lists family record numbers separated by "¤". A single entry is returned without
    ''' checking aRec. With several entries, the first one whose two ids minus one equal aRec(0) and
    ''' aRec(1) is returned. No match or an empty list gives -1.
    ''' </summary>
    Private Function GetFamRecId(ByVal k As Integer, ByVal aRec As ArrayList) As Integer
        ' find the person's record in FAMC which is father or mother of the current family 
        Dim idx As Integer = -1
        Dim sRec() As String

        If sDaI(54, k).Length > 0 Then
            sRec = sDaI(54, k).Split(CChar("¤"))
            If sRec.Length > 1 Then
                For i = 0 To sRec.Length - 1
                    If aRec(0) = iDaF(1, CInt(sRec(i))) - 1 AndAlso aRec(1) = iDaF(2, CInt(sRec(i))) - 1 Then
                        idx = CInt(sRec(i))
                        Exit For
                    End If
                Next
            Else
                idx = CInt(sRec(0))
            End If
        End If

        Return idx
    End Function

    ''' <summary>
    ''' Builds the reference links for a person: sRefG for the overall file and sRefE for the single
    ''' files. Because iRef is sorted and equal neighbours are skipped, each number appears once.
    ''' The first link is preceded by ", " and later ones only by a space. Since Rnr0 starts at 0,
    ''' an entry number of 0 is never written.
    ''' </summary>
    Private Sub GetRefIdPK1(ByVal iRnrP As Integer, ByVal boPart As Boolean, ByRef sRefE As String, ByRef sRefG As String)

        ' In Einzeldatei wird ein Index nach Einträgen dieser Person eingefügt: FRef

        Dim k, Rnr0 As Integer
        Dim iRef() As Integer = New Integer(0) {}
        Dim sSep As String = ","

        sRefE = "" : sRefG = ""

        FindRefIdP(iRnrP, iRef, boPart, False)

        Rnr0 = 0
        For i = 0 To iRef.Length - 1
            k = iRef(i)
            If k <> Rnr0 Then
                ' Displayed number is prefix plus k + iAdNr. For example, an empty prefix with
                ' iAdNr 100 and k 5 gives "105".
                xNr = sPreNr & CStr(k + iAdNr)

                If boGesDat Then
                    ' With boRefDel the number is written as plain styled text without a link.
                    If boRefDel Then
                        sRefG &= sSep & " " & sSc(0, 16) & sNamLn(0) & xNr & sNamLn(1) & sSc(1, 16) & " " 'Deleted
                    Else
                        sRefG &= sSep & " <a href=""" & sFiNaI & k & """>" & sSc(0, 16) & sNamLn(0) & xNr & sNamLn(1) & sSc(1, 16) & "</a> " 'Lnks Gesamt
                    End If
                End If
                ' Single-file links carry the AddSd subfolder prefix of the target entry.
                If boEinDat Then sRefE &= sSep & " <a href=""" & AddSd(k) & sFiNaE & k & sFiEx & """>" &
                   sSc(0, 16) & sNamLn(0) & xNr & sNamLn(1) & sSc(1, 16) & "</a> " 'Lnks Einzel

                Rnr0 = k : sSep = ""
            End If
        Next i

    End Sub

    ''' <summary>
    ''' "E" gets the footer text, the closing tags, and its file closed. "G" gets only the closing
    ''' tags and the close, because Check_PrntSplit writes its footer text. Any other Typ gets the
    ''' closing tags and no file is closed.
    ''' </summary>
    Public Sub Fusszeilen(ByVal Typ As Char)
        ' unterer Teil der Datei


        If CStr(Typ) = "E" Then FusszeilenText("E"c, boSupAutor)
        Ofb1Aus(Typ, "</body></html>")

        Select Case Typ
            Case "E"c
                If boEinDat Then oEinzFile.Close()
            Case "G"c
                If boGesDat Then oGesaFile.Close()
        End Select
    End Sub
    Public Sub FusszeilenText(ByVal Typ As Char, Optional ByVal boSupFooter As Boolean = False)
        ' Footer text
        Dim sFBody As String

        Ofb1Aus(Typ, "<hr size=""4"" width=""80%"">")
        Ofb1Aus(Typ, "<!-- V: " & PgmVers & " -->")
        Ofb1Aus(Typ, "<div align=""center""><a name=""bot""></a>")
        If DfOpt.chkRedFuss.Checked Then Ofb1Aus(Typ, "<span style=""font-size:90%; line-height:95%"">")

        ' Spaces are ignored when measuring the custom footer. Text shorter than iFootMin is
        ' replaced by the built-in notice, whose %1 marker the InsDat call below is given the
        ' author markup for.
        If sFoot.Replace(" ", "").Length < iFootMin Then
            sFBody = "Dieser Bericht und sämtliche darin enthaltene Informationen dürfen ohne Einverständnis des Autors<BR>%1<BR>nicht anderweitig verwendet oder weitergegeben werden."
        Else
            sFBody = sFoot
        End If
        ' The text stays in the file but is hidden from the page.
        If boSupFooter Then sFBody = "<!-- " & sFBody & " -->"

        ' sHomePage goes before the author and "</a>" after it, so sHomePage has to supply the
        ' opening anchor tag.
        If boHomePage Then
            Ofb1Aus(Typ, Base.InsDat(sFBody, "<b>" & sHomePage & sAusAutor & "</a></b>", "", "", ""))
        Else
            Ofb1Aus(Typ, Base.InsDat(sFBody, "<b>" & sAusAutor & "</b>", "", "", ""))
        End If

        ' impress
        If DfOpt.txtImpress.Text.Length > 0 Then
            Ofb1Aus(Typ, "<br><a href=""" & DfOpt.txtImpress.Text & """ target=""_blank"">" & lOu(295) & "</a>")
        End If

        If DfOpt.chkRedFuss.Checked Then Ofb1Aus(Typ, "</span>")

        Ofb1Aus(Typ, "<p><span style=""font-size:xx-small; font-style:italic; line-height:95%"">")
        ' Builds the current date as year, month and day joined by dots, with month and day padded
        ' to two digits (month 3 gives "03"), for AusDatForm to format.
        sFBody = Date.Now.Year & "." & (Date.Now.Month.ToString).PadLeft(2, CChar("0")) & "." & (Date.Now.Day.ToString).PadLeft(2, CChar("0"))

        ' With boRefDel the application name is written without its home page link.
        If boRefDel Then
            Ofb1Aus(Typ, Base.InsDat(lOu(39), Ged.AusDatForm(sFBody, CInt(0), CInt(0), False), sAppFooNam & " &copy;" & sVerOut, "Jan Beispiel", ""))
        Else
            Ofb1Aus(Typ, Base.InsDat(lOu(39), Ged.AusDatForm(sFBody, CInt(0), CInt(0), False), "<a href=""" & sHomeP.TrimEnd(CChar("/")) & """ target=""_blank"">" & sAppFooNam & "</a> &copy;" & sVerOut, "Jan Beispiel", ""))
        End If
        ' und in Erg-datei
        Ofb1Aus(Typ, Base.InsDat(lOu(40), Path.GetFileName(sDatFile), "", "", "") & "</span></p></div>")

    End Sub

    ' open and close tld
    Private Sub Check_PrntSplit(ByVal idx As Integer)

        '  close en open tbl
        '  during the previous loop the case it was triggered here already

        Dim key As String

        ' find day key of record idx
        If idx = -1 Then
            ' Index -1 has no record, so the fixed key "¤" is compared instead.
            key = "¤"
        ElseIf boSrtLedMut AndAlso sSortP(0, idx) = "-1" Then
            ' For these rows the key is the first character of sDaI(1, …) of the record named in
            ' sSortP(6, idx). An empty string there would throw.
            key = sDaI(1, CInt(sSortP(6, idx)))(0)
        Else
            key = sSortP(1, idx)(0)
        End If

        ' A new file starts only when the key passes the current boundary and splits remain.
        If key > sPrntSplit(iSplitCnt) AndAlso iSplitCnt < iPrntSplit Then ' close and open
            Do

                ' iSplitCnt never passes iPrntSplit - 1, so the last file is left open for the
                ' remaining output.
                If iSplitCnt >= iPrntSplit - 1 Then Exit Do

                BufferCloseG()
                ' For type 9 the footer is wrapped in a table row spanning 8 columns, and sLast
                ' follows. Other types write sLast first and the footer after it.
                If bTyp = 9 Then
                    oGesaFile.WriteLine("<tr><td colspan=""8"">")
                    If boPrtKopfFuss OrElse (Not boPrtKopfFuss AndAlso iSplitCnt = iPrntSplit - 1) Then
                        FusszeilenText("G"c)
                    End If
                    oGesaFile.WriteLine("</td></tr>")
                    oGesaFile.WriteLine(sLast)
                Else
                    oGesaFile.WriteLine(sLast)
                    If boPrtKopfFuss OrElse (Not boPrtKopfFuss AndAlso iSplitCnt = iPrntSplit - 1) Then
                        FusszeilenText("G"c)
                    End If
                End If
                oGesaFile.WriteLine("</body></html>")
                oGesaFile.Close()

                My.Forms.OFB.StatWrite(Base.InsDat(lMs(56), iLfdNr.ToString("#,##0"), iAnzP.ToString("#,##0"), "", "")) 'Personen gedruckt

                iSplitCnt += 1
                ' Title suffix giving part iSplitCnt + 1 of iPrntSplit.
                sSplitTit = Base.InsDat(lOu(36), iSplitCnt + 1, iPrntSplit, "", "") ' Fortsetzungsbericht 3 von 4
                KopfzeilenPrint()
                ' The loop repeats while the key is still beyond the new boundary, so one call can
                ' write several files without any records.
                BufferOpenG()
            Loop While key > sPrntSplit(iSplitCnt)
        End If

    End Sub
    ''' <summary>
    ''' Ends the current table and opens a new one with the same column group and header row. Type 9
    ''' omits the full-width style.
    ''' </summary>
    Private Sub Check_PrntTabSplit()
        oGesaFile.WriteLine("</table>")
        Select Case bTyp
            Case 9
                oGesaFile.WriteLine("<table" & sBorder & ">")
                oGesaFile.WriteLine(sColGrpG)
            Case Else
                oGesaFile.WriteLine("<table style=""width:100%""" & sBorder & ">")
                oGesaFile.WriteLine(sColGrpG)
        End Select
        oGesaFile.WriteLine(sTabKopfG)

    End Sub
    Private Sub KopfzeilenPrint()
        ' head of file
        Dim sFNam, sIendG As String

        ' With splitting, ".htm" becomes "_w" plus the file number plus ".htm", so "x.htm" with
        ' iSplitCnt 1 becomes "x_w2.htm". Replace acts on every ".htm" in the name.
        sIendG = CStr(IIf(boPrntSplit, "_w" & (iSplitCnt + 1).ToString & ".htm", "_w.htm"))

        sFNam = sOfbFiNa.Replace(".htm", sIendG)
        Kopfzeilen("G"c, sFNam, , "cu")

        ' Without per-file headers, the subtitle gets no "n of m" suffix.
        If Not boPrtKopfFuss Then sSplitTit = ""

        ' Type 9 places the title inside the first table row. Other types write it before the
        ' table.
        If bTyp = 9 Then
            oGesaFile.WriteLine("<table" & sBorder & ">")
            oGesaFile.WriteLine(sColGrpG)
            oGesaFile.WriteLine("<tr><td colspan=""8"">")
            If boPrtKopfFuss OrElse iSplitCnt = 0 Then Titelzeilen("G"c)
            oGesaFile.WriteLine("</td></tr>")
        Else
            If boPrtKopfFuss OrElse iSplitCnt = 0 Then Titelzeilen("G"c)
            oGesaFile.WriteLine("<table style=""width:100%""" & sBorder & ">")
            oGesaFile.WriteLine(sColGrpG)
        End If
        oGesaFile.WriteLine(sTabKopfG)

    End Sub

    ''' <summary>
    ''' Kopf4Zeilen writes the start of the file. "W" is then handled as "E" for the meta lines, the
    ''' body tag and the title lines.
    ''' </summary>
    Private Sub Kopfzeilen(ByVal Typ As Char, ByVal FiNa As String, Optional ByVal TitZus As String = "", Optional ByVal Css As String = "cu")
        ' oberer Teil der Datei (bis body)
        Kopf4Zeilen(Typ, FiNa, TitZus, Css, "")

        If CStr(Typ) = "W" Then Typ = "E"c

        Ofb1Aus(Typ, "<meta name=""description"" content=""" & sOfbName & """>")
        Ofb1Aus(Typ, "<meta name=""author"" content=""" & sAusAutor & """>")
        ' Print output gets no keywords meta line.
        If Not boPrnt Then Ofb1Aus(Typ, "<meta name=""keywords"" content=""" & lOu(41) & ", " & sNamTit & """>")

        Ofb1Aus(Typ, "</head><body>")
        If CStr(Typ) = "E" Then Titelzeilen("E"c, boTitZeiEin)

    End Sub
    Private Sub Titelzeilen(ByVal Typ As Char, Optional ByVal boTit As Boolean = True)


        ' The h1 also carries the "top" anchor.
        If boTit Then Ofb1Aus(Typ, "<div align=""center""><h1><a name=""top""></a>" & sOutTit & "</h1></div>")

        ' Without a subtitle, only a lone "</div>" is written.
        If sSubTit.Length > 0 Then
            Ofb1Aus(Typ, "<div align=""center""><h2>" & sSubTit & IIf(CStr(Typ) = "G", sSplitTit, "") & "</h2></div>")
        Else
            Ofb1Aus(Typ, "</div>")
        End If

        ' Navigation rows are added only to single-entry files, and only when those files are
        ' being written.
        If CStr(Typ) = "E" AndAlso boEinDat Then NaviZeilenE()

        Ofb1Aus(Typ, "")

    End Sub

End Class

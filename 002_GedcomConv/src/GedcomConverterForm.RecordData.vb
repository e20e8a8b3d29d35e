' Scans and rewrites GEDCOM text files line by line for the form. The rewriting passes hold one
' level-0 record (its header plus all deeper lines) in aBuff and act on it only when the next
' level-0 line arrives. Trans_Plac2Plac writes the working file back through a .tmp copy, adding
' place lines to individual and family records. ReadNRSIrecData reads the file once to fill the
' shared note, source, repository and ASSO tables, then trims and indexes them.
' ReadWriteEmptyRecData makes two passes: the first finds records without sub-lines, the second
' drops them and every line pointing to them.
Imports System.IO

Partial Public Class GedcomConverterForm

    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' This file reads fixed slots of this array: 31 is the progress text prefix, and 5 and 6 are
    ''' the caption and text of the error box.
    ''' </summary>
    Public Shared lMb() As String            ' Buttontext etc.

#End Region

#Region "Declarations"

#Region "Shared"

    ' ---------- RecID Data for Repositories ----------

#End Region

#Region "Local"


#End Region

#Region "Shared"

    ''' <summary>
    ''' Helper object used here for opening files, splitting tag lines, extracting ids, sorting and
    ''' preparing id lookups.
    ''' </summary>
    Public Shared Base As OFB_Base.OFB_Base
    ''' <summary>
    ''' sGedFiNaM is the file that ReadWriteEmptyRecData replaces, and its name plus ".tmp" names
    ''' the scratch file. sGedFiNaT is the file that Trans_Plac2Plac rewrites in place and that
    ''' ReadNRSIrecData reads.
    ''' </summary>
    Public Shared sGedFiNaM, sGedFiNaT As String
    ''' <summary>
    ''' This file uses slot 65 for dropped empty records, 66 for dropped references to them and 80
    ''' for places given extra data.
    ''' </summary>
    Public Shared bCntS(iCntStr) As Int32 ' Statistics

    ''' <summary>
    ''' Slot 2 counts each repository reference replaced inside a source text by InsRepoDat.
    ''' </summary>
    Public Shared iCntRi(2) As Int32  ' Statistics Ri

#Region "Note"
    ''' <summary>
    ''' aNote holds note ids in read order, and aNoteSo is a clone of it that Base.PrepRecIdData
    ''' prepares together with iNote. aSour/aSourSo and aRepo/aRepoSo are built the same way.
    ''' </summary>
    Public Shared aNote, aNoteSo As New ArrayList    ' aNote Id,RecLine       - Records 'Notes'
    Public Shared sNote(,) As String
    Public Shared iNote(,) As Int32
#End Region

    ''' <summary>
    ''' sSour(0, n) holds the text collected for the source whose id is aSour(n).
    ''' </summary>
    Public Shared aSour, aSourSo As New ArrayList ' aSour Id,RecLine - Records 'Sources'

    Public Shared sSour(,) As String
    Public Shared iSour(,) As Int32
    Public Shared sSourNam(,) As String
    ''' <summary>
    ''' iBez rows hold the INDI ordinal, the event number and the original entry index. sBez rows
    ''' hold the individual id and the collected ASSO sub-lines. arrBez lists each distinct event
    ''' number once.
    ''' </summary>
    Public Shared iBez(,) As Int32, sBez(,) As String, arrBez As New ArrayList
    ''' <summary>
    ''' idxBez(0, k) is the index in the sorted iBez of the first entry belonging to event
    ''' arrBez(k).
    ''' </summary>
    Public Shared idxBez(,) As Int32

    ''' <summary>
    ''' Ids of records that have only a header line, filled by the first pass of
    ''' ReadWriteEmptyRecData.
    ''' </summary>
    Public Shared aEmptyRec As New ArrayList

    ''' <summary>
    ''' Number of lines read between progress updates and DoEvents calls.
    ''' </summary>
    Public Shared iStep As Int32 = 500

#End Region

#End Region

    ''' <summary>
    ''' Maps the level-0 header in _firstLine to a record-type letter. It also restarts aBuff with
    ''' that header as entry 0, so callers must flush the previous record before calling this. Any
    ''' unknown header gives "X".
    ''' </summary>
    Private Function FindRtyp() As Char

        aBuff.Clear()
        aBuff.Add(_firstLine)

        Dim c As Char

        If _firstLine Like "0 @*@ INDI*" Then
            c = "I"c
        ElseIf _firstLine Like "0 @*@ FAM*" Then
            c = "F"c
        ElseIf _firstLine Like "0 @*@ SOUR*" Then
            c = "S"c
        ElseIf _firstLine Like "0 @*@ SNOTE*" Then
            c = "N"c
        ElseIf _firstLine Like "0 @*@ NOTE*" Then
            c = "N"c
        ElseIf _firstLine Like "0 @*@ OBJE*" Then
            c = "O"c
        ElseIf _firstLine Like "0 @*@ REPO*" Then
            c = "R"c
        ElseIf _firstLine Like "0 @*@ SUBM*" Then
            c = "U"c
        ElseIf _firstLine Like "0 @*@ _LOC*" Then
            c = "L"c
        ElseIf _firstLine.StartsWith("0 TRLR") Then
            c = "T"c
        ElseIf _firstLine.StartsWith("0 HEAD") Then
            c = "H"c
        Else
            c = "X"c
        End If

        FindRtyp = c

    End Function

    ''' <summary>
    ''' Writes every buffered line and adds one to iCntGedN per line. aBuff itself is left as it is.
    ''' </summary>
    Private Sub GedAusBuff()

        For b0 As Int32 = 0 To aBuff.Count - 1
            OutputFileWriter.WriteLine(aBuff.Item(b0))
            iCntGedN += 1
        Next

    End Sub

    ''' <summary>
    ''' The working file is copied to the scratch file and read from there, so sGedFiNaT can be
    ''' opened for writing at the same time.
    ''' </summary>
    Private Sub Trans_Plac2Plac()

        Dim sRec As String
        Dim h As String = sGedFiNaM & ".tmp"

        If File.Exists(h) Then File.Delete(h)

        File.Copy(sGedFiNaT, h)

        _inputFileReader = Base.FileOpen4Read(h, boGedEinUtf8Tmp)
        OutputFileWriter = Base.FileOpen4Write(sGedFiNaT, boGedAusUtf8)

        aBuff.Clear()

        iCntGed = 0
        iCntGedN = 0

        prbMain.Visible = True
        ' iCntGedT is the line total from an earlier pass. At the end it is replaced by the number
        ' of lines written here.
        prbMain.Maximum = iCntGedT
        prbMain.Value = 0

        sRec = GedEinAll()
        aBuff.Add(sRec)
        _firstLine = sRec

        Dim cTyp As Char = "H"c

        sRec = GedEinAll()

        While sRec IsNot Nothing

            If sRec.StartsWith("0") Then

                _firstLine = sRec
                ' iBuff is brought back in step with the buffer before the previous record is
                ' processed.
                iBuff = aBuff.Count

                ' cTyp is still the type of the record that has just ended; only "F" and "I"
                ' records get place data inserted.
                If cTyp = "F"c OrElse cTyp = "I"c Then
                    GetPlac4_PlacData()
                Else
                    GedAusBuff()
                End If

                cTyp = FindRtyp()
            Else
                aBuff.Add(sRec)
                iBuff += 1
            End If

            sRec = GedEinAll()
            ' A file without trailer still gets place data in its last record.
            If sRec Is Nothing AndAlso cTyp <> "T"c Then sRec = "0 TRLR"

        End While

        If aBuff.Count > 0 Then GedAusBuff()

        _inputFileReader.Close()
        OutputFileWriter.Close()

        iCntGedT = iCntGedN

        prbMain.Visible = False

        If File.Exists(h) Then File.Delete(h)

    End Sub

    ''' <summary>
    ''' Index 0 is the record header, so scanning starts at 1. a_Plac.IndexOf needs an exact text
    ''' match of the PLAC value.
    ''' </summary>
    Private Sub GetPlac4_PlacData()

        Dim i As Int32 = 1

        While i < aBuff.Count

            If aBuff.Item(i).ToString.StartsWith("2 PLAC") Then

                Dim sPlac As String = Base.GetMerkmal(aBuff.Item(i).ToString)
                Dim iPlac As Int32 = a_Plac.IndexOf(sPlac)

                If iPlac > -1 Then

                    ' Levels are compared as single characters, so "2" < "3" orders correctly for
                    ' one-digit levels.
                    Dim cLev As Char = aBuff.Item(i).ToString.Chars(0)
                    Dim sDat() As String
                    Dim boMap As Boolean = False
                    Dim boGov As Boolean = False

                    ' Moves i to the last line under this PLAC. For "2 PLAC X", "3 MAP", "1 DEAT",
                    ' the loop stops on "3 MAP" with boMap True and boGov False.
                    While i < aBuff.Count - 1 AndAlso cLev < aBuff.Item(i + 1).Chars(0)
                        i += 1
                        boMap = boMap OrElse aBuff.Item(i).ToString.StartsWith("3 MAP")
                        boGov = boGov OrElse aBuff.Item(i).ToString.StartsWith("3 _GOV")
                        If aBuff.Count <= i Then Exit While
                    End While

                    If Not boMap OrElse Not boGov Then

                        ' The place entry holds the MAP part before "#" and the _GOV line after
                        ' it. The MAP part's lines are separated by "¤".
                        sDat = a_PlacDat.Item(iPlac).ToString.Split("#"c)

                        If Not boMap AndAlso sDat(0) <> "" Then
                            ' New lines go directly after the last subordinate line. Advancing i
                            ' by three steps over a MAP part made of three lines.
                            aBuff.InsertRange(i + 1, sDat(0).Split("¤"c))
                            i += 3
                        End If

                        If Not boGov AndAlso sDat.Length > 1 AndAlso sDat(1) <> "" Then
                            aBuff.Insert(i + 1, sDat(1))
                            i += 1
                        End If

                        bCntS(80) += 1

                    End If

                End If

            End If

            i += 1

        End While

        ' The buffer is written whether or not anything was inserted, so this call replaces
        ' GedAusBuff for "F" and "I" records.
        GedAusBuff()

    End Sub

    Private Sub ReadNRSIrecData()

        iNrec = 0
        iSrec = 0
        iRrec = 0
        iAnzBez = 0
        iRecIdI = 0
        ' The tables start with room for iMaxAdd entries and grow in steps of iMaxAdd while
        ' reading.
        iMaxNrec = iMaxAdd
        iMaxSrec = iMaxAdd
        iMaxRrec = iMaxAdd
        iMaxBez = iMaxAdd

        boSour12 = chkSourRec.Checked AndAlso (chkSourRec1.Checked OrElse chkSourRec2.Checked)
        boSourNO = chkSourRec.Checked AndAlso (chkSourRecNO.Checked)
        ' Chooses which row of sSourNam provides the label prefixes, depending on chkSourRec1.
        idxSnam = IIf(chkSourRec1.Checked, 0, 1)

        aNote.Clear()
        aNoteSo.Clear()
        aSour.Clear()
        aSourSo.Clear()
        aRepo.Clear()
        aRepoSo.Clear()

        boPhR = False

        ' Only row 0 of these two-dimensional tables is used. Tables whose option is off are not
        ' reallocated.
        If chkNoteRec.Checked Then sNote = New String(0, iMaxNrec) {}
        If chkSourRec.Checked Then sSour = New String(0, iMaxSrec) {}
        If boSour12 Then sRepo = New String(0, iMaxRrec) {}
        If chk_Evn2Asso.Checked Then iBez = New Int32(2, iMaxBez) {} : sBez = New String(1, iMaxBez) {}   ' EVENT / ASSO / General 

        _inputFileReader = Base.FileOpen4Read(sGedFiNaT, boGedEinUtf8Tmp)

        iCntGed = 0
        prbMain.Visible = True
        prbMain.Value = 0

        Dim _sRec As String = GedEinAll()

        Dim i1, i2 As Int32
        Dim Id As String

        While _sRec IsNot Nothing

            If _sRec.StartsWith("0") Then

                ' For "0 @N1@ NOTE", i1 is 5, and Substring(2, i1 - 1) gives "@N1@". Positions
                ' above 3 require an id between "0 @" and the tag.
                i1 = Math.Max(_sRec.IndexOf("@ NOTE"), _sRec.IndexOf("@ SNOTE"))
                i2 = _sRec.IndexOf("@ SOUR")

                Dim i0 As Int32 = _sRec.IndexOf("@ INDI")
                Dim i3 As Int32 = _sRec.IndexOf("@ REPO")

                ' Dispatch order matters: with chk_Evn2Asso set, an INDI line never reaches the
                ' other branches.
                If i0 > 3 AndAlso chk_Evn2Asso.Checked Then

                    ' Get_EvnData, GetSourRecData and GetRepoRecData take _sRec ByRef and return
                    ' with the next level-0 line in it, so only the fallthrough branches read a
                    ' new line.
                    Get_EvnData(_sRec, i0)

                ElseIf i1 > 3 AndAlso chkNoteRec.Checked Then

                    If _sRec.IndexOf("@ SNOTE") > -1 Then
                        ' The third argument is one higher for SNOTE, whose tag is one character
                        ' longer than NOTE.
                        GetNoteRecData(_sRec.Substring(2, i1 - 1), _sRec, i1 + 1)
                    Else
                        GetNoteRecData(_sRec.Substring(2, i1 - 1), _sRec, i1)
                    End If

                ElseIf i2 > 3 AndAlso chkSourRec.Checked Then

                    Id = _sRec.Substring(2, i2 - 1)
                    GetSourRecData(Id, _sRec)

                ElseIf i3 > 3 AndAlso boSour12 Then

                    Id = _sRec.Substring(2, i3 - 1)
                    GetRepoRecData(Id, _sRec)

                Else
                    _sRec = GedEinAll()
                End If
            Else
                _sRec = GedEinAll()
            End If

        End While

        _inputFileReader.Close()
        prbMain.Visible = False

        If iNrec > 0 Then
            ' The tables are trimmed to the filled rows, so the upper bound becomes count minus
            ' one.
            ReDim Preserve sNote(0, iNrec - 1)
            aNoteSo = CType(aNote.Clone, ArrayList)
            Base.PrepRecIdData(aNoteSo, iNote)
        End If

        If iRrec > 0 Then
            ReDim Preserve sRepo(0, iRrec - 1)
            aRepoSo = CType(aRepo.Clone, ArrayList)
            Base.PrepRecIdData(aRepoSo, iRepo)
        End If

        If iSrec > 0 Then
            ReDim Preserve sSour(0, iSrec - 1)
            aSourSo = CType(aSour.Clone, ArrayList)
            Base.PrepRecIdData(aSourSo, iSour)


            ' boPhR is set when a source held a REPO pointer. Such pointers are stored between
            ' _phoneticRadix markers and are replaced here by the repository's name text.
            If boPhR Then
                Dim sT1 As String = _phoneticRadix & "@" : Dim sT2 As String = "@" & _phoneticRadix

                For i1 = 0 To iSrec - 1
                    Dim s As String = sSour(0, i1)
                    i2 = s.IndexOf(sT1)
                    If i2 > -1 Then
                        Dim i3 As Int32 = s.IndexOf(sT2)
                        Dim ss As String = s.Substring(i2 + 4, i3 - i2 - 3)
                        sSour(0, i1) = CStr(InsRepoDat(sSour(0, i1), sT1, sT2))
                    End If
                    ' Replace collapses each non-overlapping "¤¤" into one "¤", after the
                    ' substitution as well as in rows without a pointer.
                    sSour(0, i1) = sSour(0, i1).Replace("¤¤", "¤")
                Next

            End If

        End If

        If iAnzBez > 0 Then

            ReDim Preserve iBez(2, iAnzBez - 1)
            ReDim Preserve sBez(1, iAnzBez - 1)

            ' Sized for the worst case, where every entry has its own event number, and trimmed
            ' after the grouping.
            ReDim idxBez(0, iAnzBez)

            ' The grouping loop needs entries with the same event number (row 1) next to each
            ' other after this call. Row 2 keeps each entry's original index, so its sBez row can
            ' still be found.
            Base.SortInt_1Z(iBez, 0, iAnzBez - 1, 1, True)

            arrBez.Clear()

            Dim Idx, i2st As Int32
            Dim iBe As Int32 = -1

            For i As Int32 = 0 To iAnzBez - 1
                Idx = iBez(1, i)
                ' A new group starts whenever the event number changes. Sorted events 3, 3, 7 give
                ' arrBez = {3, 7} and idxBez = {0, 2}.
                If iBe <> Idx Then
                    arrBez.Add(Idx)
                    idxBez(0, i2st) = i
                    iBe = CInt(Idx)
                    i2st += 1
                End If
            Next

            ReDim Preserve idxBez(0, i2st - 1)

        End If

    End Sub

    ''' <summary>
    ''' Replaces each marker-wrapped repository id in dat with the name text from sRepo, and
    ''' recurses on the rest of the string after each replacement. An unknown id or a missing name
    ''' leaves an empty string in its place.
    ''' </summary>
    Private Function InsRepoDat(ByVal dat As String, _
                        ByVal t1 As String, ByVal t2 As String) As Object

        Dim l As String = "" : Dim i, i1, i2 As Int32 : Dim r As String

        If -1 < dat.IndexOf(t1) Then

            i1 = dat.IndexOf(t1) : i2 = dat.IndexOf(t2)
            ' The offsets 4 and 5 fit a four-character _phoneticRadix. With that, r takes in both
            ' "@" signs, as in "@R1@", which matches the ids stored in aRepo.
            r = dat.Substring(i1 + 4, i2 - i1 - 3)

            i = aRepoSo.BinarySearch(r)
            ' The position found in the searched list is mapped to a row of sRepo through iRepo.
            If -1 < i Then : i = iRepo(0, i) : Else : i = -1 : End If
            If -1 < i Then : l = sRepo(0, i) : End If

            InsRepoDat = dat.Substring(0, i1) & l : iCntRi(2) += 1
            dat = dat.Remove(0, i2 + 5)

            If 0 < dat.Length Then InsRepoDat = InsRepoDat & InsRepoDat(dat, t1, t2)

        Else
            InsRepoDat = dat
        End If

    End Function

    ''' <summary>
    ''' Reads the rest of an INDI record and collects, for each ASSO block, the event number given
    ''' in its RELA line together with the block's other sub-lines. Each stored entry is linked to
    ''' the individual's ordinal iRecIdI.
    ''' </summary>
    Private Sub Get_EvnData(ByRef sRec As String, ByVal idx As Int32)

        Dim iRID As Int32 = -1

        ' For "0 @I1@ INDI", idx is 5: the prefix "0 @I1@" is cut from the first "@", which gives
        ' "@I1@".
        Dim Id As String = sRec.Substring(0, 1 + idx).Substring(sRec.IndexOf("@"))

        Dim i As Int32 : Dim s As String, sRela As String = ""
        Dim sTag, sMerk As String

        sTag = "" : sMerk = ""
        Dim boFw As Boolean = True

        sRec = GedEinAll()

        While sRec IsNot Nothing AndAlso Not sRec(0) = "0"

            If sRec.StartsWith("1 ASSO") Then

                ' The arrays keep an upper bound of iMaxBez, one slot above this check, which
                ' leaves room for the store after the loop.
                If iAnzBez >= iMaxBez Then : iMaxBez += iMaxAdd

                    ReDim Preserve iBez(2, iMaxBez)
                    ReDim Preserve sBez(1, iMaxBez)

                End If

                ' The previous ASSO block is stored only when it carried a positive event number.
                ' Blocks without one are discarded.
                If 0 < iRID Then

                    iBez(0, iAnzBez) = iRecIdI
                    iBez(1, iAnzBez) = iRID
                    iBez(2, iAnzBez) = iAnzBez

                    sBez(0, iAnzBez) = Id
                    sBez(1, iAnzBez) = sRela

                    iAnzBez += 1 : iRID = -1 : sRela = ""

                End If

                sRela = ""

                sRec = GedEinAll()
                ' The inner loop has already read the line that ended it, so the outer loop must
                ' not read again.
                boFw = False

                While sRec IsNot Nothing AndAlso sRec(0) >= "2"

                    Base.SplitTagMerkmal(sTag, sMerk, sRec, True)

                    Select Case sTag

                        Case "2 RELA"
                            i = sMerk.IndexOf("_EVN")
                            If -1 < i Then

                                ' The number is read from five characters after "_EVN", so "_EVN
                                ' 12" gives 12.
                                iRID = CInt(sMerk.Substring(i + 5))
                                s = sMerk.Substring(0, Math.Max(0, i - 6))

                            End If

                        Case "2 TYPE"
                        Case Else
                            sRela &= "¤" & sRec


                    End Select

                    sRec = GedEinAll()

                End While

            End If

            ' Reads ahead only when no ASSO block consumed the lookahead line.
            If boFw Then
                sRec = GedEinAll()
            Else
                boFw = True
            End If

        End While

        If 0 < iRID Then

            iBez(0, iAnzBez) = iRecIdI
            iBez(1, iAnzBez) = iRID
            iBez(2, iAnzBez) = iAnzBez

            sBez(0, iAnzBez) = Id
            sBez(1, iAnzBez) = sRela
            iAnzBez += 1

        End If

        ' The ordinal counts every INDI record passed to this method, whether or not it had ASSO
        ' entries.
        iRecIdI += 1

    End Sub

    ''' <summary>
    ''' Builds one text for a source record: " SOUR", a space and the title, then "¤"-joined AUTH,
    ''' PUBL, REPO and TEXT parts (only when boSour12), then the NOTE/OBJE pointer lines (only when
    ''' boSourNO).
    ''' </summary>
    Private Sub GetSourRecData(ByVal Id As String, ByRef sRec As String)

        Const sABnk As String = " SOUR"

        Dim sTag As String, sMerk As String, sTitl As String, sNote As String
        Dim sBegr As String, bFrst As Boolean

        sTag = "" : sMerk = "" : sTitl = "" : sNote = ""
        sBegr = ""

        Dim boOK As Boolean = True

        sRec = GedEinAll()
        While sRec IsNot Nothing AndAlso Not sRec(0) = "0"

            If iSrec > iMaxSrec Then
                iMaxSrec += iMaxAdd
                ReDim Preserve sSour(0, iMaxSrec)
            End If

            ' Each new level-1 line first blocks continuations. Only a kept tag sets boOK again,
            ' and only TITL sets bFrst.
            If sRec.StartsWith("1") Then bFrst = False : boOK = False

            Base.SplitTagMerkmal(sTag, sMerk, sRec, True)

            Select Case sTag

                Case "1 TITL" : sTitl = sMerk : bFrst = True : boOK = True

                Case "1 TEXT" : If boSour12 Then sBegr &= "¤" & sSourNam(idxSnam, 3) & sMerk
                    boOK = boSour12

                Case "1 AUTH" : If boSour12 Then sBegr &= "¤" & sSourNam(idxSnam, 0) & sMerk
                    boOK = boSour12

                Case "1 REPO" : If boSour12 Then

                        If sMerk.StartsWith("@") Then
                            ' A repository pointer is wrapped in _phoneticRadix markers so that
                            ' ReadNRSIrecData can later swap in the name text through InsRepoDat.
                            sBegr &= ("¤" & _phoneticRadix & sMerk & _phoneticRadix) : boPhR = True
                        Else
                            sBegr &= "¤" & sSourNam(idxSnam, 2) & sMerk
                        End If

                    End If
                    boOK = boSour12

                Case "1 PUBL" : If boSour12 Then sBegr &= "¤" & sSourNam(idxSnam, 1) & sMerk
                    boOK = boSour12

                Case "1 NOTE", "1 OBJE" : boOK = False
                    If sMerk.StartsWith("@") Then
                        If boSourNO Then sNote &= "¤" & sRec.Substring(1)
                    End If
                Case Else

                    ' Continuation lines count only while boOK holds. CONC extends the title
                    ' directly, while other continuations of the title, or of any other kept part,
                    ' start a new "¤" part.
                    If boOK AndAlso Convert.CheckContConc(sTag, "2 CON") Then
                        If bFrst Then
                            If sTag = "2 CONC" Then
                                sTitl &= sMerk
                            Else
                                sTitl &= "¤" & sRec.Substring(1)
                            End If
                        Else
                            sBegr &= "¤" & sRec.Substring(1)
                        End If
                    Else
                        boOK = False
                    End If

            End Select

            sRec = GedEinAll()

        End While

        If 0 < sTitl.Length Then sBegr = " " & sTitl & sBegr
        If 0 < sNote.Length Then sBegr &= sNote

        ' A source that produced no text is not added to aSour, so lookups for its id find
        ' nothing.
        If 0 < sBegr.Length Then aSour.Add(Id) : sSour(0, iSrec) = sABnk & sBegr : iSrec += 1

    End Sub

    ''' <summary>
    ''' Stores only the first "1 NAME" of a repository record, skipping the seven characters of "1
    ''' NAME ". It adds the same sSourNam label used for plain-text REPO entries in sources.
    ''' </summary>
    Private Sub GetRepoRecData(ByVal Id As String, ByRef sRec As String)

        Dim boOK = True

        sRec = GedEinAll()

        While sRec IsNot Nothing AndAlso Not sRec(0) = "0"

            If boOK AndAlso sRec.StartsWith("1 NAME") Then

                If iRrec > iMaxRrec Then iMaxRrec += iMaxAdd : ReDim Preserve sRepo(0, iMaxRrec)

                aRepo.Add(Id)
                sRepo(0, iRrec) = sSourNam(idxSnam, 2) & sRec.Substring(7)

                iRrec += 1 : boOK = False

            End If

            sRec = GedEinAll()

        End While

    End Sub

    ''' <summary>
    ''' Shared reader for the passes that use _inputFileReader: it counts lines in iCntGed and
    ''' returns Nothing at end of file.
    ''' </summary>
    Private Function GedEinAll() As String

        Dim sRec As String = ""

        sRec = _inputFileReader.ReadLine

        If sRec IsNot Nothing Then

            iCntGed += 1

            If iCntGed Mod iStep = 0 Then

                WriteTss(lMb(31) & iCntGed.ToString("#,##0") & " (=> " & prbMain.Maximum.ToString("#,##0") & ")")

                ' The value is capped at Maximum because the line count can exceed the total the
                ' bar was set to.
                prbMain.Value = Math.Min(iCntGed, prbMain.Maximum)

                ' Lets the form repaint and process input during long passes.
                Application.DoEvents()

            End If

        End If

        Return sRec

    End Function

    Public Sub ReadWriteEmptyRecData()

        prbMain.Value = 0
        prbMain.Maximum = Convert.iCntGedN

        _inputFileReader = New StreamReader(sGedFiNaM, System.Text.Encoding.UTF8)

        bRtyp = iCntTxt

        aBuff.Clear() : aEmptyRec.Clear()

        Dim sRec As String = _inputFileReader.ReadLine.Trim
        iCntGed = 1

        ' Starting with type 98 means the first record (normally the header) is never listed as
        ' empty.
        bRtyp = 98 : _firstLine = sRec
        aBuff.Add(sRec)

        prbMain.Visible = True

        sRec = _inputFileReader.ReadLine

        While sRec IsNot Nothing

            sRec = sRec.Trim : iCntGed += 1

            If iCntGed Mod iStep = 0 Then

                WriteTss(lMb(31) & iCntGed.ToString("#,##0") & " (=> " & prbMain.Maximum.ToString("#,##0") & ")")

                prbMain.Value = Math.Min(iCntGed, prbMain.Maximum)

                Application.DoEvents()

            End If

            ' Lines that are empty after trimming are skipped in both passes.
            If sRec.Length Then

                If sRec.StartsWith("0") Then

                    _firstLine = sRec

                    iBuff = aBuff.Count
                    ' A record counts as empty when only its header is in aBuff. Type 2 counts
                    ' only when the header ends in "NOTE", types 3 and 4 always count, and types 5
                    ' to 9 count only when the header ends in that type's sRecN text.
                    Select Case bRtyp
                        Case 2
                            If aBuff.Count = 1 AndAlso aBuff.Item(0).ToString.EndsWith("NOTE") Then aEmptyRec.Add(Base.GetIdNo(aBuff.Item(0).ToString))
                        Case 3, 4
                            If aBuff.Count = 1 Then aEmptyRec.Add(Base.GetIdNo(aBuff.Item(0).ToString))
                        Case 5 To 9
                            If aBuff.Count = 1 AndAlso aBuff.Item(0).ToString.EndsWith(sRecN(bRtyp)) Then aEmptyRec.Add(Base.GetIdNo(aBuff.Item(0).ToString))
                    End Select

                    bRtyp = FindRtypI()
                Else
                    aBuff.Add(sRec)
                    iBuff += 1
                End If

            End If

            sRec = _inputFileReader.ReadLine

        End While

        _inputFileReader.Close()

        Dim h As String

        h = sGedFiNaM & ".tmp"

        ' Second pass: the same file is read again and every kept line goes to the scratch file,
        ' which then replaces the original.
        _inputFileReader = Base.FileOpen4Read(sGedFiNaM, boGedAusUtf8)
        OutputFileWriter = Base.FileOpen4Write(h, boGedAusUtf8)

        prbMain.Value = 0
        prbMain.Maximum = iCntGed

        iCntGedN = 0

        aBuff.Clear()

        sRec = _inputFileReader.ReadLine.TrimStart

        _firstLine = sRec
        aBuff.Add(sRec)

        prbMain.Visible = True

        sRec = _inputFileReader.ReadLine
        iCntGed = 1

        Dim sId0, sId As String
        Dim l As Char


        While sRec IsNot Nothing

            iCntGed += 1

            If iCntGed Mod iStep = 0 Then

                WriteTss(lMb(31) & iCntGed.ToString("#,##0") & " (=> " & prbMain.Maximum.ToString("#,##0") & ")")

                prbMain.Value = Math.Min(iCntGed, prbMain.Maximum)

                Application.DoEvents()

            End If

            If sRec.Length Then

                If sRec.StartsWith("0") Then

                    sId0 = Base.GetIdNo0(aBuff.Item(0).ToString)

                    ' Headers without an id (such as HEAD) are copied whole with no checks.
                    If sId0.Length > 1 Then

                        If aEmptyRec.IndexOf(sId0) < 0 Then
                            _bufferIndex = 1

                            GedAus(aBuff.Item(0).ToString)

                            Do While _bufferIndex < iBuff
                                sId = Base.GetIdNo(aBuff.Item(_bufferIndex).ToString)
                                If sId.Length > 1 Then

                                    If aEmptyRec.IndexOf(sId) < 0 Then
                                        GedAus(aBuff.Item(_bufferIndex).ToString)
                                        _bufferIndex += 1
                                    Else
                                        ' l is one level deeper than the pointer line, so a line
                                        ' "1 NOTE @N5@" pointing to an empty record drops itself
                                        ' and each following line of level 2 or deeper.
                                        l = Chr(1 + Asc(aBuff.Item(_bufferIndex).Chars(0)))

                                        Do While _bufferIndex < iBuff - 1 AndAlso l <= aBuff.Item(_bufferIndex + 1).Chars(0)
                                            _bufferIndex += 1
                                        Loop
                                        bCntS(66) += 1 : _bufferIndex += 1

                                    End If

                                Else : GedAus(aBuff.Item(_bufferIndex).ToString) : _bufferIndex += 1
                                End If
                            Loop

                        Else
                            bCntS(65) += 1
                        End If

                    Else

                        For b0 As Int32 = 0 To aBuff.Count - 1

                            GedAus(aBuff.Item(b0).ToString)

                        Next

                    End If

                    aBuff.Clear() : aBuff.Add(sRec) : iBuff = 1
                Else
                    aBuff.Add(sRec)
                    iBuff += 1
                End If  ' 0-Record

            End If

            sRec = _inputFileReader.ReadLine

        End While

        ' The last buffered record, normally the trailer, is written without checking for empty
        ' records or pointers.
        For b0 As Int32 = 0 To aBuff.Count - 1

            GedAus(aBuff.Item(b0).ToString)

        Next

        _inputFileReader.Close()
        OutputFileWriter.Close()

        Try

            ' The original is deleted before the scratch file takes its name. On failure the error
            ' box shows the scratch path, which remains on disk.
            System.IO.File.Delete(sGedFiNaM)
            System.IO.File.Move(h, sGedFiNaM)

        Catch ex As Exception
            MessageBox.Show(InsDat(lMb(6), "ReadWriteEmptyRecData", h, "", "") &
                            ex.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        prbMain.Visible = False

    End Sub

    Private Sub GedAus(ByVal sTxt As String)

        ' Writes one line and counts it in iCntGedN.
        OutputFileWriter.WriteLine(sTxt) : iCntGedN += 1 : End Sub

End Class

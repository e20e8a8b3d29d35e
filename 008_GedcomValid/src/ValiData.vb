' Runs the validator's optional plausibility checks over genealogy data that earlier parsing left
' in shared arrays: individual columns in sDaI/iDaI/boDaI, family columns in sDaF/iDaF/boDaF, plus
' lists of record IDs and references. CheckOtherOptions runs the name, sex, reference, record,
' link and tag checks chosen on the GedVal form. CheckDates compares birth, christening, death,
' burial, marriage, divorce, event and associate dates. Each finding goes through WriteLogC, or
' through WriteLogDI/WriteLogDF, which write to the form, raise the shared counters kLogG, kLogO
' and kLogD, and append date errors to iDate/sDateChk for the date list. Dates are fixed-width
' "yyyy.mm.dd" text compared as strings, with "0000.00.00" for unknown and ".00" parts for an
' unknown month or day.
Option Explicit On

Imports GedcomValid.GedVal

Public Class ValiData

    ''' <summary>
    ''' Passed as the second PrbInit argument at the start of CheckDates; the option run starts with
    ''' 5000 there and the later loops with 0.
    ''' </summary>
    Private Const iRecIdVis As Integer = 1000
    ''' <summary>
    ''' Progress step for the record, link, sex and CS2HWC loops, and the amount by which
    ''' FillDateErr grows iDate and sDateChk when they are full.
    ''' </summary>
    Private Const iRecIdVis5 As Integer = 500
    ''' <summary>
    ''' The name loops and both CheckDates loops refresh the progress bar once every 100 records.
    ''' </summary>
    Private Const iRecStep As Integer = 100

    Private boChkSex As Boolean

    Private arrNn As New ArrayList
    Private arrVn As New ArrayList
    Private arrOn As New ArrayList
    Private sNnCode() As String
    Private sVnCode() As String
    Private sOnCode() As String
    Private sSortN(,) As String = New String(2, 0) {}
    Private iSortN(1, 2) As Integer
    Private iMis As Integer
    Private sNnSepa As String
    Private iNnSepa As Integer
    Private boDupSkip As Boolean
    ''' <summary>
    ''' Work tables built by CheckMultiRecs and read by OutPrepMultiRecs: row 0 the record ID, row 1
    ''' the record text after its tag, row 2 a sort key that ends in the zero-padded input position.
    ''' OutPrepMultiRecs shrinks them back to 1x1 when done.
    ''' </summary>
    Private sNoteRec(0, 0) As String
    Private sSourRec(0, 0) As String
    Private sOthrRec(0, 0) As String
    ''' <summary>
    ''' Highest column index of each table, or 0 when no table was built. OutPrepMultiRecs scans a
    ''' table only when its value is above 0, so a kind with a single record is never scanned; one
    ''' record cannot repeat anything.
    ''' </summary>
    Private iNoteRec, iSourRec, iOthrRec As Integer
    ''' <summary>
    ''' Set only in CheckOtherOptions: vbCrLf when chkLZvGrp is checked, otherwise empty. Every
    ''' section heading in this class starts with it, so the option puts a blank line before each
    ''' group.
    ''' </summary>
    Private sLz As String

    ''' <summary>
    ''' Runs the non-date checks in a fixed order: record and link checks, the name checks over
    ''' iRecId individuals, the family surname check over iRecFd families, the buffered tag
    ''' warnings, and finally duplicate-content and empty records. Each block follows one pattern. A
    ''' heading sStep3 is passed to every WriteLogC call but cleared after the first hit, so it
    ''' prints once, above the first finding. Each check counts in its own kLogO slot, and a summary
    ''' line goes to aErrMsg when that slot is above zero.
    ''' </summary>
    Public Sub CheckOtherOptions()

        ' Computed once here; the private checks called below read the same value for their
        ' headings.
        sLz = IIf(GedVal.chkLZvGrp.Checked, vbCrLf, "")

        ' Sizes the progress bar for the record and link checks; the name checks below size it
        ' again to iRecId.
        GedVal.PrbInit(iCntGedMax, 5000)

        If GedVal.chkSex.Checked Then
            GedVal.WriteTss(lMs(5) & " - " & GedVal.chkSex.Text)
            Call CheckSexFM()
        End If

        If GedVal.chkSameSex.Checked Then
            GedVal.WriteTss(lMs(5) & " - " & GedVal.chkSameSex.Text)
            Call CheckSameSex()
        End If

        ' CheckRefError only lists entries already held in aRecIdE, so there is nothing to run
        ' when that list is empty.
        If GedVal.chkRefError.Checked AndAlso aRecIdE.Count > 0 Then
            GedVal.WriteTss(lMs(5) & " - " & GedVal.chkRefError.Text)
            Call CheckRefError()
        End If

        If GedVal.chkMultiRec.Checked Then
            GedVal.WriteTss(lMs(5) & " - " & GedVal.chkMultiRec.Text)
            Call CheckDuplicateId()
        End If

        If GedVal.chkMissRec.Checked Then
            GedVal.WriteTss(lMs(5) & " - " & GedVal.chkMissRec.Text)
            Call CheckMissingRec()
        End If

        If GedVal.chkMissLink.Checked Then
            GedVal.WriteTss(lMs(5) & " - " & GedVal.chkMissLink.Text)
            Call CheckMissingLink()
        End If

        ' No status text is written here; CheckMissingCS2HWC writes its own for each of its two
        ' passes.
        If GedVal.chkMissCS2HWC.Checked Then
            Call CheckMissingCS2HWC()
        End If

        ' The name checks below walk individuals, so the bar now runs from 0 to iRecId.
        GedVal.PrbInit(iRecId, 0)

        Dim c As Integer
        Dim sStep3 As String

        If GedVal.chkSurNam1Ch.Checked Then
            GedVal.WriteTss(lMs(5) & " - " & GedVal.chkSurNam1Ch.Text)
            sStep3 = sLz & GedVal.chkSurNam1Ch.Text & ":" & vbCrLf
            ' Column c of sDaI is one individual. Row 1 is read by the surname checks, row 0 by
            ' the given-name checks, and row 11 is printed as the record reference.
            For c = 0 To iRecId - 1
                If c Mod iRecStep = 0 Then _
                GedVal.PrbStep(99, c)
                ' A one-character surname is reported unless it is a lone "?". For example "X" is
                ' logged and "?" is not. An empty surname has length 0 and is left to the
                ' missing-surname check.
                If sDaI(1, c).Length = 1 AndAlso sDaI(1, c) <> "?" Then '? darf in Nachname einzeln stehen als Name oder am Ende des Nachnamens
                    ' Message index 98 refreshes the running total on the form; the last argument
                    ' is this check's kLogO slot (2), which is read back below for the summary.
                    WriteLogC(98, sStep3, Base.InsDat(lMs(105), sDaI(11, c), "", "", "") & _
                              AddName(c, "") & _
                              Base.InsDat(lMs(109), sDaI(1, c), "", "", ""), "", 2)
                    ' Clearing the heading here is what makes it appear only above the first
                    ' finding of this check.
                    sStep3 = ""
                End If
            Next c
            ' The summary line is added only when this check found something; its count comes from
            ' the slot WriteLogC raised.
            If kLogO(2) > 0 Then aErrMsg.Add("  " & GedVal.chkSurNam1Ch.Text & " - " & kLogO(2))

        End If

        If GedVal.chkSurNamMis.Checked Then
            GedVal.WriteTss(lMs(5) & " - " & GedVal.chkSurNamMis.Text)
            sStep3 = sLz & GedVal.chkSurNamMis.Text & ":" & vbCrLf
            For c = 0 To iRecId - 1
                If c Mod iRecStep = 0 Then _
                GedVal.PrbStep(99, c)
                ' Only an empty surname counts; a surname of blanks has length above 0 and is not
                ' reported here.
                If sDaI(1, c).Length < 1 Then
                    WriteLogC(98, sStep3, Base.InsDat(lMs(105), sDaI(11, c), "", "", "") & _
                              AddName(c, ""), "", 1)
                    sStep3 = ""
                End If
            Next c
            If kLogO(1) > 0 Then aErrMsg.Add("  " & GedVal.chkSurNamMis.Text & " - " & kLogO(1))
        End If

        If GedVal.chkGivNam1Ch.Checked Then
            GedVal.WriteTss(lMs(5) & " - " & GedVal.chkGivNam1Ch.Text)
            sStep3 = sLz & GedVal.chkGivNam1Ch.Text & ":" & vbCrLf
            For c = 0 To iRecId - 1
                If c Mod iRecStep = 0 Then _
                GedVal.PrbStep(99, c)
                ' Unlike the surname test, a lone "?" is not exempt, so "?" as given name is
                ' reported both here and by the question-mark check.
                If sDaI(0, c).Length = 1 Then
                    WriteLogC(98, sStep3, Base.InsDat(lMs(105), sDaI(11, c), "", "", "") & _
                              AddName(c, "") & _
                              Base.InsDat(lMs(110), sDaI(0, c), "", "", ""), "", 16)
                    sStep3 = ""
                End If
            Next c
            If kLogO(16) > 0 Then aErrMsg.Add("  " & GedVal.chkGivNam1Ch.Text & " - " & kLogO(16))

        End If

        If GedVal.chkGivNamMis.Checked Then
            GedVal.WriteTss(lMs(5) & " - " & GedVal.chkGivNamMis.Text)
            sStep3 = sLz & GedVal.chkGivNamMis.Text & ":" & vbCrLf
            For c = 0 To iRecId - 1
                If c Mod iRecStep = 0 Then _
                GedVal.PrbStep(99, c)
                If sDaI(0, c).Length < 1 Then
                    WriteLogC(98, sStep3, Base.InsDat(lMs(105), sDaI(11, c), "", "", "") & _
                              AddName(c, ""), "", 15)
                    sStep3 = ""
                End If
            Next c
            If kLogO(15) > 0 Then aErrMsg.Add("  " & GedVal.chkGivNamMis.Text & " - " & kLogO(15))

        End If

        If GedVal.chkNamQm.Checked Then
            GedVal.WriteTss(lMs(5) & " - " & GedVal.chkNamQm.Text)
            sStep3 = sLz & GedVal.chkNamQm.Text & ":" & vbCrLf
            For c = 0 To iRecId - 1
                If c Mod iRecStep = 0 Then _
                GedVal.PrbStep(99, c)
                ' Exact comparison: a "?" standing alone in either part hits, while "Hans?" or "?
                ' Maria" does not.
                If sDaI(0, c) = "?" OrElse sDaI(1, c) = "?" Then
                    WriteLogC(98, sStep3, Base.InsDat(lMs(105), sDaI(11, c), "", "", "") & _
                              AddName(c, "") & _
                              Base.InsDat(lMs(108), sDaI(0, c) & " " & sDaI(1, c), "", "", ""), "", 3)
                    sStep3 = ""
                End If
            Next c
            If kLogO(3) > 0 Then aErrMsg.Add("  " & GedVal.chkNamQm.Text & " - " & kLogO(3))

        End If

        If GedVal.chkSurNamCapit.Checked Then
            GedVal.WriteTss(lMs(5) & " - " & GedVal.chkSurNamCapit.Text)
            sStep3 = sLz & GedVal.chkSurNamCapit.Text & ":" & vbCrLf
            For c = 0 To iRecId - 1
                If c Mod iRecStep = 0 Then _
                GedVal.PrbStep(99, c)
                ' The whole surname must equal its upper-case form and be longer than one
                ' character. "MEYER" hits, "Meyer" and "M" do not; a surname without letters, such
                ' as "--", equals its upper-case form and is reported as well.
                If sDaI(1, c).Length > 1 AndAlso sDaI(1, c) = sDaI(1, c).ToUpper Then
                    WriteLogC(98, sStep3, Base.InsDat(lMs(105), sDaI(11, c), "", "", "") & _
                              AddName(c, "") & _
                              Base.InsDat(lMs(109), sDaI(1, c), "", "", ""), "", 4)
                    sStep3 = ""
                End If
            Next c
            If kLogO(4) > 0 Then aErrMsg.Add("  " & GedVal.chkSurNamCapit.Text & " - " & kLogO(4))

        End If

        If GedVal.chkNamInit.Checked Then
            GedVal.WriteTss(lMs(5) & " - " & GedVal.chkNamInit.Text)
            sStep3 = sLz & GedVal.chkNamInit.Text & ":" & vbCrLf
            For c = 0 To iRecId - 1
                If c Mod iRecStep = 0 Then _
                GedVal.PrbStep(99, c)
                ' In Like, "?" is any one character. The four patterns find a single-letter word
                ' at the end ("Anna M"), at the start ("J Paul"), in the middle ("Hans J Peter"),
                ' or right after a dot and before a blank ("J.P Karl").
                If sDaI(0, c) Like "* ?" OrElse _
                    sDaI(0, c) Like "? *" OrElse _
                    sDaI(0, c) Like "* ? *" OrElse _
                    sDaI(0, c) Like "*.? *" Then
                    WriteLogC(98, sStep3, Base.InsDat(lMs(105), sDaI(11, c), "", "", "") & _
                              AddName(c, "") & _
                              Base.InsDat(lMs(110), sDaI(0, c), "", "", ""), "", 6)
                    sStep3 = ""
                End If
            Next c
            If kLogO(6) > 0 Then aErrMsg.Add("  " & GedVal.chkNamInit.Text & " - " & kLogO(6))
        End If

        If GedVal.chkNamMisBlk.Checked Then
            GedVal.WriteTss(lMs(5) & " - " & GedVal.chkNamMisBlk.Text)
            sStep3 = sLz & GedVal.chkNamMisBlk.Text & ":" & vbCrLf
            For c = 0 To iRecId - 1
                If c Mod iRecStep = 0 Then _
                GedVal.PrbStep(99, c)
                ' A dot followed by a non-blank somewhere in the given name, unless the name ends
                ' in a dot. "J.Paul" is reported; "J. Paul" and "J.P." are not.
                If sDaI(0, c) Like "*.[! ]*" AndAlso _
                    Not sDaI(0, c).EndsWith(".") Then
                    WriteLogC(98, sStep3, Base.InsDat(lMs(105), sDaI(11, c), "", "", "") & _
                              AddName(c, "") & _
                              Base.InsDat(lMs(110), sDaI(0, c), "", "", ""), "", 7)
                    sStep3 = ""
                End If
            Next c
            If kLogO(7) > 0 Then aErrMsg.Add("  " & GedVal.chkNamMisBlk.Text & " - " & kLogO(7))
        End If

        Dim q As Integer
        Dim sKz As String

        ' With an empty pattern box the check is skipped even when its option is checked.
        If GedVal.chkNamSpecChar.Checked AndAlso GedVal.txtNamSpecChar.Text.Length > 0 Then
            GedVal.WriteTss(lMs(5) & " - " & GedVal.chkNamSpecChar.Text)
            ' The heading names which radio option is selected, the "any" or the "multiple" form
            ' of the special-character test.
            sStep3 = sLz & GedVal.chkNamSpecChar.Text & " - " & _
                     IIf(GedVal.rdbAny.Checked, GedVal.rdbAny.Text, GedVal.rdbMult.Text) & _
                     ":" & vbCrLf

            For c = 0 To iRecId - 1
                If c Mod iRecStep = 0 Then _
                GedVal.PrbStep(99, c)
                ' Given name and surname are joined with a blank, so one pattern or search term
                ' can span both parts.
                sKz = sDaI(0, c) & " " & sDaI(1, c)
                ' sNamSpecChar is the shared Like pattern for this test; a hit logs the joined
                ' name under slot 8.
                If sKz Like sNamSpecChar Then
                    WriteLogC(98, sStep3, Base.InsDat(lMs(105), sDaI(11, c), "", "", "") & _
                                          AddName(c, "") & _
                                          Base.InsDat(lMs(108), sKz, "", "", ""), "", 8)
                    sStep3 = ""
                End If
            Next c
            If kLogO(8) > 0 Then aErrMsg.Add("  " & GedVal.chkNamSpecChar.Text & " - " & kLogO(8))
        End If

        If GedVal.chkNamText.Checked AndAlso GedVal.txtNamText.Text.Length > 0 Then
            GedVal.WriteTss(lMs(5) & " - " & GedVal.chkNamText.Text)
            ' The heading keeps only the checkbox caption before its first " -".
            sStep3 = sLz & GedVal.chkNamText.Text.Substring(0, GedVal.chkNamText.Text.IndexOf(" -")) & ":" & vbCrLf
            ' Search terms are separated by ";". IndexOf is case-sensitive, and empty terms,
            ' e.g. from a trailing ";", are dropped. A name hit by several terms is
            ' logged once per term.
            Dim saTxtArr() As String = GedVal.txtNamText.Text.Split(New Char() {CChar(";")}, StringSplitOptions.RemoveEmptyEntries)

            For c = 0 To iRecId - 1
                If c Mod iRecStep = 0 Then _
                GedVal.PrbStep(99, c)
                sKz = sDaI(0, c) & " " & sDaI(1, c)
                For q = 0 To saTxtArr.Length - 1 _
                  Step 1
                    ' IndexOf above -1 means the term occurs anywhere in the joined name; the term
                    ' "unb" hits "Hans unbekannt".
                    If -1 < sKz.IndexOf(saTxtArr(q)) Then
                        WriteLogC(98, sStep3, Base.InsDat(lMs(105), sDaI(11, c), "", "", "") & _
                                              AddName(c, "") & _
                                              Base.InsDat(lMs(108), sKz, "", "", ""), "", 9)
                        sStep3 = ""
                    End If
                Next q
            Next c
            If kLogO(9) > 0 Then aErrMsg.Add("  " & GedVal.chkNamText.Text & " - " & kLogO(9))
        End If

        ' The last name check walks families, so the bar is sized to iRecFd.
        GedVal.PrbInit(iRecFd, 0)

        If GedVal.chkSurNamMF.Checked Then
            GedVal.WriteTss(lMs(5) & " - " & GedVal.chkSurNamMF.Text)
            sStep3 = sLz & GedVal.chkSurNamMF.Text & ":" & vbCrLf
            For c = 0 To iRecFd - 1
                If c Mod iRecStep = 0 Then _
                GedVal.PrbStep(99, c)
                ' iDaF rows 1 and 2 hold 1-based individual columns, with 0 for no partner, hence
                ' the tests for above 0 and the "- 1". Example: iDaF(1,c) = 5 and iDaF(2,c) = 9
                ' compare sDaI(1,4) with sDaI(1,8). Two empty surnames are not reported because
                ' the first must be non-empty.
                If iDaF(1, c) > 0 AndAlso _
                    iDaF(2, c) > 0 AndAlso _
                    sDaI(1, iDaF(1, c) - 1).Length > 0 AndAlso _
                    sDaI(1, iDaF(1, c) - 1) = sDaI(1, iDaF(2, c) - 1) Then
                    ' The message carries the family reference from sDaF row 2, the shared surname
                    ' and the row-11 references of both partners.
                    WriteLogC(98, sStep3, Base.InsDat(lMs(113), sDaF(2, c), "", "", "") & _
                              Base.InsDat(lMs(114), sDaI(1, iDaF(1, c) - 1), sDaI(11, iDaF(1, c) - 1), sDaI(11, iDaF(2, c) - 1), ""), "", 5)
                    sStep3 = ""
                End If
            Next c
            If kLogO(5) > 0 Then aErrMsg.Add("  " & GedVal.chkSurNamMF.Text & " - " & kLogO(5))
        End If

        Dim sTitT As String
        ' kLogA is the number of tag warnings gathered in the lists read below; these lists are
        ' written here only when it is non-zero.
        If kLogA > 0 Then
            Dim q1 As New ArrayList
            Dim i As Integer
            ' The part of message 16 before "=" is attached to the heading at i = 0 and then
            ' cleared, so it is printed at most once, above the first line of list 0.
            sKz = lMs(16).Remove(lMs(16).IndexOf("="))
            sTitT = ""

            ' Ten passes, one per warning list. Each case picks the list, adds its summary lines
            ' to aErrMsg, and builds the heading that the loop after the Select prints above the
            ' list's first line.
            For i = 0 To 9 _
                Step 1

                Select Case i
                    Case 0
                        ' ArrayList.Clone gives a shallow copy, so the loop below reads a copy and
                        ' leaves the shared list as it is.
                        q1 = arrMultTagI.Clone
                        sTitT = GedVal.grpWarnMult.Text
                        ' Removes the caption up to the dash and the character after it: "Warn -
                        ' Multiple" has the dash at 5, so 7 characters go and "Multiple" is left.
                        sTitT = sTitT.Remove(0, 2 + sTitT.IndexOf("-"))
                        If q1.Count > 0 Then _
                        aErrMsg.Add("  " & sTitT & " INDI - " & q1.Count.ToString("#,##0"))
                        sTitT = sLz & sTitT & " - INDI: " & vbCrLf

                    Case 1
                        q1 = arrMultTagF.Clone
                        sTitT = GedVal.grpWarnMult.Text
                        sTitT = sTitT.Remove(0, 2 + sTitT.IndexOf("-"))
                        If q1.Count > 0 Then _
                        aErrMsg.Add("  " & sTitT & " FAM - " & q1.Count.ToString("#,##0"))
                        sTitT = sLz & sTitT & " - FAM: " & vbCrLf

                    Case 2
                        q1 = arrMissTagI.Clone
                        sTitT = GedVal.grpWarnMiss.Text
                        sTitT = sTitT.Remove(0, 2 + sTitT.IndexOf("-"))
                        ' The "missing" warnings report the kLogO counters, not the list length,
                        ' one line per checked option: slot 12 for FAMS + FAMC and slot 23 for
                        ' SEX.
                        If GedVal.chkMissFamSC.Checked AndAlso kLogO(12) > 0 Then _
                        aErrMsg.Add("  " & sTitT & " INDI: FAMS + FAMC" & lMs(118) & " - " & kLogO(12).ToString("#,##0"))
                        If GedVal.chkMissSex.Checked AndAlso kLogO(23) > 0 Then _
                        aErrMsg.Add("  " & sTitT & " INDI: SEX" & lMs(118) & " - " & kLogO(23).ToString("#,##0"))
                        sTitT = sLz & sTitT & " - INDI: " & vbCrLf

                    Case 3
                        q1 = arrMissTagF.Clone
                        sTitT = GedVal.grpWarnMiss.Text
                        sTitT = sTitT.Remove(0, 2 + sTitT.IndexOf("-"))
                        ' Each family-level missing-tag option reports its own kLogO slot: 10, 13,
                        ' 14 and 11.
                        If GedVal.chkMissHWC.Checked AndAlso kLogO(10) > 0 Then _
                        aErrMsg.Add("  " & sTitT & " FAM: HUSB + WIFE + CHIL" & lMs(118) & " - " & kLogO(10).ToString("#,##0"))
                        If GedVal.chkHWC1.Checked AndAlso kLogO(13) > 0 Then _
                        aErrMsg.Add("  " & sTitT & " FAM: HUSB/WIFE/CHIL" & lMs(115) & " - " & kLogO(13).ToString("#,##0"))
                        If GedVal.chkHW1C.Checked AndAlso kLogO(14) > 0 Then _
                        aErrMsg.Add("  " & sTitT & " FAM: HUSB|WIFE 1x + CHIL" & lMs(112) & " - " & kLogO(14).ToString("#,##0"))
                        If GedVal.chkMissHW.Checked AndAlso kLogO(11) > 0 Then _
                        aErrMsg.Add("  " & sTitT & " FAM: HUSB + WIFE" & Base.InsDat(lMs(116), "", "", "", "") & " - " & kLogO(11).ToString("#,##0"))
                        sTitT = sLz & sTitT & " - FAM: " & vbCrLf

                    ' This caption is used whole, without the dash cut applied to group captions.
                    Case 4
                        q1 = arrMissType.Clone
                        sTitT = GedVal.chkMissType.Text
                        If kLogO(21) > 0 Then _
                        aErrMsg.Add("  " & sTitT & " - " & kLogO(21).ToString("#,##0"))
                        sTitT = sLz & sTitT & " - INDI/FAM: " & vbCrLf

                    Case 5
                        q1 = arrSpecTag.Clone
                        sTitT = GedVal.grpWarnSpec.Text
                        sTitT = sTitT.Remove(0, 2 + sTitT.IndexOf("-"))
                        ' Special-tag counts: RESN in slot 18, SEX in slot 22 and @VOID@ in slot
                        ' 30, each only when its option is checked.
                        If GedVal.chkResn.Checked AndAlso kLogO(18) > 0 Then _
                        aErrMsg.Add("  " & sTitT & " RESN - " & kLogO(18).ToString("#,##0"))
                        If GedVal.chkSexU.Checked AndAlso kLogO(22) > 0 Then _
                        aErrMsg.Add("  " & sTitT & " SEX - " & kLogO(22).ToString("#,##0"))
                        If GedVal.chkVoid.Checked AndAlso kLogO(30) > 0 Then _
                        aErrMsg.Add("  " & sTitT & " @VOID@ - " & kLogO(30).ToString("#,##0"))
                        sTitT = sLz & sTitT & " - INDI/FAM: " & vbCrLf

                    Case 6
                        q1 = arrMissSubTag.Clone
                        sTitT = GedVal.chkMissSubTag.Text
                        If kLogO(25) > 0 Then _
                        aErrMsg.Add("  " & sTitT & " - " & kLogO(25).ToString("#,##0"))
                        sTitT = sLz & sTitT & vbCrLf

                    Case 7
                        q1 = arrMissText.Clone
                        sTitT = GedVal.chkMissTextIF.Text
                        If kLogO(27) > 0 Then _
                        aErrMsg.Add("  " & sTitT & " - " & kLogO(27).ToString("#,##0"))
                        sTitT = sLz & sTitT & vbCrLf

                    Case 8
                        q1 = arrInvText.Clone
                        sTitT = GedVal.chkInvTextIF.Text
                        If kLogO(31) > 0 Then _
                        aErrMsg.Add("  " & sTitT & " - " & kLogO(31).ToString("#,##0"))
                        sTitT = sLz & sTitT & vbCrLf

                    Case 9
                        q1 = arrFilePath.Clone
                        sTitT = GedVal.chkFilePath.Text
                        If kLogO(32) > 0 Then _
                        aErrMsg.Add("  " & sTitT & " - " & kLogO(32).ToString("#,##0"))
                        sTitT = sLz & sTitT & vbCrLf

                End Select

                ' sKz is non-empty only at i = 0, so only the first list's heading gets it.
                If sKz.Length > 0 Then
                    sTitT &= sKz & vbCrLf
                    sKz = ""
                End If
                ' Only the first line of a list carries the heading; an empty list prints nothing,
                ' heading included.
                For c = 0 To q1.Count - 1 _
                  Step 1
                    GedVal.WriteOut(sTitT & q1(c), False)
                    sTitT = ""
                Next c

            Next i

            ' These warning lines bypass WriteLogC, so the grand total is raised here by kLogA.
            kLogG += kLogA
        End If

        ' Status line with the grand total after all name and tag checks.
        GedVal.txtId.Text = sLog & lMs(98) & kLogG.ToString("#,##0")

        If boMultiRec Then

            ' Reset before CheckMultiRecs so that a kind with no records this run is skipped by
            ' OutPrepMultiRecs.
            iNoteRec = 0
            iSourRec = 0
            iOthrRec = 0

            GedVal.WriteTss(lMs(5) & " - " & GedVal.grpMultiRec.Text)
            ' Order matters: CheckMultiRecs fills and sorts the three tables, OutPrepMultiRecs
            ' groups equal entries from them and then empties them.
            Call CheckMultiRecs()
            Call OutPrepMultiRecs()
            ' Each entry starts with a six-character key (kind character plus zero-padded
            ' position), so the sort orders output by kind and then by input position.
            aMultiRec.Sort()
            sStep3 = sLz & GedVal.lblMultiRec.Text & ":" & vbCrLf
            For Each sM As String In aMultiRec
                ' Substring(6) cuts the sort key off. Index 99 leaves kLogO alone; these findings
                ' are counted in iMultiRec instead.
                WriteLogC(98, sStep3, sM.Substring(6), "", 99)
                sStep3 = ""
            Next
            If iMultiRec > 0 Then aErrMsg.Add("  " & GedVal.lblMultiRec.Text & " - " & iMultiRec)
        End If

        If boEmptyRec AndAlso kLogO(29) > 0 Then
            sStep3 = sLz & GedVal.chkEmptyRec.Text & ":" & vbCrLf
            ' sEmptyRec(i) is a ";"-separated list of IDs for record kind i, and sRecN(i) is that
            ' kind's tag, so each line reads like a level-0 record header, "0 ID TAG".
            For i As Integer = 0 To sEmptyRec.Length - 1
                For Each sE As String In sEmptyRec(i).Split({";"c}, StringSplitOptions.RemoveEmptyEntries)
                    WriteLogC(98, sStep3, "0 " & sE & " " & sRecN(i), "", 99)
                    sStep3 = ""
                Next
            Next
            ' The summary uses kLogO(29), not the number of lines written here.
            aErrMsg.Add("  " & GedVal.chkEmptyRec.Text & " - " & kLogO(29))
        End If

        ' The bar is hidden after the last check; the checks above only resize and step it.
        GedVal.prbMain.Visible = False
    End Sub

    ''' <summary>
    ''' Sorts aRec0 in place and reports each pair of equal neighbours. An ID present three times is
    ''' reported twice: sorted [A, B, B, B] gives hits at positions 1 and 2.
    ''' </summary>
    Private Sub CheckDuplicateId()

        Dim sStep3 As String
        sStep3 = sLz & GedVal.chkMultiRec.Text & ":" & vbCrLf
        ' With no collected records nothing is written, and no summary is added.
        If aRec0.Count > 0 Then
            GedVal.WriteTss(lMs(5) & " - " & GedVal.chkMultiRec.Text)
            GedVal.PrbInit(aRec0.Count, 0)

            aRec0.Sort()
            Dim c As Integer

            ' The loop stops at Count - 2 so that c + 1 stays in range; a list of one item runs no
            ' pass.
            For c = 0 To aRec0.Count - 2 _
              Step 1
                If c Mod iRecIdVis5 = 0 Then _
                GedVal.PrbStep(99, c)
                If aRec0(c) = aRec0(c + 1) Then
                    WriteLogC(98, sStep3, "-> " & aRec0(c + 1), "", 20)
                    sStep3 = ""
                End If
            Next c

            If kLogO(20) > 0 Then aErrMsg.Add("  " & GedVal.chkMultiRec.Text & " - " & kLogO(20))
        End If
    End Sub

    '  ----------------------------------------------------
    '  Suche fehlende Referenzen (Links auf gelöschte Sätze)
    '  ----------------------------------------------------
    Private Sub CheckMissingLink()
        ' Reports each entry of aRecIdR whose value is not found in aRecIdP, together with the
        ' matching aRecIdRlin line number.
        Dim c As Integer
        Dim sStep3 As String

        sStep3 = sLz & GedVal.chkMissLink.Text & ": " & vbCrLf

        ' Both lists must have entries; if either is empty the check writes nothing.
        If aRecIdP.Count > 0 AndAlso aRecIdR.Count > 0 Then  ' 7.4.3 V1.0.1

            ' The reduced list replaces the shared field. BinarySearch below gives correct answers
            ' only on a list sorted ascending.
            aRecIdP = Base.ReduceMulti2One(aRecIdP)
            For c = 0 To aRecIdR.Count - 1 _
                Step 1
                If aRecIdP.BinarySearch(aRecIdR(c)) < 0 Then
                    ' PadLeft(7) right-aligns the line number, so 42 becomes "     42" and the
                    ' columns line up.
                    WriteLogC(98, sStep3, Base.InsDat(lMs(107), aRecIdRlin(c).ToString.PadLeft(7, " "c), aRecIdR(c), "", ""), "", 24)
                    sStep3 = ""
                End If
            Next c
            If kLogO(24) > 0 Then aErrMsg.Add("  " & GedVal.chkMissLink.Text & " - " & kLogO(24))
        End If

    End Sub

    ''' <summary>
    ''' Writes out every entry of aRecIdE with its line number from aRecIdElin under the
    ''' reference-error heading. No test is made here; each entry counts once in kLogO(26).
    ''' </summary>
    Private Sub CheckRefError() 'Check Duplicate Ids, wrong References

        Dim c As Integer
        Dim sStep3 As String

        sStep3 = sLz & GedVal.chkRefError.Text & ": " & vbCrLf

        If aRecIdE.Count > 0 Then  ' 7.4.1 Bug -= -1

            For c = 0 To aRecIdE.Count - 1 _
                Step 1

                WriteLogC(98, sStep3, Base.InsDat(lMs(161), aRecIdElin(c).ToString.PadLeft(7, " "c), aRecIdE(c), "", ""), "", 26)
                sStep3 = ""
            Next c
            If kLogO(26) > 0 Then aErrMsg.Add("  " & GedVal.chkRefError.Text & " - " & kLogO(26))
        End If

        ''   With aRecIdE contains ID which have led to Error - Duplicate ID, wrong cross references
    End Sub

    Private Sub CheckMissingRec()
        ' Check referenced IDs - Missing Record

        Dim sg As String
        Dim sid As String
        ' Raised before each line is handled, so the first line read here is numbered 2.
        Dim lline As Integer = 1
        Dim sStep3 As String

        sStep3 = sLz & GedVal.chkMissRec.Text & ": " & vbCrLf

        ' Sorted in place so that BinarySearch works in the loop below.
        aRecIds.Sort()

        GedVal.PrbInit(iCntGedMax, 0)
        ' Opens the file and returns its second line (the first, HEAD, is counted in lline);
        ' later lines come from oFiR, which is closed after the loop.
        sg = Ged.InitGedRead(sGedFile)
        While sg IsNot Nothing
            ' Trimming removes indentation, so indented lines still match the level pattern below.
            sg = sg.Trim
            lline += 1

            If lline Mod iRecIdVis5 = 0 Then _
            GedVal.PrbStep(99, lline)

            If sg.Length <> 0 Then
                ' The line must start with a single digit and a blank, followed by "@", "_" or an
                ' upper-case letter. Level 0 and CONC/CONT continuation lines are excluded, and
                ' the line must contain " @". "1 FAMC @F12@" passes, "0 @I1@ INDI" and "2 CONT see
                ' @x" do not, and levels of two digits never match "# ".
                If sg Like "# [@_A-Z]*" AndAlso Not sg.StartsWith("0") AndAlso
                    Not sg Like "# CON[CT]*" AndAlso
                    sg.IndexOf(" @") > -1 Then

                    ' Doubled "@@" is folded to a single "@" before GetIdNo takes the ID from the
                    ' line.
                    sid = Base.GetIdNo(sg.Replace("@@", "@"))
                    ' The @VOID@ pointer and lines with no extractable ID are not reported.
                    If sid <> "@VOID@" AndAlso sid.Length > 0 AndAlso _
                        aRecIds.BinarySearch(sid) < 0 Then

                        WriteLogC(98, sStep3, Base.InsDat(lMs(111), lline.ToString.PadLeft(7, " "c), sg, sid, ""), "", 17)
                        sStep3 = ""
                    End If

                End If
            End If
            ' oFiR is the shared reader that InitGedRead opened; ReadLine returns Nothing at end
            ' of file, which ends the loop.
            sg = oFiR.ReadLine
        End While
        oFiR.Close()

        If kLogO(17) > 0 Then aErrMsg.Add("  " & GedVal.chkMissRec.Text & " - " & kLogO(17))

    End Sub

    ''' <summary>
    ''' Checks both directions of the family links. Pass one takes each individual's row-0 and row-1
    ''' family lists (labelled FAMC and FAMS) and checks that the family's matching list (CHIL or
    ''' HUSB/WIFE) names the individual back. Pass two takes each family's lists and checks that the
    ''' individual names the family back. aIFamX and aFhwc must be sorted, since both are searched
    ''' with BinarySearch.
    ''' </summary>
    Private Sub CheckMissingCS2HWC()

        Dim saIF() As String
        ' Row j of the individual table pairs with row j of the family table: 0 is FAMC/CHIL and 1
        ' is FAMS/HUSB/WIFE, and these arrays supply the missing tag's name for the messages.
        Dim sArrCs1(1) As String
        Dim sArrCs2(1) As String
        sArrCs1(0) = "FAMC"
        sArrCs1(1) = "FAMS"
        sArrCs2(0) = "CHIL"
        sArrCs2(1) = "HUSB/WIFE"

        Dim i, j, idx, k As Integer
        Dim sStep3 As String
        Dim sTitS As String

        sStep3 = sLz & GedVal.chkMissCS2HWC.Text & ":" & vbCrLf
        sTitS = GedVal.chkMissCS2HWC.Text

        If aIFamX.Count > 0 Then
            ' The status text uses the checkbox caption before its ":".
            GedVal.WriteTss(lMs(5) & " - " & sTitS.Substring(0, sTitS.IndexOf(":")) & " HUSB/WIFE/CHIL")
            GedVal.PrbInit(aIFamX.Count, 0)

            For i = 0 To aIFamX.Count - 1 _
                Step 1

                If i Mod iRecIdVis5 = 0 Then _
                GedVal.PrbStep(99, i)

                For j = 0 To 1 _
                  Step 1

                    ' An empty entry means the individual has no links of that kind.
                    If sIFamX(j, i) <> "" Then

                        ' Multiple IDs in one entry are separated by "¤".
                        saIF = sIFamX(j, i).Split("¤"c)
                        For k = 0 To saIF.Length - 1 _
                          Step 1
                            ' A family ID that is not in aFhwc is passed over; this check only
                            ' compares links between records that exist.
                            idx = aFhwc.BinarySearch(saIF(k))
                            If idx >= 0 Then
                                ' A substring test: the family's list for the same row must
                                ' contain the individual's ID somewhere.
                                If sFhwc(j, idx).IndexOf(aIFamX(i)) < 0 Then
                                    ' The message names the record type FAM, the family ID, the
                                    ' tag it lacks and the individual it should point to.
                                    WriteLogC(98, sStep3, Base.InsDat(lMs(156), "FAM", saIF(k), sArrCs2(j), aIFamX(i)), "", 19)
                                    sStep3 = ""
                                End If
                            End If
                        Next k

                    End If

                Next j

            Next i
        End If

        ' Reverse direction, so a one-sided link is reported from whichever side holds it.
        If aFhwc.Count > 0 Then
            GedVal.WriteTss(lMs(5) & " - " & sTitS.Substring(0, sTitS.IndexOf(":")) & " FAMC/FAMS")
            GedVal.PrbInit(aFhwc.Count, 0)

            For i = 0 To aFhwc.Count - 1 _
                Step 1

                If i Mod iRecIdVis5 = 0 Then _
                GedVal.PrbStep(99, i)

                For j = 0 To 1 _
                  Step 1

                    If sFhwc(j, i) <> "" Then

                        saIF = sFhwc(j, i).Split("¤"c)
                        For k = 0 To saIF.Length - 1 _
                          Step 1
                            idx = aIFamX.BinarySearch(saIF(k))
                            If idx >= 0 Then
                                ' The individual's list for the same row must contain the family
                                ' ID, otherwise FAMC (j = 0) or FAMS (j = 1) is reported missing.
                                If sIFamX(j, idx).IndexOf(aFhwc(i)) < 0 Then
                                    WriteLogC(98, sStep3, Base.InsDat(lMs(156), "INDI", saIF(k), sArrCs1(j), aFhwc(i)), "", 19)
                                    sStep3 = ""
                                End If
                            End If
                        Next k

                    End If

                Next j

            Next i

        End If

        ' Both passes count in slot 19, so the summary covers both directions.
        If kLogO(19) > 0 Then aErrMsg.Add("  " & GedVal.chkMissCS2HWC.Text & " - " & kLogO(19))

    End Sub

    ''' <summary>
    ''' Two passes counted together in kLogO(0): first, individuals whose row-10 sex value is not F,
    ''' M, X or U; then partners whose value does not fit their family slot.
    ''' </summary>
    Private Sub CheckSexFM()
        '           SexM/ Female als Ehemann / Ehefrau

        Dim c, i As Integer
        Dim jmax As Integer = 20
        Dim j As Integer = 0
        ' Indexed by the family slot 1 or 2, so element 0 is a placeholder; the husband slot
        ' expects "M" and the wife slot expects "F".
        Dim sKz() As String = {" ", "M", "F"}
        Dim sFH() As String = {" ", "HUSB", "WIFE"}

        Dim sTit0, sStep3 As String
        Dim saDta(1, jmax) As String

        ' The "%1" in the heading is filled through Base.InsDat with the sub-heading of each pass.
        sTit0 = sLz & GedVal.chkSex.Text & ":%1" & vbCrLf

        GedVal.PrbInit(iRecId, 0)

        ' Sub-heading of the first pass; it is cleared after the first hit like the other
        ' headings.
        sStep3 = Base.InsDat(sTit0, lMs(32), "", "", "")
        For c = 0 To iRecId - 1
            If c Mod iRecIdVis5 = 0 Then _
            GedVal.PrbStep(99, c)
            ' IndexOf finds "N" nowhere, so "N" is reported; an empty value returns 0 from IndexOf
            ' and passes.
            If "FMXU".IndexOf(sDaI(10, c)) < 0 Then
                boGedErr = False
                WriteLogC(98, sStep3, Base.InsDat(lMs(105), sDaI(11, c), "", "", "") & _
                          " [ " & sDaI(18, c) & " ]" & _
                          Base.InsDat(lMs(106), sDaI(10, c), "", "", ""), "", 0)
                sStep3 = ""
            End If
        Next c

        ' The second pass gets its own sub-heading, even when the first pass wrote nothing.
        sStep3 = Base.InsDat(sTit0, lMs(33), "", "", "")  ' Bzw. weiblich falsch "Ehefrau"

        GedVal.PrbInit(iRecFd, 0)

        For c = 0 To iRecFd - 1
            If c Mod iRecIdVis5 = 0 Then _
            GedVal.PrbStep(99, c)

            For i = 1 To 2 _
                Step 1

                ' Only present partners are checked. A husband marked "U" or "X" is reported just
                ' like one marked "F", because only the exact expected letter passes.
                If iDaF(i, c) > 0 AndAlso sDaI(10, iDaF(i, c) - 1) <> sKz(i) Then
                    boGedErr = False

                    If j > jmax Then
                        jmax = jmax + 20
                        ReDim Preserve saDta(1, jmax)

                    End If

                    saDta(0, j) = sDaI(11, iDaF(i, c) - 1)
                    saDta(1, j) = iDaF(i, c) - 1
                    j += 1
                    WriteLogC(98, sStep3, Base.InsDat(lMs(105), sDaI(11, iDaF(i, c) - 1), "", "", "") & AddName(iDaF(i, c) - 1) & _
                              Base.InsDat(lMs(29), sFH(i), sDaF(2, c), "", "") & _
                              Base.InsDat(lMs(159), sDaI(10, iDaF(i, c) - 1), "", "", ""), "", 0)
                    sStep3 = ""

                End If

            Next i

        Next c

        If kLogO(0) > 0 Then aErrMsg.Add("  " & GedVal.chkSex.Text & " - " & kLogO(0))
    End Sub

    ''' <summary>
    ''' Reports each family with both partners present whose row-10 sex values are equal, including
    ''' two empty values.
    ''' </summary>
    Private Sub CheckSameSex()
        ' Same "Sex" of husband and wife

        Dim c As Integer
        Dim sTit0, sStep3 As String
        sTit0 = sLz & GedVal.chkSameSex.Text & ":%1" & vbCrLf

        sStep3 = Base.InsDat(sTit0, lMs(165), "", "", "")

        GedVal.PrbInit(iRecFd, 0)

        For c = 0 To iRecFd - 1
            If c Mod iRecIdVis5 = 0 Then _
            GedVal.PrbStep(99, c)

            If iDaF(1, c) > 0 AndAlso _
                iDaF(2, c) > 0 AndAlso _
                sDaI(10, iDaF(1, c) - 1) = sDaI(10, iDaF(2, c) - 1) Then

                boGedErr = False
                ' The message lists the family, then both partners with their references and
                ' names, and the shared value.
                WriteLogC(98, sStep3, Base.InsDat(lMs(166), sDaF(2, c), _
                    sDaI(11, iDaF(1, c) - 1), "", "") & AddName(iDaF(1, c) - 1) & _
                    Base.InsDat(lMs(167), sDaI(11, iDaF(2, c) - 1), AddName(iDaF(2, c) - 1), sDaI(10, iDaF(1, c) - 1), ""), "", 28)
                sStep3 = ""
            End If

        Next c

        If kLogO(28) > 0 Then aErrMsg.Add("  " & GedVal.chkSameSex.Text & " - " & kLogO(28))

    End Sub

    ''' <summary>
    ''' Turns the collected NOTE, SOUR and other record texts into tables sorted so that records
    ''' with identical text lie next to each other, which is what OutPrepMultiRecs needs to find
    ''' them.
    ''' </summary>
    Private Sub CheckMultiRecs()

        Dim c, x, q As Integer

        If aNoteDat.Count > 0 Then
            GedVal.PrbInit(aNoteDat.Count, 0)
            ' Highest column index, so a single note gives 0 and OutPrepMultiRecs skips it.
            iNoteRec = aNoteDat.Count - 1
            ReDim sNoteRec(2, iNoteRec)
            For c = 0 To aNoteDat.Count - 1 _
              Step 1

                ' Progress every 250 entries.
                If c Mod 250 = 0 Then _
                GedVal.PrbStep(99, c)

                ' x is the index of the "@" closing the ID before " NOTE". For an entry such as "0
                ' @N7@ NOTE Hello", x = 5, so row 0 comes from "0 @N7@ NOTE" and row 1 is "
                ' Hello". Two notes with the same text but different IDs therefore get equal row-1
                ' values.
                x = aNoteDat(c).ToString.IndexOf("@ NOTE")
                sNoteRec(0, c) = Base.GetIdNo0(aNoteDat(c).ToString.Substring(0, x + 6)).Trim
                sNoteRec(1, c) = aNoteDat(c).ToString.Substring(x + 6)
                sNoteRec(2, c) = aNoteDat(c).ToString(0) & c.ToString.PadLeft(5, "0"c)

            Next c
            ' Sorted with Base.SortString_2Z over all columns on rows 1 and 2, so equal texts
            ' become neighbours and keep their input order through the row-2 key.
            Base.SortString_2Z(sNoteRec, 0, aNoteDat.Count - 1, 1, 2, True)

        End If

        If aSourDat.Count > 0 Then
            GedVal.PrbInit(aSourDat.Count, 0)
            iSourRec = aSourDat.Count - 1
            ReDim sSourRec(2, iSourRec)
            For c = 0 To aSourDat.Count - 1 _
              Step 1
                If c Mod 250 = 0 Then _
                GedVal.PrbStep(99, c)

                x = aSourDat(c).ToString.IndexOf("@ SOUR")
                sSourRec(0, c) = Base.GetIdNo0(aSourDat(c).ToString.Substring(0, x + 6)).Trim
                sSourRec(1, c) = aSourDat(c).ToString.Substring(x + 6)
                sSourRec(2, c) = aSourDat(c).ToString(0) & c.ToString.PadLeft(5, "0"c)
            Next c

            Base.SortString_2Z(sSourRec, 0, aSourDat.Count - 1, 1, 2, True)

        End If

        If aOthrDat.Count > 0 Then
            GedVal.PrbInit(aOthrDat.Count, 0)
            iOthrRec = aOthrDat.Count - 1
            ReDim sOthrRec(2, iOthrRec)
            For c = 0 To aOthrDat.Count - 1 _
              Step 1
                If c Mod 250 = 0 Then _
                GedVal.PrbStep(99, c)

                ' The first character of each entry is a digit that indexes sRecN, the tag name of
                ' that record kind.
                q = CInt(aOthrDat(c).ToString.Substring(0, 1))
                x = aOthrDat(c).ToString.IndexOf("@ " & sRecN(q))
                ' x + 6 skips "@ " and four more characters, so the split lands right after the
                ' tag only for four-letter tags.
                sOthrRec(0, c) = Base.GetIdNo0(aOthrDat(c).ToString.Substring(0, x + 6)).Trim
                sOthrRec(1, c) = aOthrDat(c).ToString.Substring(x + 6)
                ' Unlike the NOTE and SOUR keys, this key starts with the kind digit q, which
                ' OutPrepMultiRecs reads back to name the tag.
                sOthrRec(2, c) = q & c.ToString.PadLeft(5, "0"c)
            Next c
            Base.SortString_2Z(sOthrRec, 0, aOthrDat.Count - 1, 1, 2, True)

        End If
    End Sub

    ''' <summary>
    ''' Walks each sorted table in runs of equal record text. For bodies [A, A, A, B], one entry is
    ''' written for the A run: the first record as a "0 ID TAG text" line, followed by message 151
    ''' and the other IDs joined by ", ". iMultiRec counts every record in a run of two or more, so
    ''' that run adds 3.
    ''' </summary>
    Private Sub OutPrepMultiRecs()

        aMultiRec.Clear()
        Dim c As Integer = 0
        Dim sKz, sKzO, sKzN, sKzA As String
        iMultiRec = 0
        ' Above 0 means at least two records of this kind; fewer cannot repeat.
        If iNoteRec > 0 Then ' NOTE-Records
            Do Until c > iNoteRec
                sKz = sNoteRec(0, c)
                sKzO = sNoteRec(1, c)
                sKzN = sNoteRec(2, c)
                sKzA = ""
                c += 1
                ' The inner loop stops at the table's end or at the first different text; c is
                ' then at the start of the next run.
                Do Until c > iNoteRec OrElse sKzO <> sNoteRec(1, c)
                    sKzA &= ", " & sNoteRec(0, c)
                    c += 1
                    iMultiRec += 1
                Loop

                ' A run of one collects no extra IDs and writes nothing.
                If sKzA.Length > 0 Then
                    sKzO = "0 " & sKz & " NOTE" & sKzO

                    ' Substring(2) drops the leading ", "; the key in front is cut off again by
                    ' the caller after sorting.
                    aMultiRec.Add(sKzN & sKzO & vbCrLf & lMs(151) & sKzA.Substring(2))
                    iMultiRec += 1
                End If
            Loop

        End If

        If iSourRec > 0 Then ' SOUR-Records
            c = 0
            Do Until c > iSourRec
                sKz = sSourRec(0, c)
                sKzO = sSourRec(1, c)
                sKzN = sSourRec(2, c)
                sKzA = ""

                c += 1
                Do Until c > iSourRec OrElse sKzO <> sSourRec(1, c)
                    sKzA &= ", " & sSourRec(0, c)
                    c += 1
                    iMultiRec += 1
                Loop

                If sKzA.Length > 0 Then
                    sKzO = "0 " & sKz & " SOUR" & sKzO

                    aMultiRec.Add(sKzN & sKzO & vbCrLf & lMs(151) & sKzA.Substring(2))
                    iMultiRec += 1
                End If
            Loop

        End If

        If iOthrRec > 0 Then ' OTHER-Records
            c = 0
            Dim q As Integer
            Do Until c > iOthrRec
                sKz = sOthrRec(0, c)
                sKzO = sOthrRec(1, c)
                sKzN = sOthrRec(2, c)
                sKzA = ""

                c += 1
                Do Until c > iOthrRec OrElse sKzO <> sOthrRec(1, c)
                    sKzA &= ", " & sOthrRec(0, c)
                    c += 1
                    iMultiRec += 1
                Loop

                If sKzA.Length > 0 Then
                    ' The tag digit is taken from the key of the first record of the run.
                    q = CInt(sKzN.Substring(0, 1))
                    sKzO = "0 " & sKz & " " & sRecN(q) & sKzO

                    aMultiRec.Add(sKzN & sKzO & vbCrLf & lMs(151) & sKzA.Substring(2))
                    iMultiRec += 1
                End If
            Loop

        End If
        ' Frees the tables; the next run rebuilds them only for kinds that have entries.
        ReDim sNoteRec(0, 0)
        ReDim sSourRec(0, 0)
        ReDim sOthrRec(0, 0)
    End Sub

    ''' <summary>
    ''' Walks every individual once, running each checked test on that person's own dates,
    ''' marriages, parents, siblings, events and associates; then walks families for year, divorce
    ''' and marriage tests. Each finding goes through WriteLogDI or WriteLogDF with a two-digit code
    ''' and a kLogD slot. At the end, when date errors were stored, iDate and sDateChk are cut to
    ''' the used length and the date list is built.
    ''' </summary>
    Public Sub CheckDates()

        Dim c, q, i As Integer
        Dim iAnzAf, iAnzFm As Integer
        Dim iarrF(0), iarrM(0) As Integer
        Dim iAnzEv As Integer
        Dim iarrE(0) As Integer
        Dim xAnz As Integer
        Dim arrAf(3, 0) As String
        Dim arrS(2, 0) As String
        Dim arrEv(3, 0) As String
        Dim arrH(4, 0) As String
        Dim saDta(2) As String
        Dim sKz1 As String
        Dim sKz As String = ""
        Dim saKz(1) As String
        ' Assumed lifespan in years, used to fill in a missing birth or death date for the
        ' associate test.
        Dim bVitI As Byte = CByte(GedVal.nudAgeAssoLiv.Value)
        Dim Vit As Boolean

        GedVal.PrbInit(iRecId, iRecIdVis)

        GedVal.WriteTss(lMs(5) & " - " & GedVal.chkDate.Text)

        For i = 0 To iRecId - 1
            If i Mod iRecStep = 0 Then _
            GedVal.PrbStep(24, i)

            If GedVal.chkDateYear.Checked Then
                If aIIdThisYear.Count > 0 Then
                    ' aIIdThisYear holds individual columns and aIDatThisYear the matching
                    ' "message¤extra" text at the same positions. Each hit is logged and removed
                    ' from both lists, which keeps them aligned and lets IndexOf find the next hit
                    ' for the same person.
                    c = aIIdThisYear.IndexOf(i)
                    While c > -1
                        Dim saKz1() As String = aIDatThisYear(c).ToString.Split(CChar("¤"))
                        Vali.WriteLogDI(saKz1(0), i, i, 0, "90", 27, saKz1(1))
                        aIIdThisYear.RemoveAt(c)
                        aIDatThisYear.RemoveAt(c)

                        c = aIIdThisYear.IndexOf(i)
                    End While
                End If
            End If

            If GedVal.chkDateYearYY.Checked Then
                c = aIIdYearYY.IndexOf(i)
                While c > -1
                    Dim saKz1() As String = aIDatYearYY(c).ToString.Split(CChar("¤"))
                    Vali.WriteLogDI(saKz1(0), i, i, 0, "92", 29, saKz1(1))
                    aIIdYearYY.RemoveAt(c)
                    aIDatYearYY.RemoveAt(c)

                    c = aIIdYearYY.IndexOf(i)
                End While
            End If


            If GedVal.chkDateBiDe.Checked OrElse GedVal.chkDateDeBi.Checked Then
                ' boDaI rows 4 and 5 gate the use of the row-2 (birth) and row-6 (death) dates.
                If boDaI(4, i) AndAlso boDaI(5, i) Then
                    ' DatePrep cuts both dates to their common precision: "1890.05.00" and
                    ' "1890.05.17" become "1890.05" twice, which are equal and not reported.
                    Call DatePrep(saDta, sDaI(2, i), sDaI(6, i))
                    If GedVal.chkDateBiDe.Checked Then
                        ' Fixed-width, zero-padded text compares in date order, so a plain string
                        ' comparison finds death before birth.
                        If saDta(0) > saDta(1) Then _
                        WriteLogDI(Base.InsDat(lMs(36), sDaI(11, i) & AddName(i, """"), sDaI(2, i), sDaI(6, i), ""), i, i, 0, "32", 0)
                    End If

                    If GedVal.chkDateDeBi.Checked Then
                        sKz1 = saDta(1).Substring(0, 4)
                        ' The death year is lowered by the age limit and the birth must not be
                        ' earlier. Death "1950.03.10" with limit 100 becomes "1850.03.10", so
                        ' birth "1849.12.01" is reported as dying too old.
                        If saDta(0) < saDta(1).Replace(sKz1, (CDbl(sKz1) - CDbl(GedVal.nudDateDeBi.Value)).ToString.PadLeft(4, "0"c)) Then
                            WriteLogDI(Base.InsDat(lMs(41), sDaI(11, i) & AddName(i, """"), sDaI(6, i), CStr(GedVal.nudDateDeBi.Value), sDaI(2, i)), i, i, 0, "14", 1)
                        End If
                    End If

                End If
            End If

            ' Unlike the birth tests, a christening date is used only when it is not the unknown
            ' placeholder.
            If GedVal.chkDateChDe.Checked AndAlso sDaI(4, i) <> "0000.00.00" AndAlso boDaI(5, i) Then
                Call DatePrep(saDta, sDaI(4, i), sDaI(6, i))
                If saDta(0) > saDta(1) Then _
                WriteLogDI(Base.InsDat(lMs(61), sDaI(11, i) & AddName(i, """"), sDaI(4, i), sDaI(6, i), ""), i, i, 0, "33", 22)
            End If

            If GedVal.chkDateChBi.Checked OrElse GedVal.chkDateBiCh.Checked Then
                If boDaI(4, i) AndAlso sDaI(4, i) <> "0000.00.00" Then
                    Call DatePrep(saDta, sDaI(2, i), sDaI(4, i))
                    If GedVal.chkDateChBi.Checked Then
                        If saDta(0) > saDta(1) Then _
                        WriteLogDI(Base.InsDat(lMs(37), sDaI(11, i) & AddName(i, """"), sDaI(4, i), sDaI(2, i), ""), i, i, 0, "35", 2)
                    End If

                    If GedVal.chkDateBiCh.Checked Then
                        ' With chkSkipMoTa set, the days test runs only when both dates still have
                        ' a day part after DatePrep.
                        If NoSkipMoTa(saDta, "T"c) Then
                            ' The days are added to the birth date. Birth "1900.01.10" plus 40
                            ' days gives "1900.02.20" on 30-day months, so a christening on
                            ' "1900.03.01" is reported.
                            If DateAddMo(saDta(0), CInt(GedVal.nudDateBiCh.Value), "D"c) < saDta(1) Then _
                            WriteLogDI(Base.InsDat(lMs(58), sDaI(11, i) & AddName(i, """"), sDaI(4, i), CStr(GedVal.nudDateBiCh.Value), sDaI(2, i)), i, i, 0, "26", 18)
                        End If
                    End If
                End If
            End If

            If GedVal.chkDateBuDe.Checked OrElse GedVal.chkDateDeBu.Checked Then
                If boDaI(5, i) AndAlso sDaI(8, i) <> "0000.00.00" Then
                    Call DatePrep(saDta, sDaI(6, i), sDaI(8, i))
                    If GedVal.chkDateBuDe.Checked Then
                        If saDta(0) > saDta(1) Then _
                        WriteLogDI(Base.InsDat(lMs(38), sDaI(11, i) & AddName(i, """"), sDaI(8, i), sDaI(6, i), ""), i, i, 0, "49", 3)
                    End If

                    If GedVal.chkDateDeBu.Checked Then
                        If NoSkipMoTa(saDta, "T"c) Then
                            ' Burial more than the given number of days after death is reported,
                            ' counted with 30-day months like the christening test.
                            If DateAddMo(saDta(0), CInt(GedVal.nudDateDeBu.Value), "D"c) < saDta(1) Then _
                            WriteLogDI(Base.InsDat(lMs(52), sDaI(11, i) & AddName(i, """"), sDaI(8, i), CStr(GedVal.nudDateDeBu.Value), sDaI(6, i)), i, i, 0, "25", 13)
                        End If
                    End If
                End If
            End If

            If GedVal.chkDateMaDe.Checked OrElse GedVal.chkDateBiMa.Checked OrElse GedVal.chkDateMaBi.Checked OrElse GedVal.chkDateDiMa.Checked Then

                ' arrAf gets one column per family in which the person is a partner: row 0 the
                ' marriage date, row 1 the family reference, row 2 the family index and row 3 the
                ' divorce date, sorted by marriage date. iarrF holds the family indices in the
                ' same order.
                Call GetMaDiDate(i, arrAf, iarrF, iAnzAf)

                If iAnzAf > 0 Then

                    If GedVal.chkDateMaDe.Checked Then
                        For c = 0 To iAnzAf - 1 _
                              Step 1
                            If arrAf(0, c) <> "0000.00.00" AndAlso boDaI(5, i) Then
                                Call DatePrep(saDta, arrAf(0, c), sDaI(6, i))
                                If saDta(0) > saDta(1) Then _
                                WriteLogDI(Base.InsDat(lMs(39), sDaI(11, i) & AddName(i, """"), arrAf(1, c), arrAf(0, c), sDaI(6, i)), i, iarrF(c), 1, "40", 4)
                            End If
                        Next c
                    End If

                    If GedVal.chkDateBiMa.Checked Then
                        For c = 0 To iAnzAf - 1 _
                              Step 1
                            If arrAf(0, c) <> "0000.00.00" AndAlso boDaI(4, i) Then
                                Call DatePrep(saDta, arrAf(0, c), sDaI(2, i))
                                ' Marriage earlier than the person's own birth.
                                If saDta(0) < saDta(1) Then _
                                WriteLogDI(Base.InsDat(lMs(48), sDaI(11, i) & AddName(i, """"), arrAf(1, c), arrAf(0, c), sDaI(2, i)), i, iarrF(c), 1, "41", 12)
                            End If
                        Next c
                    End If

                    If GedVal.chkDateMaBi.Checked Then
                        For c = 0 To iAnzAf - 1 _
                              Step 1
                            If arrAf(0, c) <> "0000.00.00" AndAlso boDaI(4, i) Then
                                Call DatePrep(saDta, arrAf(0, c), sDaI(2, i))
                                sKz1 = saDta(1).Substring(0, 4)
                                ' Reports a marriage from birth up to, but not including, birth
                                ' plus the limit in years. Birth "1900.05.01" with 14 gives
                                ' "1914.05.01", so a marriage on "1912.06.01" is reported.
                                If saDta(0) >= saDta(1) AndAlso
                                    saDta(0) < saDta(1).Replace(sKz1, CStr(CDbl(sKz1) + CDbl(GedVal.nudDateMaBi.Value))) Then _
                                  WriteLogDI(Base.InsDat(lMs(40), sDaI(11, i) & AddName(i, """"), sDaI(2, i), CStr(GedVal.nudDateMaBi.Value), arrAf(1, c)) & arrAf(0, c), i, iarrF(c), 1, "13", 5)
                            End If
                        Next c
                    End If

                End If

            End If

            If GedVal.chkDateBiMaP.Checked Then
                ' Marriages of the parent found through iDaI row 2.
                q = iDaI(2, i) - 1
                If q >= 0 Then
                    Call GetMaDiDate(q, arrAf, iarrF, iAnzAf)

                    If iAnzAf > 0 Then

                        For c = 0 To iAnzAf - 1 _
                              Step 1
                            ' Keeps only the marriage in which the parent from the person's iDaI
                            ' row 1 sits in family slot 2, that is the marriage of both parents;
                            ' both sides are 1-based values.
                            If iDaF(2, CInt(arrAf(2, c))) = iDaI(1, i) AndAlso arrAf(0, c) <> "0000.00.00" AndAlso boDaI(4, i) Then
                                Call DatePrep(saDta, arrAf(0, c), sDaI(2, i))
                                sKz1 = saDta(1).Substring(0, 4)

                                ' Reports a birth more than the limit in years before the parents'
                                ' marriage: birth "1900.xx.xx" with 2 becomes 1902, so a marriage
                                ' in 1905 is reported.
                                If saDta(0) > saDta(1).Replace(sKz1, CStr(CDbl(sKz1) + CDbl(GedVal.nudDateBiMaP.Value))) Then _
                                      WriteLogDI(Base.InsDat(lMs(49), sDaI(11, i) & AddName(i, """"), sDaI(2, i), CStr(GedVal.nudDateBiMaP.Value), arrAf(1, c)) & arrAf(0, c), i, iarrF(c), 1, "31", 14)
                            End If

                        Next c
                    End If
                End If
            End If

            If GedVal.chkDateBiDeM.Checked Then
                q = iDaI(1, i) - 1
                ' Needs the row-1 parent, the person's birth and that parent's death.
                If q >= 0 AndAlso boDaI(4, i) AndAlso boDaI(5, q) Then
                    Call DatePrep(saDta, sDaI(2, i), sDaI(6, q))
                    If saDta(0) > saDta(1) Then _
                    WriteLogDI(Base.InsDat(lMs(42), sDaI(11, i) & AddName(i, """"), sDaI(2, i), sDaI(11, q) & AddName(q, """"), sDaI(6, q)), i, q, 0, "30", 6)
                End If
            End If

            If GedVal.chkDateBiBiM1.Checked OrElse GedVal.chkDateBiBiM2.Checked Then
                q = iDaI(1, i) - 1
                ' Both births known. M1 reports the parent being younger than the limit at the
                ' child's birth; M2 reports the parent being older than the other limit.
                If q >= 0 AndAlso boDaI(4, i) AndAlso boDaI(4, q) Then
                    Call DatePrep(saDta, sDaI(2, i), sDaI(2, q))
                    If GedVal.chkDateBiBiM1.Checked Then
                        sKz1 = saDta(1).Substring(0, 4)
                        If saDta(0) < saDta(1).Replace(sKz1, CStr(CDbl(sKz1) + CDbl(GedVal.nudDateBiBiM1.Value))) Then _
                          WriteLogDI(Base.InsDat(lMs(44), sDaI(11, i) & AddName(i, """"), sDaI(2, i), CStr(GedVal.nudDateBiBiM1.Value), sDaI(11, q) & AddName(q, """")) & sDaI(2, q), i, q, 0, "10", 7)
                    End If

                    If GedVal.chkDateBiBiM2.Checked Then
                        sKz1 = saDta(1).Substring(0, 4)
                        If saDta(0) > saDta(1).Replace(sKz1, CStr(CDbl(sKz1) + CDbl(GedVal.nudDateBiBiM2.Value))) Then _
                          WriteLogDI(Base.InsDat(lMs(43), sDaI(11, i) & AddName(i, """"), sDaI(2, i), CStr(GedVal.nudDateBiBiM2.Value), sDaI(11, q) & AddName(q, """")) & sDaI(2, q), i, q, 0, "11", 8)
                    End If
                End If
            End If

            If GedVal.chkDateBiBiF.Checked Then
                q = iDaI(2, i) - 1
                ' Same younger-than-limit test for the parent from iDaI row 2.
                If q >= 0 AndAlso boDaI(4, i) AndAlso boDaI(4, q) Then
                    Call DatePrep(saDta, sDaI(2, i), sDaI(2, q))
                    sKz1 = saDta(1).Substring(0, 4)
                    If saDta(0) < saDta(1).Replace(sKz1, CStr(CDbl(sKz1) + CDbl(GedVal.nudDateBiBiF.Value))) Then _
                      WriteLogDI(Base.InsDat(lMs(45), sDaI(11, i) & AddName(i, """"), sDaI(2, i), CStr(GedVal.nudDateBiBiF.Value), sDaI(11, q) & AddName(q, """")) & sDaI(2, q), i, q, 0, "12", 9)
                End If
            End If

            If GedVal.chkDateBiDeF.Checked Then
                q = iDaI(2, i) - 1
                If q >= 0 AndAlso boDaI(4, i) AndAlso boDaI(5, q) Then
                    Call DatePrep(saDta, sDaI(2, i), sDaI(6, q))
                    If NoSkipMoTa(saDta, "M"c) Then
                        ' The limit is in months and is added to the parent's death. Death
                        ' "1900.03.15" plus 10 months reaches month 13, which carries to
                        ' "1901.01.15"; a birth after that is reported.
                        If saDta(0) > DateAddMo(saDta(1), CInt(GedVal.nudDateBiDeF.Value), "M"c) Then _
                          WriteLogDI(Base.InsDat(lMs(46), sDaI(11, i) & AddName(i, """"), sDaI(2, i), CStr(GedVal.nudDateBiDeF.Value), sDaI(11, q) & AddName(q, """")) & sDaI(6, q), i, q, 0, "20", 10)
                    End If
                End If
            End If

            If GedVal.chkDateBiBiS.Checked Then
                ' Only siblings through the row-1 parent with a higher column index than i are
                ' returned, so each pair is checked once, from the earlier-indexed sibling.
                Call GetSiblDate(i, arrS, iarrM, iAnzFm)

                If iAnzFm > 0 Then

                    For c = 0 To iAnzFm - 1 _
                          Step 1
                        ' Equal texts and unknown sibling dates are skipped; with chkSkipMoTa,
                        ' both original dates also need a known month.
                        If NoSkipMoTa({arrS(0, c), sDaI(2, i)}, "M"c) AndAlso
                           arrS(0, c) <> "0000.00.00" AndAlso boDaI(4, i) AndAlso
                           arrS(0, c) <> sDaI(2, i) Then
                            Call DatePrep(saDta, sDaI(2, i), arrS(0, c))
                            ' Births within three days of each other count as twins and are not
                            ' reported.
                            If Check4Twins(saDta) Then
                                ' Whichever birth is earlier, the later one must not fall within
                                ' the month limit after it.
                                If saDta(0) > saDta(1) Then
                                    If saDta(0) < DateAddMo(saDta(1), CInt(GedVal.nudDateBiBiS.Value), "M"c) Then _
                                    WriteLogDI(Base.InsDat(lMs(47), sDaI(11, i) & AddName(i, """"), sDaI(2, i), CStr(GedVal.nudDateBiBiS.Value), arrS(1, c) & AddName(CInt(arrS(2, c)), """")) & arrS(0, c), i, iarrM(c), 0, "21", 11)
                                Else
                                    If saDta(1) < DateAddMo(saDta(0), CInt(GedVal.nudDateBiBiS.Value), "M"c) Then _
                                        WriteLogDI(Base.InsDat(lMs(47), sDaI(11, i) & AddName(i, """"), sDaI(2, i), CStr(GedVal.nudDateBiBiS.Value), arrS(1, c) & AddName(CInt(arrS(2, c)), """")) & arrS(0, c), i, iarrM(c), 0, "21", 11)
                                End If
                            End If
                        End If
                    Next c
                End If
            End If

            If GedVal.chkDateBiBiSJ.Checked Then
                Call GetSiblDate(i, arrS, iarrM, iAnzFm)

                If iAnzFm > 0 Then

                    For c = 0 To iAnzFm - 1 _
                          Step 1
                        If arrS(0, c) <> "0000.00.00" AndAlso boDaI(4, i) AndAlso _
                            arrS(0, c) <> sDaI(2, i) Then
                            Call DatePrep(saDta, sDaI(2, i), arrS(0, c))
                            ' Only a sibling born after the person is used, and the loop stops at
                            ' the first such sibling in arrS order, whether or not it is reported.
                            If saDta(1) > saDta(0) Then

                                sKz1 = saDta(0).Substring(0, 4)
                                ' The later birth lies more than the limit in years after the
                                ' person's birth: 1900 with 10 becomes 1910, so a sibling born in
                                ' 1912 is reported.
                                If saDta(1) > saDta(0).Replace(sKz1, CStr(CDbl(sKz1) + CDbl(GedVal.nudDateBiBiSJ.Value))) Then _
                                  WriteLogDI(Base.InsDat(lMs(62), sDaI(11, i) & AddName(i, """"), sDaI(2, i), CStr(GedVal.nudDateBiBiSJ.Value), arrS(1, c) & AddName(CInt(arrS(2, c)), """")) & arrS(0, c), i, iarrM(c), 0, "16", 30)
                                Exit For

                            End If
                        End If

                    Next c

                End If

            End If

            If GedVal.chkDateEvDe.Checked OrElse GedVal.chkDateEvBi.Checked Then
                ' boDaI row 6 gates the event tests.
                If boDaI(6, i) Then
                    ' arrEv rows: 0 date, 1 event text, 2 "I" for the person's own event or "F"
                    ' for a family event, 3 the family reference. iarrE holds the family index, or
                    ' -1.
                    Call GetEvenDate(i, arrEv, iarrE, iAnzEv)

                    If iAnzEv > 0 Then
                        If GedVal.chkDateEvDe.Checked Then

                            For c = 0 To iAnzEv - 1 _
                          Step 1

                                If arrEv(0, c) <> "0000.00.00" AndAlso boDaI(5, i) Then
                                    Call DatePrep(saDta, sDaI(6, i), arrEv(0, c))
                                    ' The event comes after the death. Own events are logged
                                    ' against the person alone (typ 0); family events are logged
                                    ' with the family index (typ 1).
                                    If saDta(0) < saDta(1) Then
                                        If arrEv(2, c) = "I" Then
                                            WriteLogDI(Base.InsDat(lMs(50), sDaI(11, i) & AddName(i, """"), arrEv(1, c), arrEv(0, c), sDaI(6, i)), i, i, 0, "39", 15, arrEv(1, c) & ";" & arrEv(0, c))
                                        Else
                                            WriteLogDI(Base.InsDat(lMs(51), sDaI(11, i) & AddName(i, """"), arrEv(1, c), arrEv(0, c), arrEv(3, c)) & sDaI(6, i), i, iarrE(c), 1, "39", 15, arrEv(1, c) & ";" & arrEv(0, c))
                                        End If
                                    End If
                                End If

                            Next c

                        End If

                        If GedVal.chkDateEvBi.Checked Then

                            For c = 0 To iAnzEv - 1 _
                          Step 1

                                If arrEv(0, c) <> "0000.00.00" AndAlso boDaI(4, i) Then
                                    Call DatePrep(saDta, sDaI(2, i), arrEv(0, c))
                                    ' Event before birth, split into own and family events the
                                    ' same way.
                                    If saDta(1) < saDta(0) Then
                                        If arrEv(2, c) = "I" Then
                                            WriteLogDI(Base.InsDat(lMs(56), sDaI(11, i) & AddName(i, """"), arrEv(1, c), arrEv(0, c), sDaI(2, i)), i, i, 0, "38", 28, arrEv(1, c) & ";" & arrEv(0, c))
                                        Else
                                            WriteLogDI(Base.InsDat(lMs(57), sDaI(11, i) & AddName(i, """"), arrEv(1, c), arrEv(0, c), arrEv(3, c)) & sDaI(2, i), i, iarrE(c), 1, "38", 28, arrEv(1, c) & ";" & arrEv(0, c))
                                        End If
                                    End If
                                End If

                            Next c

                        End If

                    End If

                End If

            End If

            ' sDaI row 19 holds the person's associations; it must be non-empty before GetAssoDate
            ' is called.
            If GedVal.chkAgeAsso.Checked AndAlso sDaI(19, i).Length > 0 Then
                Call GetAssoDate(i, arrH, xAnz)
                If xAnz > 0 Then
                    saKz(0) = sDaI(2, i)
                    saKz(1) = sDaI(6, i)

                    ' At least one of birth and death must be known.
                    If saKz(0) <> "0000.00.00" OrElse saKz(1) <> "0000.00.00" Then
                        ' A missing death is set to birth plus the lifespan, and a missing birth
                        ' to death minus it, but only when the lifespan is above the control's
                        ' minimum. Birth "1900.04.02" with 80 gives "1980.04.02".
                        If saKz(1) = "0000.00.00" AndAlso
                           bVitI > GedVal.nudAgeAssoLiv.Minimum Then
                            sKz1 = saKz(0).Substring(0, 4)
                            saKz(1) = saKz(0).Replace(sKz1, CStr(CDbl(sKz1) + CDbl(bVitI)))
                        ElseIf saKz(0) = "0000.00.00" AndAlso
                               bVitI > GedVal.nudAgeAssoLiv.Minimum Then
                            sKz1 = saKz(1).Substring(0, 4)
                            saKz(0) = saKz(1).Replace(sKz1, CStr(CDbl(sKz1) - CDbl(bVitI)))
                        End If
                        sKz1 = saKz(0).Substring(0, 4)
                        ' The start of the window moves forward by the minimum age: birth
                        ' "1900.04.02" with 16 becomes "1916.04.02".
                        saKz(0) = saKz(0).Replace(sKz1, CStr(CDbl(sKz1) + CDbl(GedVal.nudAgeAsso.Value)))

                        If saKz(0) <> "0000.00.00" AndAlso
                           saKz(1) <> "0000.00.00" Then

                            For c = 0 To xAnz - 1 _
                              Step 1

                                If arrH(0, c) <> "0000.00.00" Then
                                    ' With boDel False, DatePrep3 copies the three dates
                                    ' unchanged, so the test compares full text.
                                    Call DatePrep3(saDta, arrH(0, c), saKz(0), saKz(1), False)
                                    ' The association date must lie inside [start, end]; in the
                                    ' example above an association in 1910 is reported.
                                    If saDta(0) > saDta(2) OrElse
                                        saDta(0) < saDta(1) Then
                                        ' Labels listed in the sorted aRelaSkip are not reported.
                                        If 0 > aRelaSkip.BinarySearch(arrH(4, c)) Then
                                            If arrH(2, c) = "I" Then
                                                WriteLogDI(Base.InsDat(lMs(68), sDaI(11, i) & AddName(i, """") & AddDate(i, saKz), arrH(4, c), arrH(1, c), saDta(0)) & _
                                                    sDaI(11, CInt(arrH(3, c))) & AddName(CInt(arrH(3, c)), """"), i, CInt(arrH(3, c)), 0, "15", 19, arrH(4, c) & ";" & arrH(1, c) & ";" & saDta(0))
                                            Else
                                                WriteLogDI(Base.InsDat(lMs(68), sDaI(11, i) & AddName(i, """") & AddDate(i, saKz), arrH(4, c), arrH(1, c), saDta(0)) & _
                                                    sDaF(2, CInt(arrH(3, c))) & """", i, CInt(arrH(3, c)), 1, "15", 19, arrH(4, c) & ";" & arrH(1, c) & ";" & saDta(0))
                                            End If
                                        End If
                                    End If
                                End If
                            Next c

                        End If
                    End If
                End If

            End If

            If boChkDateRange Then
                ' CheckDateRange also fills sKz with the symbols of the dates that matched; they
                ' are shown in the message and stored with the finding.
                If CheckDateRange(i, sKz) Then _
                  WriteLogDI(Base.InsDat(lMs(129), sDaI(11, i) & AddName(i, """"), lMs(128), sDatR(0), sDatR(1)) & _
                      Base.InsDat(lMs(130), sKz, "", "", ""), i, i, 0, "50", 17, sKz & ";" & sDatR(0) & "-" & sDatR(1))
            End If

            If boChkMissDate Then

                Vit = True
                ' With a surname list in use, only people whose surname matches it are checked for
                ' missing dates.
                If boMissDatesSurn Then
                    Vit = IsMissDateSurnThere(sDaI(1, i))
                End If

                If Vit Then

                    If boChkMissDateI Then

                        If GedVal.chkMissDatesBCDB.Checked Then
                            ' All four of birth, christening, death and burial unknown gives one
                            ' finding with all four symbols.
                            If sDaI(2, i) = "0000.00.00" AndAlso
                              sDaI(4, i) = "0000.00.00" AndAlso
                              sDaI(6, i) = "0000.00.00" AndAlso
                              sDaI(8, i) = "0000.00.00" Then
                                WriteLogDI(Base.InsDat(lMs(142), sDaI(11, i) & AddName(i, """"), lMs(141), "*~+=", ""), i, i, 0, "53", 23, "*~+=;0000.00.00")
                            End If

                        Else
                            ' Otherwise the pairs are checked separately and each may add its own
                            ' finding.
                            If CheckMissDateBC(i, sKz) Then
                                WriteLogDI(Base.InsDat(lMs(142), sDaI(11, i) & AddName(i, """"), lMs(141), sKz, ""), i, i, 0, "53", 23, sKz & ";0000.00.00")
                            End If

                            If CheckMissDateDB(i, sKz) Then
                                WriteLogDI(Base.InsDat(lMs(142), sDaI(11, i) & AddName(i, """"), lMs(141), sKz, ""), i, i, 0, "54", 24, sKz & ";0000.00.00")
                            End If

                        End If
                    End If

                    If boChkMissDateF Then

                        Call GetMaDiDate(i, arrAf, iarrF, iAnzAf)

                        If iAnzAf > 0 Then

                            If GedVal.chkMissDatesM.Checked Then ' Date Marriage

                                For c = 0 To iAnzAf - 1 _
                                          Step 1
                                    ' boDaF row 0 of the family gates the missing marriage date;
                                    ' row 1 gates the missing divorce date below.
                                    If arrAf(0, c) = "0000.00.00" AndAlso boDaF(0, iarrF(c)) Then
                                        WriteLogDI(Base.InsDat(lMs(142), sDaI(11, i) & AddName(i, """"), lMs(141), "oo", ""), i, iarrF(c), 1, "55", 25, "oo;0000.00.00")
                                    End If
                                Next c

                            End If

                            If GedVal.chkMissDatesD.Checked Then ' Date Divorce

                                For c = 0 To iAnzAf - 1 _
                                          Step 1
                                    If arrAf(3, c) = "0000.00.00" AndAlso boDaF(1, iarrF(c)) Then
                                        WriteLogDI(Base.InsDat(lMs(142), sDaI(11, i) & AddName(i, """"), lMs(141), "o-o", ""), i, iarrF(c), 1, "56", 26, "o-o;0000.00.00")
                                    End If
                                Next c

                            End If

                        End If

                    End If

                End If

            End If

        Next i

        If iRecFd > 0 Then
            ' The family pass runs only when one of its tests can find something; with chkDateYear
            ' alone it also needs entries in aFIdThisYear.
            If boMarrFound OrElse
                GedVal.chkDateDiMa.Checked OrElse
                GedVal.chkDateYearYY.Checked OrElse
                (GedVal.chkDateYear.Checked AndAlso aFIdThisYear.Count > 0) Then

                GedVal.PrbInit(iRecFd, 0)
                Dim saKz1(), saKz2() As String

                For i = 0 To iRecFd - 1 _
                  Step 1

                    If i Mod iRecStep = 0 Then _
                    GedVal.PrbStep(24, i)

                    If GedVal.chkDateYear.Checked Then
                        If aFIdThisYear.Count > 0 Then
                            c = aFIdThisYear.IndexOf(i)
                            While c > -1
                                saKz1 = aFDatThisYear(c).ToString.Split(CChar("¤"))
                                ' WriteLogDF gets the row-1 partner, so it logs nothing for
                                ' families without one, though the entry is still removed from
                                ' both lists.
                                Vali.WriteLogDF(saKz1(0), iDaF(1, i) - 1, i, 1, "91", 27, saKz1(1))
                                aFIdThisYear.RemoveAt(c)
                                aFDatThisYear.RemoveAt(c)

                                c = aFIdThisYear.IndexOf(i)
                            End While
                        End If
                    End If

                    If GedVal.chkDateYearYY.Checked Then
                        c = aFIdYearYY.IndexOf(i)
                        While c > -1
                            saKz1 = aFDatYearYY(c).ToString.Split(CChar("¤"))
                            Vali.WriteLogDF(saKz1(0), iDaF(1, i) - 1, i, 1, "93", 29, saKz1(1))
                            aFIdYearYY.RemoveAt(c)
                            aFDatYearYY.RemoveAt(c)

                            c = aFIdYearYY.IndexOf(i)
                        End While
                    End If

                    ' Both marriage (sDaF row 0) and divorce (row 3) must be known before a
                    ' divorce before marriage is reported.
                    If GedVal.chkDateDiMa.Checked AndAlso
                        sDaF(0, i) <> "0000.00.00" AndAlso
                        sDaF(3, i) <> "0000.00.00" Then
                        Call DatePrep(saDta, sDaF(0, i), sDaF(3, i))
                        If saDta(0) > saDta(1) Then
                            WriteLogDF(Base.InsDat(lMs(53), sDaF(2, i) & Add2Name(i, """"), sDaF(3, i), sDaF(0, i), ""), iDaF(1, i) - 1, i, 1, "45", 16, "DIV;" & sDaF(3, i))
                        End If
                    End If

                    If boMarrFound Then
                        If sDaF(5, i).Length > 0 Then ' Eventual Marrage date in WifePerson or PartPerson

                            ' "¤"-separated entries split on ";": field 1 goes into the stored
                            ' key, field 2 is the compared date and field 3 the text in the
                            ' message. Here a family date earlier than the entry's date is
                            ' reported.
                            saKz1 = sDaF(5, i).Split(CChar("¤"))
                            For c = 0 To saKz1.GetUpperBound(0) _
                              Step 1
                                saKz2 = saKz1(c).Split(CChar(";"))
                                Call DatePrep(saDta, sDaF(0, i), saKz2(2))
                                If saDta(0) < saDta(1) Then _
                                        WriteLogDF(Base.InsDat(lMs(67), sDaF(2, i) & Add2Name(i, """"), saKz2(3), saKz2(2), sDaF(0, i)), iDaF(1, i) - 1, i, 1, "47", 21, saKz2(1) & ";" & saKz2(2))

                            Next

                        End If

                        If sDaF(6, i).Length > 0 Then ' Eventual Marrage date in WifePerson Data

                            ' Same entry layout as row 5, but here a family date later than the
                            ' entry's date is reported.
                            saKz1 = sDaF(6, i).Split(CChar("¤"))
                            For c = 0 To saKz1.GetUpperBound(0) _
                              Step 1
                                saKz2 = saKz1(c).Split(CChar(";"))
                                Call DatePrep(saDta, sDaF(0, i), saKz2(2))
                                If saDta(0) > saDta(1) Then _
                                    WriteLogDF(Base.InsDat(lMs(66), sDaF(2, i) & Add2Name(i, """"), saKz2(3), saKz2(2), sDaF(0, i)), iDaF(1, i) - 1, i, 1, "46", 20, saKz2(1) & ";" & saKz2(2))

                            Next

                        End If

                    End If

                Next i

            End If

        End If

        GedVal.prbMain.Visible = False

        ' iAnzD is the number of date errors stored by FillDateErr.
        If iAnzD > 0 Then
            GedVal.WriteTss(lMs(100))
            ' Lets the form show the status text before the list is built.
            Application.DoEvents()
            ' ReDim Preserve may change only the last dimension, which is what trims both arrays
            ' to the iAnzD used columns.
            ReDim Preserve iDate(1, iAnzD - 1)
            ReDim Preserve sDateChk(1, iAnzD - 1)
            GedVal.PrepDateListe()
        End If

    End Sub

    '   Add Start- and Enddate of Birth and Death
    '       = " (" + Start + "-" + End + ")"
    Private Function AddDate(ByVal iRec As Integer, ByVal sDate() As String) As String
        ' Returns " (start-end)". A known birth or death is shown as it is; a missing one is
        ' replaced by the window date from sDate with a "c" in front. An end year above thisYear
        ' shows message 70 instead. Example: no birth, window start "1916.04.02", death
        ' "1950.00.00" gives " (c1916.04.02-1950)".
        Dim s As String = ""

        ' Begin
        If boDaI(4, iRec) Then
            s &= DateStrip(sDaI(2, iRec))
        Else
            s &= "c" & DateStrip(sDate(0))

        End If
        s &= "-"

        'End
        If boDaI(5, iRec) Then
            s &= DateStrip(sDaI(6, iRec))
        ElseIf sDate(1).Substring(0, 4) > thisYear Then
            s &= lMs(70)
        Else
            s &= "c" & DateStrip(sDate(1))
        End If
        Return " (" & s & ")"

    End Function

    ''' <summary>
    ''' Drops unknown trailing parts: "1890.05.00" becomes "1890.05" and "1890.00.00" becomes
    ''' "1890", while a full date is returned unchanged. It cuts by position, so it expects the
    ''' fixed yyyy.mm.dd form.
    ''' </summary>
    Private Function DateStrip(ByVal sDate As String) As String
        If sDate.EndsWith(".00") Then _
      sDate = sDate.Remove(7)
        If sDate.EndsWith(".00") Then _
      sDate = sDate.Remove(4)
        Return sDate
    End Function

    ''' <summary>
    ''' Returns True unless chkSkipMoTa is set. Then "M" needs both dates to have a month: longer
    ''' than the four-digit year and no ".00." right after it. Any other type needs both to have a
    ''' day, so be longer than 7 characters. "1890.05" passes "M" but fails "T".
    ''' </summary>
    Private Function NoSkipMoTa(ByVal sDate() As String, ByVal cTyp As Char) As Boolean
        If GedVal.chkSkipMoTa.Checked Then
            If cTyp = "M" Then
                Return 4 < sDate(0).Length AndAlso sDate(0).IndexOf(".00.") <> 4 AndAlso 4 < sDate(1).Length AndAlso sDate(1).IndexOf(".00.") <> 4
            Else
                Return 7 < sDate(0).Length AndAlso 7 < sDate(1).Length
            End If
        Else
            Return True
        End If
    End Function

    ' Load and Add "Name of Person" to Text
    Private Function AddName(ByVal iRec As Integer, Optional ByVal s As String = "") As String

        ' Row 18 holds the display name. When it is empty, only s comes back, so a quote passed as
        ' s stays alone; otherwise " [ name ]" is appended.
        If sDaI(18, iRec) = "" Then
            Return s
        Else

            Return s & " [ " & sDaI(18, iRec) & " ]"
        End If
    End Function

    ' Load and Add "Name of Person" to Text
    Private Function Add2Name(ByVal iRec As Integer, Optional ByVal s As String = "") As String

        ' Joins the row-18 names of both family partners with " + ", skipping absent partners and
        ' empty names; names A and B give s & " [ A + B ]".
        Dim sTxt As String = ""
        Dim j, k As Integer

        For j = 1 To 2

            If iDaF(j, iRec) > 0 Then
                k = iDaF(j, iRec) - 1

                If sDaI(18, k).Length > 0 Then
                    sTxt &= IIf(sTxt.Length > 0, " + ", "") & sDaI(18, k)
                End If

            End If

        Next

        If sTxt = "" Then

            Return s

        Else

            Return s & " [ " & sTxt & " ]"

        End If

    End Function

    ''' <summary>
    ''' With the And option the result starts True and every checked event date must lie in the
    ''' range; with Or it starts False and one date is enough. And/Or do not short-circuit in VB, so
    ''' every checked DateRangeComp runs and adds its symbol to sEv, even when the And result is
    ''' already False. With no event box checked, And returns True and Or returns False.
    ''' </summary>
    Private Function CheckDateRange(ByVal iRec As Integer, ByRef sEv As String) As Boolean
        ' Check if Date  Begin is in defined Date Range
        sEv = ""
        If GedVal.rdbDateAnd.Checked Then
            CheckDateRange = True              ' Default for "And" - Condition is true

            If GedVal.chkDateBirtFT.Checked Then
                CheckDateRange = CheckDateRange And DateRangeComp(2, iRec, sEv)
            End If

            If GedVal.chkDateChrFT.Checked Then
                CheckDateRange = CheckDateRange And DateRangeComp(4, iRec, sEv)
            End If

            If GedVal.chkDateDeatFT.Checked Then
                CheckDateRange = CheckDateRange And DateRangeComp(6, iRec, sEv)
            End If

            If GedVal.chkDateBuriFT.Checked Then
                CheckDateRange = CheckDateRange And DateRangeComp(8, iRec, sEv)
            End If

        Else
            CheckDateRange = False             ' Default for "Or" - Condition is false

            If GedVal.chkDateBirtFT.Checked Then
                CheckDateRange = CheckDateRange Or DateRangeComp(2, iRec, sEv)
            End If

            If GedVal.chkDateChrFT.Checked Then
                CheckDateRange = CheckDateRange Or DateRangeComp(4, iRec, sEv)
            End If

            If GedVal.chkDateDeatFT.Checked Then
                CheckDateRange = CheckDateRange Or DateRangeComp(6, iRec, sEv)
            End If

            If GedVal.chkDateBuriFT.Checked Then
                CheckDateRange = CheckDateRange Or DateRangeComp(8, iRec, sEv)
            End If

        End If

        Return CheckDateRange
    End Function

    ''' <summary>
    ''' Returns False when the two dates lie within three days of each other. "1900.01.10" and
    ''' "1900.01.12" fail both tests, so the sibling-gap test treats them as twins. DateAddMo leaves
    ''' month-only and year-only dates unchanged, so those never count as twins.
    ''' </summary>
    Private Function Check4Twins(ByVal saDat() As String) As Boolean

        Return (saDat(0) >= DateAddMo(saDat(1), 3, "D"c)) Xor
               (saDat(1) > DateAddMo(saDat(0), 3, "D"c))
    End Function

    ' Check if Date  Begin is in defined Date Range
    Private Function DateRangeComp(ByVal bIdx As Byte, ByVal iRec As Integer, ByRef sEv As String) As Boolean

        ' The sDaI row is compared as text with sDatR(0) and sDatR(1), both bounds inclusive. An
        ' unknown "0000.00.00" date is in range only when the start bound allows it.
        DateRangeComp = (sDaI(bIdx, iRec) >= sDatR(0) AndAlso
                    sDaI(bIdx, iRec) <= sDatR(1))

        If DateRangeComp Then _
     sEv &= Choose(bIdx / 2, "*", "~", "+", "=")

    End Function

    ' Check for missing Dates of Birth / Christening
    Private Function CheckMissDateBC(ByVal iRec As Integer, ByRef sEv As String) As Boolean

        ' When both options are checked, sEv is reset and the Or result replaces the And result,
        ' so only the Or outcome is returned.
        Dim boRet As Boolean = False
        sEv = ""
        If GedVal.chkMissDatesBC1.Checked Then _
     boRet = MissDateBCDB(2, iRec, True, sEv)

        If GedVal.chkMissDatesBC2.Checked Then
            sEv = ""
            boRet = MissDateBCDB(2, iRec, False, sEv)
        End If

        Return boRet
    End Function

    ''' <summary>
    ''' Death and burial counterpart of CheckMissDateBC, with the age limit taken from DB11. sEv is
    ''' not reset between the two calls, so with both options checked the Or symbols follow any "+="
    ''' from the And call, and the Or result is returned.
    ''' </summary>
    Private Function CheckMissDateDB(ByVal iRec As Integer, ByRef sEv As String) As Boolean

        Dim boRet As Boolean = False
        sEv = ""
        If GedVal.chkMissDatesDB1.Checked Then _
     boRet = MissDateBCDB(6, iRec, True, sEv, GedVal.chkMissDatesDB11.Checked)

        If GedVal.chkMissDatesDB2.Checked Then _
      boRet = MissDateBCDB(6, iRec, False, sEv, GedVal.chkMissDatesDB11.Checked)

        Return boRet
    End Function

    ' Add months (typ "M") or days (typ "D") to a date
    Private Function DateAddMo(ByRef s As String, ByVal dif As Integer, ByVal typ As Char) As String

        ' Uses 30-day months and 365-day years: days over 365 become years, then days over 30
        ' become months, then months over 12 become years. "1900.11.20" plus 15 days gives day 35,
        ' which becomes "1900.12.05".
        Dim sa() As String = s.Split(CChar("."))
        Dim isize As Integer = sa.Length
        Dim ia(isize - 1) As Integer
        Dim i As Integer
        ' Defaults for the parts a shorter date lacks. They only steer carries: with "yyyy.mm",
        ' adding 20 days makes day 35 and moves the month on by one, but the day itself is never
        ' written back.
        Dim iadd() As Integer = {0, 6, 15}


        ' A year-only date starts from month 7 and day 1, so adding 6 months gives month 13 and
        ' moves the year on by one.
        If isize = 1 Then
            iadd(1) = 7
            iadd(2) = 1
        End If

        For i = 0 To isize - 1 _
            Step 1
            ia(i) = CInt(sa(i))
            iadd(i) = ia(i)
        Next i

        If typ = "D" Then
            iadd(2) += dif
        Else
            iadd(1) += dif
        End If

        While iadd(2) > 365
            iadd(0) += 1
            iadd(2) -= 365
        End While

        While iadd(2) > 30
            iadd(1) += 1
            iadd(2) -= 30
        End While


        While iadd(1) > 12
            iadd(0) += 1
            iadd(1) -= 12
        End While

        For i = 0 To isize - 1 _
            Step 1
            ' Only as many parts as the input had are written back, the year as four digits and
            ' the others as two.
            sa(i) = iadd(i).ToString(IIf(i = 0, "0000", "00"))
        Next i

        Return String.Join(".", sa)

    End Function

    ''' <summary>
    ''' Brings two dates to the same precision before comparing. If either has an unknown day, both
    ''' are cut to "yyyy.mm"; if either then has an unknown month, both are cut to "yyyy".
    ''' "1890.05.00" and "1891.02.17" become "1890.05" and "1891.02"; "1890.00.00" and "1891.02.17"
    ''' become "1890" and "1891".
    ''' </summary>
    Private Sub DatePrep(ByRef s() As String, ByVal s1 As String, ByVal s2 As String)

        If s1.EndsWith(".00") OrElse s2.EndsWith(".00") Then
            s(0) = s1.Remove(7)
            s(1) = s2.Remove(7)
            If s(0).EndsWith(".00") OrElse
                s(1).EndsWith(".00") Then
                s(0) = s(0).Remove(4)
                s(1) = s(1).Remove(4)
            End If
        Else
            s(0) = s1
            s(1) = s2
        End If
    End Sub

    ''' <summary>
    ''' Three-date form of DatePrep. With boDel True all three are cut to month and then to year
    ''' when any of them lacks those parts; with boDel False, as the associate test calls it, they
    ''' are copied unchanged.
    ''' </summary>
    Private Sub DatePrep3(ByRef s() As String, ByVal s1 As String, ByVal s2 As String, ByVal s3 As String, _
                          Optional ByVal boDel As Boolean = True)

        If boDel Then

            If s1.EndsWith(".00") OrElse s2.EndsWith(".00") OrElse s3.EndsWith(".00") Then
                s(0) = s1.Remove(7)
                s(1) = s2.Remove(7)
                s(2) = s3.Remove(7)
                If s(0).EndsWith(".00") OrElse
                    s(1).EndsWith(".00") OrElse
                    s3.EndsWith(".00") Then
                    s(0) = s(0).Remove(4)
                    s(1) = s(1).Remove(4)
                    s(2) = s(2).Remove(4)
                End If
            Else
                s(0) = s1
                s(1) = s2
                s(2) = s3
            End If
        Else
            s(0) = s1
            s(1) = s2
            s(2) = s3
        End If

    End Sub

    ' Gebe alle assoziierten Ereignisse for this person
    '      iRnrP = Person Record
    Private Sub GetAssoDate(ByVal iRnrP As Integer, ByRef arr(,) As String, ByRef iAnz As Integer)

        ' Each "¤"-separated entry of row 19 is split on ";" and its fields are reordered: field 4
        ' to row 0 (date), 2 to row 1, 0 to row 2 ("I" for an individual), 1 to row 3 (individual
        ' or family index) and 3 to row 4, the label checked against aRelaSkip. Split returns at
        ' least one element, so iAnz is never 0 here.
        Dim c As Integer

        Dim ia() As String = sDaI(19, iRnrP).Split(CChar("¤"))

        iAnz = ia.Length
        If iAnz > 0 Then

            ReDim arr(4, iAnz - 1)
            For c = 0 To iAnz - 1 _
              Step 1
                Dim saKz As String() = ia(c).Split(CChar(";"))
                arr(0, c) = saKz(4)
                arr(1, c) = saKz(2)
                arr(2, c) = saKz(0)
                arr(3, c) = saKz(1)
                arr(4, c) = saKz(3)
            Next c
        End If

    End Sub

    ' Gebe alle Events for this person
    '      iRnrP = Person Record
    Private Sub GetEvenDate(ByVal iRnrP As Integer, ByRef arr(,) As String, ByRef iRec() As Integer, ByRef iAnz As Integer)

        ' Collects this person's rows from the event table iEda, found by the person's key in iDaI
        ' row 0. FindLowest gives the first matching column or -1, and the loop takes the
        ' following columns while the key stays the same, so iEda must be sorted by row 0.
        Dim iIdx(50) As Integer ' zwischen Speicher index
        Dim iarrIdxStart, iLoop2End As Integer
        Dim iadd As Integer
        iAnz = 0

        iarrIdxStart = Base.FindLowest(iEda, 0, iRecEda - 1, iDaI(0, iRnrP), 0)
        If iarrIdxStart > -1 Then
            While iDaI(0, iRnrP) = iEda(0, iarrIdxStart)

                iIdx(iAnz) = iarrIdxStart
                iAnz += 1
                iarrIdxStart += 1
                ' Stops before reading past the last event column.
                If iarrIdxStart = iRecEda Then _
                Exit While
                ' When the buffer is full up to its upper bound it grows by 50, so the next write
                ' always has a free slot.
                If iAnz = iIdx.GetUpperBound(0) Then
                    iLoop2End = iIdx.GetUpperBound(0) + 50
                    ReDim Preserve iIdx(iLoop2End)
                End If

            End While
        End If

        If iAnz > 0 Then
            ReDim arr(3, iAnz - 1)
            ReDim iRec(iAnz - 1)
            For iarrIdxStart = 0 To iAnz - 1 _
              Step 1

                iadd = iIdx(iarrIdxStart)
                arr(0, iarrIdxStart) = sEda(0, iadd)
                arr(1, iarrIdxStart) = sEda(1, iadd)
                ' A non-empty sEda row 3 marks a family event and holds the family index as text.
                If sEda(3, iadd).Length > 0 Then
                    arr(2, iarrIdxStart) = "F"
                    arr(3, iarrIdxStart) = sEda(3, iadd)
                Else
                    arr(2, iarrIdxStart) = "I"
                    arr(3, iarrIdxStart) = "-1"
                End If

                iRec(iarrIdxStart) = iadd
            Next iarrIdxStart

            If iAnz > 1 Then
                ' Sorted by date; the event-row numbers written into iRec above no longer match
                ' the order and are replaced in the next loop.
                Base.SortStringZbu(arr, 0, iAnz - 1, 0)

            End If
            ' iRec = family index, or -1 for an individual event
            For iarrIdxStart = 0 To iAnz - 1 _
              Step 1
                iRec(iarrIdxStart) = CInt(arr(3, iarrIdxStart))
                ' After iRec takes the index, row 3 is turned into the family's reference text for
                ' the message.
                If arr(3, iarrIdxStart) <> "-1" Then _
                arr(3, iarrIdxStart) = sDaF(2, CInt(arr(3, iarrIdxStart)))

            Next iarrIdxStart

        End If
    End Sub

    ' Gebe alle Marriages and Divorces for this person
    '      iRnrP = Person Record
    Private Sub GetMaDiDate(ByVal iRnrP As Integer, ByRef arr(,) As String, ByRef iRec() As Integer, ByRef iAnz As Integer)

        ' iD2ReP has two columns per family, so the search runs over iRecFd + iRecFd entries. Row
        ' 1 holds the partner key, which must be sorted so that FindLowest and the run below work;
        ' row 0 holds the family index.
        Dim c, x As Integer
        Dim iLoop2End As Integer = iRecFd + iRecFd - 1
        Dim iIdx(20) As Integer ' zwischen Speicher index
        Dim iIdxStart As Integer = Base.FindLowest(iD2ReP, 0, iLoop2End, iDaI(0, iRnrP), 1)
        iAnz = 0
        ' One Person can be Husband or Wife, the loop covers both
        If iIdxStart <> -1 Then
            While iDaI(0, iRnrP) = iD2ReP(1, iIdxStart)

                x = iD2ReP(0, iIdxStart)

                ' Keeps a family only when the person's iDaI row-0 value is in one of its partner
                ' slots, the same 1-based value those slots store.
                If iDaF(1, x) = iDaI(0, iRnrP) OrElse
                    iDaF(2, x) = iDaI(0, iRnrP) Then
                    iIdx(iAnz) = x
                    iAnz += 1
                    ' Grows the buffer by 20 so the next write stays in range.
                    If iAnz >= iIdx.Length Then
                        ReDim Preserve iIdx(iAnz + 20)
                    End If
                End If
                iIdxStart += 1
                If iIdxStart >= iLoop2End + 1 Then _
                    Exit While

            End While
        End If

        If iAnz > 0 Then
            ' ReDim Preserve changes only the last dimension, which is the only one resized here.
            ReDim Preserve iIdx(iAnz - 1)
            ReDim Preserve arr(3, iAnz - 1)
            ReDim Preserve iRec(iAnz - 1)

            For iIdxStart = 0 To iAnz - 1 _
                Step 1
                c = iIdx(iIdxStart)
                arr(0, iIdxStart) = sDaF(0, c)
                arr(1, iIdxStart) = sDaF(2, c)

                arr(2, iIdxStart) = CStr(c)
                arr(3, iIdxStart) = sDaF(3, c)
                iRec(iIdxStart) = CInt(arr(2, iIdxStart))
            Next iIdxStart

            If iAnz > 1 Then

                ' Sorted by marriage date; iRec is reloaded from row 2 so it follows the new
                ' column order.
                Base.SortStringZbu(arr, 0, iAnz - 1, 0)
                For iIdxStart = 0 To iAnz - 1 _
                    Step 1
                    iRec(iIdxStart) = CInt(arr(2, iIdxStart))
                Next iIdxStart

            End If


        End If

    End Sub

    ' gebe Geschwister
    '   iRnrP = Datensatz der Peson
    '   arr(2,..) = Date, UserRef, iRec (index of individuals data)
    '   iRec  = iIdx of individuals data
    '   iAnz = sibling counter
    Private Sub GetSiblDate(ByVal iRnrP As Integer, ByRef arr(,) As String, ByRef iRec() As Integer,
                            ByRef iAnz As Integer)

        ' Finds the other children of the person's iDaI row-1 parent. iD2RpM is searched on row 1
        ' for that parent, and row 0 gives the child's column; it must be sorted by row 1 for the
        ' run below.
        Dim iIdxStartPer As Integer
        Dim iIdx, c, nD As Integer
        Dim iIdxStartTmp As Integer
        Dim iaDatTmp(50) As Integer

        iAnz = 0

        If iDaI(1, iRnrP) > 0 Then
            iIdxStartPer = Base.FindLowest(iD2RpM, 0, iRecId - 1, iDaI(1, iRnrP), 1)

            If iIdxStartPer > -1 Then
                While iDaI(1, iRnrP) = iD2RpM(1, iIdxStartPer)
                    nD = iD2RpM(0, iIdxStartPer)

                    ' Only siblings with a higher column index are taken, so CheckDates examines
                    ' each pair once.
                    If nD > iRnrP Then

                        iIdxStartTmp = 0
                        If nD <> iRnrP Then
                            If iAnz > 0 Then
                                For iIdx = 0 To iAnz - 1 _
                                  Step 1

                                    If nD = iaDatTmp(iIdx) Then
                                        ' A child already collected sets the marker past iAnz, so
                                        ' the test below skips adding it again.
                                        iIdxStartTmp = iAnz + 1
                                        Exit For
                                    End If

                                Next iIdx
                            End If

                            If iIdxStartTmp <= iAnz Then
                                iaDatTmp(iAnz) = nD
                                iAnz += 1
                                ' Grows the buffer by 50 so the next write stays in range.
                                If iAnz >= iaDatTmp.Length Then
                                    ReDim Preserve iaDatTmp(iAnz + 50)
                                End If
                            End If
                        End If
                    End If
                    iIdxStartPer += 1
                    If iIdxStartPer >= iRecId Then _
                    Exit While
                End While
            End If
        End If

        If iAnz > 0 Then
            ReDim Preserve iaDatTmp(iAnz - 1)
            ReDim Preserve arr(2, iAnz - 1)
            ReDim Preserve iRec(iAnz - 1)

            For iIdxStartTmp = 0 To iAnz - 1 _
                Step 1

                c = iaDatTmp(iIdxStartTmp)
                arr(0, iIdxStartTmp) = sDaI(2, c)
                arr(1, iIdxStartTmp) = sDaI(11, c)
                arr(2, iIdxStartTmp) = CStr(c)
                iRec(iIdxStartTmp) = c
            Next iIdxStartTmp

            If iAnz > 1 Then

                ' Sorted by birth date; iRec is reloaded from row 2 to follow the new order.
                Base.SortStringZbu(arr, 0, iAnz - 1, 0)
                For iIdxStartTmp = 0 To iAnz - 1 _
                    Step 1
                    iRec(iIdxStartTmp) = CInt(arr(2, iIdxStartTmp))
                Next iIdxStartTmp

            End If

        End If

    End Sub

    ' Birth or Christening date of the individual before the age limit date ?
    Private Function IsMissDateAgeOk(ByVal iRec As Integer) As Boolean

        ' Uses the birth date, else the christening date, and compares it as text with
        ' sMissDateAge. It also returns True when both are unknown, so people with no start date
        ' still count for the death and burial check.
        If sDaI(2, iRec) <> "0000.00.00" Then
            Return sDaI(2, iRec) < sMissDateAge
        ElseIf sDaI(4, iRec) <> "0000.00.00" Then
            Return sDaI(4, iRec) < sMissDateAge
        Else
            Return True
        End If

    End Function

    ' check whether Surname is in
    '   if list of Surname not empty then check if Surname is in
    ' Möglicher Name /Nachname, ist in Namensliste enthalten ?
    Private Function IsMissDateSurnThere(ByVal sSurn As String) As Boolean
        ' Prüfe fehlendes Datum ist Aktuelers Naxhname in der Liste !
        IsMissDateSurnThere = False
        ' The lower-cased surname is matched with Like against each of the first iSurn patterns,
        ' stopping at the first match; an empty surname never matches.
        If sSurn.Length <> 0 Then ' May not empty

            For i As Integer = 0 To iSurn - 1 _
              Step 1
                If sSurn.ToLower Like sArrSurn(i) Then
                    IsMissDateSurnThere = True
                    Exit For
                End If
            Next i

        End If

    End Function

    'bIdx = 2 Birth / Christening, 6 Death / Burial index in Individual Person Data
    'sEv = result text

    Private Function MissDateBCDB(ByVal bIdx As Byte, ByVal iRec As Integer, _
                                  ByVal boAnd As Boolean, ByRef sEv As String, _
                                  Optional boAge As Boolean = False) As Boolean

        'Check Missing Dates of current record with 'And' / 'Or'
        Dim boRet As Boolean
        ' Picks the boDaI flag pair for the date pair: 8 and 9 for birth/christening (bIdx 2), 10
        ' and 11 for death/burial (bIdx 6). bIdx + 2 is the row of the pair's second date.
        Dim bIdx1 As Integer = CInt(IIf(bIdx = 2, 8, 10))

        If boAnd Then
            ' both Date Begin and Ending are missing
            If boChkMissDateTag Then
                ' With boChkMissDateTag only the dates count; otherwise a date counts as missing
                ' only when its boDaI flag is also True.
                boRet = (sDaI(bIdx, iRec) = "0000.00.00" AndAlso
                             sDaI(bIdx + 2, iRec) = "0000.00.00")

            Else

                boRet = (boDaI(bIdx1, iRec) AndAlso
                             sDaI(bIdx, iRec) = "0000.00.00" AndAlso
                             boDaI(bIdx1 + 1, iRec) AndAlso
                             sDaI(bIdx + 2, iRec) = "0000.00.00")
            End If
            ' The age limit applies only to the death/burial pair, and only when boAge is passed.
            If boRet AndAlso bIdx = 6 Then

                If boAge Then
                    boRet = IsMissDateAgeOk(iRec)
                End If
            End If

            If boRet Then
                sEv = CStr(IIf(bIdx = 2, "*~", "+="))
            End If
        Else

            ' Date  Begin or Ending is missing
            If boChkMissDateTag Then

                ' Each missing date adds its symbol, so a person lacking both birth and
                ' christening gets "*~", and the result is True whenever sEv is non-empty.
                If sDaI(bIdx, iRec) = "0000.00.00" Then
                    sEv &= IIf(bIdx = 2, "*", "+")
                End If

                If sDaI(bIdx + 2, iRec) = "0000.00.00" Then
                    sEv &= IIf(bIdx = 2, "~", "=")
                End If

            Else

                If boDaI(bIdx1, iRec) AndAlso sDaI(bIdx, iRec) = "0000.00.00" Then
                    sEv &= IIf(bIdx = 2, "*", "+")
                End If

                If boDaI(bIdx1 + 1, iRec) AndAlso sDaI(bIdx + 2, iRec) = "0000.00.00" Then
                    sEv &= IIf(bIdx = 2, "~", "=")
                End If

            End If
            boRet = sEv.Length > 0

            If boRet AndAlso bIdx = 6 Then
                If boAge Then
                    boRet = IsMissDateAgeOk(iRec)
                End If
            End If

        End If

        Return boRet
    End Function

#Region "   Subs to Calculate Latest / Earliest Marriage - InDate"


    Private Function DateCalcDay(ByRef s As String, ByVal dif As Integer, ByVal add As Boolean) As String

        If s = "0000.00.00" Then ' Unknown
            Return s
        End If

        Dim sa() As String = s.Split(CChar("."))
        Dim isize As Integer = sa.Length
        Dim ia(isize - 1) As Integer
        Dim i As Integer
        Try
            For i = 0 To isize - 1 _
                Step 1
                ia(i) = CInt(sa(i))
            Next i

            If ia(1) = 0 Then

                If dif >= 365 Then
                    i = dif
                    If add Then
                        While i >= 365
                            ia(0) += 1
                            i -= 365
                        End While
                    Else
                        i = dif
                        While i >= 365
                            ia(0) -= 1
                            i -= 365
                        End While
                    End If
                    Return ia(0).ToString("0000")
                Else
                    Return s.Remove(4)
                End If

            ElseIf ia(2) = 0 Then ' MONATTAG
                If dif >= 30 Then
                    i = dif
                    If add Then
                        While i >= 30
                            ia(1) += 1
                            i -= 30
                        End While
                        While ia(1) > 12
                            ia(0) += 1
                            ia(1) -= 12
                        End While
                    Else
                        i = dif
                        While i >= 30
                            ia(1) -= 1
                            i -= 30
                        End While
                        While ia(1) < 1
                            ia(0) -= 1
                            ia(1) += 12
                        End While
                    End If
                    Return ia(0).ToString("0000") & "." & ia(1).ToString("00")
                Else
                    Return s.Remove(7)
                End If
            Else

                If add Then
                    ia(2) += dif
                    While ia(2) > 30
                        ia(1) += 1
                        ia(2) -= 30
                    End While

                    While ia(1) > 12
                        ia(0) += 1
                        ia(1) -= 12
                    End While
                Else
                    ia(2) -= dif
                    While ia(2) < 1
                        ia(1) = ia(1) - 1
                        ia(2) += 30
                    End While

                    While ia(1) < 1
                        ia(0) = ia(0) - 1
                        ia(1) += 12
                    End While
                End If

                For i = 0 To isize - 1 _
                    Step 1
                    sa(i) = ia(i).ToString(IIf(i = 0, "0000", "00"))
                Next i

                Return String.Join(".", sa)
            End If

        Catch ex As Exception
            Return s
        End Try
    End Function

#End Region

#Region "Wrtie Log Files"

    ''' <summary>
    ''' Writes one finding as the heading sKz followed by the text. With s2 empty, s1 "X" is written
    ''' as "X"; with s2 "Y", the line is " =&gt; X =&gt; Y". kLogG always rises by one, whatever the
    ''' indexes.
    ''' </summary>
    Private Sub WriteLogC(ByVal idxM As Integer, ByVal sKz As String, ByVal s1 As String, ByVal s2 As String, ByVal idx As Integer)
        ' Create Text
        '   idx = Index, 99 no error counting, otherwise Error Counting index
        '   idxM = Message Text Index, 99 no message line update
        Dim ss As String = CStr(IIf(s2 = "", "", " => "))

        kLogG += 1

        If idxM < 99 Then
            GedVal.txtId.Text = sLog & lMs(idxM) & kLogG.ToString("#,##0")
        End If

        s1 = CStr(IIf(s1.Length = 0, "", ss & s1)) & ss
        ' Write Log Message
        GedVal.WriteOut(sKz & s1 & s2, False)

        ' Error Counter increase by 1
        If idx < 99 Then _
      kLogO(idx) += 1
    End Sub

    ''' <summary>
    ''' Builds a key of the form "code¤person¤[second person or family dates¤]extra" and drops the
    ''' finding when that key is in arrNoDat. Otherwise the key goes into aNoDaTxt, kLogG rises, the
    ''' message is written with a three-digit number (counter 7 prints "007 =&gt; message"), and
    ''' FillDateErr stores it. Nothing is logged or counted when a person text comes back empty.
    ''' </summary>
    Public Sub WriteLogDI(ByVal sMsg As String, ByVal i1 As Integer, ByVal i2 As Integer, ByVal typ As Integer, _
                          ByVal FC As String, ByVal idx As Integer, Optional ByVal sNoDaEv As String = "")
        ' typ = 1 then i2 = Family index, typ = 0 then i2 = Person index
        Dim ss As String = " => "
        Dim s1 As String = GetNoDaPers(i1)
        If s1.Length = 0 Then Exit Sub

        s1 = FC & "¤" & s1 & "¤"
        Dim s2 As String

        Select Case FC
            ' Add string for Date of two persons 
            Case "10", "11", "12", "16", "20", "21", "30"
                ' The codes for two-person tests add the second person's text from i2.
                s2 = GetNoDaPers(i2)
                If s2.Length = 0 Then Exit Sub
                s1 &= s2 & "¤"

            Case "13", "31", "40", "41", "45", "46", "47", "55", "56", "91"
                ' Family codes add the family's sDaF rows 0 and 1.
                s1 &= sDaF(0, i2) & ";" & sDaF(1, i2) & "¤"

            Case "15" ' Associate Events Error
                ' For an associate finding, typ decides whether i2 is a person or a family.
                If typ = 0 Then
                    s2 = GetNoDaPers(i2)
                    If s2.Length = 0 Then Exit Sub
                    s1 &= s2 & "¤"
                Else
                    s1 &= sDaF(0, i2) & ";" & sDaF(1, i2) & "¤"
                End If

        End Select

        s1 &= sNoDaEv
        ' Search for Error Text
        If iNoDat > 0 Then
            ' arrNoDat must be sorted for BinarySearch; a listed key ends the call before any
            ' counter changes.
            If arrNoDat.BinarySearch(s1) > -1 Then
                ' Skipping Error Text
                Exit Sub
            End If
        End If


        aNoDaTxt.Add(s1)
        kLogG += 1
        GedVal.txtId.Text = sLog & lMs(97) & kLogG.ToString("#,##0")

        s1 = CStr(IIf(sMsg.Length = 0, "", ss & sMsg))
        ' Write Log Message
        GedVal.WriteOut(kLogG.ToString("000") & s1, True)
        ' FillDateErr receives the message with its " => " prefix.
        FillDateErr(i1, i2, s1, typ, FC, idx)
    End Sub

    ''' <summary>
    ''' Family counterpart of WriteLogDI. The key always holds the row-1 partner i1 and the family's
    ''' rows 0 and 1; an i1 below 0, from a family with no partner in that slot, ends the call
    ''' without logging.
    ''' </summary>
    Public Sub WriteLogDF(ByVal sMsg As String, ByVal i1 As Integer, ByVal i2 As Integer, ByVal typ As Integer, _
                          ByVal FC As String, ByVal idx As Integer, ByVal sNoDaEv As String)
        ' i1 = iDaF(1, c)-1, i2 = Family index
        Dim s1 As String
        Dim ss As String = " => "

        If i1 < 0 Then Exit Sub

        s1 = GetNoDaPers(i1)
        If s1.Length = 0 Then Exit Sub

        ' Collect person and family data
        s1 = FC & "¤" & s1 & "¤" & sDaF(0, i2) & ";" & sDaF(1, i2) & "¤" & sNoDaEv

        ' Search for Error Text
        If iNoDat > 0 Then
            If arrNoDat.BinarySearch(s1) > -1 Then
                ' Skipping Error Text
                Exit Sub
            End If
        End If


        aNoDaTxt.Add(s1)
        kLogG += 1
        GedVal.txtId.Text = sLog & lMs(97) & kLogG.ToString("#,##0")

        s1 = CStr(IIf(sMsg.Length = 0, "", ss & sMsg))
        ' Write Log Message
        GedVal.WriteOut(kLogG.ToString("000") & s1, True)

        FillDateErr(i1, i2, s1, typ, FC, idx)
    End Sub

    '       Display Data
    Private Function GetNoDaPers(ByVal i1 As Integer) As String

        ' With rdbFileKey1 the text is sDaI row 16. An empty value shows a warning box and returns
        ' "", which makes the callers drop the finding, so the box appears once for each such
        ' finding. Otherwise GedVal.GetNameData supplies the text.
        Dim s1 As String = ""
        If GedVal.rdbFileKey1.Checked Then

            If sDaI(16, i1).Length = 0 Then
                MessageBox.Show(lMs(84), lMs(85), _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Else
                s1 = sDaI(16, i1)

            End If
        Else
            s1 = GedVal.GetNameData(i1)
        End If
        Return s1
    End Function

    ''' <summary>
    ''' Appends one date error to the parallel arrays. Row 1 of iDate holds iRecId * typ + i2, which
    ''' moves family indices past all person indices: with iRecId 500, family 3 becomes 503 while
    ''' person 3 stays 3. Capacity grows by 500 when iAnzD reaches iMaxD, and CheckDates trims both
    ''' arrays to iAnzD at the end.
    ''' </summary>
    Private Sub FillDateErr(ByVal i1 As Integer, ByVal i2 As Integer, ByVal s1 As String, ByVal typ As Integer, ByVal FC As String, ByVal idx As Integer)
        ' Every stored error counts in its kLogD slot; findings dropped in WriteLogDI or
        ' WriteLogDF never reach this point.
        kLogD(idx) += 1

        If iAnzD = iMaxD Then 'jetztige Speicherplatz erschöpft ?

            iMaxD = iMaxD + iRecIdVis5

            ReDim Preserve iDate(1, iMaxD)
            ReDim Preserve sDateChk(1, iMaxD)
        End If

        iDate(0, iAnzD) = i1
        iDate(1, iAnzD) = iRecId * typ + i2
        sDateChk(0, iAnzD) = FC
        sDateChk(1, iAnzD) = RemoveName(s1)
        iAnzD += 1
    End Sub

    ''' <summary>
    ''' Cuts each " [ ... ]" block, together with the character before "[", out of the text: "I12 [
    ''' Hans Meyer ] =&gt; x" becomes "I12 =&gt; x". The stored date errors therefore hold no names.
    ''' </summary>
    Private Function RemoveName(ByVal sTxt As String) As String
        Dim ic As Integer = sTxt.IndexOf("[")
        While ic >= 0
            Dim s1 As String = sTxt.Remove(ic - 1)
            sTxt = sTxt.Substring(ic + 1)
            ic = sTxt.IndexOf("]")
            If ic > 0 Then
                sTxt = s1 & sTxt.Substring(ic + 1)
            End If
            ic = sTxt.IndexOf("[")
        End While
        Return sTxt

    End Function

#End Region

End Class

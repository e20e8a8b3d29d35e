' Reads a GEDCOM file line by line and converts it record by record into a new output file; the
' fields hold the conversion tables, counters and working state that the conversion methods share.
' Lines below level 0 are collected in aBuff, and each new level-0 line closes the record
' collected so far. That record then runs through optional delete and modify steps chosen by form
' check boxes, and is finally passed to ConvertBuffer or written unchanged by GedAusBuff,
' depending on its one-letter type in cRtyp. Reading stops at the trailer, on abort, or on a line
' that fails the level-line pattern; after that the files are closed, optional post passes run,
' and a summary is shown.
Partial Public Class Convert
    Private iLogG As Integer
    Private iCntGed As Integer
    ''' <summary>
    ''' Shared, so this count is one value for all instances of the class, not one per conversion
    ''' object.
    ''' </summary>
    Public Shared iCntGedN As Integer
    Private bCntT() As Integer = New Integer(0) {} 'Anzahl Typen
    Private bCntA(1) As Integer                    '[0] Anzahl Kinder aus Fam; [1] Inhaltstypen
    Private bCntSo(0) As Integer                   '[0] Anzahl Kind/Fam in 0 SOUR 
    Private _moveTextCount As Integer              'Anzahl MULTIMEDIA Tags
    Private iCntMT() As Integer                    'Anzahl MULTIMEDIA Tags je Konvert-Kennzeichen
    Private iDate, iPlac, iNote As Integer 'Merken der Tag-Nummern
    Private iName(5) As Integer                    'Merken der Tag-Nummern
    Private MoveTagLevels(,) As Integer = New Integer(1, 0) {}         'Tagnummern wechselnd, im Multi ergänzen
    ''' <summary>
    ''' Each table is created as 2 rows by 1 column (New String(1, 0)), so its bounds are valid
    ''' before any entries are added.
    ''' </summary>
    Private sConvD(,) As String = New String(1, 0) {}
    Private sConvP(,) As String = New String(1, 0) {}
    Private sConvN(,) As String = New String(1, 0) {}
    Private sConvO(,) As String = New String(1, 0) {}
    Private sConvL(,) As String = New String(1, 0) {}
    Private sConvM(,) As String = New String(1, 0) {}
    Private sConvMG(,) As String = New String(1, 0) {}
    Private sConvQ(,) As String = New String(1, 0) {}
    Private sConvT(,) As String = New String(1, 0) {}
    Private sConvTb(,) As String = New String(1, 0) {}
    Private sConvLe(,) As String = New String(1, 0) {}
    Private sConvTm(,) As String = New String(1, 0) {}
    Private sConvTv(,) As String = New String(1, 0) {}
    ''' <summary>
    ''' Unlike the two-row tables beside it, this one has five rows per column (New String(4, 0)).
    ''' </summary>
    Private sConvSl(,) As String = New String(4, 0) {}
    Private iNoSl As Integer
    Private sConvBt(,) As String = New String(1, 0) {}
    Private boConvDA() As Boolean = New Boolean(0) {}
    Private boConvDL() As Boolean = New Boolean(0) {}
    Private bConvDL(,) As Byte = New Byte(2, 0) {}
    Private boConvD2() As Boolean = New Boolean(0) {}
    Private sConvD2(,) As String = New String(3, 0) {}
    Private sConvTg(,) As String = New String(3, 0) {}
    Private boConvTb() As Boolean = New Boolean(0) {}
    Private boConvBt() As Boolean = New Boolean(0) {}
    Private sConvE(), sConvZe(), sConvB(), sConvBe(), sConvSt(), sConvEt(), sConvMt() As String
    Private boMulTag() As Boolean
    Private sConvMN(,) As String = New String(0, 0) {}
    Private sTagMO(,,) As String = New String(1, 0, 0) {}
    Private boTagMO() As Boolean = New Boolean(0) {}
    Private _moveTextLevelOneFlag() As Boolean = New Boolean(0) {}
    Private _moveTextYesCheck() As Boolean = New Boolean(0) {}
    Private boAddMN() As Boolean = New Boolean(0) {}
    Private sAttMO(,) As String = New String(0, 0) {}
    Private bCntMGT As Integer
    Private iCntMGT() As Integer
    Private sMGrec() As String = New String(0) {}
    Private sMGtagO(,) As String = New String(0, 0) {}
    Private sMGtagN(,) As String = New String(0, 0) {}
    Private boMGtagN(,) As Boolean = New Boolean(0, 0) {}
    Private sMGtxtN() As String = New String(0) {}
    Private iMGlvl(,) As Integer = New Integer(1, 0) {}
    Private sBuff, sBuffN As String
    ''' <summary>
    ''' Holds the lines of the record currently being collected; it is handed to the per-record
    ''' steps when the next level-0 line arrives.
    ''' </summary>
    Private aBuff As New ArrayList
    Private iBuff As Integer
    Private CurrentIndex As Short
    Private sFrst, sTxt, Level, sDatOri, sRefnCreat As String
    ''' <summary>
    ''' One-letter record type of the buffered record; the main loop handles H, U, T, I, F, C, L, O,
    ''' N, S and R, and ignores any other letter.
    ''' </summary>
    Private cRtyp As Char
    Private cDeliFrm As Char = "."c
    Private boDeliLz As Boolean
    Private bDatFrm As Integer

    Private ReadOnly sTab As String = "@" & vbTab
    ''' <summary>
    ''' Index 0 is empty so a month number indexes its abbreviation directly, e.g. sMonG(3) = "MAR".
    ''' </summary>
    Private ReadOnly sMonG() As String = {"", "JAN", "FEB", "MAR", "APR", "MAY", "JUN",
                                           "JUL", "AUG", "SEP", "OCT", "NOV", "DEC"}
    Private ReadOnly sAttr() As String = {"CAST", "DSCR", "EDUC", "FACT", "IDNO", "NATI", "NCHI", "NMR",
                                           "OCCU", "PROP", "RELI", "RESI", "SSN", "TITL"}
    ''' <summary>
    ''' Row 0 holds range and before/after prefixes, and row 1 holds the period keyword in the same
    ''' column, e.g. column 2 pairs "BEF " with "TO ".
    ''' </summary>
    Private ReadOnly sDateRaPe(,) As String = {{"BET ", "AND ", "BEF ", "AFT "}, {"FROM ", "TO ", "TO ", "FROM "}}
    Private ReadOnly sEvenFact() As Object = {"1 EVEN", "1 FACT"}
    Private DateValues(), MonthNames() As String
    Private DateValueAlign(), DateValueTypes(), bDatV(), bMon() As Integer
    Private sDatCap() As String
    Private ReadOnly sBC0 As String = "B.C."
    Private ReadOnly sBC1 As String = " B.C."
    Private ReadOnly sBCt As String = " BC"
    ''' <summary>
    ''' Evaluated once when the instance is created, not on each use.
    ''' </summary>
    Private ReadOnly thisYear As String = Now.Year.ToString
    Private sMon551(1, 0), sVor551(,), sMonD551(1, 0) As String
    Private oFiR As System.IO.StreamReader
    Private boDate, boMonth, boAbort As Boolean
    Private cSepa, cFill As Char
    Private ReadOnly cGerm As Char = "."
    Private NameSeparators(1) As String
    Private startTick As Long = 0
    Private iRTged, iRTtime As Integer
    Private RunDeletePass, RunFormatPass, RunTagBlockPass, RunModifyPass, RunStructurePass, RunMovePass, RunConversionPass, RunReferencePass, boGpPlac As Boolean
    Private aDateModList As New Collections.ArrayList '   // store all modified dates in Annn
    Private aDateDelList As New Collections.ArrayList '   // store all removed dates in Dnnn
    Private aDatePreList As New Collections.ArrayList 'Anzahl Zeichen vor dem Datum oder '', letztes Datum in der Liste
    Private iDateTxt As Integer
    Private boOutErrList As Boolean           '.ErrCode enthält Zeile in Ausgabe. Kopiere in Errorbuff
    Private boGermDate As Boolean             'Datum german. Tag davor, A.D. danach.
    Private boDateErrOut As Boolean = True    'ErrCode enthält Datum, statt akt. Zeile. Kopiere in Errorbuff
    Private iCntMRrep As Integer

#Region "Gedcomdatei einlesen bzw. abarbeiten"
    Public Sub ReadGedData()
        ' The text returned here is placed before the OutGedSummary result in the final message.
        Dim sSummary As String = InitReadGed()

        ' The writer is stored on the form, so other methods and the post passes use the same
        ' output stream.
        GedcomConverterForm.OutputFileWriter = GedcomConverterForm.Base.FileOpen4Write(GedcomConverterForm.sGedFiNaM, GedcomConverterForm.boGedAusUtf8)

        oFiR = GedcomConverterForm.Base.FileOpen4Read(GedcomConverterForm.sGedFiNaT, GedcomConverterForm.boGedEinUtf8Tmp)
        aBuff.Clear()
        iCntGed = 0
        CurrentIndex = 0
        GedcomConverterForm.prbMain.Value = 0
        GedcomConverterForm.prbMain.Visible = True
        Level = ""
        ' Ticks count 100-nanosecond units, so dividing by 10000 gives a start time in
        ' milliseconds.
        startTick = CLng(Date.Now.Ticks / 10000)
        iRTged = CInt(GedcomConverterForm.prbMain.Maximum / 10)
        iRTtime = 5 * 10000

        ' The first line is always buffered as a header record, whatever it contains, so the loop
        ' has a record in hand before the first level-0 line is seen.
        sTxt = ReadGedLine() 'sZeile einlesen
        '          '   H-HEAD. TRLR_U 
        cRtyp = "H"c
        sFrst = sTxt
        aBuff.Add(sTxt)
        sTxt = ReadGedLine()

        While sTxt IsNot Nothing

            If sTxt.StartsWith("0") Then '         '   neuer Textblock *
                sFrst = sTxt
                ' iBuff is tested again before each step, so a step that leaves it at zero also
                ' suppresses every later step for this record.
                iBuff = aBuff.Count
                If GedcomConverterForm.aIdAlt.Count > 0 AndAlso iBuff > 0 Then
                    Select Case cRtyp
                        ' Header, trailer and U records are excluded from multi-record
                        ' modification.
                        Case "H"c, "T"c, "U"c
                        Case Else
                            ModifyMultiRec(cRtyp)
                    End Select
                End If

                If GedcomConverterForm.aIidEliFamx.Count > 0 AndAlso cRtyp = "I" AndAlso iBuff > 0 Then ModifyEliFamc_s()

                If GedcomConverterForm.aIidInsFamX.Count > 0 AndAlso cRtyp = "I" AndAlso iBuff > 0 Then ModifyInsMissFamc_s()

                ' IndexOf returns -1 only when cRtyp is neither H nor U, so file deletion runs for
                ' every other record type.
                If GedcomConverterForm.chkObjeFile.Checked AndAlso "HU".IndexOf(cRtyp) < 0 AndAlso iBuff > 0 Then DeleteObjeFile()

                If GedcomConverterForm.chkEvFaType.Checked AndAlso iBuff > 0 Then DeleteEmptyTypeBlock()

                If GedcomConverterForm.chkEmptyEvFa.Checked AndAlso iBuff > 0 Then DeleteEmptyEvFaBlock()

                If GedcomConverterForm.chkDelIndiMarr.Checked AndAlso cRtyp = "I" AndAlso iBuff > 0 Then DeleteIndiMarrBlock()

                If iBuff > 0 Then
                    Select Case cRtyp
                        Case "T"c
                            ' The trailer ends the loop; anything still in aBuff is written by the
                            ' GedAusBuff call after the loop.
                            Exit While
                        Case "I"c '           '   INDIVIDUAL
                            If (iBuff > 0) AndAlso (GedcomConverterForm.chkName0.Checked) Then DeleteEmptyIndi()
                            If (iBuff > 0) AndAlso (GedcomConverterForm.chkIndiFamX.Checked) Then DeleteIndiFamX()
                            If GedcomConverterForm.chk_Evn2Asso.Checked AndAlso GedcomConverterForm.iAnzBez > 0 Then Replace_Evn2Asso()
                            ConvertBuffer()
                        Case "F"c '           '   FAMILY
                            If iBuff > 0 Then
                                If GedcomConverterForm.chk_Evn2Asso.Checked AndAlso GedcomConverterForm.iAnzBez > 0 Then Replace_Evn2Asso()
                                ConvertBuffer()
                            End If
                        Case "C"c, "L"c, "O"c
                            ConvertBuffer()
                        Case "N"c '           '   NOTE
                            If GedcomConverterForm.chkNoteRec.Checked Then
                                ' When note records are removed, only the counter is raised and
                                ' the buffered lines are neither converted nor written here.
                                GedcomConverterForm.iCntRd(0) += 1
                            Else
                                ConvertBuffer()
                            End If
                        Case "S"c '           '   SOURCE
                            If GedcomConverterForm.chkSourRec.Checked Then
                                GedcomConverterForm.iCntRd(1) += 1
                            Else
                                ConvertBuffer()
                            End If
                        Case "R"c '           '   SUBMITTER
                            If GedcomConverterForm.chkSourRec.Checked Then
                                ' Submitter records use counter slot 2 and are controlled by the
                                ' same check box as source records.
                                GedcomConverterForm.iCntRd(2) += 1
                            Else
                                ConvertBuffer()
                            End If
                        Case "H"c, "U"c
                            GedAusBuff()
                        Case Else
                    End Select
                End If

                ' Tested only after the buffered record has been processed, so an abort still
                ' finishes the current record.
                If boAbort Then Exit While

                ' Determines the type of the record whose level-0 line was just read; it governs
                ' how that record is handled at the next level-0 line.
                cRtyp = FindRtyp()

            ElseIf sTxt.Length >= 2 Then    '             '   Level-Zeilen in Buffer einlesen
                aBuff.Add(sTxt)
            End If
            sTxt = ReadGedLine() 'sZeile einlesen
            ' A file without trailer still gets its last record converted.
            If sTxt Is Nothing AndAlso cRtyp <> "T"c Then sTxt = "0 TRLR"
            ' With String comparison an empty line equals Nothing, so it skips this test and is
            ' then dropped by the length check. The pattern requires one digit, a space, then an
            ' uppercase letter, underscore or @: "1 NAME" passes, but "10 DATE" fails because its
            ' second character is not a space. On failure the line number iCntGed and the text are
            ' reported, and every file is closed before returning.
            If sTxt <> Nothing AndAlso Not sTxt Like "# [A-Z_@]*" Then
                MessageBox.Show(GedcomConverterForm.Base.InsDat(GedcomConverterForm.Messages(78), iCntGed, sTxt, "", ""), GedcomConverterForm.Messages(05),
                                MessageBoxButtons.OK, MessageBoxIcon.Hand)
                oFiR.Close()
                GedcomConverterForm.OutputFileWriter.Close()
                GedcomConverterForm.oLogFile.Close()
                GedcomConverterForm.prbMain.Visible = False
                GedcomConverterForm.WriteTss(GedcomConverterForm.lMb(26))
                Exit Sub
            End If
        End While
        '        ' Restzeilen aus dem Buffer in die Ausgabedatei schreiben.
        iBuff = aBuff.Count
        ' Writes the remaining buffered lines, including the trailer record that ended the loop.
        If iBuff > 0 Then GedAusBuff()

        oFiR.Close()
        GedcomConverterForm.OutputFileWriter.Close()
        ' These passes run only after both the input and output files have been closed.
        If GedcomConverterForm.chkEmptyRec.Checked Then GedcomConverterForm.ReadWriteEmptyRecData()
        If GedcomConverterForm.chkXchText.Checked AndAlso GedcomConverterForm._exchangeTextCount > 0 Then GedcomConverterForm.Gxcha.ExchangeData()

        GedcomConverterForm.prbMain.Visible = False

        Dim sRet As String = OutGedSummary()

        GedcomConverterForm.WriteTss(GedcomConverterForm.Messages(06))
        ' In quiet mode the summary is still built and the status text still set, but no dialog is
        ' shown.
        If GedcomConverterForm.boQuiet = False Then MessageBox.Show(sSummary & sRet,
                                GedcomConverterForm.Messages(05), MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub
#End Region


End Class

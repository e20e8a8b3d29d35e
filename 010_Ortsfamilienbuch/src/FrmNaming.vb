' Lets the user view, edit, load and save a naming definition file: the display texts that the
' program uses for parameters, GEDCOM tags, months, date prefixes, output texts, sources, places
' and codes. GetNamData reads the file as key=value lines. It first upgrades values written by
' older program versions, then passes each value to TransOndData, which fills the shared working
' arrays. TransArr2Frm copies one group's array into a list box, and TransFrm2Arr copies the
' edited rows back; this must happen before the group changes, is saved or the form closes.
' TransMaskOndData turns all the arrays into 19 key lines. These lines are both what PutNamData
' writes and the snapshot that Close compares to find unsaved edits.
Option Explicit On
Imports System.IO
Imports OFBx.OFBBase

Public Class FrmNaming
    ''' <summary>
    ''' 1-based number of the group shown in the list (combo index + 1). It tells TransFrm2Arr which
    ''' arrays the list rows belong to before another group is shown.
    ''' </summary>
    Dim bDatTyp As Integer
    ''' <summary>
    ''' Separator shown between the original and the replacement text in list rows. The stored
    ''' arrays use ";" instead, so every transfer between array and list swaps the two.
    ''' </summary>
    Const sTrZ As String = " |=| "
    ''' <summary>
    ''' Length of the separator (5), used to skip past it when the replacement part is cut out of a
    ''' row.
    ''' </summary>
    Dim bTrZ As Integer = sTrZ.Length

    ' Index sNamO (Reihenfolge Aufbau Benennung der Parameter; sonst wie sNam)
    ReadOnly idxNam() As Integer = {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 20, 12, 13, 14, 15, 16, 27, 17, 18, 19, _
        10, 11, 22, 23, 24, 25, 26, 21, 28, 29, 30, 31, 32, 33, 34, 35, 36}
    ''' <summary>
    ''' Highest index of the 19 key lines (0..18) that TransMaskOndData builds and PutNamData
    ''' writes.
    ''' </summary>
    Const MskMax As Integer = 18
    ''' <summary>
    ''' MskOld is the snapshot taken after each load, reset or save. MskNew is rebuilt at close and
    ''' on write, and the two are compared line by line to detect unsaved edits.
    ''' </summary>
    Dim MskOld(MskMax) As String
    Dim MskNew(MskMax) As String
    ''' <summary>
    ''' Tags refused in the code-tag list: they are stripped from old files during the upgrade and
    ''' rejected when typed in.
    ''' </summary>
    ReadOnly sNoAllTag() As String = {"PEDI", "_FREL", "_MREL"}

    Private Sub FrmBenennung_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim bOnchg As Boolean = False
        ' Only a path that is set but no longer exists raises the status message; an empty path is
        ' not flagged.
        If sOndFile.Length <> 0 AndAlso Not IO.File.Exists(sOndFile) Then bOnchg = True
        InitForm()
        ' The snapshot is taken after the form is filled, so closing without edits finds MskNew
        ' equal to MskOld and asks nothing.
        TransMaskOndData(MskOld)
        If bOnchg Then WriteTss(lMb(52) & lMb(53) & lMb(50))
    End Sub

    ''' <summary>
    ''' Resets the form to group 1 (parameter naming). bDatTyp is set to 1 before SelectedIndex is
    ''' set to 0, so if the selection-change handler fires, it sees no group change and does not
    ''' copy the current list rows into group 1's arrays.
    ''' </summary>
    Private Sub InitForm()
        ' Initialisiere den Zustand der Form
        bDatTyp = 1                 ' Benennung der Parameter
        cmbDatGrp.SelectedIndex = 0
        txtNam1.Text = ""
        txtNam2.Text = ""
        lblNam3.Text = ""
        txtCodeTag.Text = ""
        TransArr2Frm(1)
    End Sub

    ''' <summary>
    ''' Loads sOndFile: it checks the version in the first line, upgrades values per key according
    ''' to how old the file is, stores them via TransOndData, and rewrites the file if any upgrade
    ''' applied.
    ''' </summary>
    Public Sub GetNamData()

        Dim sSou As String, sSouKey As String, sSouVal As String, i As Integer
        ' Computed before reading. It also forces a rewrite at the end even when no version
        ' upgrade applies.
        Dim buErgo As Boolean = Base.IsLastSaveOlderThan(iDaysSave, sOndFile)
        Dim bo22, bo71c, bo71d, bo72d, bo73e, bo73h, bo73d, bo75c, bo76b, bo77d, bo77f, _
            bo80b, bo80c, bo81j, bo81k, bo81d, bo81e As Boolean

        Dim boFACT As Boolean = False
        ' All working arrays are reset to defaults first, so keys absent from the file keep their
        ' defaults. An early exit (declined or too old) also leaves the defaults in place.
        Call TransAllOrig2Arr()

        Base.CheckAndConvert2Utf8N(sOndFile, True)
        ' Einlesen Benennungsdatei
        Dim ReadStr As New StreamReader(sOndFile, System.Text.Encoding.Default)
        Try
        ' An empty file gives "" here instead of Nothing, so the version parsing below works on an
        ' empty string, and the loop ends at the next ReadLine.
        sSou = If(ReadStr.ReadLine, "")
        ' The file version is the text after the last space of the first line. PutNamData writes
        ' PgmVers at the end of that line; with no space at all, LastIndexOf gives -1 and the
        ' whole line is taken.
        sSouKey = sSou.Substring(sSou.LastIndexOf(" ") + 1)
        sSouVal = PgmVers
        ' Both strings are padded to the same length so they are compared character by character.
        ' Example: PgmVers "8.1.8" against file "8.1.8b" gives "8.1.8 " < "8.1.8b", so the file
        ' counts as newer and the user is asked.
        If sSouKey.Length < sSouVal.Length Then sSouKey = sSouKey.PadRight(sSouVal.Length)
        If sSouVal.Length < sSouKey.Length Then sSouVal = sSouVal.PadRight(sSouKey.Length)
        If sSouVal < sSouKey Then
            Dim res = MessageBox.Show(Base.InsDat(lMs(45), sOndFile, sSouKey, "ond", ""), _
                   Base.InsDat(lMb(21), "ond", "", "", ""), MessageBoxButtons.YesNo, MessageBoxIcon.Warning, _
                   MessageBoxDefaultButton.Button2)
            ' Declining discards everything: the arrays go back to defaults, the path is cleared,
            ' and nothing is read.
            If res = Windows.Forms.DialogResult.No Then
                ReadStr.Close()
                WriteTss(lMb(26))
                Call InitOndData()
                Exit Sub
            End If
        End If
        ' Files below 7.1.4 are refused, compared on the first five characters of the version.
        ' Example: "7.0.9" < "7.1.4" leads to the message, boOgpOk = False and no data read.
        If "7.1.4" > sSou.Substring(sSou.LastIndexOf(" ") + 1).PadRight(5, " "c).Substring(0, 5) Then
            ReadStr.Close()
            sSou = Base.InsDat(lMb(3), sOndFile, "", "", "")
            MessageBox.Show(sSou, Base.InsDat(lMb(21), "ond", "", "", ""), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            boOgpOk = False
            Exit Sub
        End If

        ' Each flag is true when the file version is below that threshold. Padding to six with
        ' spaces makes a version without a letter sort before the same one with a letter: "7.2.0"
        ' becomes "7.2.0 ", which is below "7.2.0l", so bo71c is true. An older file has many
        ' flags set, and the steps below apply one after another, in the order written, on the
        ' same value.
        bo22 = "7.0.4a" > sSou.Substring(sSou.LastIndexOf(" ") + 1).PadRight(6, " ")
        bo71c = "7.2.0l" > sSou.Substring(sSou.LastIndexOf(" ") + 1).PadRight(6, " ")
        bo71d = "7.2.2d" > sSou.Substring(sSou.LastIndexOf(" ") + 1).PadRight(6, " ")
        bo72d = "7.3.5e" > sSou.Substring(sSou.LastIndexOf(" ") + 1).PadRight(6, " ")
        bo73e = "7.3.6h" > sSou.Substring(sSou.LastIndexOf(" ") + 1).PadRight(6, " ")
        bo73h = "7.3.7d" > sSou.Substring(sSou.LastIndexOf(" ") + 1).PadRight(6, " ")
        bo73d = "7.5.5c" > sSou.Substring(sSou.LastIndexOf(" ") + 1).PadRight(6, " ")
        bo75c = "7.6.5b" > sSou.Substring(sSou.LastIndexOf(" ") + 1).PadRight(6, " ")
        bo76b = "7.7.1d" > sSou.Substring(sSou.LastIndexOf(" ") + 1).PadRight(6, " ")
        bo77d = "7.7.3f" > sSou.Substring(sSou.LastIndexOf(" ") + 1).PadRight(6, " ")
        bo77f = "8.0.2b" > sSou.Substring(sSou.LastIndexOf(" ") + 1).PadRight(6, " ")
        bo80b = "8.0.3c" > sSou.Substring(sSou.LastIndexOf(" ") + 1).PadRight(6, " ")
        bo80c = "8.1.1j" > sSou.Substring(sSou.LastIndexOf(" ") + 1).PadRight(6, " ")
        bo81j = "8.1.1k" > sSou.Substring(sSou.LastIndexOf(" ") + 1).PadRight(6, " ")
        bo81k = "8.1.4d" > sSou.Substring(sSou.LastIndexOf(" ") + 1).PadRight(6, " ")
        bo81d = "8.1.6e" > sSou.Substring(sSou.LastIndexOf(" ") + 1).PadRight(6, " ")
        bo81e = "8.1.8b" > sSou.Substring(sSou.LastIndexOf(" ") + 1).PadRight(6, " ")

        ' Every line is processed, including the first. Header lines start with "//" and are
        ' skipped, as are lines starting with a space and empty lines.
        Do Until sSou Is Nothing
            If Not sSou.StartsWith("//") AndAlso Not sSou.StartsWith(" ") AndAlso sSou.Length <> 0 Then
                i = sSou.IndexOf("=")
                ' Splits at the first "=", so the value may itself contain "=". i > 0 rejects
                ' lines with an empty key.
                If i > 0 Then
                    sSouKey = sSou.Substring(0, i)
                    sSouVal = sSou.Substring(i + 1)

                    ' Renames the older anonymous-person texts in OutText to their current
                    ' wording, in both German and English.
                    If bo73e Then
                        If sSouKey = "OutText" Then
                            sSouVal = sSouVal.Replace(" g name", " given name")
                            sSouVal = sSouVal.Replace("DS Individuell Gruppe ""3"" (Anonym) für Name", _
                                                "Datenschutz Name für anonymisiere Person")
                            sSouVal = sSouVal.Replace("PP Individual group ""3"" (Anonymous) for name", _
                                                "Privacy protection name for anonymouse person")
                        End If
                    End If

                    If bo71c Then
                        ' Removes every blocked tag from the list. The index advances only when
                        ' nothing was removed, because RemoveAt shifts the next tag into the
                        ' current slot. Example: "PEDI;_X" becomes "_X" and the information
                        ' message is shown once.
                        If sSouKey = "CodeTags" AndAlso sSouVal.Length > 0 Then
                            Dim aCTg As New ArrayList, boAll As Boolean = False
                            aCTg = Base.ConvST2AL(sSouVal, ";"c)
                            i = 0
                            Do Until i >= aCTg.Count
                                If Array.IndexOf(sNoAllTag, aCTg(i)) > -1 Then
                                    aCTg.RemoveAt(i)
                                    boAll = True
                                Else
                                    i += 1
                                End If
                            Loop
                            ' If every tag was removed, the value becomes empty.
                            If aCTg.Count > 0 Then
                                sSouVal = Join(Base.ConvAL2SA(aCTg), ";")
                            Else
                                sSouVal = ""
                            End If
                            If boAll Then MessageBox.Show(lMs(253), "Information", _
                                                          MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                    End If

                    If bo71d Then
                        If sSouKey = "DatPref" Then
                            Dim sDatV() As String = {""}
                            Base.String2Arr(sSouVal, sDatV, True)
                            ' A DatPref with 11 entries whose 11th does not start with "INT;" gets
                            ' the "INT" key inserted before the plain "int" text.
                            If sDatV.Length = 11 AndAlso Not sDatV(10).StartsWith("INT;") Then
                                sSouVal = sSouVal.Replace("%aint", "%aINT;int")
                            End If
                        End If
                    End If

                    If bo72d Then
                        ' SourName values that start with QD AUTH or SR AUTH get default entries 0
                        ' and 4 inserted. Everything from the first "%aAGE;" on is cut off, and
                        ' default entry 14 is appended when the matching EQ SOUR / ES SOUR entry
                        ' is absent.
                        If sSouKey = "SourName" Then
                            If sSouVal.StartsWith("QD AUTH") Then
                                sSouVal = sSourNamO(0) & "%a" & sSouVal
                                sSouVal = sSouVal.Replace("%aQD REPO;", "%a" + sSourNamO(4) & "%aQD REPO;")
                            End If
                            If sSouVal.StartsWith("SR AUTH") Then
                                sSouVal = sSourNamO(0) & "%a" & sSouVal
                                sSouVal = sSouVal.Replace("%aSR REPO;", "%a" + sSourNamO(4) & "%aSR REPO;")
                            End If
                            i = sSouVal.IndexOf("%aAGE;")
                            If i > -1 Then sSouVal = sSouVal.Remove(i)
                            If sSouVal.IndexOf("QD AUTH") > -1 AndAlso sSouVal.IndexOf("EQ SOUR") < 0 Then
                                sSouVal = sSouVal & "%a" & sSourNamO(14)
                            End If
                            If sSouVal.IndexOf("SR AUTH") > -1 AndAlso sSouVal.IndexOf("ES SOUR") < 0 Then
                                sSouVal = sSouVal & "%a" & sSourNamO(14)
                            End If
                        End If
                        ' Appends the footnote-list title with text lOu(129). German or English is
                        ' detected from the wording already present, and the step is skipped if
                        ' the title exists.
                        If sSouKey = "OutText" Then
                            If sSouVal.IndexOf("(Typ 4-8);") > -1 AndAlso _
                                sSouVal.IndexOf("Titel für") < 0 Then
                                sSouVal = sSouVal & "%aTitel für ""Quellen als Fußnoten Liste"";" & lOu(129)
                            End If
                            If sSouVal.IndexOf("(type 4-8);") > -1 AndAlso _
                                sSouVal.IndexOf("Title for") < 0 Then
                                sSouVal = sSouVal & "%aTitle for ""Sources as Footnote list"";" & lOu(129)
                            End If
                        End If
                    End If

                    If bo73h Then
                        ' A 32-field DataNaming line gets a 33rd field, lOu(26), which is the same
                        ' text Init_sNamO uses as the default for index 32.
                        If sSouKey = "DataNaming" AndAlso sSouVal.Split(";"c).Length = 32 Then
                            sSouVal = sSouVal & ";" & lOu(26)
                        End If
                    End If

                    If bo73d Then
                        If sSouKey = "OutText" Then
                            ' Inserts the working-place entry in front of the "from place"
                            ' connecting text. If that marker text is absent, Replace changes
                            ' nothing.
                            sSouVal = sSouVal.Replace("%aVerbindungstext für ""aus Ort""", _
                                                        "%aText für Verzeichnisliste ""Arbeitsort"";" & _
                                                        lOu(139) & "%aVerbindungstext für ""aus Ort""")
                            sSouVal = sSouVal.Replace("%aConnecting text for ""from place""", _
                                                        "%aText for Index list ""Working Place"";" & _
                                                        lOu(139) & "%aConnecting text for ""from place""")
                        End If
                    End If

                    If bo75c Then
                        If sSouKey = "OutText" Then
                            ' Runs after bo73d, so a file older than both gets working place, then
                            ' call name and farm name, all inserted before "from place".
                            sSouVal = sSouVal.Replace("%aVerbindungstext für ""aus Ort""", _
                                                        "%aText für Verzeichnisliste ""Rufname"";" & _
                                                        lOu(137) & "%aText für Verzeichnisliste ""Hofname"";" & _
                                                        lOu(138) & "%aVerbindungstext für ""aus Ort""")
                            sSouVal = sSouVal.Replace("%aConnecting text for ""from place""", _
                                                        "%aText for Index list ""Call Name"";" & _
                                                        lOu(137) & "%aText for Index list ""Farm Name"";" & _
                                                        lOu(138) & "%aConnecting text for ""from place""")
                        End If
                    End If

                    If bo76b Then
                        ' Replaces the old citizenship wording in both DataNaming and OutText.
                        If sSouKey = "DataNaming" OrElse sSouKey = "OutText" Then
                            sSouVal = sSouVal.Replace("Bürgerort", "Heimatort")
                            sSouVal = sSouVal.Replace("citizenship", "Origin")
                            sSouVal = sSouVal.Replace("Citizenship", "Origin")
                        End If
                    End If

                    If bo77d Then
                        If sSouKey = "DataNaming" Then
                            ' Adds the missing trailing parameters with their Init_sNamO defaults:
                            ' 35 fields get indices 35 and 36 (lOu(117), lOu(297)), and 36 fields
                            ' get index 36 only.
                            Dim sNamTab() As String = sSouVal.Split(";"c)
                            If sNamTab.Length = 35 Then
                                sSouVal = sSouVal & ";" & lOu(117) & ";" & lOu(297)
                            End If
                            If sNamTab.Length = 36 Then
                                sSouVal = sSouVal & ";" & lOu(297)
                            End If
                        End If

                        ' Appends the INIL entry once. German is chosen when "Siegelung" occurs
                        ' after the first character of the value.
                        If sSouKey = "StdLeven" AndAlso sSouVal.IndexOf("INIL") < 0 Then
                            If sSouVal.IndexOf("Siegelung") > 0 Then
                                sSouVal = sSouVal & "%aINIL;Einweihung"
                            Else
                                sSouVal = sSouVal & "%aINIL;Initiatory"
                            End If
                        End If
                    End If

                    If bo77f Then
                        If sSouKey = "OutText" Then
                            Dim sOut() As String = {""}
                            ' The last parsed entry decides each step. The list is parsed again
                            ' after the first append, so the second check sees the new last entry.
                            ' A value ending with the sources title therefore gets the "Y" text
                            ' and both age entries in one pass; a value ending with the "Y" text
                            ' gets only the age entries.
                            Base.String2Arr(sSouVal, sOut, True)
                            If sSouVal.StartsWith("Gruppentitel") Then
                                If sOut(sOut.Length - 1).StartsWith("Titel für ""Quellen") Then
                                    sSouVal = sSouVal & "%aErsatztext für ""Y"" (Ereignis fand statt);" & _
                                        "fand statt"
                                    Base.String2Arr(sSouVal, sOut, True)
                                End If
                                If sOut(sOut.Length - 1).StartsWith("Ersatztext für ""Y") Then
                                    sSouVal = sSouVal & _
                                        "%aBenennung für ""Alter des Mannes"" In FAM;" & lOu(98) & _
                                        "%aBenennung für ""Alter der Frau"" In FAM;" & lOu(99)
                                End If
                            Else
                                If sOut(sOut.Length - 1).StartsWith("Title for ""Sources") Then
                                    sSouVal = sSouVal & "%aReplacement text for ""Y"" (Event occurred);" & _
                                        "took place"
                                    Base.String2Arr(sSouVal, sOut, True)
                                End If
                                If sOut(sOut.Length - 1).StartsWith("Replacement text for ""Y") Then
                                    sSouVal = sSouVal & _
                                        "%aNaming For ""Age Of husband"" In FAM;" & lOu(98) & _
                                        "%aNaming For ""Age Of wife"" In FAM;" & lOu(99)
                                End If
                            End If
                        End If
                    End If

                    If bo80b Then
                        ' Acts only when FACT occurs at least twice and the first occurrence is
                        ' past position 0; that first occurrence becomes EVEN. Example:
                        ' "X;a%aFACT;b%aFACT;c" becomes "X;a%aEVEN;b%aFACT;c". boFACT also forces
                        ' a rewrite.
                        If sSouKey = "StdFeven" Then
                            i = sSouVal.IndexOf("FACT")
                            If i > 0 AndAlso i < sSouVal.LastIndexOf("FACT") Then
                                sSouVal = sSouVal.Substring(0, i) & "EVEN" & sSouVal.Substring(i + 4)
                                boFACT = True
                            End If
                        End If
                    End If

                    If bo80c Then
                        ' Adds an empty EVEN entry to SourName when none exists.
                        If sSouKey = "SourName" AndAlso sSouVal.IndexOf("EVEN") < 0 Then
                            sSouVal = sSouVal + "%aEVEN;"
                        End If
                    End If

                    If bo81j Then
                        ' Appends the TEMP label; German is chosen when "Ursache" occurs after the
                        ' first character.
                        If sSouKey = "Base2Name" AndAlso sSouVal.IndexOf("TEMP") < 0 Then
                            If sSouVal.IndexOf("Ursache") > 0 Then
                                sSouVal = sSouVal & "%aTEMP;Tempel"
                            Else
                                sSouVal = sSouVal & "%aTEMP;Temple"
                            End If
                        End If
                    End If

                    If bo81k Then
                        If sSouKey = "OutText" Then
                            ' Appends the CHIL placeholder entry, choosing the language by whether
                            ' the value starts with the German group title.
                            If sSouVal.StartsWith("Gruppentitel") Then
                                sSouVal = sSouVal & "%aText für ""CHIL @VOID@"" (Platzhalter);" & _
                                    lOu(300)
                            Else
                                sSouVal = sSouVal & "%aText for ""CHIL @VOID@"" (Placeholder);" & _
                                    lOu(300)
                            End If
                        End If
                    End If

                    If bo81d Then
                        If sSouKey = "OutText" Then
                            If sSouVal.StartsWith("Gruppentitel") Then
                                ' Inserts the "Notes:" group title in front of the unknown-surname
                                ' entry.
                                sSouVal = sSouVal.Replace("%aunbekannter Nachname von", _
                                    "%aGruppentitel ""Bemerkungen:"" (Typ 3);" & lOu(25) & "%aunbekannter Nachname von")
                            Else
                                sSouVal = sSouVal.Replace("%aunknown surname of", _
                                    "%aGroup title ""Notes:"" (type 3);" & lOu(25) & "%aunknown surname of")
                            End If
                        End If
                    End If

                    If bo81e Then
                        If sSouKey = "OutText" Then
                            If sSouVal.StartsWith("Gruppentitel") Then
                                ' Inserts the _STAT entry in front of the CHIL placeholder entry.
                                ' For files older than 8.1.4d, bo81k has already appended that
                                ' entry in this same pass, so the marker exists.
                                sSouVal = sSouVal.Replace("%aText für ""CHIL @", _
                                "%aBenennung für ""_STAT"" Status in FAM;" & lOu(299) & "%aText für ""CHIL @")
                            Else
                                sSouVal = sSouVal.Replace("%aText for ""CHIL @", _
                                "%aNaming for ""_STAT"" Status in FAM;" & lOu(299) & "%aText for ""CHIL @")
                            End If
                        End If
                    End If

                    ' The upgraded value is parsed into the working arrays here. Unknown keys only
                    ' produce a warning.
                    Call TransOndData(sSouKey, sSouVal)

                    ' Runs after TransOndData because it realigns the parsed sOutText array, not
                    ' the raw line.
                    If bo22 Then
                        If sSouKey = "OutText" Then
                            Check_Correct_sOutText()
                        End If
                    End If

                End If
            End If
            sSou = ReadStr.ReadLine
        Loop

        Finally
            ReadStr.Close()
        End Try
        ' Rewrites the file at the same path when any upgrade applied or buErgo is set, so a later
        ' load of that file finds no old version.
        If buErgo _
            OrElse bo81e _
            OrElse bo81d _
            OrElse bo81k _
            OrElse bo81j _
            OrElse bo80c _
            OrElse bo80b _
            OrElse bo77f _
            OrElse bo77d _
            OrElse bo76b _
            OrElse bo75c _
            OrElse bo73d _
            OrElse bo73h _
            OrElse bo73e _
            OrElse bo72d _
            OrElse bo71d _
            OrElse bo71c _
            OrElse bo22 _
            OrElse boFACT Then Call PutNamData()
        Me.Refresh()
        WriteTss(Base.InsDat(lMs(115), txtNamDatei.Text, "", "", ""))
    End Sub

    ''' <summary>
    ''' Works on a line split at "%", so every part after the first starts with "a". With exactly 15
    ''' parts and part 5 being the no-data text, the anonymous-name entry is added to part 4 and the
    ''' last part is dropped (ReDim Preserve keeps parts 0..13). After the join, the count is again
    ''' 15 entries. boKorr is set only when the line changed; otherwise u is returned unchanged.
    ''' </summary>
    Private Function Check_Correct_OutText(u As String, ByRef boKorr As Boolean) As String
        Dim sOutText() As String = u.Split("%"c)
        If sOutText.Length = 15 Then
            If u.StartsWith("Gruppentitel") Then
                If Not sOutText(5).StartsWith("aDS Individ") AndAlso sOutText(5).StartsWith("akeine Daten in") Then
                    sOutText(4) += "%aDS Individuell Gruppe ""3"" (Anonym) für Name;" & lOu(116)
                    ReDim Preserve sOutText(13)
                    boKorr = True
                    u = Join(sOutText, "%")
                End If
            Else
                If Not sOutText(5).StartsWith("aPP Individ") AndAlso sOutText(5).StartsWith("ano data within") Then
                    sOutText(4) += "%aPP Individual group ""3"" (Anonymous) for name;" & lOu(116)
                    ReDim Preserve sOutText(13)
                    boKorr = True
                    u = Join(sOutText, "%")
                End If
            End If
        End If

        Return u
    End Function

    ''' <summary>
    ''' Realigns loaded output texts to the default order by entry name (the part before ";").
    ''' Example: if default name "X" sits at index 5 but the loaded "X" sits at 6, entry 5 becomes
    ''' "X;" plus the loaded text from 6. A name not found in the loaded data falls back to the
    ''' default entry.
    ''' </summary>
    Private Sub Check_Correct_sOutText()
        Dim i As Integer, x As Integer

        Dim sONam(bOutText - 1) As String
        Dim sOTxt(bOutText - 1) As String
        Dim sVNam(bOutText - 1) As String
        Dim sVTxt(bOutText - 1) As String
        Dim ST() As String
        i = 0
        Do Until i >= bOutText
            ' Every default and loaded entry must contain ";", since element 1 of the split is
            ' read.
            ST = sOutTextO(i).Split(";"c)
            sONam(i) = ST(0)
            sOTxt(i) = ST(1)
            ST = sOutText(i).Split(";"c)
            sVNam(i) = ST(0)
            sVTxt(i) = ST(1)
            i += 1
        Loop

        i = 0
        Do Until i >= bOutText
            ' The lookup runs against the sVNam snapshot taken before this loop, so entries
            ' rewritten here do not affect later lookups.
            x = Array.IndexOf(sVNam, sONam(i))
            If i <> x Then
                If x > -1 Then
                    sOutText(i) = sONam(i) & ";" & sVTxt(x)
                Else
                    sOutText(i) = sOutTextO(i)
                End If
            End If
            i += 1
        Loop
    End Sub

    ''' <summary>
    ''' Switching groups copies the list rows back into the previous group's arrays, then shows the
    ''' new group.
    ''' </summary>
    Private Sub CmbDatGrp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDatGrp.SelectedIndexChanged
        Dim bDatTypNew As Integer
        bDatTypNew = cmbDatGrp.SelectedIndex + 1
        WriteTss("")
        lblNam3.Text = ""
        ' The copy is skipped when the group has not changed. This matters because the list may
        ' not yet hold that group's rows, as during InitForm.
        If bDatTyp <> bDatTypNew Then
            Call TransFrm2Arr(bDatTyp)
        End If
        bDatTyp = bDatTypNew
        Call TransArr2Frm(bDatTypNew)
    End Sub

    ''' <summary>
    ''' Resets to defaults with no file and takes a fresh snapshot, so Close will not ask to save
    ''' the reset.
    ''' </summary>
    Private Sub CmdNeu_Click(sender As Object, e As EventArgs) Handles cmdNeu.Click
        Call InitOndData()
        TransMaskOndData(MskOld)
    End Sub

    Public Sub InitOndData()
        ' initialisiere die Form
        WriteTss("")
        Call TransAllOrig2Arr()
        InitForm()

        ' With the path cleared, Close sets boNamOk to False.
        sOndFile = ""
        txtNamDatei.Text = ""
        lstCodeTag.Items.Clear()
    End Sub

    ''' <summary>
    ''' Working arrays are filled from Clone copies of the default arrays, so edits never change the
    ''' defaults. The counts are taken from the copied lengths.
    ''' </summary>
    Public Sub TransAllOrig2Arr()
        Call Init_sNamO(bTyp)
        Call TransArr2Frm(1)

        sIattr = sIattrO.Clone
        sIeven = sIevenO.Clone
        sFeven = sFevenO.Clone
        sLeven = sLevenO.Clone
        sBaseNam = sBaseNamO.Clone
        sBase2Nam = sBase2NamO.Clone
        sRelaNam = sRelaNamO.Clone
        bRelaNam = sRelaNam.Length
        sMon = sMonO.Clone
        sDatV = sDatVO.Clone
        sOutText = sOutTextO.Clone
        sSourNam = sSourNamO.Clone
        sRepoNam = sRepoNamO.Clone
        sObjeNam = sObjeNamO.Clone
        sLocNam = sLocNamO.Clone
        sCodeTypeNam = sCodeTypeNamO.Clone
        bCodeTypeNam = sCodeTypeNam.Length
        sSoCoNam = sSoCoNamO.Clone
        bSoCoNam = sSoCoNam.Length
        ' A single empty entry means no codes, so the count is 0; TransOndData and FillVariFrm
        ' apply the same rule.
        If sSoCoNam(0) = "" Then bSoCoNam = 0
        ' Only the tag collection and its count are cleared here; lstCodeTag itself is cleared by
        ' InitOndData.
        aSoCoTag.Clear()
        bSoCoTag = 0
        sExidTypeNam = sExidTypeNamO.Clone
        bExidTypeNam = sExidTypeNam.Length
    End Sub

    ''' <summary>
    ''' Close stays disabled while text waits in the edit boxes, so pending input is not lost.
    ''' Groups 7, 14, 15 and 18 check both boxes; all others check only the replacement.
    ''' </summary>
    Private Sub CheckTxtNamInhalt()
        Dim bOk As Boolean

        Select Case bDatTyp
            Case 7, 14, 15, 18  ' Relationsbenennung, Codetyp, Sonstige Codes, Exid.Typen
                bOk = txtNam1.Text = "" AndAlso txtNam2.Text = ""
            Case Else
                bOk = txtNam2.Text = ""
        End Select
        ' Close stays disabled until the edit boxes are empty.
        cmdSchliessen.Enabled = bOk
        WriteTss(IIf(bOk, "", lMs(118)))
    End Sub

    Private Sub TxtNam_TextChanged(sender As Object, e As EventArgs) Handles txtNam1.TextChanged, txtNam2.TextChanged
        Call CheckTxtNamInhalt()
    End Sub

    Private Sub CmdSchliessen_Click(sender As Object, e As EventArgs) Handles cmdSchliessen.Click
        Dim i As Integer
        Dim Res As DialogResult
        ' The group on screen is copied back first, so its edits are part of the comparison.
        Call CloseData()
        Call TransMaskOndData(MskNew)
        i = 0
        Do
            ' Stops at the first differing key line, so the user is asked at most once. Yes opens
            ' the save dialog; No closes without saving.
            If MskOld(i) <> MskNew(i) Then
                Res = MessageBox.Show(Base.InsDat(lMb(11), "ond", "", "", ""), lMb(10), _
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If Res = Windows.Forms.DialogResult.Yes Then Call NamSpeicher()
                Exit Do
            End If
            i = i + 1
        Loop Until i > MskMax
        ' boNamOk is True only when a path is set and that file exists after this close.
        boNamOk = sOndFile.Length > 0
        If boNamOk Then boNamOk = IO.File.Exists(sOndFile)
        Me.Close()
    End Sub

    Private Sub CloseData()
        ' Datensatz komplett
        Call TransFrm2Arr(cmbDatGrp.SelectedIndex + 1)
    End Sub

    ''' <summary>
    ''' Fills the list (or the code list) with the current group's values. For groups 7, 14, 15 and
    ''' 18 it also refreshes their counts from the row count.
    ''' </summary>
    Private Sub TransArr2Frm(bD As Integer)
        ' Eingabedatei -> Form
        Dim sNamarr(bNam - 1) As String, i As Integer

        Select Case bD
            Case 1  ' Benennung der Parameter
                sNamarr(0) = DfOpt.chkAdresse.Text           ' Adresse
                sNamarr(1) = DfOpt.chkAusbild.Text           ' Ausbildung, Schulbildung
                sNamarr(2) = DfOpt.chkBeruf.Text             ' Beruf
                sNamarr(3) = DfOpt.chkDbId.Text              ' DatenbankId
                sNamarr(4) = DfOpt.chkFamName.Text           ' Familienname
                sNamarr(5) = DfOpt.chkKarteiNr.Text          ' KarteiNr, Kat.-/Perso-Nr
                sNamarr(6) = DfOpt.chkReligion.Text          ' Konfession, Religion
                sNamarr(7) = DfOpt.chkTodesUrsache.Text      ' Todesursache
                sNamarr(8) = DfOpt.chkBuergOrt.Text          ' Bürgerort, Heimatort
                sNamarr(9) = DfOpt.chkLebensOrt.Text         ' Aktueller Wohnort
                sNamarr(10) = DfOpt.chkQuelleP.Text          ' Quelle Person
                ' Rows 11, 21, 25, 27, 28, 29, 31, 35 and 36 use lFd texts as labels instead of
                ' option check-box captions.
                sNamarr(11) = lFd(13) & " * ~ + ="
                sNamarr(12) = DfOpt.chkSpGrpPers.Text        ' Namen für die Geburts-/Tauf-/Namensdaten von Personen
                sNamarr(13) = DfOpt.chkStdAtt.Text           ' Namen für besondere Ereignisse/Merkmale von Personen
                sNamarr(14) = DfOpt.chkStdEvePers.Text       ' Namen für die Ereignisse von Personen
                sNamarr(15) = DfOpt.chkStdLds.Text           ' Namen für die Ereignisse von LDS-Daten einer Person
                sNamarr(16) = DfOpt.chkKommPers.Text         ' Kommentar zu Personen
                sNamarr(17) = DfOpt.chkKommName.Text         ' Kommentar zum Namen einer Person
                sNamarr(18) = DfOpt.chkKommBer.Text          ' Kommentar zum Beruf einer Person
                sNamarr(19) = DfOpt.chkKommLBo.Text          ' Kommentar zum LebensOrt einer Person
                sNamarr(20) = DfOpt.chkDivers.Text           ' Divers
                sNamarr(21) = lFd(13) & " oo o|o"
                sNamarr(22) = DfOpt.chkSpGrpEhe.Text         ' Namen für die Geburts-/Tauf-/Namensdaten von Ehen
                sNamarr(23) = DfOpt.chkStdEveEhe.Text        ' Namen für die Ereignisse von Ehen
                sNamarr(24) = DfOpt.chkKommEhe.Text          ' Kommentar zu einer Ehe
                sNamarr(25) = lFd(14) & " oo o|o"
                sNamarr(26) = DfOpt.chkQuelleE.Text          ' Quelle Ehen und Familien
                sNamarr(27) = lFd(14) & " * ~ + ="
                sNamarr(28) = lFd(28)     ' erzeuge Namen für die Geburts-/TaufDaten einer Eltern-Beziehung
                sNamarr(29) = lFd(29)     ' erzeuge Namen für besondere Ereignisse/Merkmale der Eltern-Beziehung
                sNamarr(30) = DfOpt.chkAdop.Text             ' Adoption, Pflegeschaftsbeziehung
                sNamarr(31) = lFd(16)
                sNamarr(32) = DfOpt.chkOldDate.Text          ' Datum liegt vor 15.10.1582
                sNamarr(33) = DfOpt.chkHofname.Text          ' Hofname
                sNamarr(34) = DfOpt.chkKommHof.Text          ' Kommentar zum Ort
                sNamarr(35) = lFd(71)
                sNamarr(36) = lFd(72)
                ' Each row becomes "label |=| current value"; TransFrm2Arr later keeps only the
                ' part after the separator.
                For i = 0 To bNam - 1
                    sNamarr(i) += sTrZ & sNamO(i)
                Next
                ' No sTrT replacement here because the values come straight from sNamO. boNam
                ' reorders rows through idxNam.
                FillLstBox(sNamarr, bD, False, True)

            Case 2  ' Benennung der Namen (Attribute) für Personendaten
                FillLstBox(sIattr, bD)

            Case 3  ' Benennung der Namen (Ereignisse) für Personendaten
                FillLstBox(sIeven, bD)

            Case 4  ' Benennung der Namen (Ereignisse) für Ehen und Familien
                FillLstBox(sFeven, bD)

            Case 5  ' Benennung der Namen (Ereignisse) für LDS-Entries
                FillLstBox(sLeven, bD)

            Case 6  ' Benennung der Namensvarianten
                FillLstBox(sBaseNam, bD)

            Case 7  ' Benennung der Relationstypen
                bRelaNam = FillVariFrm(sRelaNam, bD)

            Case 8  ' Benennung der Monate
                FillLstBox(sMon, bD)

            Case 9   ' Präfixe für die Datumsausgabe
                FillLstBox(sDatV, bD)

            Case 10  ' Benennung der Ausgabetexte
                FillLstBox(sOutText, bD)

            Case 11  ' Benennung der Quellenfelder
                FillLstBox(sSourNam, bD)

            Case 12  ' Benennung der Repository-Felder
                FillLstBox(sRepoNam, bD)

            Case 13  ' Benennung der Medienfelder
                FillLstBox(sObjeNam, bD)

            Case 14  ' Benennung der Codetypen
                bCodeTypeNam = FillVariFrm(sCodeTypeNam, bD)

            Case 15  ' Benennung der Namen für "Codes Werte Sonstige"
                bSoCoNam = FillVariFrm(sSoCoNam, bD)

            Case 16  ' Benennung der Namensvarianten 2
                FillLstBox(sBase2Nam, bD)

            Case 17  ' Benennung der Ortsfelder
                FillLstBox(sLocNam, bD)

            Case 18  ' Benennung der Exid.Types
                bExidTypeNam = FillVariFrm(sExidTypeNam, bD)

        End Select
    End Sub

    ''' <summary>
    ''' Writes the display form back into arr's own entries. Callers pass the working array, except
    ''' TransOrig2ArrFrm, which passes clones so the defaults stay untouched.
    ''' </summary>
    Private Sub FillLstBox(arr() As String, grp As Integer, _
                            Optional boRepl As Boolean = True, Optional boNam As Boolean = False)
        ' arr() (Parameter) -> Form (Listbox)
        Dim i As Integer, nr As Integer

        lblNam1.Text = lFd(23) & ":"       ' Original
        lblNam2.Text = lFd(27) & ":"       ' Ersatz
        txtNam2.Text = ""
        lblNamExp1.Text = lFd(26) & lFd(23) & sTrZ & lFd(27)
        lstNam.Items.Clear()

        lstNam.BeginUpdate()
        For i = 0 To arr.Length - 1
            ' Bei aufsteigendem Index bleibt die Reihenfolge des Auswahlliste
            ' erhalten. Direktes Einlesen der Auswahlliste.

            ' nr = Index in der Auswahlliste
            ' i = Index in arr (Zuordnung zur OFB-Program)
            If boNam Then
                ' idxNam is a permutation of 0..36: list row i shows arr(idxNam(i)). Example: row
                ' 10 shows entry 20, row 20 shows entry 10, and row 16 shows entry 27.
                nr = idxNam(i)
            Else
                nr = i
            End If
            ' sTrT is turned into the separator first, then any remaining ";" as well.
            ' TransNam2Arr turns the separator back into ";".
            If boRepl Then arr(nr) = arr(nr).Replace(sTrT, sTrZ)
            arr(nr) = arr(nr).Replace(";", sTrZ)
            lstNam.Items.Add(arr(nr))
        Next i
        lstNam.EndUpdate()
        Call Visibility(grp)
    End Sub

    ''' <summary>
    ''' Returns the row count that the caller stores as the group's count. A single empty entry
    ''' yields no rows and 0. arr is not changed, since Replace builds new strings.
    ''' </summary>
    Private Function FillVariFrm(arr() As String, grp As Integer) As Integer
        ' arr() (Parameter) -> Form (Listbox)
        Dim i As Integer
        Dim anz As Integer = arr.Length

        txtNam1.Text = ""
        txtNam2.Text = ""
        lblNamExp1.Text = lFd(26) & lFd(24) & sTrZ & lFd(25)
        If grp = 18 Then
            lblNam1.Text = "EXID.TYPE:"     ' EXID-Typ
            lblNam2.Text = lFd(27) & ":"    ' Ersatztext
        Else
            lblNam1.Text = lFd(24) & ":"    ' Code-Typ
            lblNam2.Text = lFd(25) & ":"    ' Code-Beschreibung
        End If
        lstNamVari.Items.Clear()

        If anz = 1 AndAlso arr(0) = "" Then anz = 0
        If anz > 0 Then
            lstNamVari.BeginUpdate()
            For i = 0 To anz - 1
                lstNamVari.Items.Add(arr(i).Replace(";", sTrZ))
            Next
            lstNamVari.EndUpdate()
        End If
        FillVariFrm = anz
        Call Visibility(grp)
    End Function

    ''' <summary>
    ''' Copies the list rows of group bD back into that group's arrays; bD must be the group
    ''' currently shown.
    ''' </summary>
    Private Sub TransFrm2Arr(bD As Integer)
        ' Form -> sNam()
        Dim i As Integer, x As Integer
        Select Case bD
            Case 1  ' Benennung der Parameter

                For i = 0 To bNam - 1
                    x = idxNam(i)
                    ' Keeps the text after the first separator of row i and stores it at
                    ' idxNam(i), reversing the display order. Example: row 10 goes to sNamO(20).
                    sNamO(x) = lstNam.Items(i).ToString.Substring(lstNam.Items(i).ToString.IndexOf(sTrZ) + bTrZ)
                Next

            Case 2  ' Benennung der Namen (Attribute) für Personendaten
                Call TransNam2Arr(sIattr)
                ' The FACT and EVEN rows (attributes 14, events 17, family 8 and 13) always return
                ' to an empty replacement, matching the edit block in LstNam_SelectedIndexChanged.
                ' FillArrStd then gets the group number 0..3.
                If sIattr(14).StartsWith("FACT") Then sIattr(14) = "FACT;"
                Call GedEin.FillArrStd(sIattr, bIattr, 0, sStdTagSel(0))
            Case 3  ' Benennung der Namen (Ereignisse) für Personendaten
                Call TransNam2Arr(sIeven)
                If sIeven(17).StartsWith("EVEN") Then sIeven(17) = "EVEN;"
                Call GedEin.FillArrStd(sIeven, bIeven, 1, sStdTagSel(1))
            Case 4  ' Benennung der Namen (Ereignisse) für Ehen und Familien
                Call TransNam2Arr(sFeven)
                If sFeven(8).StartsWith("EVEN") Then sFeven(8) = "EVEN;"
                If sFeven(13).StartsWith("FACT") Then sFeven(13) = "FACT;"
                Call GedEin.FillArrStd(sFeven, bFeven, 2, sStdTagSel(2))
            Case 5  ' Benennung der Namen (Ereignisse) für LDS-Entries
                Call TransNam2Arr(sLeven)
                Call GedEin.FillArrStd(sLeven, bLeven, 3, sStdTagSel(3))
            Case 6  ' Benennung der Namensvarianten
                Call TransNam2Arr(sBaseNam)
            Case 7  ' Benennung der Relationstypen
                Call TransVari2Arr(sRelaNam, bRelaNam)
            Case 8  ' Benennung der Monate
                Call TransNam2Arr(sMon)
            Case 9   ' Präfixe für die Datumsausgabe
                Call TransNam2Arr(sDatV)
            Case 10  ' Benennung der Ausgabetexte
                Call TransNam2Arr(sOutText)
            Case 11  ' Benennung der Quellenfelder
                Call TransNam2Arr(sSourNam)
                ' From entry 8 on, a "~" right after the separator is removed. Entries 0..7 keep
                ' it (entries 0..2 for repository and media fields).
                For i = 8 To bSourNam - 1
                    sSourNam(i) = sSourNam(i).Replace(";~", ";")
                Next
            Case 12  ' Benennung der Repository-Felder
                Call TransNam2Arr(sRepoNam)
                For i = 3 To bRepoNam - 1
                    sRepoNam(i) = sRepoNam(i).Replace(";~", ";")
                Next
            Case 13  ' Benennung der Medienfelder
                Call TransNam2Arr(sObjeNam)
                For i = 3 To bObjeNam - 1
                    sObjeNam(i) = sObjeNam(i).Replace(";~", ";")
                Next
            Case 14  ' Benennung der Codetypen
                Call TransVari2Arr(sCodeTypeNam, bCodeTypeNam)
            Case 15  ' Benennung der Namen für "Codes Werte Sonstige"
                Call TransVari2Arr(sSoCoNam, bSoCoNam)
            Case 16  ' Benennung der Namensvarianten
                Call TransNam2Arr(sBase2Nam)
            Case 17  ' Benennung der Ortsfelder
                Call TransNam2Arr(sLocNam)
                For i = 8 To bLocNam - 1
                    sLocNam(i) = sLocNam(i).Replace(";~", ";")
                Next
            Case 18  ' Benennung der Exid.Typen
                Call TransVari2Arr(sExidTypeNam, bExidTypeNam)
        End Select

    End Sub

    ''' <summary>
    ''' Row i goes to arr(i), so the list must show this group with at least arr.Length rows. The
    ''' array length is never changed.
    ''' </summary>
    Private Sub TransNam2Arr(ByRef arr() As String)
        ' Form -> sNam()
        Dim i As Integer
        For i = 0 To arr.Length - 1
            arr(i) = lstNam.Items(i).ToString.Replace(sTrZ, ";")
        Next
    End Sub

    ''' <summary>
    ''' An empty list leaves arr with a single empty entry and a count of 0. Otherwise arr is
    ''' resized to the row count.
    ''' </summary>
    Private Sub TransVari2Arr(ByRef arr() As String, ByRef anz As Integer)
        ' Form -> sNam()
        Dim i As Integer, anz_alt As Integer
        anz_alt = lstNamVari.Items.Count
        If anz_alt > 0 Then
            ReDim arr(anz_alt - 1)
            For i = 0 To anz_alt - 1
                arr(i) = lstNamVari.Items(i).ToString.Replace(sTrZ, ";")
            Next
        Else
            ReDim arr(0)
            arr(0) = ""
        End If
        anz = anz_alt
    End Sub

    Public Sub Init_sNamO(bT As Integer)
        ' initialisiere die Origial-Benennungsnamen
        Dim bO As Integer = IIf(bT = 3, 0, 70)
        ' bO picks one of two lOu blocks: 0 when bT = 3, else 70, so sNamO(0) is lOu(11) or
        ' lOu(81). Only indices 0..10, 16 and 24 depend on bT. Indices 12..15, 20, 22, 23 and 26
        ' start empty, and the rest use fixed lOu numbers.
        sNamO(0) = lOu(bO + 11)      ' "Adresse"
        sNamO(1) = lOu(bO + 12)      ' "Ausbildung, Schulbildung"
        sNamO(2) = lOu(bO + 13)      ' "Beruf"
        sNamO(3) = lOu(bO + 15)      ' "Datenbank-Id"
        sNamO(4) = lOu(bO + 16)      ' "Familienname"
        sNamO(5) = lOu(bO + 17)      ' "Kartei-Nr"
        sNamO(6) = lOu(bO + 21)      ' "Konfession, Religion"
        sNamO(7) = lOu(bO + 22)      ' "Todesursache"
        sNamO(8) = lOu(bO + 14)      ' "Bürgerort, Heimatort"
        sNamO(9) = lOu(bO + 19)      ' "Lebensort"
        sNamO(10) = lOu(bO + 20)     ' "Quelle Person"
        sNamO(11) = lOu(111)
        sNamO(12) = ""
        sNamO(13) = ""
        sNamO(14) = ""
        sNamO(15) = ""
        sNamO(16) = lOu(bO + 18)     ' "Divers"
        sNamO(17) = lOu(118)         ' "zur Person"
        sNamO(18) = lOu(118)         ' "zur Person"
        sNamO(19) = lOu(118)         ' "zur Person"
        sNamO(20) = ""        ' "Spezielle Gruppe für die Geburts-/Tauf-/Namens-Daten von Personen
        sNamO(21) = lOu(111)
        sNamO(22) = ""   '"Charakteristik (Attributes) für besondere Ereignisse/Merkmale von Personen"
        sNamO(23) = ""
        sNamO(24) = lOu(bO + 18)     ' "Divers"
        sNamO(25) = lOu(118)         ' "zur Ehe"
        sNamO(26) = ""
        sNamO(27) = lOu(118)         ' "zur Ehe"
        sNamO(28) = lOu(118)         ' "zur Ehe"
        sNamO(29) = lOu(111)
        sNamO(30) = lOu(119)
        sNamO(31) = lOu(120)         ' "Rufname"
        sNamO(32) = lOu(26)          ' "Jahresvorgabe für zweideutige Datumsangaben"
        sNamO(33) = lOu(296)         ' "Hofname"
        sNamO(34) = lOu(118)         ' 'Kommentar' "zur Ehe"
        sNamO(35) = lOu(117)
        sNamO(36) = lOu(297)
    End Sub

    ''' <summary>
    ''' Groups 7, 14, 15 and 18 use the code list with two edit boxes; all others use the
    ''' original/replacement list, with lblNam3 showing the original.
    ''' </summary>
    Private Sub Visibility(grp As Integer)
        ' layout bearbeiten, je nach gruppe
        Dim boVariText As Boolean
        Select Case grp
            Case 7, 14, 15, 18
                boVariText = True
            Case Else
                boVariText = False
        End Select
        Dim boWide As Boolean = (grp = 10 OrElse grp = 18)

        ' Groups 10 and 18 use the wide layout with the edit boxes below the list.
        If boWide Then
            txtNam1.Width = 350
            lblNam3.Width = 350
            If grp = 18 Then
                txtNam2.Width = 152
                lstNamVari.Width = 472
                lstNamVari.Height = 160
            Else
                txtNam2.Width = 350
                lstNam.Width = 472
                lstNam.Height = 160
            End If
            txtNam1.Location = New Point(98, 205)
            txtNam2.Location = New Point(98, 229)
            lblNam1.Location = New Point(10, 208)
            lblNam2.Location = New Point(10, 232)
            lblNam3.Location = New Point(100, 208)
            cmdIn2Lb.Location = New Point(464, 208)
            cmdLoeEin.Location = New Point(466, 229)
        Else
            txtNam1.Width = 152
            txtNam2.Width = 152
            lblNam3.Width = 152
            lstNam.Width = 240
            lstNam.Height = 212
            lstNamVari.Width = 240
            lstNamVari.Height = 212

            txtNam1.Location = New Point(344, 61)
            txtNam2.Location = New Point(344, 85)
            lblNam1.Location = New Point(256, 64)
            lblNam2.Location = New Point(256, 88)
            lblNam3.Location = New Point(346, 64)

            cmdIn2Lb.Location = New Point(264, 114)
            cmdLoeEin.Location = New Point(480, 35)
        End If

        lblNamExp2.Visible = Not boWide
        lblNamExp3.Visible = Not boWide
        lblNamExp6.Visible = grp = 18
        ' The visibility of txtNam1 is set twice; the later assignment from boVariText is the one
        ' that stays.
        txtNam1.Visible = Not boWide
        lstNamVari.Visible = boVariText
        lstNam.Visible = Not boVariText
        txtNam1.Visible = boVariText
        lblNam3.Visible = Not boVariText
        lblNamExp4.Visible = grp = 1
        ' The extra hint shows only for groups 11..15 and 17, each with its own lFd text.
        lblNamExp5.Visible = (11 <= grp AndAlso grp <= 15) OrElse grp = 17
        Select Case grp
            Case 11
                lblNamExp5.Text = lFd(32)
            Case 12
                lblNamExp5.Text = lFd(33)
            Case 13
                lblNamExp5.Text = lFd(34)
            Case 14
                lblNamExp5.Text = lFd(35)
            Case 15
                lblNamExp5.Text = lFd(36)
            Case 17
                lblNamExp5.Text = lFd(37)
        End Select
        lblNamExp5.ForeColor = IIf(grp = 15, SystemColors.Highlight, SystemColors.ControlText)
    End Sub

    Private Sub CmdNamLade_Click(sender As Object, e As EventArgs) Handles cmdNamLade.Click
        If sOndFile.Length > 0 Then
            ofdNamLade.FileName = sOndFile
            ofdNamLade.InitialDirectory = Path.GetDirectoryName(sOndFile)
        Else
            ofdNamLade.InitialDirectory = sDefDir
            ofdNamLade.FileName = ""
        End If
        WriteTss("")
        Call SelNamLade()
        TransMaskOndData(MskOld)
    End Sub

    ''' <summary>
    ''' Cancelling the dialog only shows a status text; the current data and path are kept.
    ''' </summary>
    Private Sub SelNamLade()
        ' Auswahl und Laden der Namensdefinitionsdatei
        WriteTss("")
        ofdNamLade.Filter = lFd(18)
        If ofdNamLade.ShowDialog() = DialogResult.OK Then
            sOndFile = ofdNamLade.FileName
            txtNamDatei.Text = Base.BuildShortPath(sOndFile, txtNamDatei.Width, txtNamDatei.Font)
            ' GetNamData resets all arrays before reading, so edits not yet saved are replaced by
            ' the file's content.
            GetNamData()
        Else
            WriteTss(lMb(26))
        End If
        TransMaskOndData(MskOld)
    End Sub

    Private Sub CmdNamSpeicher_Click(sender As Object, e As EventArgs) Handles cmdNamSpeicher.Click
        ' The group on screen is copied back first so its edits are included in the file.
        Call CloseData()
        Call NamSpeicher()
    End Sub

    Private Sub NamSpeicher()
        ' Speichern einer geänderten Namensdefinitionsdatei
        WriteTss("")
        If sOndFile.Length > 0 Then
            sfdNamSave.FileName = sOndFile
            sfdNamSave.InitialDirectory = Path.GetDirectoryName(sOndFile)
        Else
            sfdNamSave.FileName = ""
            sfdNamSave.InitialDirectory = sDefDir
        End If
        sfdNamSave.Filter = lFd(18)

        Try
            ' Always asks for a name, prefilled with the current file and folder.
            If sfdNamSave.ShowDialog() = DialogResult.OK Then
                sOndFile = sfdNamSave.FileName
                txtNamDatei.Text = Base.BuildShortPath(sOndFile, txtNamDatei.Width, txtNamDatei.Font)
                Call PutNamData()
                ' A fresh snapshot after a successful write, so Close does not ask again.
                TransMaskOndData(MskOld)
            Else
                WriteTss(lMb(26))
            End If

        Catch ex As Exception
            WriteTss(lMb(27))
            MessageBox.Show(Base.InsDat(lMb(6), "NamSpeicher", "PutNamData", "", "") & ex.Message, lMb(5), _
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Refresh()
        End Try
    End Sub

    ''' <summary>
    ''' Resets one group to its defaults. Clones are passed to FillLstBox so the in-place display
    ''' conversion cannot alter the defaults. The working array then gets a fresh clone that keeps
    ''' the ";" storage form.
    ''' </summary>
    Private Sub TransOrig2ArrFrm(grp As Integer)
        Select Case grp
            Case 1  ' Benennung der Parameter
                Call Init_sNamO(bTyp)
                Call TransArr2Frm(1)
            Case 2  ' Benennung der Namen (Attribute) für Personendaten
                Call FillLstBox(sIattrO.Clone, grp)
                sIattr = sIattrO.Clone
            Case 3  ' Benennung der Namen (Ereignisse) für Personendaten
                Call FillLstBox(sIevenO.Clone, grp)
                sIeven = sIevenO.Clone
            Case 4  ' Benennung der Namen (Ereignisse) für Ehen und Familien
                Call FillLstBox(sFevenO.Clone, grp)
                sFeven = sFevenO.Clone
            Case 5  ' Benennung der Namen (Ereignisse) für LDS-Entries
                Call FillLstBox(sLevenO.Clone, grp)
                sLeven = sLevenO.Clone
            Case 6  ' Benennung der Namensvarianten
                Call FillLstBox(sBaseNamO.Clone, grp)
                sBaseNam = sBaseNamO.Clone
            Case 7  ' Benennung der Relationstypen
                bRelaNam = FillVariFrm(sRelaNamO, grp)
                sRelaNam = sRelaNamO.Clone
            Case 8  ' Benennung der Monate
                Call FillLstBox(sMonO.Clone, grp)
                sMon = sMonO.Clone
            Case 9   ' Präfixe für die Datumsausgabe
                Call FillLstBox(sDatVO.Clone, grp)
                sDatV = sDatVO.Clone
            Case 10  ' Benennung der Ausgabetexte
                Call FillLstBox(sOutTextO.Clone, grp)
                sOutText = sOutTextO.Clone
            Case 11  ' Benennung der Quellenfelder
                Call FillLstBox(sSourNamO.Clone, grp)
                sSourNam = sSourNamO.Clone
            Case 12  ' Benennung der Repository-Felder
                Call FillLstBox(sRepoNamO.Clone, grp)
                sRepoNam = sRepoNamO.Clone
            Case 13  ' Benennung der Medienfelder
                Call FillLstBox(sObjeNamO.Clone, grp)
                sObjeNam = sObjeNamO.Clone
            Case 14  ' Benennung der Codetypen
                bCodeTypeNam = FillVariFrm(sCodeTypeNamO, grp)
                sCodeTypeNam = sCodeTypeNamO.Clone
            Case 15  ' Benennung der Namen für Sonstige Codes
                bSoCoNam = FillVariFrm(sSoCoNamO, grp)
                If bSoCoNam = 1 AndAlso sSoCoNam(0) = "" Then bSoCoNam = 0
                sSoCoNam = sSoCoNamO.Clone
            Case 16  ' Benennung der Sekundären Variationen 2
                Call FillLstBox(sBase2NamO.Clone, grp)
                sBase2Nam = sBase2NamO.Clone
            Case 17  ' Benennung der Ortsfelder
                Call FillLstBox(sLocNamO.Clone, grp)
                sLocNam = sLocNamO.Clone
            Case 18  ' Benennung der Exid.Types
                bExidTypeNam = FillVariFrm(sExidTypeNamO, grp)
                sExidTypeNam = sExidTypeNamO.Clone
        End Select
    End Sub

    ''' <summary>
    ''' Stores one key's value. Several keys have two accepted spellings. Any key not listed
    ''' produces a warning, and its value is dropped.
    ''' </summary>
    Private Sub TransOndData(s As String, sTxt As String)
        ' Einzelne Werte aus OND -> Parameter
        Dim i As Integer, sTab() As String

        Select Case s
            Case "DataNaming"
                ' Empty fields are appended so a shorter list still yields an entry for every
                ' index; missing parameters become "".
                sTab = (sTxt & ";;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;").Split(";"c)
                For i = 0 To bNam - 1
                    sNamO(i) = sTab(i)
                Next
                ' Group 1 is shown from sNamO, so the form is refreshed to show the loaded values.
                Call InitForm()
            Case "BaseName"
                Base.String2Arr(sTxt, sBaseNam, False)
            Case "Base2Name"
                Base.String2Arr(sTxt, sBase2Nam, False)
            Case "StdIattr"
                Base.String2Arr(sTxt, sIattr, False)
                Call GedEin.FillArrStd(sIattr, bIattr, 0, sStdTagSel(0))
            Case "StdIeven"
                Base.String2Arr(sTxt, sIeven, False)
                Call GedEin.FillArrStd(sIeven, bIeven, 1, sStdTagSel(1))
            Case "StdFeven"
                Base.String2Arr(sTxt, sFeven, False)
                Call GedEin.FillArrStd(sFeven, bFeven, 2, sStdTagSel(2))
            Case "StdLeven"
                Base.String2Arr(sTxt, sLeven, False)
                Call GedEin.FillArrStd(sLeven, bLeven, 3, sStdTagSel(3))
            Case "RelaName"
                Base.String2Arr(sTxt, sRelaNam, True)
                bRelaNam = sRelaNam.Length
            Case "MonName"
                Base.String2Arr(sTxt, sMon, False)
            Case "DatPref"
                Base.String2Arr(sTxt, sDatV, False)
            Case "OutText"
                Base.String2Arr(sTxt, sOutText, False)
                ' Forces a trailing space on entry 19 and a trailing ": " on entries 22..24.
                ' Example: "Geb.:" becomes "Geb.: ", and "Geb." becomes "Geb.: ".
                If Not sOutText(19).EndsWith(" ") Then sOutText(19) += " "
                For i = 22 To 24
                    If Not sOutText(i).EndsWith(": ") Then
                        If sOutText(i).EndsWith(":") Then
                            sOutText(i) += " "
                        Else
                            sOutText(i) += ": "
                        End If
                    End If
                Next
                ' Entry 24 with an empty text would end with ";: " after the padding above; this
                ' restores it to end with ";".
                If sOutText(24).EndsWith(";: ") Then sOutText(24) = sOutText(24).Replace(";: ", ";")
            Case "SourName"
                Base.String2Arr(sTxt, sSourNam, False)
            Case "LocName"
                Base.String2Arr(sTxt, sLocNam, False)
            Case "RepoName"
                Base.String2Arr(sTxt, sRepoNam, False)
            Case "ObjeName"
                Base.String2Arr(sTxt, sObjeNam, False)
            Case "CodeTypeName", "CodeName"
                Base.String2Arr(sTxt, sCodeTypeNam, True)
                bCodeTypeNam = sCodeTypeNam.Length
            Case "SoCoName", "CodeNameTag"
                Base.String2Arr(sTxt, sSoCoNam, True)
                bSoCoNam = sSoCoNam.Length
                If bSoCoNam = 1 AndAlso sSoCoNam(0) = "" Then bSoCoNam = 0
            Case "SoCoTags", "CodeTags"
                sTab = sTxt.Split(";"c)
                bSoCoTag = sTab.Length
                lstCodeTag.Items.Clear()
                aSoCoTag.Clear()
                If sTxt = "" Then bSoCoTag = 0
                If bSoCoTag > 0 Then
                    lstCodeTag.BeginUpdate()
                    For i = 0 To bSoCoTag - 1
                        ' Tags starting with "_" are always accepted; others only if found by
                        ' BinarySearch in aSoCoTagOk, which needs that list sorted. Unaccepted
                        ' tags are silently dropped.
                        If sTab(i).StartsWith("_") OrElse -1 < aSoCoTagOk.BinarySearch(sTab(i)) Then
                            lstCodeTag.Items.Add(sTab(i))
                            aSoCoTag.Add(sTab(i))
                        End If
                    Next
                    lstCodeTag.EndUpdate()
                    ' The count is the number of accepted tags, not the number split from the
                    ' value.
                    bSoCoTag = lstCodeTag.Items.Count
                End If
            Case "ExidType"
                Base.String2Arr(sTxt, sExidTypeNam, True)
                bExidTypeNam = sExidTypeNam.Length
            Case Else
                MessageBox.Show(Base.InsDat(lMb(12), s, "", "", ""), Base.InsDat(lMs(41), "ond", "", "", ""), _
                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Select
    End Sub

    ''' <summary>
    ''' Writes the whole definition to sOndFile, replacing any existing file: three header lines,
    ''' then the 19 key lines.
    ''' </summary>
    Private Sub PutNamData()
        Dim STrg As StreamWriter, i As Integer

        TransMaskOndData(MskNew)
        STrg = New StreamWriter(sOndFile, False, System.Text.Encoding.UTF8)

        ' The first line ends with PgmVers; GetNamData reads the file version from the text after
        ' its last space.
        STrg.WriteLine("// " & lMs(113) & PgmVers)
        STrg.WriteLine("// " & lMb(61) & sAusAutor)
        STrg.WriteLine("// " & Base.InsDat(lMb(16), PgmName, "", "", ""))
        For i = 0 To MskMax
            STrg.WriteLine(MskNew(i))
        Next
        STrg.Close()
        WriteTss(lMb(29))
    End Sub

    ''' <summary>
    ''' Builds the 19 key=value lines. The fixed order is both the file layout and the basis of the
    ''' MskOld/MskNew comparison.
    ''' </summary>
    Private Sub TransMaskOndData(ByRef Arr() As String)
        ' Parameter -> Arr() mit Keys für OND Datei
        Dim i As Integer

        Arr(0) = "DataNaming=" & sNamO(0)
        For i = 1 To bNam - 1
            Arr(0) += ";" + sNamO(i)
        Next
        Arr(1) = "BaseName=" + StdArr2String(sBaseNam, bBaseNam)
        Arr(2) = "StdIattr=" + StdArr2String(sIattr, bIattr)
        Arr(3) = "StdIeven=" + StdArr2String(sIeven, bIeven)
        Arr(4) = "StdFeven=" + StdArr2String(sFeven, bFeven)
        Arr(5) = "StdLeven=" + StdArr2String(sLeven, bLeven)
        Arr(6) = "RelaName=" + StdArr2String(sRelaNam, bRelaNam)
        ' The month list is always written with 12 entries.
        Arr(7) = "MonName=" + StdArr2String(sMon, 12)
        Arr(8) = "DatPref=" + StdArr2String(sDatV, bDatV)
        Arr(9) = "OutText=" + StdArr2String(sOutText, bOutText)
        Arr(10) = "SourName=" + StdArr2String(sSourNam, bSourNam)
        Arr(11) = "RepoName=" + StdArr2String(sRepoNam, bRepoNam)
        Arr(12) = "ObjeName=" + StdArr2String(sObjeNam, bObjeNam)
        Arr(13) = "CodeTypeName=" + StdArr2String(sCodeTypeNam, bCodeTypeNam)
        Arr(14) = "SoCoName=" + StdArr2String(sSoCoNam, bSoCoNam)

        ' Tags are taken from the list box itself and joined with ";". Substring(1) drops the
        ' leading separator, and an empty list gives "SoCoTags=".
        Dim bCode As Integer = lstCodeTag.Items.Count
        Dim sCode As String = ""
        If bCode > 0 Then
            For i = 0 To bCode - 1
                sCode &= ";" & lstCodeTag.Items(i)
            Next
            sCode = sCode.Substring(1)
        End If
        Arr(15) = "SoCoTags=" & sCode
        Arr(16) = "Base2Name=" + StdArr2String(sBase2Nam, bBase2Nam)
        Arr(17) = "LocName=" + StdArr2String(sLocNam, bLocNam)
        Arr(18) = "ExidType=" + StdArr2String(sExidTypeNam, bExidTypeNam)
    End Sub

    ''' <summary>
    ''' Joins the first n entries with "%a"; n &lt;= 0 gives "". It first turns sTrT back into ";"
    ''' inside the caller's array itself.
    ''' </summary>
    Private Function StdArr2String(ByRef arr() As String, n As Integer) As String
        ' Array auf einen String komprimieren
        ' Array ( 1,  2,  3) => String 1%a2%a3
        Dim s As String, i As Integer

        If n > 0 Then
            For i = 0 To n - 1
                arr(i) = arr(i).Replace(sTrT, ";")
            Next
        End If
        If n > 0 Then
            s = arr(0)
        Else
            s = ""
        End If
        If n > 1 Then
            For i = 1 To n - 1
                s = s & "%a" & arr(i)
            Next
        End If
        StdArr2String = s
    End Function

    Private Sub CmdIn2Lb_Click(sender As Object, e As EventArgs) Handles cmdIn2Lb.Click
        ' Text aus Einabe ins Lstbox
        Dim u As String, OldCodeText As New ArrayList
        ' Combo indexes 6, 13, 14 and 17 are groups 7, 14, 15 and 18.
        Select Case cmbDatGrp.SelectedIndex
            Case 6, 13, 14, 17   ' Relationstypen, Codetypen, Sonstige Codes, Exid.Typen
                If txtNam1.Text.Length > 0 Then
                    OldCodeText = GetOldCodeText()
                    ' A code already in the list is refused. A row being edited was removed from
                    ' the list when selected, so re-adding it with the same code works.
                    If -1 = OldCodeText.IndexOf(txtNam1.Text) Then
                        u = txtNam1.Text & sTrZ & txtNam2.Text
                        lstNamVari.Items.Add(u)
                        txtNam1.Text = ""
                        txtNam2.Text = ""
                    Else
                        WriteTss(lMs(116))
                    End If
                End If
            Case Else
                ' In groups 2..4, a replacement typed for an EVEN or FACT row is discarded.
                If 1 <= cmbDatGrp.SelectedIndex AndAlso cmbDatGrp.SelectedIndex <= 3 Then
                    ' beim Typ [1..3] darf die ster. Spalte nicht verändert werden!
                    If lblNam3.Text = "EVEN" OrElse lblNam3.Text = "FACT" Then
                        txtNam2.Text = ""
                    End If
                End If
                If lstNam.SelectedItems.Count > 0 Then
                    u = lstNam.SelectedItems(0)
                    ' The appended ";" guarantees at least two fields, even for a row with no
                    ' separator.
                    Dim iSel() = (u + ";").Replace(sTrZ, ";").Split(";")
                    ' The row is replaced only while the selected row's original still matches the
                    ' one loaded into the edit box.
                    If iSel(0) = lblNam3.Text Then
                        ' The row index is kept: not every ListBox moves the selection down on Insert.
                        Dim k As Integer = lstNam.SelectedIndices(0)
                        lstNam.Items.Insert(k, lblNam3.Text & sTrZ & txtNam2.Text)
                        lstNam.Items.RemoveAt(k + 1)
                        txtNam2.Text = ""
                        lblNam3.Text = ""
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Returns the code part (before the separator) of every row in the code list, used to detect
    ''' duplicates.
    ''' </summary>
    Private Function GetOldCodeText() As ArrayList
        ' Kopiere den Code Text (ohne Beschreibung) in die ArrayList
        Dim i As Integer, ct As New ArrayList
        Dim anz_alt As Integer = lstNamVari.Items.Count
        ct.Clear()
        If anz_alt > 0 Then
            For i = 0 To anz_alt - 1
                ct.Add(lstNamVari.Items(i).ToString.Replace(sTrZ, ";").Split(";"c)(0))
            Next
        End If
        Return ct
    End Function

    Private Sub CmdLoeGrp_Click(sender As Object, e As EventArgs) Handles cmdLoeGrp.Click
        ' Benennung für Datengruppe rücksetzen
        Dim grp As Integer = cmbDatGrp.SelectedIndex + 1
        ' The relation group is emptied rather than reset to defaults; the arrays follow on the
        ' next switch, save or close through TransVari2Arr.
        If grp = 7 Then
            WriteTss("")
            lstNamVari.Items.Clear()
            txtNam1.Text = ""
            txtNam2.Text = ""
        Else
            ' Every other group gets its defaults back, both on screen and in the working array.
            Call TransOrig2ArrFrm(grp)
        End If
    End Sub

    Private Sub CmdLoeEin_Click(sender As Object, e As EventArgs) Handles cmdLoeEin.Click
        ' Eingabeparameter löschen
        WriteTss("")
        txtNam1.Text = ""
        txtNam2.Text = ""
    End Sub

    Private Sub LstNamVari_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstNamVari.SelectedIndexChanged
        WriteTss("")
        If lstNamVari.SelectedItems.Count > 0 Then
            Dim u As String = lstNamVari.SelectedItems(0)
            ' Selecting a row takes it out of the list into the edit boxes. Adding it again
            ' appends it at the end, so edited rows move to the bottom. Close stays disabled while
            ' the boxes hold text.
            lstNamVari.Items.RemoveAt(lstNamVari.SelectedIndices(0))
            Dim iSel() = (u + ";").Replace(sTrZ, ";").Split(";")
            txtNam1.Text = iSel(0)
            txtNam2.Text = iSel(1)
            Call CheckTxtNamInhalt()
        End If
    End Sub

    Private Sub LstNam_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstNam.SelectedIndexChanged
        WriteTss("")
        If lstNam.SelectedItems.Count > 0 Then
            Dim u As String = lstNam.SelectedItems(0)
            Dim iSel() = (u + ";").Replace(sTrZ, ";").Split(";")
            ' EVEN and FACT rows cannot be edited, except in group 11 (combo index 10); there,
            ' only a status message is shown.
            If cmbDatGrp.SelectedIndex <> 10 AndAlso (iSel(0) = "EVEN" OrElse iSel(0) = "FACT") Then
                WriteTss(lMs(117))
            Else
                lblNam3.Text = iSel(0)
                txtNam2.Text = iSel(1)
                Call CheckTxtNamInhalt()
            End If
        End If
    End Sub

    Private Sub CmdCtIn2Lb_Click(sender As Object, e As EventArgs) Handles cmdCtIn2Lb.Click
        Dim u As String
        u = txtCodeTag.Text
        If u.Length <> 0 Then
            ' Blocked tags are refused first; then only "_"-prefixed tags or tags found in the
            ' sorted aSoCoTagOk are accepted.
            If Array.IndexOf(sNoAllTag, u) > -1 Then
                WriteTss(lMs(119))
            Else
                If u.StartsWith("_") OrElse -1 < aSoCoTagOk.BinarySearch(u) Then
                    If lstCodeTag.FindStringExact(u) = -1 Then
                        txtCodeTag.ForeColor = SystemColors.ControlText
                        lstCodeTag.Items.Add(u)
                        txtCodeTag.Text = ""
                    Else
                        ' A duplicate is marked red and left in the box, which keeps Close
                        ' disabled until it is cleared.
                        txtCodeTag.ForeColor = Color.Red
                    End If
                    ' The tag collection and count are rebuilt from the list after every change.
                    Call Fill_aSoCoTag()
                Else
                    WriteTss(lMs(119))
                End If
            End If
        End If
    End Sub

    Private Sub CmdCtDelAll_Click(sender As Object, e As EventArgs) Handles cmdCtDelAll.Click
        lstCodeTag.Items.Clear()
        aSoCoTag.Clear()
        bSoCoTag = 0
    End Sub

    Private Sub CmdCtDel1_Click(sender As Object, e As EventArgs) Handles cmdCtDel1.Click
        If lstCodeTag.SelectedItems.Count > 0 Then
            lstCodeTag.Items.RemoveAt(lstCodeTag.SelectedIndices(0))
            Call Fill_aSoCoTag()
        End If
    End Sub

    Private Sub TxtCodeTag_TextChanged(sender As Object, e As EventArgs) Handles txtCodeTag.TextChanged
        ' Any text in the tag box disables Close, so an unadded tag is not lost.
        cmdSchliessen.Enabled = (txtCodeTag.Text = "")
        WriteTss(IIf(txtCodeTag.Text = "", "", lMs(118)))
    End Sub

    Private Sub Fill_aSoCoTag()
        bSoCoTag = lstCodeTag.Items.Count
        aSoCoTag.Clear()
        If bSoCoTag > 0 Then
            For i = 0 To bSoCoTag - 1
                aSoCoTag.Add(lstCodeTag.Items(i))
            Next
        End If
    End Sub

    ''' <summary>
    ''' The first character of the text picks the style: "!" is red and "?" highlighted in the first
    ''' label, while "|" is red and "$" highlighted in the second label, which replaces the first.
    ''' Any other text goes to the first label as is. An empty text clears both labels.
    ''' </summary>
    Private Sub WriteTss(ByVal sTxt As String)
        tssLabel.Visible = True
        tssLabelB.Visible = False
        tssLabel.Text = ""
        tssLabel.ForeColor = SystemColors.ControlText
        tssLabelB.Text = ""
        tssLabelB.ForeColor = SystemColors.ControlText
        If sTxt.Length > 0 Then
            If sTxt.StartsWith("!") Then
                tssLabel.ForeColor = Color.Red
                tssLabel.Text = " " & sTxt.Remove(0, 1)
            ElseIf sTxt.StartsWith("?") Then
                tssLabel.ForeColor = SystemColors.Highlight
                tssLabel.Text = " " & sTxt.Remove(0, 1)
            ElseIf sTxt.StartsWith("|") Then
                tssLabel.Visible = False
                tssLabelB.Visible = True
                tssLabelB.ForeColor = Color.Red
                tssLabelB.Text = " " & sTxt.Remove(0, 1)
            ElseIf sTxt.StartsWith("$") Then
                tssLabel.Visible = False
                tssLabelB.Visible = True
                tssLabelB.ForeColor = SystemColors.Highlight
                tssLabelB.Text = " " & sTxt.Remove(0, 1)
            Else
                tssLabel.Text = " " & sTxt
            End If
        End If
    End Sub
    Private Sub TxtNamDatei_SizeChanged(sender As Object, e As EventArgs) Handles txtNamDatei.SizeChanged
        If sOndFile.Length = 0 Then
            txtNamDatei.Text = ""
        Else
            ' The shortened path is rebuilt for the new width of the box.
            txtNamDatei.Text = Base.BuildShortPath(sOndFile, txtNamDatei.Width, txtNamDatei.Font)
        End If
    End Sub
End Class

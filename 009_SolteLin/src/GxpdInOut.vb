Imports System.IO
Public Class GxpdInOut
    Dim arrFrm() As String
    Dim oFiR As StreamReader                                         ' .Net-StreamReader wird instanziiert

    Public Sub InitFormGxpd()                                        '*** } Initialisiert GedDef wenn Datei gxpd nicht vorhanden oder neu anlegen
        ' An empty path means no profile file is bound to the form.
        GedDef.sGxpdFile = ""
        GedDef.txtGxpdDatei.Text = ""                                ' bereitet die Form vor
        GedDef.tabContGed.SelectTab(0)

        GedDef.txtBueOrt1.Text = GedDef.lFd(4)                       ' bereitet die Form vor
        GedDef.txtBueOrt2.Text = GedDef.lFd(4)                       ' bereitet die Form vor
        GedDef.txtBueOrt3.Text = GedDef.lFd(6)                       ' bereitet die Form vor
        GedDef.txtBueOrt4.Text = GedDef.lFd(6)                       ' bereitet die Form vor
        GedDef.txtBueOrt5.Text = GedDef.lFd(6)                       ' bereitet die Form vor
        GedDef.txtLebOrt1.Text = GedDef.lFd(5)                       ' bereitet die Form vor
        GedDef.txtLebOrt2.Text = GedDef.lFd(5)                       ' bereitet die Form vor
        GedDef.txtLebOrt3.Text = GedDef.lFd(7)                       ' bereitet die Form vor
        GedDef.txtLebOrt4.Text = GedDef.lFd(7)                       ' bereitet die Form vor
        GedDef.txtLebOrt5.Text = GedDef.lFd(7)                       ' bereitet die Form vor
        GedDef.txtHeirNam1.Text = GedDef.lFd(9)                      ' bereitet die Form vor
        GedDef.txtHeirNam2.Text = "_MARN"                            ' bereitet die Form vor
        GedDef.txtHeirNam3.Text = GedDef.lFd(10)                     ' bereitet die Form vor
        GedDef.txtHeirNam4.Text = GedDef.lFd(11)                     ' bereitet die Form vor
        GedDef.txtOccu1.Text = GedDef.lFd(3)                         ' bereitet die Form vor
        GedDef.txtOccu3.Text = GedDef.lFd(3)                         ' bereitet die Form vor
        GedDef.txtRel2.Text = GedDef.lFd(8)                          ' bereitet die Form vor
        GedDef.txtDsSp1.Text = GedDef.lFd(13)                        ' bereitet die Form vor
        GedDef.txtDsSp2.Text = GedDef.lFd(14)                        ' bereitet die Form vor
        GedDef.txtDsSp3.Text = GedDef.lFd(14)                        ' bereitet die Form vor
        GedDef.txtDsSp4.Text = GedDef.lFd(14)                        ' bereitet die Form vor
        GedDef.txtDsSp5.Text = GedDef.lFd(14)                        ' bereitet die Form vor
        GedDef.txtDsSp51.Text = GedDef.lFd(15)                       ' bereitet die Form vor
        ' The padded "0" clears all seven checkboxes.
        TransData("grpSpezDef", "0")                                 ' setzt alle Checkboxen auf False
        TransData("rdbChr", "1")                                     ' setzt chk_ChrBapm auf True
        ' An empty value clears all four parent/child fields.
        TransData("txtElKiBez", "")
        GedDef.WriteTss(GedDef.lMs(8))
    End Sub
    '***************************************************

    Public Sub TransData(t As String, u As String)
        ' verteilt die Daten der Mettadatei auf die Form
        If t.StartsWith("GedRed.") Then t = t.Replace("GedRed.", "") ' Suffix "GedRed." enfernen
        Select Case t
            Case "GxpdFile"
                GedDef.sGxpdFile = u
                GedDef.txtGxpdDatei.Text = GedDef.Base.BuildShortPath(GedDef.sGxpdFile, GedDef.txtGxpdDatei.Width, GedDef.txtGxpdDatei.Font)
            Case "grpSpezDef"
                ' Padding lets shorter flag strings from older files load without an index error;
                ' missing flags count as "0". For example, "101" becomes "1010000".
                u = u.PadRight(7, "0")
                GedDef.chkSpecRela.Checked = (u.Chars(0) = "1")
                GedDef.chkSpecBueOrt.Checked = (u.Chars(1) = "1")
                GedDef.chkSpecLivLoc.Checked = (u.Chars(2) = "1")
                GedDef.chkSpecMarNam.Checked = (u.Chars(3) = "1")
                GedDef.chkSpecOccu.Checked = (u.Chars(4) = "1")
                GedDef.chkSpecDsI.Checked = (u.Chars(5) = "1")
                GedDef.chkSpecKiEl.Checked = (u.Chars(6) = "1")

            Case "grpBueOrtMeth"
                u = u.PadRight(5, "0")
                GedDef.rdbBueOrt1.Checked = (u.Chars(0) = "1")
                GedDef.rdbBueOrt2.Checked = (u.Chars(1) = "1")
                GedDef.rdbBueOrt3.Checked = (u.Chars(2) = "1")
                GedDef.rdbBueOrt4.Checked = (u.Chars(3) = "1")
                GedDef.rdbBueOrt5.Checked = (u.Chars(4) = "1")
            Case "txtBueOrt"
                ' The appended separators guarantee at least five fields, e.g. "A;B" splits into
                ' six and arrFrm(4) exists. Surplus empty fields are ignored.
                arrFrm = (u & ";;;;").Split(CChar(";"))         ' Anz Eintraege je Muster
                GedDef.txtBueOrt1.Text = arrFrm(0)
                GedDef.txtBueOrt2.Text = arrFrm(1)
                GedDef.txtBueOrt3.Text = arrFrm(2)
                GedDef.txtBueOrt4.Text = arrFrm(3)
                GedDef.txtBueOrt5.Text = arrFrm(4)
            Case "grpLebOrtMeth"
                u = u.PadRight(6, "0")
                GedDef.rdbLebOrt1.Checked = (u.Chars(0) = "1")
                GedDef.rdbLebOrt2.Checked = (u.Chars(1) = "1")
                GedDef.rdbLebOrt3.Checked = (u.Chars(2) = "1")
                GedDef.rdbLebOrt4.Checked = (u.Chars(3) = "1")
                GedDef.rdbLebOrt5.Checked = (u.Chars(4) = "1")
                GedDef.rdbLebOrt6.Checked = (u.Chars(5) = "1")
            Case "txtLebOrt"
                arrFrm = (u & ";;;;").Split(CChar(";"))
                GedDef.txtLebOrt1.Text = arrFrm(0)
                GedDef.txtLebOrt2.Text = arrFrm(1)
                GedDef.txtLebOrt3.Text = arrFrm(2)
                GedDef.txtLebOrt4.Text = arrFrm(3)
                GedDef.txtLebOrt5.Text = arrFrm(4)

            Case "grpMarNamMeth"
                u = u.PadRight(5, "0")
                GedDef.rdbHeirNam1.Checked = (u.Chars(0) = "1")
                GedDef.rdbHeirNam2.Checked = (u.Chars(1) = "1")
                GedDef.rdbHeirNam3.Checked = (u.Chars(2) = "1")
                GedDef.rdbHeirNam4.Checked = (u.Chars(3) = "1")
                GedDef.chkHeirNamMis.Checked = (u.Chars(4) = "1")
            Case "txtMarNam"
                arrFrm = (u & ";;;").Split(CChar(";"))
                GedDef.txtHeirNam1.Text = arrFrm(0)
                GedDef.txtHeirNam2.Text = arrFrm(1)
                GedDef.txtHeirNam3.Text = arrFrm(2)
                GedDef.txtHeirNam4.Text = arrFrm(3)

            Case "grpOccuMeth1"
                u = u.PadRight(3, "0")
                GedDef.rdbOccu1.Checked = (u.Chars(0) = "1")
                GedDef.rdbOccu2.Checked = (u.Chars(1) = "1")
                GedDef.rdbOccu3.Checked = (u.Chars(2) = "1")
            Case "txtOccu1"
                arrFrm = (u & ";").Split(CChar(";"))
                GedDef.txtOccu1.Text = arrFrm(0)
                ' An empty second field falls back to the first, so both occupation fields are
                ' filled from one value.
                GedDef.txtOccu3.Text = CStr(IIf(arrFrm(1) = "", arrFrm(0), arrFrm(1)))

            ' Older key: its flags map in a different order than grpOccuMeth1, and its two texts
            ' are swapped. TransMaskGxpdData only writes grpOccuMeth1 and txtOccu1.
            Case "grpOccuMeth"
                u = u.PadRight(3, "0")
                GedDef.rdbOccu2.Checked = (u.Chars(0) = "1")
                GedDef.rdbOccu3.Checked = (u.Chars(1) = "1")
                GedDef.rdbOccu1.Checked = (u.Chars(2) = "1")
            Case "txtOccu"
                arrFrm = (u & ";").Split(CChar(";"))
                GedDef.txtOccu3.Text = arrFrm(0)
                GedDef.txtOccu1.Text = CStr(IIf(arrFrm(1) = "", arrFrm(0), arrFrm(1)))

            Case "rdbChr"
                ' An empty value becomes "0", which selects rdbBapm. Any value other than 0, 1 or
                ' 2 leaves the radio buttons unchanged.
                u = u.PadRight(1, "0")
                Select Case u
                    Case "0"
                        GedDef.rdbBapm.Checked = True
                    Case "1"
                        GedDef.rdbChr.Checked = True
                    Case "2"
                        GedDef.rdbChrBapm.Checked = True
                End Select
            Case "grpRelaMeth"
                u = u.PadRight(4, "0")
                GedDef.chkRel5.Checked = (u.Chars(3) = "1")
                GedDef.rdbRel1.Checked = (u.Chars(0) = "1")
                GedDef.rdbRel2.Checked = (u.Chars(1) = "1")
                GedDef.rdbRel3.Checked = (u.Chars(2) = "1")
            Case "txtRela"
                GedDef.txtRel2.Text = u
            Case "txtElKiBez"
                ' This field uses ChrW(164) rather than ";" as separator, and it must match
                ' Arr(12) in TransMaskGxpdData. Three appended separators guarantee four fields.
                arrFrm = (u & ChrW(164) & ChrW(164) & ChrW(164)).Split(ChrW(164))
                GedDef.txtKiElA.Text = arrFrm(0)
                GedDef.txtKiElB.Text = arrFrm(1)
                GedDef.txtKiElU.Text = arrFrm(2)
                GedDef.txtKiElF.Text = arrFrm(3)
            Case "grpDsSpMeth"
                u = u.PadRight(5, "0")
                GedDef.rdbDsSp1.Checked = (u.Chars(0) = "1")
                GedDef.rdbDsSp2.Checked = (u.Chars(1) = "1")
                GedDef.rdbDsSp3.Checked = (u.Chars(2) = "1")
                GedDef.rdbDsSp4.Checked = (u.Chars(3) = "1")
                GedDef.rdbDsSp5.Checked = (u.Chars(4) = "1")
            Case "txtDsSp"
                arrFrm = (u & ";;;;;").Split(CChar(";"))
                GedDef.txtDsSp1.Text = arrFrm(0)
                GedDef.txtDsSp2.Text = arrFrm(1)
                GedDef.txtDsSp3.Text = arrFrm(2)
                GedDef.txtDsSp4.Text = arrFrm(3)
                GedDef.txtDsSp5.Text = arrFrm(4)
                GedDef.txtDsSp51.Text = arrFrm(5)
        End Select
    End Sub
    '**************************************************************

    Sub ReadGxpdData(Optional ByVal boNeu As Boolean = False)
        ' Liest Metadatei
        Dim sLin As String, sKey As String, sTxt As String
        Dim sGrpBueOrtMeth As String = "00000", ua() As String
        ' Checked before the file is opened, so the age of the file as found decides whether it is
        ' saved again.
        Dim boSave As Boolean = GedDef.Base.IsLastSaveOlderThan(360, GedDef.sGxpdFile)
        Dim boOwnLocalStruct As Boolean

        ' If the file is recognised as UTF-8 it is read as UTF-8. Otherwise it is read with the
        ' system's default ANSI code page.
        If GedDef.Base.CheckAndConvert2Utf8N(GedDef.sGxpdFile, True) Then  ' wenn mittels BOM bereits als UTF8 codiert erkannt
            oFiR = New StreamReader(GedDef.sGxpdFile, System.Text.Encoding.UTF8)  ' .Net-StreamReader wird instanziiert und mit UTF8
        Else
            oFiR = New StreamReader(GedDef.sGxpdFile, System.Text.Encoding.Default) ' oder mit Default-Zeichencodierung geöffnet
        End If
        Try

        GedDef.WriteTss("")                                           ' Löscht Tss

        'Die ersten beiden Kommentarzeilen auslesen um dann einen Konvertierungsbedarf festzustellen.
        sLin = oFiR.ReadLine                                          ' erste Kommentarzeile lesen
        ' An empty file leaves the form untouched and is not saved.
        If sLin Is Nothing Then
            MessageBox.Show(GedDef.Base.InsDat(GedDef.lMb(20), "gxpd"), GedDef.Base.InsDat(GedDef.lMb(17), "gxpd"), MessageBoxButtons.OK, MessageBoxIcon.Error) '### C "Das Template '{1}' ist leer. {0} kann nicht ausgefüllt werden..."
            oFiR.Close()
            Return
        End If

        ' The version is taken from the first five characters after the last space of the first
        ' line, e.g. "// ..., Version 4.1.1" gives "4.1.1". Fewer than five characters there
        ' are padded with spaces.
        sTxt = sLin.Substring(1 + sLin.LastIndexOf(" ")).PadRight(5, " "c).Substring(0, 5)                       ' aus Kommentar Versionsangabe Piktogramme herausziehen
        ' Versions are compared as strings, so this check only holds while each part of a version
        ' stays a single digit.
        If "3.0.0" > sTxt Then                                        ' Prüfung ob Version der gxpd.xml passt
            sLin = GedDef.Base.InsDat(GedDef.lMb(3), GedDef.sGxpdFile) ' veraltete Metadaten
            MessageBox.Show(sLin, GedDef.Base.InsDat(GedDef.lMb(21), "gxpd"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            oFiR.Close()
            Return                                                   ' Methode gesamt sofort verlassen
        Else
            ' Padding to six with a space makes exactly "3.3.1" not older than "3.3.1 ". Only
            ' files before 3.3.1 get the conversion below and a forced save.
            boOwnLocalStruct = ("3.3.1 " > sLin.Substring(1 + sLin.LastIndexOf(" ")).PadRight(6, " "c))  ' vor Version 3.3.1 gab es noch keine eigene Struktur für die lokale Ebene
        End If

        ' The first line is already in sLin when the loop starts. It is skipped only because it
        ' begins with "//".
        Do While Not sLin Is Nothing
            If sLin.Length > 0 AndAlso Not sLin.StartsWith("//") Then
                sKey = ""                                             ' frisches sKey für jede Iteration leeren.
                sTxt = ""                                             ' frisches sTxt für jede Iteration leeren.
                GedDef.Base.SplitNameText(sKey, sTxt, sLin, CChar("="))     ' Findet raus welche Variable beschrieben werden soll (sKey). Also a='blabla', sTxt ist dann blabla
                ' The conversion relies on grpBueOrtMeth coming before txtBueOrt in the file.
                ' Otherwise "00000" is used and every field from the third on becomes "Heimatort".
                ' A field beyond the end of the flag string counts as flag "0".
                If boOwnLocalStruct Then
                    Select Case sKey
                        Case "grpBueOrtMeth"                          ' Relevante Methode für Hinweis in Form txtBueOrt zur Behandlung des Kirchenortes merken
                            sGrpBueOrtMeth = sTxt
                        Case "txtBueOrt"
                            ua = sTxt.Split(";"c)
                            For j = 2 To ua.Length - 1
                                If j >= sGrpBueOrtMeth.Length OrElse sGrpBueOrtMeth.Chars(j) = "0" Then ua(j) = "Heimatort"
                            Next
                            sTxt = Join(ua, ";")
                    End Select
                End If
                TransData(sKey, sTxt)
            End If
            sLin = oFiR.ReadLine
        Loop
        Finally
            oFiR.Close()                                              ' Schliesst Datei
        End Try

        'Speichern der neuen (aktuellen) Konterfeis um eine gegebenenfalls vorhandene Alte zu sichern.
        If boSave OrElse boNeu OrElse boOwnLocalStruct Then WriteGxpdData()

        GedDef.WriteTss(GedDef.Base.InsDat(GedDef.lMs(2), "gxpd"))
        GedDef.SetFrmStatus(0)
    End Sub
    '********************************************************************************

    Sub WriteGxpdData()
        ' Speichert GxpdFile mit Änderungen in Umgebungsvariablen
        Dim swW As StreamWriter = Nothing
        Call TransMaskGxpdData(GedDef.MskNew)
        ' The backup is made before the file is overwritten and outside the Try, so a failure here
        ' is not handled below.
        GedDef.Base.Copy2Bak(GedDef.sGxpdFile)                        ' kopiert vorhande Datei] in TssBack
        Try
            swW = New StreamWriter(GedDef.sGxpdFile, False, System.Text.Encoding.UTF8)      ' .Net-StreamWriter wird instanziiert
            ' ReadGxpdData reads the version from the last word of this first line and rejects
            ' anything below 3.0.0. Keep "Version x.y.z" as the final five characters.
            swW.WriteLine("// " & GedDef.lMs(3) & ", Version 4.1.1")
            ' Takes the form title from two characters after "-  ". If that text is missing,
            ' IndexOf gives -1 and the title is used from index 1.
            swW.WriteLine("// " & GedDef.lMb(90) & GedDef.Text.Substring(2 + GedDef.Text.IndexOf("-  ")))
            swW.WriteLine("// " & GedDef.Base.InsDat(GedDef.lMb(16), GedDef.PgmName)) '### C Metadatei '{1}' wurde am {0} erzeugt
            ' The Byte counter limits MskNew to 256 entries. An empty array makes CByte(-1)
            ' overflow, which the Catch reports.
            For j As Byte = 0 To CByte(GedDef.MskNew.Length - 1)
                swW.WriteLine(CStr(GedDef.MskNew.GetValue(j)))
            Next
            swW.Close()                                     ' Datei Schließen
            GedDef.WriteTss(GedDef.lMb(29))                           ' gxpd-Datei wurde geschrieben in TsStat und StatusBox
        Catch ex As Exception
            If swW IsNot Nothing Then
                Try
                    swW.Close()
                Catch
                End Try
            End If
            GedDef.WriteTss(GedDef.lMs(4))                            ' Fehler bei Zugriff auf GxpdFile in StatusBox und TssStat
            MessageBox.Show(GedDef.Base.InsDat(GedDef.lMb(6), "WriteGxpdData", "StreamWriter") & ex.Message, GedDef.lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error) '### C Fehler beim Zugriff auf Datei '{1}' in Methode {0}. Datei wird nicht gespeichert...
        End Try
    End Sub
    '**************************************

    Function Check4SaveGxpd() As Boolean
        ' Returns True only when CheckElKiBez reports a conflict, and then nothing is saved.
        ' Otherwise it always returns False.
        Dim i As Boolean, sByt As Byte
        Dim boL As Boolean = False
        Dim vbResult As DialogResult

        i = GedDef.CheckElKiBez()
        If i Then                                                     ' Wenn Metadaten in einen nicht auflösbaren Widerspruch geraten sind.
            GedDef.WriteTss(GedDef.lMb(26))                           ' gxpd-Datei konnte nicht gespeichert werden
            MessageBox.Show(GedDef.lMs(19), GedDef.lMs(18), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return i
        End If
        Call TransMaskGxpdData(GedDef.MskNew)                         ' Form wird auf MskNew  übertragen
        If GedDef.MskOld.Length = GedDef.MskNew.Length Then           ' Wenn Anzahl der Muster sich nicht geändert haben
            ' Same Byte limit as in WriteGxpdData, but with no Try here. MskOld must be non-empty
            ' and hold at most 256 entries.
            For sByt = 0 To CByte(GedDef.MskOld.Length - 1)           ' jedes Mustervergleichen und bei Änderung
                If GedDef.MskOld(sByt) <> GedDef.MskNew(sByt) Then    ' nur die Anzahl der verwendeten Formularfelder speichern.
                    boL = True
                    Exit For
                End If
            Next
        Else
            boL = True                                                ' Abspeichern wenn Anzahl der Muster sich geändert hat.
        End If

        If boL = True Then                                            ' Wenn neuerDatensatz erkannt
            vbResult = MessageBox.Show(GedDef.Base.InsDat(GedDef.lMb(11), "gxpd"), GedDef.lMb(10) & " gxpd-" & GedDef.lMb(9), MessageBoxButtons.YesNo, MessageBoxIcon.Question) '### C "Änderungen wurde noch nicht in der gxpd-Datei übernommen."

            If vbResult = DialogResult.Yes Then                       ' Yes ist die Standardsituation,
                GedDef.GxpdSpeicher()
            Else
                ' Declining makes the current mask the baseline, so the same changes are not asked
                ' about again. They stay in the form unsaved.
                GedDef.MskOld = CType(GedDef.MskNew.Clone, String()) '  oder er befindet sich die Maske im Unsicherzustand
            End If

        End If
        Return i
    End Function

    ''' <summary>
    ''' Arr needs at least 15 elements. Loading matches keys by name, so this order only matters for
    ''' the element-wise comparison in Check4SaveGxpd.
    ''' </summary>
    Sub TransMaskGxpdData(ByRef Arr() As String)
        '*** Überträgt Form in Felder
        Dim sG As String

        sG = CStr(IIf(GedDef.chkSpecRela.Checked, "1", "0")) & IIf(GedDef.chkSpecBueOrt.Checked, "1", "0") & IIf(GedDef.chkSpecLivLoc.Checked, "1", "0") &
             IIf(GedDef.chkSpecMarNam.Checked, "1", "0") & IIf(GedDef.chkSpecOccu.Checked, "1", "0") & IIf(GedDef.chkSpecDsI.Checked, "1", "0") & IIf(GedDef.chkSpecKiEl.Checked, "1", "0")

        Arr(0) = "grpSpezDef=" & sG
        sG = IIf(GedDef.rdbBueOrt1.Checked, "1", "0") & IIf(GedDef.rdbBueOrt2.Checked, "1", "0") & IIf(GedDef.rdbBueOrt3.Checked, "1", "0") &
             IIf(GedDef.rdbBueOrt4.Checked, "1", "0") & IIf(GedDef.rdbBueOrt5.Checked, "1", "0")

        Arr(1) = "grpBueOrtMeth=" & sG
        Arr(2) = "txtBueOrt=" & GedDef.txtBueOrt1.Text & ";" & GedDef.txtBueOrt2.Text & ";" & GedDef.txtBueOrt3.Text & ";" & GedDef.txtBueOrt4.Text & ";" & GedDef.txtBueOrt5.Text
        'Annahme: wenn der Text "RESI" ist, hat man aus den 5 Erben einen Wohnort gemacht.
        If GedDef.rdbLebOrt2.Checked AndAlso GedDef.txtLebOrt2.Text = "RESI" Then GedDef.rdbLebOrt6.Checked = True : GedDef.txtLebOrt2.Text = ""

        sG = IIf(GedDef.rdbLebOrt1.Checked, "1", "0") & IIf(GedDef.rdbLebOrt2.Checked, "1", "0") & IIf(GedDef.rdbLebOrt3.Checked, "1", "0") &
             IIf(GedDef.rdbLebOrt4.Checked, "1", "0") & IIf(GedDef.rdbLebOrt5.Checked, "1", "0") & IIf(GedDef.rdbLebOrt6.Checked, "1", "0")

        Arr(3) = "grpLebOrtMeth=" & sG
        Arr(4) = "txtLebOrt=" & GedDef.txtLebOrt1.Text & ";" & GedDef.txtLebOrt2.Text & ";" & GedDef.txtLebOrt3.Text & ";" & GedDef.txtLebOrt4.Text & ";" & GedDef.txtLebOrt5.Text
        '*
        sG = IIf(GedDef.rdbHeirNam1.Checked, "1", "0") & IIf(GedDef.rdbHeirNam2.Checked, "1", "0") & IIf(GedDef.rdbHeirNam3.Checked, "1", "0") &
             IIf(GedDef.rdbHeirNam4.Checked, "1", "0") & IIf(GedDef.chkHeirNamMis.Checked, "1", "0")

        Arr(5) = "grpMarNamMeth=" & sG
        Arr(6) = "txtMarNam=" & GedDef.txtHeirNam1.Text & ";" & GedDef.txtHeirNam2.Text & ";" &
                 GedDef.txtHeirNam3.Text & ";" & GedDef.txtHeirNam4.Text
        '*
        sG = IIf(GedDef.rdbOccu1.Checked, "1", "0") & IIf(GedDef.rdbOccu2.Checked, "1", "0") & IIf(GedDef.rdbOccu3.Checked, "1", "0")

        Arr(7) = "grpOccuMeth1=" & sG
        Arr(8) = "txtOccu1=" & GedDef.txtOccu1.Text & ";" & GedDef.txtOccu3.Text
        ' Same 0/1/2 encoding that TransData decodes for rdbChr.
        Arr(9) = "rdbChr=" & IIf(GedDef.rdbChr.Checked, "1", IIf(GedDef.rdbChrBapm.Checked, "2", "0"))
        sG = IIf(GedDef.rdbRel1.Checked, "1", "0") & IIf(GedDef.rdbRel2.Checked, "1", "0") & IIf(GedDef.rdbRel3.Checked, "1", "0") &
             IIf(GedDef.chkRel5.Checked, "1", "0")

        Arr(10) = "grpRelaMeth=" & sG
        Arr(11) = "txtRela=" & GedDef.txtRel2.Text
        '*
        sG = IIf(GedDef.rdbDsSp1.Checked, "1", "0") & IIf(GedDef.rdbDsSp2.Checked, "1", "0") & IIf(GedDef.rdbDsSp3.Checked, "1", "0") &
             IIf(GedDef.rdbDsSp4.Checked, "1", "0") & IIf(GedDef.rdbDsSp5.Checked, "1", "0")

        Arr(12) = "txtElKiBez=" & GedDef.txtKiElA.Text & ChrW(164) & GedDef.txtKiElB.Text & ChrW(164) & GedDef.txtKiElU.Text & ChrW(164) & GedDef.txtKiElF.Text
        ' sG still holds the separator flags built before the txtElKiBez line.
        Arr(13) = "grpDsSpMeth=" & sG
        Arr(14) = "txtDsSp=" & GedDef.txtDsSp1.Text & ";" & GedDef.txtDsSp2.Text & ";" & GedDef.txtDsSp3.Text & ";" & GedDef.txtDsSp4.Text & ";" & GedDef.txtDsSp5.Text & ";" & GedDef.txtDsSp51.Text
    End Sub

End Class   ' Class GxpdInOut

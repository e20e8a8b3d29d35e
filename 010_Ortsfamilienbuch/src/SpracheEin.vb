' Loads the program's language files and fills shared text arrays and form texts from them.
' GetLngData first checks that the needed files exist, ending the program if one is missing, and
' sets the language button's flag and caption from the output file. It then reads the output file
' first and the filter file second, and only the filter file when iTyp is 0. Bracketed section
' headers select the target, and each data line is passed to a builder. LngArrPrep handles the
' [Arrays] section by filling each array's original copy, and fills the working copy only during
' the filter run. Afterwards sParT is cloned to sParTO and three title entries get lOu(95)
' appended or prepended.
Option Strict Off
Option Explicit On

Imports System.Text
Imports System.IO

Partial Public Class SpracheEin
    Dim arrFrm() As String
    ''' <summary>
    ''' With iTyp = 0 the loop from iTyp To 1 checks indexes 0 and 1, and the later Step -1 loop
    ''' reads index 1 before index 0; with iTyp = 1 only the output file (index 1) is checked and
    ''' read.
    ''' </summary>
    Sub GetLngData(ByVal iTyp As Integer)
        ' iTyp: 0 ... Filter    1 ... Ausgabe

        Dim sr As StreamReader
        Dim line As String
        Dim sLngFil(1) As String
        Dim s As String, e As String
        Dim iCar, iAct, iPos As Integer
        ' Current section code: 0 ignores data lines, 1 to 7 route them to the matching builder
        ' below.
        Dim iTestTsky As Short = 0

        ' Default footer name; it stays only if the output file's "//Language:" line contains
        ' "deutsch".
        sAppFooNam = "Ortsfamilienbuch"

        For k As Integer = iTyp To 1
            e = sLngDir & sOfbLng(k)
            If File.Exists(e) Then
                sLngFil(k) = e
                If k = 1 Then
                    ' Flagge in das Message Window verändern
                    Dim sLngImg As String = sLngDir.Replace("lng", "img")
                    ' The flag is chosen by the output file's name, and any name not listed falls
                    ' back to the German flag.
                    Select Case sOfbLng(1)
                        Case "ofbout-en.lng"
                            e = sLngImg & "fl_usa_82_18.jpg"
                        Case "ofbout-fr.lng"
                            e = sLngImg & "fl_fra_82_18.jpg"
                        Case "ofbout-ptbr.lng"
                            e = sLngImg & "fl_por_82_18.jpg"
                        Case "ofbout-hu.lng"
                            e = sLngImg & "fl_hun_82_18.jpg"
                        Case Else
                            e = sLngImg & "fl_ger_82_18.jpg"
                    End Select
                    OFB.cmdLang.Image = Image.FromStream(File.OpenRead(e))
                End If
            Else
                ' A missing file shows a German and English message, and End then stops the whole
                ' program at once, so no file is partly loaded.
                e = "Keine Sprachdatei im Verzeichnis " & Chr(34) & sLngDir & Chr(34) & " gefunden !    " & vbNewLine
                e = e & "Datei " & Chr(34) & sOfbLng(k) & Chr(34) & " in das Verzeichnis kopieren, danach Programm neu starten.    "
                s = vbNewLine & vbNewLine & "Language file not found in folder " & Chr(34) & sAppDir & "\lng" & Chr(34) & " !" & vbNewLine
                s = s & "Copy file " & Chr(34) & sOfbLng(k) & Chr(34) & " into folder and restart program."
                MessageBox.Show(e & s, "Sprachdatei Fehler / Language File Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End If
        Next k

        ' True only for an English output file; it decides whether lOu(95) goes after or before
        ' the title texts at the end.
        boLstAftTit = sLngFil(1).EndsWith("-en.lng")

        ' Daten aus der Sprachdatei holen
        For k As Integer = 1 To iTyp Step -1
            ' Only the first "//Language:" line of each file is checked; lines before it leave the
            ' flag set.
            Dim lngFirst = True
            If k = 1 Then
                OFB.cmdLang.Text = System.IO.Path.GetFileName(sLngFil(1))
            End If

            sr = New StreamReader(sLngFil(k), Encoding.UTF8)
            ' Finally closes the reader even when a builder or CInt throws, and the exception then
            ' still leaves this method.
            Try
            line = sr.ReadLine()

            Do Until line Is Nothing
                If lngFirst Then
                    If line.StartsWith("//Language:") Then
                        If line.IndexOf("deutsch") = -1 Then
                            If k = 1 Then
                                sAppFooNam = "Our Family Book"
                            End If
                        End If
                        lngFirst = False
                    End If
                End If

                ' Comment lines (including "//Language:"), lines starting with a space and empty
                ' lines carry no data.
                If Not line.StartsWith("//") AndAlso Not line.StartsWith(" ") AndAlso line.Length <> 0 Then
                    If line.StartsWith("[") Then
                        ' Size comes from the first parentheses: for "[Output](120)" iCar = 8,
                        ' IndexOf(")") = 12, iAct = 12 - 8 - 1 = 3, giving "120"; without
                        ' parentheses or with "()" the size is "200".
                        iCar = line.IndexOf("(")
                        iAct = line.IndexOf(")") - iCar - 1
                        If iCar > 0 AndAlso iAct > 0 Then
                            s = line.Substring(iCar + 1, iAct)
                        Else
                            s = "200"
                        End If
                        If line.StartsWith("[Arrays]") Then
                            iTestTsky = 1
                        ElseIf line.StartsWith("[Output]") Then
                            iTestTsky = 2
                            ' Preserve keeps output entries already present, while the Messages,
                            ' FormData and BaseMessages arrays are cleared each time their header
                            ' appears.
                            ReDim Preserve lOu(CInt(s))
                        ElseIf line.StartsWith("[Messages]") Then
                            iTestTsky = 3
                            ReDim lMs(CInt(s))
                        ElseIf line.StartsWith("[FormData]") Then
                            iTestTsky = 4
                            ReDim lFd(CInt(s))
                        ElseIf line.StartsWith("[FormText]") Then
                            iTestTsky = 5
                        ElseIf line.StartsWith("[FormToolTip]") Then
                            iTestTsky = 6
                        ElseIf line.StartsWith("[BaseMessages]") Then
                            iTestTsky = 7
                            ReDim lMb(CInt(s))
                        Else
                            ' An unknown header sets 0, so its data lines are skipped until the
                            ' next known header.
                            iTestTsky = 0
                        End If
                    Else
                        If iTestTsky > 0 Then
                            ' "%//" starts an inline comment that is cut off before the escapes
                            ' are replaced: %b becomes a space, %s an HTML non-breaking space, %n
                            ' a line break and %r an HTML break tag.
                            iPos = line.IndexOf("%//")
                            If iPos > -1 Then
                                line = line.Substring(0, iPos).TrimEnd()
                            End If
                            line = line.Replace("%b", " ")
                            line = line.Replace("%s", "&nbsp;")
                            line = line.Replace("%n", vbNewLine)
                            line = line.Replace("%r", "<br>")
                            Select Case iTestTsky
                                Case 1
                                    ' True during a filter load, so LngArrPrep also fills the
                                    ' working arrays and not only their original copies.
                                    LngArrPrep(line, iTyp = 0)
                                Case 2
                                    LngTxtBuild(line, lOu)
                                Case 3
                                    LngTxtBuild(line, lMs)
                                Case 4
                                    LngTxtBuild(line, lFd)
                                Case 5
                                    LngFrmTextBuild(line)
                                Case 6
                                    LngToolTipBuild(line)
                                Case 7
                                    LngTxtBuild(line, lMb)
                            End Select
                        End If
                    End If
                End If
                line = sr.ReadLine()
            Loop
            Finally
                sr.Close()
            End Try

            ' After an output-only load the output texts are rebuilt, and the original values are
            ' copied to the arrays only when sOndFile is empty.
            If iTyp = 1 Then
                Ofd.Build_sOutTextO()
                If sOndFile.Length = 0 Then
                    NaFrm.TransAllOrig2Arr()
                End If
            End If
        Next k

        ' Datenarrays verdoppeln zwecks Erkennung von Namensumstellung oder Ortsumbenennung
        sParTO = DirectCast(sParT.Clone, String())

        ' Titelabschlüsse korrigieren
        If boLstAftTit Then
            ' sParTO holds the values as loaded, so with lOu(95) = "X" and sParTO(5) = "Y" English
            ' gives "YX" and other languages give "XY", and a repeated call starts again from the
            ' clean clone.
            sParT(5) = sParTO(5) & lOu(95)
            sParT(15) = sParTO(15) & lOu(95)
            sParT(21) = sParTO(21) & lOu(95)
        Else
            sParT(5) = lOu(95) & sParTO(5)
            sParT(15) = lOu(95) & sParTO(15)
            sParT(21) = lOu(95) & sParTO(21)
        End If
    End Sub

    ''' <summary>
    ''' Splits a line at "=" into an array name and its text, and String2Arr fills the named array.
    ''' For names with an "O" twin the twin is filled always, and the working array gets a clone
    ''' only when boIn is True.
    ''' </summary>
    Private Sub LngArrPrep(ByVal s As String, ByVal boIn As Boolean)

        Dim sName As String = "", sText As String = ""
        If s.Length > 0 Then
            SplitNameText(sName, sText, s, "="c)
            ' A line that yields an empty name is ignored without a warning.
            If sName <> "" Then
                Select Case sName
                    Case "sParT"
                        String2Arr(sText, sParT, True)
                    Case "sJaTaEven"
                        String2Arr(sText, sJaTaEven, True)
                    Case "sMonat"
                        String2Arr(sText, sMonat, True)
                    Case "sSignC"
                        String2Arr(sText, sSignC, True)
                    Case "sBaseNam"
                        String2Arr(sText, sBaseNamO, True)
                        If boIn Then
                            sBaseNam = DirectCast(sBaseNamO.Clone, String())
                        End If
                    Case "sBase2Nam"
                        String2Arr(sText, sBase2NamO, True)
                        If boIn Then
                            sBase2Nam = DirectCast(sBase2NamO.Clone, String())
                        End If
                    Case "sIattr"
                        String2Arr(sText, sIattrO, True)
                        If boIn Then
                            sIattr = DirectCast(sIattrO.Clone, String())
                        End If
                    Case "sIeven"
                        String2Arr(sText, sIevenO, True)
                        If boIn Then
                            sIeven = DirectCast(sIevenO.Clone, String())
                        End If
                    Case "sFeven"
                        String2Arr(sText, sFevenO, True)
                        If boIn Then
                            sFeven = DirectCast(sFevenO.Clone, String())
                        End If
                    Case "sLeven"
                        String2Arr(sText, sLevenO, True)
                        If boIn Then
                            sLeven = DirectCast(sLevenO.Clone, String())
                        End If
                    Case "sMon"
                        String2Arr(sText, sMonO, True)
                        If boIn Then
                            sMon = DirectCast(sMonO.Clone, String())
                        End If
                    Case "sDatV"
                        String2Arr(sText, sDatVO, True)
                        If boIn Then
                            sDatV = DirectCast(sDatVO.Clone, String())
                        End If
                    Case "sRelaNam"
                        String2Arr(sText, sRelaNamO, True)
                        If boIn Then
                            sRelaNam = DirectCast(sRelaNamO.Clone, String())
                        End If
                        ' The count is taken after the optional clone, so during an output-only
                        ' load it is the length of the existing sRelaNam.
                        bRelaNam = sRelaNam.Length
                    Case "sExidTypeNam"
                        String2Arr(sText, sExidTypeNamO, True)
                        If boIn Then
                            sExidTypeNam = DirectCast(sExidTypeNamO.Clone, String())
                        End If
                        bExidTypeNam = sExidTypeNam.Length
                    Case "sSourNam"
                        String2Arr(sText, sSourNamO, True)
                        If boIn Then
                            sSourNam = DirectCast(sSourNamO.Clone, String())
                        End If
                    Case "sLocNam" ' Platzhalter nur in der ENG-Version !!
                        String2Arr(sText, sLocNamO, True)
                        If boIn Then
                            sLocNam = DirectCast(sLocNamO.Clone, String())
                        End If
                    Case "sRepoNam"
                        String2Arr(sText, sRepoNamO, True)
                        If boIn Then
                            sRepoNam = DirectCast(sRepoNamO.Clone, String())
                        End If
                    Case "sObjeNam"
                        String2Arr(sText, sObjeNamO, True)
                        If boIn Then
                            sObjeNam = DirectCast(sObjeNamO.Clone, String())
                        End If

                    ' Both names fill sCodeTypeNam. sSoCoNam is then cloned from sSoCoNamO, which
                    ' this line does not fill.
                    Case "sCodeTypeNam", "sCodeNam"
                        String2Arr(sText, sCodeTypeNamO, True)
                        If boIn Then
                            sCodeTypeNam = DirectCast(sCodeTypeNamO.Clone, String())
                        End If
                        bCodeTypeNam = sCodeTypeNam.Length
                        If boIn Then
                            sSoCoNam = DirectCast(sSoCoNamO.Clone, String())
                        End If
                        bSoCoNam = sSoCoNam.Length
                        ' A single empty entry counts as no entries, so bSoCoNam becomes 0.
                        If bSoCoNam = 1 Then
                            If sSoCoNam(0) = "" Then
                                bSoCoNam = 0
                            End If
                        End If
                    Case "sParTS"
                        String2Arr(sText, sParTS, True)
                    Case "sParTSB"
                        String2Arr(sText, sParTSB, True)
                    Case "sWoTag"
                        String2Arr(sText, sWoTag, True)
                    Case Else
                        ' An unknown name only warns, and reading goes on with the next line.
                        MessageBox.Show("Array-Wert / Value " & Chr(34) & sName & Chr(34) & " nicht gefunden / Not found",
                                "Fehler In Sprachdatei / Error In Language File", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Select
            End If
        End If
    End Sub
End Class

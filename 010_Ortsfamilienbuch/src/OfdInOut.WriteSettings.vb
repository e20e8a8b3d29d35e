' Turns a semicolon list into integers, clears paragraph-break options that do not fit the current
' output type, writes mask data to a UTF-8 file, and builds a semicolon-delimited settings string
' from form controls. WriteOfdData fills OFB.MskNew first and then writes it out.
Imports System.IO
Imports GenTools.LastNames

Partial Public Class OfdInOut
    '********************************************************* bOut-Felder sortieren
    Private Sub GetBoutSort(ByRef bOut As Integer(), anz As Integer, sTxt As String)
        Dim s(anz - 1) As String, i As Integer

        ' Split replaces the array sized above. Fewer than anz parts makes s(i) throw, and a
        ' non-numeric part makes CInt throw. For example, "3;0;12" with anz 3 gives {3,0,12}.
        s = sTxt.Split(";"c)
        For i = 0 To anz - 1
            bOut(i) = CInt(s(i))
        Next
    End Sub
    Private Sub SetNewLine()
        Dim DOpt = OFB.DfOpt

        'Absatzbehandlung, überzählige Angaben löschen:
        If OFB.bTyp > 2 Then DOpt.chkNewLineP.Checked = False
        ' The checks add up. bTyp 4 clears only P, bTyp 3 also clears O and B, and bTyp 9 passes
        ' all three checks and so clears every listed box.
        If OFB.bTyp = 3 OrElse OFB.bTyp = 9 Then DOpt.chkNewLineO.Checked = False : DOpt.chkNewLineB.Checked = False
        If OFB.bTyp = 9 Then
            DOpt.chkNewLineK.Checked = False : DOpt.chkNewLineCDB.Checked = False
            DOpt.chkNewLineDf.Checked = False : DOpt.chkNewLineE.Checked = False
            DOpt.chkNewLineN.Checked = False
            DOpt.chkNewLineMuD.Checked = False : DOpt.chkNewLineMuE.Checked = False
        End If
    End Sub
    '********************************************************* Datenausgabe



    '**************************************** Datei in UTF-8 schreiben, sFinam=Zieldatei

    Public Sub WriteOfdData(sFiNa As String)
        Dim i As Integer, st As StreamWriter

        ' This must come before the writing, because the loop below reads the MskNew entries it
        ' produces.
        TransMaskOfbData(OFB.MskNew)
        st = New StreamWriter(sFiNa, False, System.Text.Encoding.UTF8)
        'Kopfdaten eintragen (werden später nicht eingelesen!):
        st.WriteLine("// " & OFB.lMs(79) & " OFB, Version " & OFB.PgmVers)
        st.WriteLine("// " & OFB.lMb(61) & OFB.sAusAutor)
        st.WriteLine("// " & OFB.Base.InsDat(OFB.lMb(16), OFB.PgmName, "", "", ""))
        ' The bound includes MskMax, so MskNew needs MskMax+1 entries. Empty entries are skipped,
        ' so no blank lines are written.
        For i = 0 To OFB.MskMax
            If Not OFB.MskNew(i) = "" Then
                st.WriteLine(OFB.MskNew(i))
            End If
        Next
        st.Close()
        OFB.WriteTss(OFB.lMb(29))
    End Sub
    '########################################################## Initiliaisierung, Ende
    Public Function PrepSettings() As String
        'Einstellungen zum Speichern vorbereiten

        Dim sCnf As String = "V" & OFB.PgmVers & ";"

        ' This builds an eleven-character flag block, and its eighth character is always "0".
        ' After txtOutLng comes a field that is always empty, so later field positions stay fixed.
        sCnf &= IIf(OFB.SetFrm.chkIdxFnam.Checked, "1", "0") & _
               IIf(OFB.SetFrm.chkGedEdit.Checked, "1", "0") & _
               IIf(OFB.SetFrm.chkOgpEdit.Checked, "1", "0") & _
               IIf(OFB.SetFrm.chkLogFile.Checked, "1", "0") & _
               IIf(OFB.SetFrm.chkLogBirtOut.Checked, "1", "0") & _
               IIf(OFB.SetFrm.chkVersion.Checked, "1", "0") & _
               IIf(OFB.SetFrm.chkOut1Elt.Checked, "1", "0") & "0" & _
               IIf(OFB.SetFrm.chkInetCheck.Checked, "1", "0") & _
               IIf(OFB.SetFrm.chkNoIndex.Checked, "1", "0") & _
               IIf(OFB.SetFrm.chkHeadEdit.Checked, "1", "0") & ";" & _
               OFB.SetFrm.txtIdxFnam.Text & ";" & _
               OFB.SetFrm.txtGedTextEdit.Text & ";" & _
               OFB.SetFrm.txtOutLng.Text & ";" & _
               "" & ";" & _
               OFB.SetFrm.nudWarn.Value & ";" & _
               OFB.SetFrm.txtBaseFolder.Text & ";" & _
               OFB.SetFrm.txtLogTextEdit.Text & ";" & _
               OFB.SetFrm.nudDefFiles.Value
        Return sCnf
    End Function

End Class

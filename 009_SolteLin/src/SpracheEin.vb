' Loads a language file and spreads its texts over the program: three message arrays plus the
' captions and tooltips of the GedDef form. GetLngData reads the file line by line and keeps the
' current bracketed section in a mode number. It strips inline comments and escape codes from each
' data line and hands the line to the builder for that section. Message sections go to
' Base.LngTxtBuild, with the array sized from the section header. Form text and tooltip sections
' go to the two private builders, which split a line into key and text and set the matching
' controls. If the file is missing, the program ends.
Imports SolteLin.GedDef

Public Class SpracheEin

  ''' <summary>
  ''' Reads the file named by sGedLng(0) in sLngDir and fills lMs, lFd, lMb and the form texts in
  ''' the order the lines appear. A header other than the five known ones switches to mode 0, so its
  ''' lines are skipped until the next known header.
  ''' </summary>
  Public Sub GetLngData()

    Dim rReadFile As IO.StreamReader
    Dim sPath, sTitle, sMBoxTx, sLine As String
    Dim iPos, iLen, iMode As Integer
    ' iMode holds the current section: 0 ignore, 1 lMs, 2 lFd, 3 form texts, 4 tooltips, 5 lMb.
    ' Starting at 0 means lines before the first header are ignored.
    iMode = 0

    sPath = sLngDir & sGedLng(0)
    If IO.File.Exists(sPath) = True Then
      ' sLine briefly carries the path to the reader below, and is then reused for the file's
      ' lines.
      sLine = sPath
    Else
      sMBoxTx = "Keine Sprachdatei im Verzeichnis " & Chr(34) & sLngDir & _
                Chr(34) & " gefunden !    " & vbNewLine & _
                "Datei " & Chr(34) & sGedLng(0) & Chr(34) & _
                " in das Verzeichnis kopieren, danach Programm neu starten.    "
      ' sTitle is reused here for the English half of the message body; the box's caption is a
      ' fixed literal.
      sTitle = vbNewLine & vbNewLine & _
               "Language file not found in folder " & Chr(34) & _
               sAppDir & "\lng" & Chr(34) & " !" & vbNewLine & _
               "Copy file " & Chr(34) & sGedLng(0) & Chr(34) & _
               " into folder and restart program."
          ' After the box is closed, End stops the whole program, so the code below only runs when
          ' the file exists.
          MessageBox.Show(sMBoxTx & sTitle, _
                        "Sprachdatei Fehler / Language File Error", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
      End
    End If

    ' Encoding.Default is the platform's default encoding, so a file saved in another encoding may
    ' show special characters wrongly.
    rReadFile = New IO.StreamReader(sLine, System.Text.Encoding.Default)
    ' Finally closes the reader even if a builder throws partway through the file.
    Try

    sLine = rReadFile.ReadLine

    While Not sLine Is Nothing
      ' Lines starting with // or a space, and empty lines, are skipped in every mode, so indented
      ' lines also act as comments.
      If Not sLine.StartsWith("//") AndAlso
         Not sLine.StartsWith(" ") AndAlso
           sLine.Length <> 0 Then
        If sLine.StartsWith("[") Then
          ' get maximum value for arrays / Elementzahl für Array
          iPos = sLine.IndexOf("(")
          ' Example: "[MessagesP] (150)" puts iPos at the "(" (index 12) and the ")" at 16, so
          ' iLen is 3 and sTitle is "150". With no parentheses IndexOf returns -1, iPos fails the
          ' > 0 test, and 200 is used.
          iLen = sLine.IndexOf(")") - iPos - 1
          If iPos > 0 And iLen > 0 Then
            sTitle = sLine.Substring(iPos + 1, iLen)
          Else
            sTitle = "200"        ' default
          End If
          If sLine.StartsWith("[MessagesP]") Then
            iMode = 1
            ' ReDim with n gives upper bound n, so n+1 slots. Without Preserve, a second section
            ' of the same name discards the entries loaded before it.
            ReDim lMs(CInt(sTitle))
          ElseIf sLine.StartsWith("[FormDataP]") Then
            iMode = 2
            ReDim lFd(CInt(sTitle))
          ElseIf sLine.StartsWith("[FormTextP]") Then
            iMode = 3
          ElseIf sLine.StartsWith("[FormToolTipP]") Then
            iMode = 4
          ElseIf sLine.StartsWith("[BaseMessages]") Then
            iMode = 5
            ReDim lMb(CInt(sTitle))
          Else
            ' Unknown section: its data lines are ignored until a known header appears.
            iMode = 0
          End If
        Else
          ' Data lines count only inside a known section.
          If iMode > 0 Then
            ' %// erste Auskommentierung abschneiden / cut off first comment
            iPos = sLine.IndexOf("%//")
            ' The text from %// onward is cut and trailing blanks trimmed before the escapes are
            ' expanded, so a %b can still place a space at the end of a text.
            If iPos > -1 Then
              sLine = sLine.Substring(0, iPos).TrimEnd()
            End If
            ' replace %b => sp, %s=>nbsp, %n=>\r\n
            sLine = sLine.Replace("%b", " ")
            ' %s becomes the HTML entity text, not a space character.
            sLine = sLine.Replace("%s", "&nbsp;")
            sLine = sLine.Replace("%n", vbNewLine)

            ' Each cleaned line goes to the builder of the section it sits in; one line is handled
            ' per call.
            Select Case iMode
              Case 1
                Base.LngTxtBuild(sLine, lMs)
              Case 2
                Base.LngTxtBuild(sLine, lFd)
              Case 3
                LngFrmTextBuild(sLine)
              Case 4
                LngToolTipBuild(sLine)
              Case 5
                Base.LngTxtBuild(sLine, lMb)
            End Select
          End If
        End If
      End If
      sLine = rReadFile.ReadLine
    End While

    Finally
      rReadFile.Close()
    End Try

  End Sub

  ''' <summary>
  ''' Handles one line of the [FormTextP] section: a key and the text for the controls it stands
  ''' for. Several keys write the same text into several controls. If a key occurs twice, the text
  ''' of the later line remains.
  ''' </summary>
  Private Sub LngFrmTextBuild(s As String)
    ' Wert:Text ermitteln und zuweisen
    Dim sName As String = ""
    Dim sText As String = ""

    If s.Length > 0 Then
      '  Split s at 1st '=' into \r\n => Wert1 , Text
      Call Base.SplitNameText(sName, sText, s, "="c)

      ' An empty key is dropped without any message.
      If sName <> "" Then
        Select Case sName
          ' Also sets PgmName, so code that reads PgmName after loading sees the text from the
          ' language file.
          Case "lblFrmTit"
            GedDef.Text = sText
            PgmName = sText
          Case "lblMain"
            GedDef.lblMain.Text = sText
          Case "tabGedcom"
            GedDef.tabGedcom.Text = sText
          Case "tabLiv"
            GedDef.tabLiv.Text = sText
            ' The tab caption is reused for the matching checkbox.
            GedDef.chkSpecLivLoc.Text = sText
          Case "tabCit"
            GedDef.tabCit.Text = sText
          Case "tabAsso"
            GedDef.tabAsso.Text = sText
            GedDef.tabRelaAss.Text = sText
            GedDef.chkSpecRela.Text = sText
          Case "tabRelaKiEl"
            GedDef.tabRelaKiEl2.Text = sText
            GedDef.chkSpecKiEl.Text = sText
          Case "tabFam"
            GedDef.tabFam.Text = sText
          Case "tabOccu"
            GedDef.tabOccu.Text = sText
          Case "tabDs2"
            GedDef.tabDsI.Text = sText
            GedDef.chkSpecDsI.Text = sText
          Case "grpGxpdDatei"
            GedDef.grpGxpdDatei.Text = sText
          Case "butClose"
            GedDef.cmdSchliessen.Text = sText
          Case "cmdDelDef"
            GedDef.cmdDelDef.Text = sText
          Case "grpChr"
            GedDef.grpChr.Text = sText
          Case "lblChrExpl"
            GedDef.lblChrExpl.Text = sText
          Case "rdbChrBapm"
            GedDef.rdbChrBapm.Text = sText

          Case "grpSpecDef"
            GedDef.grpSpecDef.Text = sText
          Case "lblGedRmrk0"
            GedDef.lblGedRmrk0.Text = sText
          Case "lblGedRmrk"
            GedDef.lblGedRmrk.Text = sText
          Case "lblGedRmrk1"
            GedDef.lblGedRmrk1.Text = sText
          Case "chkSpecOccu"
            GedDef.chkSpecOccu.Text = sText
          Case "chkSpecBueOrt"
            GedDef.chkSpecBueOrt.Text = sText
          Case "chkSpecMarNam"
            GedDef.chkSpecMarNam.Text = sText
          Case "chkHeirNamMis"
            GedDef.chkHeirNamMis.Text = sText
          ' The same caption is shared by six method group boxes.
          Case "grpMethod"
            GedDef.grpBueOrtMeth.Text = sText
            GedDef.grpLebOrtMeth.Text = sText
            GedDef.grpFamNamMeth.Text = sText
            GedDef.grpRelTagMeth.Text = sText
            GedDef.grpOccuMeth.Text = sText
            GedDef.grpDsSpMeth.Text = sText
          Case "lblRmrkMet"
            GedDef.lblBueOrtRmrk.Text = sText
            GedDef.lblLebOrtRmrk.Text = sText
            GedDef.lblFamNamRmrk.Text = sText
            GedDef.lblDsSpRmrk.Text = sText
          Case "lblRmrkAtt"
            GedDef.lblOccuRmrk.Text = sText
          ' Each group box and its radio button receive the same text, here for three pairs.
          Case "metUtag"
            GedDef.grpBueOrt1.Text = sText
            GedDef.rdbBueOrt1.Text = sText
            GedDef.grpLebOrt1.Text = sText
            GedDef.rdbLebOrt1.Text = sText
            GedDef.grpDsSp1.Text = sText
            GedDef.rdbDsSp1.Text = sText
          Case "metUtag1"
            GedDef.grpHeirNam1.Text = sText
            GedDef.rdbHeirNam1.Text = sText
          Case "metUtagAtt"
            GedDef.grpDsSp5.Text = sText
            GedDef.rdbDsSp5.Text = sText
          Case "metUtag2"
            GedDef.grpHeirNam2.Text = sText
            GedDef.rdbHeirNam2.Text = sText
          Case "metUtagType"
            GedDef.grpRel2.Text = sText
            GedDef.rdbRel2.Text = sText
          Case "metUtagPlac"
            GedDef.grpBueOrt2.Text = sText
            GedDef.rdbBueOrt2.Text = sText
            GedDef.grpLebOrt2.Text = sText
            GedDef.rdbLebOrt2.Text = sText
          Case "metTagPlac"
            GedDef.grpLebOrt6.Text = sText
            GedDef.rdbLebOrt6.Text = sText
            GedDef.grpOccu2.Text = sText
            GedDef.rdbOccu2.Text = sText
          ' One key sets five group box and radio button pairs at once.
          Case "metAtt1"
            GedDef.grpBueOrt3.Text = sText
            GedDef.rdbBueOrt3.Text = sText
            GedDef.grpLebOrt3.Text = sText
            GedDef.rdbLebOrt3.Text = sText
            GedDef.grpHeirNam3.Text = sText
            GedDef.rdbHeirNam3.Text = sText
            GedDef.grpOccu1.Text = sText
            GedDef.rdbOccu1.Text = sText
            GedDef.grpDsSp2.Text = sText
            GedDef.rdbDsSp2.Text = sText
          Case "metAtt2"
            GedDef.grpBueOrt4.Text = sText
            GedDef.rdbBueOrt4.Text = sText
            GedDef.grpLebOrt4.Text = sText
            GedDef.rdbLebOrt4.Text = sText
            GedDef.grpHeirNam4.Text = sText
            GedDef.rdbHeirNam4.Text = sText
            GedDef.grpOccu3.Text = sText
            GedDef.rdbOccu3.Text = sText
            GedDef.grpDsSp3.Text = sText
            GedDef.rdbDsSp3.Text = sText
          Case "metAtt3"
            GedDef.grpBueOrt5.Text = sText
            GedDef.grpLebOrt5.Text = sText
            GedDef.rdbBueOrt5.Text = sText
            GedDef.rdbLebOrt5.Text = sText
            GedDef.grpDsSp4.Text = sText
            GedDef.rdbDsSp4.Text = sText
          Case "lblRmrkRel"
            GedDef.lblRmrkRel.Text = sText
          Case "lblRel1"
            GedDef.lblRel1.Text = sText
          Case "metTagAsso1"
            GedDef.grpRel1.Text = sText
            GedDef.rdbRel1.Text = sText
          Case "metUtagEvn"
            GedDef.grpRel3.Text = sText
            GedDef.rdbRel3.Text = sText
          Case "metTagAlia1"
            GedDef.grpRel5.Text = sText
            GedDef.chkRel5.Text = sText
          Case "lblKiElBez1"
            GedDef.lblKiElBez1.Text = sText
          Case "grpKiElGrps"
            GedDef.grpKiElGrps.Text = sText
          Case "lblKiElBez2"
            GedDef.lblKiElBez2.Text = sText
          Case "grpKiElStrukt"
            GedDef.grpKiElStrukt.Text = sText
          Case "grpKiElAdds"
            GedDef.grpKiElAdds.Text = sText
          Case "lblKiElAdds"
            GedDef.lblKiElAdds.Text = sText
          Case "lblKiElB1"
            GedDef.lblKiElB1.Text = sText
          Case "lblKiElB2"
            GedDef.lblKiElB2.Text = sText
          Case "lblKiElU1"
            GedDef.lblKiElU1.Text = sText
          Case "lblKiElU2"
            GedDef.lblKiElU2.Text = sText
          Case "lblKiElA1"
            GedDef.lblKiElA1.Text = sText
          Case "lblKiElA2"
            GedDef.lblKiElA2.Text = sText
            GedDef.lblKiElF2.Text = sText
          Case "lblKiElF1"
            GedDef.lblKiElF1.Text = sText
          Case "lblDsSpRmrk1"
            GedDef.lblDsSpRmrk1.Text = sText

          ' Unknown keys only warn when boDevEnv is True. Otherwise the line is silently ignored,
          ' so a misspelled key leaves the control's previous text.
          Case Else
            If boDevEnv = True Then
              MessageBox.Show("Forms-Wert / Value " & Chr(34) & sName & _
                Chr(34) & " nicht gefunden / not found", _
                "Fehler in Sprachdatei / Error in Language File", _
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End Select
      End If
    End If
  End Sub

  ''' <summary>
  ''' Handles one line of the [FormToolTipP] section in the same key=text form. Most keys go through
  ''' ToolTip1.SetToolTip on the named control.
  ''' </summary>
  Private Sub LngToolTipBuild(s As String)
    ' Wert:ttText ermitteln und zuweisen
    Dim sName As String = ""
    Dim sText As String = ""

    If s.Length > 0 Then
      '  Split s at 1st '=' into \r\n => Wert1 , tt-Text
      Call Base.SplitNameText(sName, sText, s, "="c)

      If sName <> "" Then
        Select Case sName
          ' The status strip label has its own ToolTipText property and does not go through
          ' ToolTip1.
          Case "stbMain"
            GedDef.tssLabel.ToolTipText = sText
          Case "cmdHelp"
            GedDef.ToolTip1.SetToolTip(GedDef.cmdHilfe, sText)
          Case "cmdHome"
            GedDef.ToolTip1.SetToolTip(GedDef.cmdHome, sText)
          ' butClose and butOpt1Close both set the tooltip of cmdSchliessen, so whichever comes
          ' later in the file wins.
          Case "butClose"
            GedDef.ToolTip1.SetToolTip(GedDef.cmdSchliessen, sText)
          Case "cmdDelDef"
            GedDef.ToolTip1.SetToolTip(GedDef.cmdDelDef, sText)
          Case "cmdEditDef"
            GedDef.ToolTip1.SetToolTip(GedDef.cmdEditDef, sText)
          Case "butOpt1Close"
            GedDef.ToolTip1.SetToolTip(GedDef.cmdSchliessen, sText)
          ' The same tooltip goes onto five method group boxes.
          Case "grpMethod"
            GedDef.ToolTip1.SetToolTip(GedDef.grpBueOrtMeth, sText)
            GedDef.ToolTip1.SetToolTip(GedDef.grpLebOrtMeth, sText)
            GedDef.ToolTip1.SetToolTip(GedDef.grpFamNamMeth, sText)
            GedDef.ToolTip1.SetToolTip(GedDef.grpRelTagMeth, sText)
            GedDef.ToolTip1.SetToolTip(GedDef.grpOccuMeth, sText)
          ' Tag-based and attribute-based text boxes come in pairs, each pair sharing one tooltip.
          Case "txtMarNamTag"
            GedDef.ToolTip1.SetToolTip(GedDef.txtHeirNam1, sText)
            GedDef.ToolTip1.SetToolTip(GedDef.txtHeirNam2, sText)
          Case "txtMarNamAttr"
            GedDef.ToolTip1.SetToolTip(GedDef.txtHeirNam3, sText)
            GedDef.ToolTip1.SetToolTip(GedDef.txtHeirNam4, sText)
          Case "rdbRel3"
            GedDef.ToolTip1.SetToolTip(GedDef.rdbRel3, sText)
          Case "rdbChrBapm"
            GedDef.ToolTip1.SetToolTip(GedDef.rdbChrBapm, sText)

          ' As with form texts, an unknown key warns only when boDevEnv is True and is otherwise
          ' ignored.
          Case Else
            If boDevEnv = True Then
              MessageBox.Show("ToolTip-Wert / Value " & Chr(34) & sName & _
                Chr(34) & " nicht gefunden / not found", _
                "Fehler in Sprachdatei / Error in Language File", _
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End Select
      End If
    End If
  End Sub

End Class

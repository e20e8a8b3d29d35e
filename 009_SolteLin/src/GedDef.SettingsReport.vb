' Writes the form's current settings to a plain-text report file. ListGxpd opens sListFile into
' the shared writer field oFiWl and writes two header lines. It then reads the checked radio
' buttons, checkboxes and text boxes into one indented block and hands that block to ListAus.
' Finally it writes a terminator, closes the writer and passes the file path to WriteTss. ListAus
' depends on oFiWl being open, so it can only be called between the writer's creation and Close in
' ListGxpd.
Imports System.IO
Imports OFB_Base_Funk

Partial Public Class GedDef
 Inherits System.Windows.Forms.Form

 'Wird vom Windows Form-Designer benötigt.

 Private Sub ListGxpd()
  Dim sOut     As String
  Dim sPref    As String = "   "
  Dim sVal     As String

  ' With no target path the method returns before touching any file, so nothing is written and
  ' WriteTss is never called.
  If sListFile = "" Then Exit Sub

  If File.Exists(sListFile) Then File.Delete(sListFile)
  ' The writer is kept in the field oFiWl rather than a local so that ListAus can write to the
  ' same file; it uses the system default encoding.
  oFiWl = New StreamWriter(sListFile, False, System.Text.Encoding.Default)

  oFiWl.WriteLine(Base.InsDat(lMb(36), CStr(Now), "", "", "") & "  -  GedcomProf: 4.1.1")

  oFiWl.WriteLine(Base.InsDat(lMs(7), sGxpdFile, CStr(File.GetLastWriteTime(sGxpdFile)), "", ""))

  'Kap Le
  sOut = ""
  ' Each section below resets sVal and then takes the last checked radio button in its group, so
  ' an empty sVal means nothing in that group is selected.
  sVal = ""
  'a
  If rdbChr.Checked = True Then sVal = rdbChr.Text
  'b
  If rdbBapm.Checked = True Then sVal = rdbBapm.Text
  'c
  If rdbChrBapm.Checked = True Then sVal = rdbChrBapm.Text
  ' This first entry starts with vbCrLf even though sOut is empty, so the block written by ListAus
  ' begins with an empty line after its heading.
  If sVal.Length > 0 Then
   sOut = sOut & vbCrLf & sPref & grpChr.Text & ": " & sVal
  End If

  'Specials

  'Bestattungsort
  If chkSpecBueOrt.Checked = True Then
   sVal = ""
   If rdbBueOrt1.Checked = True Then sVal = rdbBueOrt1.Text & " - " & Chr(34) & txtBueOrt1.Text & Chr(34)
   If rdbBueOrt2.Checked = True Then sVal = rdbBueOrt2.Text & " - " & Chr(34) & txtBueOrt2.Text & Chr(34)
   If rdbBueOrt3.Checked = True Then sVal = rdbBueOrt3.Text & " - " & Chr(34) & txtBueOrt3.Text & Chr(34)
   If rdbBueOrt4.Checked = True Then sVal = rdbBueOrt4.Text & " - " & Chr(34) & txtBueOrt4.Text & Chr(34)
   If rdbBueOrt5.Checked = True Then sVal = rdbBueOrt5.Text & " - " & Chr(34) & txtBueOrt5.Text & Chr(34)
   ' Later sections add a line break only when sOut already holds text, which keeps one entry per
   ' line.
   If sVal.Length > 0 Then
    sOut = sOut & IIf(sOut.Length > 0, vbCrLf, "") & sPref & chkSpecBueOrt.Text & ": " & sVal
   End If
  End If

  'Lebensort
  If chkSpecLivLoc.Checked = True Then
   sVal = ""
   If rdbLebOrt1.Checked = True Then sVal = rdbLebOrt1.Text & " - " & Chr(34) & txtLebOrt1.Text & Chr(34)
   If rdbLebOrt2.Checked = True Then sVal = rdbLebOrt2.Text & " - " & Chr(34) & txtLebOrt2.Text & Chr(34)
   If rdbLebOrt3.Checked = True Then sVal = rdbLebOrt3.Text & " - " & Chr(34) & txtLebOrt3.Text & Chr(34)
   If rdbLebOrt4.Checked = True Then sVal = rdbLebOrt4.Text & " - " & Chr(34) & txtLebOrt4.Text & Chr(34)
   If rdbLebOrt5.Checked = True Then sVal = rdbLebOrt5.Text & " - " & Chr(34) & txtLebOrt5.Text & Chr(34)
   ' The sixth option has no text box and always reports the literal RESI.PLAC in quotes.
   If rdbLebOrt6.Checked = True Then sVal = rdbLebOrt6.Text & " - " & Chr(34) & "RESI.PLAC" & Chr(34)
   If sVal.Length > 0 Then
    sOut = sOut & IIf(sOut.Length > 0, vbCrLf, "") & sPref & chkSpecLivLoc.Text.Trim & ": " & sVal
   End If
  End If

  'Relationship
  If chkSpecRela.Checked = True Then
   sVal = ""
   If rdbRel1.Checked = True Then sVal = rdbRel1.Text
   If rdbRel2.Checked = True Then sVal = rdbRel2.Text & " - " & Chr(34) & txtRel2.Text & Chr(34)
   If rdbRel3.Checked = True Then sVal = rdbRel3.Text
   ' The checkbox is appended to whichever relationship option is chosen, or stands alone if none
   ' is chosen, e.g. "x, y" or just "y".
   If chkRel5.Checked = True Then sVal = sVal & IIf(sVal.Length > 0, ", ", "") & chkRel5.Text
   If sVal.Length > 0 Then
    sOut = sOut & IIf(sOut.Length > 0, vbCrLf, "") & sPref & chkSpecRela.Text.Trim & ": " & sVal
   End If

   'Schlüssel
   If chkSpecKiEl.Checked = True Then
    ' The key entry sits inside the relationship block, so it is only reported when chkSpecRela is
    ' also checked.
    sVal = ""
    If txtKiElB.Text <> "" Then sVal = sVal & lblKiElB1.Text & "-" & Chr(34) & txtKiElB.Text & Chr(34)
    If txtKiElU.Text <> "" Then sVal = sVal & IIf(sVal.Length > 0, ", ", "") & lblKiElU1.Text & "-" & Chr(34) & txtKiElU.Text & Chr(34)
    If txtKiElA.Text <> "" Then sVal = sVal & IIf(sVal.Length > 0, ", ", "") & lblKiElA1.Text & "-" & Chr(34) & txtKiElA.Text & Chr(34)
    If txtKiElF.Text <> "" Then sVal = sVal & IIf(sVal.Length > 0, ", ", "") & lblKiElF1.Text & "-" & Chr(34) & txtKiElF.Text & Chr(34)
    ' When all four key text boxes are empty the entry reads "Standard", so this line is emitted
    ' whenever chkSpecKiEl is checked.
    If sVal = "" Then sVal = "Standard"
    sOut = sOut & IIf(sOut.Length > 0, vbCrLf, "") & sPref & chkSpecKiEl.Text.Trim & ": " & sVal
   End If
  End If

  'Occupation
  If chkSpecOccu.Checked = True Then
   sVal = ""
   If rdbOccu1.Checked = True Then sVal = rdbOccu1.Text & " - " & Chr(34) & txtOccu1.Text & Chr(34)
   If rdbOccu2.Checked = True Then sVal = rdbOccu2.Text
   If rdbOccu3.Checked = True Then sVal = rdbOccu3.Text & " - " & Chr(34) & txtOccu3.Text & Chr(34)
   If sVal.Length > 0 Then
    sOut = sOut & IIf(sOut.Length > 0, vbCrLf, "") & sPref & chkSpecOccu.Text.Trim & ": " & sVal
   End If
  End If

  'Heirat und Name
  If chkSpecMarNam.Checked = True Then
   sVal = ""
   If rdbHeirNam1.Checked = True Then sVal = rdbHeirNam1.Text & " - " & Chr(34) & txtHeirNam1.Text & Chr(34)
   If rdbHeirNam2.Checked = True Then sVal = rdbHeirNam2.Text & " - " & Chr(34) & txtHeirNam2.Text & Chr(34)
   If rdbHeirNam3.Checked = True Then sVal = rdbHeirNam3.Text & " - " & Chr(34) & txtHeirNam3.Text & Chr(34)
   If rdbHeirNam4.Checked = True Then sVal = rdbHeirNam4.Text & " - " & Chr(34) & txtHeirNam4.Text & Chr(34)
   ' The checkbox caption may contain line breaks, which would split the single-line entry, so
   ' they become spaces.
   If chkHeirNamMis.Checked = True Then sVal = sVal & IIf(sVal.Length > 0, ", ", "") & RemoveCrLf(chkHeirNamMis.Text)
   If sVal.Length > 0 Then
    sOut = sOut & IIf(sOut.Length > 0, vbCrLf, "") & sPref & chkSpecMarNam.Text.Trim & ": " & sVal
   End If
  End If

  'Daten in Spalten
  If chkSpecDsI.Checked = True Then
   sVal = ""
   If rdbDsSp1.Checked = True Then sVal = rdbDsSp1.Text & " - " & Chr(34) & txtDsSp1.Text & Chr(34)
   If rdbDsSp2.Checked = True Then sVal = rdbDsSp2.Text & " - " & Chr(34) & txtDsSp2.Text & Chr(34)
   If rdbDsSp3.Checked = True Then sVal = rdbDsSp3.Text & " - " & Chr(34) & txtDsSp3.Text & Chr(34)
   If rdbDsSp4.Checked = True Then sVal = rdbDsSp4.Text & " - " & Chr(34) & txtDsSp4.Text & Chr(34)
   ' The fifth option joins two text boxes with a dot, e.g. "2" and "5" give "2.5" in quotes.
   If rdbDsSp5.Checked = True Then sVal = rdbDsSp5.Text & " - " & Chr(34) & txtDsSp51.Text & "." & txtDsSp5.Text & Chr(34)
   If sVal.Length > 0 Then
    sOut = sOut & IIf(sOut.Length > 0, vbCrLf, "") & sPref & chkSpecDsI.Text.Trim & ": " & sVal
   End If
  End If
  'Outputs
  If sOut.Length > 0 Then Call ListAus(tabContGed.Text, sOut)

  ' The terminator is written even when no settings section was output.
  oFiWl.WriteLine("*****")

  oFiWl.Close()
  WriteTss(Base.InsDat(lMb(84), sListFile, "", "", ""))

 End Sub

 Private Sub ListAus(ByVal sGrp As String, ByVal sTxt As String)

  ' The heading is trimmed and the block follows on the next line unchanged.
  oFiWl.WriteLine(sGrp.Trim)
  oFiWl.WriteLine(sTxt)

 End Sub

 Private Function RemoveCrLf(ByVal sTxt As String) As String
  Dim sOut As String

  ' Only CR+LF pairs are replaced; a lone CR or LF stays in the text.
  sOut = sTxt.Replace(vbCrLf, " ")

  Return sOut
 End Function

 'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
 <System.Diagnostics.DebuggerNonUserCode()> _
 Protected Overrides Sub Dispose(ByVal disposing As Boolean)
  Try
   If disposing AndAlso components IsNot Nothing Then
    components.Dispose()
   End If
  Finally
   ' Placed in Finally so the base form is disposed even if disposing the component container
   ' throws.
   MyBase.Dispose(disposing)
  End Try
 End Sub

End Class

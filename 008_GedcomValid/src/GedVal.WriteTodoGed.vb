Imports System.IO.Path

Imports OFB_Base.OFB_Base

Partial Friend Class GedVal
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Path of the GEDCOM file that ReadWriteGedData reads; the output goes to the path passed to
    ''' it.
    ''' </summary>
    Public Shared sGedFile As String


    ''' <summary>
    ''' Joins the list box items into one string, each preceded by a line break and three spaces, so
    ''' a non-empty result starts with a line break and an empty list gives "".
    ''' </summary>
    Private Function GetLiBoDef(ByVal sDat As ListBox) As String
        GetLiBoDef = ""
        Dim sBlc As String = "   "
        For i As Integer = 0 To sDat.Items.Count - 1
            GetLiBoDef &= vbCrLf + sBlc & sDat.Items(i)
        Next
    End Function

    Private Function RemoveCrLf(ByVal sTxt As String) As String
        Dim s As String = sTxt.Replace(vbCrLf, " ")
        Return s
    End Function

    ''' <summary>
    ''' Writes the group line and then the text line to oFiWl, which must already be open.
    ''' </summary>
    Private Sub ListAus(ByVal sGrp As String, ByVal sTxt As String)
        oFiWl.WriteLine(sGrp)
        oFiWl.WriteLine(sTxt)
    End Sub

  Private Sub ChkAddTodo_CheckedChanged( _
      ByVal sender As System.Object, _
      ByVal e As System.EventArgs _
      ) Handles chkDelTodo.CheckedChanged, chkAddTodoStd1.CheckedChanged, chkAddTodoStd2.CheckedChanged, chkAddTodoSpec.CheckedChanged
    ' The output group becomes usable as soon as any adding or deleting option is chosen.
    grpGedNeu.Enabled = chkAddTodoStd1.Checked OrElse chkAddTodoStd2.Checked OrElse chkAddTodoSpec.Checked OrElse chkDelTodo.Checked
  End Sub

  Private Sub CmdEditGedN_Click( _
  ByVal sender As System.Object, _
  ByVal e As System.EventArgs _
  ) Handles cmdEditGedN.Click
    Base.EditFile(sGedFiNaN, sGedTxtEdit, lMb(5), lMb(6))
  End Sub

  Private Sub CmdSaveFile_Click( _
      ByVal sender As System.Object, _
      ByVal e As System.EventArgs _
      ) Handles cmdSaveFile.Click
    ' Rewriting runs when there are date-check rows and the save panel is enabled, or when only
    ' deletion of old to-dos is wanted.
    If (iAnzD > 0 AndAlso pnlTodoSave.Enabled) OrElse chkDelTodo.Checked Then ReadWriteGedData(sGedFiNaN)
  End Sub

    Private Sub ReadWriteGedData(ByVal sFiNaOut As String)
        ' The four lists are parallel pairs: aTodoIid(k) goes with aTodoItxt(k) for individuals,
        ' and aTodoFid(k) with aTodoFtxt(k) for families.
        aTodoIid.Clear()
        aTodoItxt.Clear()
        aTodoFid.Clear()
        aTodoFtxt.Clear()

        ' Holds the chosen to-do layout, or 0 when the save panel is disabled; only a nonzero
        ' value fills the lists.
        bTodoSave = IIf(pnlTodoSave.Enabled, cmbTodoDarst.SelectedIndex, 0)
        If bTodoSave > 0 Then PrepTodo()

        oFiR = Base.FileOpen4Read(sGedFile, boUtf8RW)
        oFiW = Base.FileOpen4Write(sFiNaOut, boUtf8RW)
        aBuff.Clear()
        iCntGedN = 0
        iCntDel = 0
        iCntAdd = 0
        ' The first line is taken as the header without inspection, which is why cTyp starts as
        ' "H".
        Dim sLine = oFiR.ReadLine.TrimStart
        Dim cTyp As Char = "H"
        sFrst = sLine
        aBuff.Add(sLine)
        sLine = oFiR.ReadLine
        ' Counts every input line read, blank ones included, starting with the first.
        Dim iCntOrg As Integer = 1
        Do Until sLine Is Nothing
            ' INDI oder FAM bearbeiten
            sLine = sLine.TrimStart
            iCntOrg += 1
            If sLine.Length <> 0 Then
                ' A level-0 line ends the buffered record. That record is handled according to
                ' cTyp, and only afterwards does FindRtyp reset aBuff for the new one, so this
                ' order must be kept.
                If sLine.StartsWith("0") Then 'new rectype
                    sFrst = sLine
                    Select Case cTyp
                        Case "T" 'TRLR 
                            ' Reaching a new record while the trailer is buffered stops reading;
                            ' the trailer is written at the end and any later lines are not
                            ' copied.
                            Exit Do
                        Case "I" 'INDI
                            WriteIndiFam("I")
                        Case "F" 'FAM
                            WriteIndiFam("F")
                        Case "H" 'Head
                            ' Before it is written, the header gets two extra lines. One is built
                            ' from the window title, with a version inserted before its "  - "
                            ' marker, and the other from the input and date file names.
                            Base.HeaderAddInfoA(aBuff, _
                                           Base.InsDat(lMb(51), Me.Text.Insert(Me.Text.IndexOf("  - "), " V 5.2.0"), "", "", ""), _
                                           Base.InsDat(lMb(52), sGedFile, cmbGvsdDatei.Text, "", "")) 'Sourcing Software, File
                            GedAusBuff()
                        Case Else
                            GedAusBuff()
                    End Select
                    cTyp = FindRtyp()
                Else
                    aBuff.Add(sLine)
                End If
            End If
            sLine = oFiR.ReadLine
            ' A file without trailer still gets its last record handled; the added line is not counted.
            If sLine Is Nothing AndAlso cTyp <> "T" Then sLine = "0 TRLR" : iCntOrg -= 1
        Loop
        ' Writes the last buffered record, normally the trailer, including a synthetic "0 TRLR"
        ' when the input had none.
        If aBuff.Count > 0 Then GedAusBuff()
        ' Summary figures: lines read, to-dos deleted, to-dos added and lines written.
        WriteTss(Base.InsDat(lMs(63), iCntOrg.ToString, iCntDel.ToString, iCntAdd.ToString, iCntGedN.ToString))
        oFiR.Close()
        oFiW.Close()
    End Sub

    Private Function FindRtyp() As Char
        aBuff.Clear()
        aBuff.Add(sFrst)
        If sFrst Like "0 @*@ INDI*" Then Return "I"
        If sFrst Like "0 @*@ FAM*" Then Return "F"
        If sFrst.StartsWith("0 TRLR") Then Return "T"
        If sFrst.StartsWith("0 HEAD") Then Return "H"
        Return "U"
    End Function

    ''' <summary>
    ''' Writes and counts every buffered line, then empties the buffer.
    ''' </summary>
    Private Sub GedAusBuff()
        For i As Integer = 0 To aBuff.Count - 1
            oFiW.WriteLine(aBuff(i))
            iCntGedN += 1
        Next
        aBuff.Clear()
    End Sub

    ''' <summary>
    ''' Writes aBuff from idx up to and including iAnz, the last index callers pass.
    ''' </summary>
    Private Sub GedAusRest(ByVal idx As Integer, ByVal iAnz As Integer)
        Do While idx <= iAnz
            oFiW.WriteLine(aBuff(idx))
            iCntGedN += 1
            idx += 1
        Loop
    End Sub

    Private Sub GedAus(ByVal sTxt As String)
        oFiW.WriteLine(sTxt)
        iCntGedN += 1
    End Sub

    ''' <summary>
    ''' Each row of sDateChk holds a code in column 0 and a message in column 1. The record id is
    ''' the text between ` "` and the next `" `, and everything after it is the to-do text, so `x
    ''' "F7" date missing` gives id F7 and text "date missing". Rows without a quoted id, or with
    ''' the quote at the very start, are skipped.
    ''' </summary>
    Private Sub PrepTodo()
        Dim i, j As Integer
        Dim iAnz As Integer = GedVal.iAnzD
        If iAnz > 0 Then
            Dim sFirst As String
            Dim sLast As String
            For i = 0 To iAnz - 1 'Zeilen
                sLast = sDateChk(1, i)
                j = sLast.IndexOf(" " + Chr(34))
                If j > 0 Then
                    sLast = sLast.Substring(j + 2)
                    j = sLast.IndexOf(Chr(34) + " ")
                    sFirst = sLast.Substring(0, j)
                    sLast = sLast.Substring(j + 2)

                    ' The code picks the target list (family or individual) and the checkbox that
                    ' must be set. Rows with code 15 are skipped, and the last case compares the
                    ' remaining codes as text against "50" and "56".
                    Select Case sDateChk(0, i)
                        Case "45", "91" ' Event noch offen, widerspr. Dat Beerdigung
                            If chkAddTodoStd1.Checked Then
                                aTodoFid.Add(sFirst)
                                aTodoFtxt.Add(sLast)
                            End If
                        Case "46", "47" ' Event noch offen, widerspr. Dat Beerdigung
                            If chkAddTodoSpec.Checked Then
                                aTodoFid.Add(sFirst)
                                aTodoFtxt.Add(sLast)
                            End If
                        Case "25", "26", "31" 'Ereignis unbek., auf Proband bezogene Ereignisse und Attribute 
                            If chkAddTodoStd2.Checked Then
                                aTodoIid.Add(sFirst)
                                aTodoItxt.Add(sLast)
                            End If
                        Case "39" 'Standesamtlich eingetragen
                            If chkAddTodoSpec.Checked Then
                                aTodoIid.Add(sFirst)
                                aTodoItxt.Add(sLast)
                            End If
                        Case "15"
                            Continue For
                        Case < "50", > "56" 'Sidebar und Rest
                            If chkAddTodoStd1.Checked Then
                                aTodoIid.Add(sFirst)
                                aTodoItxt.Add(sLast)
                            End If
                    End Select
                End If
            Next
        End If
    End Sub

    Private Sub WriteIndiFam(ByVal cTyp As Char)
        Dim i As Integer
        If aBuff.Count > 0 Then
            TodoDelLine()
            If chkAddTodoStd1.Checked OrElse chkAddTodoStd2.Checked OrElse chkAddTodoSpec.Checked Then
                Dim sIi As String = Base.GetIdNo0(aBuff(0)).Trim("@"c)
                If cTyp = "I" Then
                    i = aTodoIid.IndexOf(sIi)
                    Do While i >= 0
                        TodoAddLine(aTodoItxt(i))
                        aTodoIid.RemoveAt(i)
                        aTodoItxt.RemoveAt(i)
                        i = aTodoIid.IndexOf(sIi)
                    Loop
                Else
                    i = aTodoFid.IndexOf(sIi)
                    Do While i >= 0
                        TodoAddLine(aTodoFtxt(i))
                        aTodoFid.RemoveAt(i)
                        aTodoFtxt.RemoveAt(i)
                        i = aTodoFid.IndexOf(sIi)
                    Loop
                End If
            End If
        End If
        aBuff.Clear()
    End Sub

    Private Sub TodoAddLine(ByVal sTxt As String)
        Select Case cmbTodoDarst.SelectedIndex
            Case 1 ' 1 _TODO \ 2 DESC DATE: <todo>
                GedAus("1 _TODO")
                GedAus("2 DESC DATE: " + sTxt)
                GedAus("2 STAT auto")
            Case 2 ' 1 _TODO DATE: <todo>
                GedAus("1 _TODO DATE: " + sTxt)
            Case 3 ' 1 EVEN \ 2 TYPE TODO \ 2 NOTE DATE: <todo>
                GedAus("1 EVEN")
                GedAus("2 TYPE TODO")
                GedAus("2 NOTE DATE: " + sTxt)
            Case 4 ' 1 EVEN \ 2 TYPE TODO \ 2 CAUS DATE: <todo>
                GedAus("1 EVEN")
                GedAus("2 TYPE TODO")
                GedAus("2 CAUS DATE: " + sTxt)
        End Select
        iCntAdd += 1
        Return
    End Sub

    ''' <summary>
    ''' Copies aBuff to the output. When chkDelTodo is set, it drops each to-do structure in the
    ''' chosen layout: the head line is counted and every following line whose level character is
    ''' "2" or higher is skipped. iAnz is the last index.
    ''' </summary>
    Private Sub TodoDelLine()
        Dim iIdx As Integer = 0
        Dim iAnz As Integer = aBuff.Count - 1
        Select Case cmbTodoDarst.SelectedIndex
            Case 1 ' 1 _TODO \ 2 DESC DATE: <todo>
                ' Looks one entry ahead, so the loop stops before the last entry, which is written
                ' afterwards unless a skipped structure consumed it. Example: for "0 @I1@ INDI",
                ' "1 NAME A", "1 _TODO", "2 DESC DATE: x", "2 STAT auto" (iAnz 4), entries 0 and 1
                ' are copied, the to-do at 2 skips to index 4, and iIdx 5 exits the select.
                Do While iIdx < iAnz
                    If chkDelTodo.Checked AndAlso _
                        aBuff(iIdx).ToString.StartsWith("1 _TODO") AndAlso _
                        aBuff(iIdx + 1).ToString.StartsWith("2 DESC DATE:") Then
                        iCntDel += 1
                        Do While iIdx < iAnz AndAlso _
                            aBuff(iIdx + 1).ToString.Chars(0) >= "2"
                            iIdx += 1
                        Loop
                    Else
                        GedAus(aBuff(iIdx))
                    End If
                    iIdx += 1
                Loop
                If iIdx > iAnz Then Exit Select
                GedAus(aBuff(iIdx))
            Case 2 ' 1 _TODO DATE: <todo>
                ' This layout is a single line, so every index up to iAnz can be checked.
                Do While iIdx <= iAnz
                    If chkDelTodo.Checked AndAlso _
                        aBuff(iIdx).ToString.StartsWith("1 _TODO DATE:") Then
                        iCntDel += 1
                        Do While iIdx < iAnz AndAlso _
                            aBuff(iIdx + 1).ToString.Chars(0) >= "2"
                            iIdx += 1
                        Loop
                    Else
                        GedAus(aBuff(iIdx))
                    End If
                    iIdx += 1
                Loop
            Case 3 ' 1 EVEN \ 2 TYPE TODO \ 2 NOTE DATE: <todo>
                ' Looks two entries ahead, so the loop stops two short of the end and GedAusRest
                ' writes what remains. Any NOTE line containing " DATE:" qualifies.
                Do While iIdx < iAnz - 1
                    If chkDelTodo.Checked AndAlso _
                        aBuff(iIdx).ToString.StartsWith("1 EVEN") AndAlso _
                        aBuff(iIdx + 1).ToString.StartsWith("2 TYPE TODO") AndAlso _
                        aBuff(iIdx + 2).ToString.StartsWith("2 NOTE ") AndAlso _
                        aBuff(iIdx + 2).ToString.IndexOf(" DATE:") > -1 Then
                        iCntDel += 1
                        Do While iIdx < iAnz AndAlso _
                            aBuff(iIdx + 1).ToString.Chars(0) >= "2"
                            iIdx += 1
                        Loop
                    Else
                        GedAus(aBuff(iIdx))
                    End If
                    iIdx += 1
                Loop
                If iIdx > iAnz Then Exit Select
                GedAusRest(iIdx, iAnz)
            Case 4 ' 1 EVEN \ 2 TYPE TODO \ 2 CAUS DATE: <todo>
                ' Same scan as layout 3, but the third line must start with "2 CAUS DATE:".
                Do While iIdx < iAnz - 1
                    If chkDelTodo.Checked AndAlso _
                        aBuff(iIdx).ToString.StartsWith("1 EVEN") AndAlso _
                        aBuff(iIdx + 1).ToString.StartsWith("2 TYPE TODO") AndAlso _
                        aBuff(iIdx + 2).ToString.StartsWith("2 CAUS DATE:") Then
                        iCntDel += 1
                        Do While iIdx < iAnz AndAlso _
                            aBuff(iIdx + 1).ToString.Chars(0) >= "2"
                            iIdx += 1
                        Loop
                    Else
                        GedAus(aBuff(iIdx)) 'don't delete
                    End If
                    iIdx += 1
                Loop
                If iIdx <= iAnz Then GedAusRest(iIdx, iAnz)
            Case Else ' kein TODO: no layout to recognise, the buffer is written as is
                GedAusRest(iIdx, iAnz)
        End Select
    End Sub

    ''' <summary>
    ''' Builds "&lt;folder&gt;\&lt;name&gt;_val.ged" next to sDatFile, so "C:\a\tree.ged" becomes
    ''' "C:\a\tree_val.ged". It shows the name in lblGedNeuFile and deletes any existing file of
    ''' that name. A failed delete is ignored, and an empty sDatFile gives "".
    ''' </summary>
    Private Function GetFiNaM() As String
        Dim sNaNe As String = ""
        If sDatFile.Length > 0 Then
            sNaNe = GetDirectoryName(sDatFile) + "\" + GetFileNameWithoutExtension(sDatFile) + "_" + "val.ged"
        Else
            sNaNe = ""
        End If
        lblGedNeuFile.Text = sNaNe
        Try
            If IO.File.Exists(sNaNe) Then
                IO.File.Delete(sNaNe)
            End If
        Catch ex As Exception
        End Try
        Return sNaNe
    End Function

  Public Sub DevelOnOff()
    Dim bDevel As Boolean
    If sAppDir.StartsWith(ProjectAppDir) Then
      bDevel = Me.Text.IndexOf("Erika Beispiel,") > -1
    Else
      bDevel = False
    End If
  End Sub

End Class

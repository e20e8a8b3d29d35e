' Checks the nesting of GEDCOM tag paths below source citations, header source data, status
' substructures and TYPE, and builds the tag-name statistics written to the output file.
' GetTag_Text splits one path into the shared sTag_Att grid (column 0 tag name, column 1 attribute
' text) and sets iTag to the deepest layer index; the Check routines then walk that grid one layer
' at a time by raising lvl. Unexpected children go to Mark_sOut(8) and unknown tags to
' CheckTagU_Code_8_0. The variants ending in 7 also accept tags such as SNOTE and PHRASE.
' CheckHeaderData reads the header to set version and charset state, and DeleteFile retries a
' failed delete.
Imports <xmlns:ns="Gedaen.xsd">
Imports System.IO
Imports OFB_Base.OFB_Base

Partial Public Class GedAna
    Inherits System.Windows.Forms.Form

    'Check structures and names of level 2 and higher tags
    Private Sub CheckSour7(ByVal lvl As Integer)
        ' iTag is the index of the deepest layer, so a path shallower than lvl has nothing to
        ' check here.
        If iTag < lvl Then Exit Sub
        ' A value starting with "@" is a pointer to a source record, whose children are citation
        ' details; otherwise the SOUR carries an inline description, handled in the Else branch.
        If sTag_Att(lvl, 1).StartsWith("@") Then
            ' A bare pointer with no deeper layer is complete.
            If iTag = lvl Then Exit Sub
            lvl += 1
            Select Case sTag_Att(lvl, 0)
                Case "PAGE", "QUAY"
                    CheckMissAttr(lvl)
                    ' Only QUAY has a code list to check, and only when boMarkCode is set; PAGE is
                    ' free text.
                    If boMarkCode Then
                        If sTag_Att(lvl, 0) = "QUAY" Then
                            CheckTagCode(lvl)
                        End If
                    End If
                    ' PAGE and QUAY take no children, so any deeper layer is flagged.
                    If iTag > lvl Then Call Mark_sOut(8)
                Case "NOTE"
                    CheckNote7(lvl)
                Case "SNOTE"
                    CheckSnote7(lvl)
                Case "OBJE"
                    CheckObje7(lvl)
                Case "EVEN"
                    CheckMissAttr(lvl)
                    If boMarkCode Then CheckTagCode(lvl)
                    ' From here lvl points one layer below EVEN, at ROLE or PHRASE.
                    If iTag <= lvl Then Exit Sub
                    lvl += 1
                    Select Case sTag_Att(lvl, 0)
                        Case "ROLE"
                            CheckMissAttr(lvl)
                            If boMarkCode Then CheckTagCode(lvl)
                            If iTag <= lvl Then Exit Sub
                            lvl += 1
                            ' Only the layer directly under ROLE is inspected; anything deeper
                            ' under PHRASE is left to CheckPhrase7.
                            If "PHRASE" = sTag_Att(lvl, 0) Then
                                CheckPhrase7(lvl)
                            ElseIf iTag > lvl Then
                                Call Mark_sOut(8)
                            End If
                        Case "PHRASE"
                            CheckMissAttr(lvl)
                            If iTag > lvl Then Call Mark_sOut(8)
                        Case Else
                            'custom tag or missing subordinate tag?
                            CheckTagU_Code_8_0(lvl)
                    End Select

                Case "DATA"
                    ' DATA must not carry a value itself, unlike the other tags here that must
                    ' have one.
                    CheckNoAttr(lvl)
                    If iTag <= lvl Then Exit Sub
                    lvl += 1
                    Select Case sTag_Att(lvl, 0)
                        Case "DATE"
                            CheckMissAttr(lvl)
                            ' The layer below DATE is handed to CheckDate7, not the DATE layer
                            ' itself.
                            If iTag > lvl Then CheckDate7(lvl + 1)
                        Case "TEXT"             'layer 3
                            CheckMissAttr(lvl)
                            ' A CONT directly under TEXT is stepped over. Example: for "INDI.SOUR
                            ' @S1@.DATA.TEXT.CONT.LANG" iTag is 5; lvl goes 1 to 2 (DATA) to 3
                            ' (TEXT), then to 4 for CONT, and CheckMiLa7 gets layer 5 (LANG).
                            If iTag > lvl AndAlso sTag_Att(lvl + 1, 0) = "CONT" Then lvl += 1
                            If iTag > lvl Then CheckMiLa7(lvl + 1)
                        Case Else
                            'custom tag or missing subordinate tag?
                            CheckTagU_Code_8_0(lvl)
                    End Select
                Case Else
                    'custom tag or missing subordinate tag?
                    CheckTagU_Code_8_0(lvl)
            End Select

        Else
            ' An inline source description must have a value.
            CheckMissAttr(lvl)
            If iTag > lvl Then
                lvl += 1
                Select Case sTag_Att(lvl, 0)
                    Case "TEXT"
                        CheckMissAttr(lvl)
                        ' Continuation lines under an inline TEXT are checked by CheckCont7
                        ' starting one layer down.
                        If iTag > lvl Then CheckCont7(lvl + 1, True)
                    Case "QUAY"
                        CheckMissAttr(lvl)
                        If iTag > lvl Then Call Mark_sOut(8)
                    Case "NOTE"
                        CheckNote7(lvl)

                    Case "SNOTE"
                        CheckSnote7(lvl)

                    Case "OBJE"
                        CheckObje7(lvl)

                    Case Else
                        'custom tag or missing subordinate tag?
                        CheckTagU_Code_8_0(lvl)
                End Select
            End If
        End If

    End Sub

    'Check structures and names of level 2 and higher tags
    Private Sub CheckHead_Sour(ByVal lvl As Integer)

        ' No iTag guard here: the caller must ensure lvl is at most iTag, or indexing sTag_Att
        ' goes past its last row.
        Select Case sTag_Att(lvl, 0)
            Case "VERS", "NAME"
                CheckMissAttr(lvl)
                If iTag > lvl Then Call Mark_sOut(8)

            Case "CORP"
                CheckMissAttr(lvl)
                If iTag <= lvl Then Exit Sub
                lvl += 1

                Select Case sTag_Att(lvl, 0)
                    Case "ADDR"
                        CheckMissAttr(lvl)
                        If iTag > lvl Then CheckAddr(lvl + 1)

                    Case "EMAIL", "FAX", "PHON", "WWW"
                        CheckMissAttr(lvl)
                        ' Unlike ADDR, the contact tags pass their own layer to CheckConXG rather
                        ' than the next one.
                        If iTag > lvl Then CheckConXG(lvl)

                    Case Else
                        'custom tag or missing subordinate tag?
                        CheckTagU_Code_8_0(lvl)
                End Select

            Case "DATA"
                CheckMissAttr(lvl)
                If iTag <= lvl Then Exit Sub
                lvl += 1
                Select Case sTag_Att(lvl, 0)
                    Case "DATE"
                        CheckMissAttr(lvl)
                        If iTag > lvl Then CheckDate7(lvl + 1)

                    Case "COPR"
                        CheckMissAttr(lvl)
                        If iTag > lvl Then CheckConX(lvl + 1)

                    Case Else
                        'custom tag or missing subordinate tag?
                        CheckTagU_Code_8_0(lvl)
                End Select

            Case Else
                'custom tag or missing subordinate tag?
                CheckTagU_Code_8_0(lvl)

        End Select

    End Sub

    'Check structures and names of level 2 and higher tags
    Private Sub CheckHead_Sour7(ByVal lvl As Integer)

        ' Same structure as CheckHead_Sour, except that contact tags and COPR pass the layer below
        ' to CheckCont7.
        Select Case sTag_Att(lvl, 0)
            Case "VERS", "NAME"
                CheckMissAttr(lvl)
                If iTag > lvl Then Call Mark_sOut(8)

            Case "CORP"
                CheckMissAttr(lvl)
                If iTag <= lvl Then Exit Sub
                lvl += 1

                Select Case sTag_Att(lvl, 0)
                    Case "ADDR"
                        CheckMissAttr(lvl)
                        If iTag > lvl Then CheckAddr(lvl + 1)

                    Case "EMAIL", "FAX", "PHON", "WWW"
                        CheckMissAttr(lvl)
                        If iTag > lvl Then CheckCont7(lvl + 1, True)

                    Case Else
                        'custom tag or missing subordinate tag?
                        CheckTagU_Code_8_0(lvl)
                End Select

            Case "DATA"
                CheckMissAttr(lvl)
                If iTag <= lvl Then Exit Sub
                lvl += 1
                Select Case sTag_Att(lvl, 0)
                    Case "DATE"
                        CheckMissAttr(lvl)
                        If iTag > lvl Then CheckDate7(lvl + 1)

                    Case "COPR"
                        CheckMissAttr(lvl)
                        If iTag > lvl Then CheckCont7(lvl + 1, True)

                    Case Else
                        'custom tag or missing subordinate tag?
                        CheckTagU_Code_8_0(lvl)
                End Select

            Case Else
                'custom tag or missing subordinate tag?
                CheckTagU_Code_8_0(lvl)

        End Select

    End Sub
    'Check structures and names of level 1 and higher tags
    Private Sub Check_Stat(ByVal lvl As Integer)

        ' DATE is a leaf, PLAC children are checked from the next layer, and NOTE and SOUR are
        ' delegated at the same layer.
        Select Case sTag_Att(lvl, 0)
            Case "DATE"
                CheckMissAttr(lvl)
                If iTag > lvl Then Call Mark_sOut(8)

            Case "PLAC"
                CheckMissAttr(lvl)
                ' A PLAC without children ends the check.
                If iTag <= lvl Then Exit Sub
                CheckPlac(lvl + 1)

            Case "NOTE"
                CheckNote(lvl)
            Case "SOUR"
                CheckSour(lvl)
            Case Else
                'custom tag or missing subordinate tag?
                CheckTagU_Code_8_0(lvl)
        End Select
    End Sub

    'Check structures and names of level 1 and higher tags
    Private Sub Check_Stat7(ByVal lvl As Integer)

        ' Same as Check_Stat, plus SNOTE, with each branch routed to its 7 variant.
        Select Case sTag_Att(lvl, 0)
            Case "DATE"
                CheckMissAttr(lvl)
                If iTag > lvl Then Call Mark_sOut(8)

            Case "PLAC"
                CheckMissAttr(lvl)
                If iTag <= lvl Then Exit Sub
                CheckPlac7(lvl + 1)

            Case "NOTE"
                CheckNote7(lvl)
            Case "SNOTE"
                CheckSnote7(lvl)
            Case "SOUR"
                CheckSour7(lvl)
            Case Else
                'custom tag or missing subordinate tag?
                CheckTagU_Code_8_0(lvl)
        End Select
    End Sub

    'Check structures and names of level 1 and higher tags
    Private Sub CheckType(ByVal lvl As Integer)

        ' TYPE is the only tag accepted at this layer, and it must be a leaf with a value.
        If sTag_Att(lvl, 0) = "TYPE" Then
            CheckMissAttr(lvl)
            If iTag > lvl Then Call Mark_sOut(8)
        Else
            CheckTagU_Code_8_0(lvl)
        End If
    End Sub
    'separate tag name from tag attribute for each tag layer
    Private Function GetTag_Text(ByVal sOut1 As String) As String(,)
        Dim i, ii As Integer
        ' The first character of sOut1 is skipped. Example: ".INDI.SOUR @S1@.PAGE 12" gives iTag =
        ' 2 and rows (INDI, ""), (SOUR, "@S1@"), (PAGE, "12"). The fields sTag and iTag are
        ' overwritten as a side effect.
        sTag = sOut1.Substring(1).Split(".")
        iTag = (sTag.Length - 1)
        Dim sA As String(,) = New String(iTag, 1) {}
        For i = 0 To iTag
            ' Only the first space separates name from value, so the value keeps any further
            ' spaces.
            ii = sTag(i).IndexOf(" ")
            If ii > -1 Then
                sA(i, 0) = sTag(i).Substring(0, ii)
                sA(i, 1) = sTag(i).Substring(ii + 1)
            Else
                sA(i, 0) = sTag(i)
                sA(i, 1) = ""
            End If
        Next
        GetTag_Text = sA
    End Function
    ' Prepare all tag names and write to output file
    Private Sub PrepOutTagName()
        Dim i, ir, ii As Integer
        ' This local iTag shadows the field, so the field set by GetTag_Text is not changed here;
        ' layers 0 to 9 are collected.
        Dim iTag As Integer = 9                                        'max. GEDCOM nesting level is 10
        Dim sTagLayer() As String
        Dim sOut1 As String
        Dim sGedTag As String = ""

        Dim lTagAll As New ArrayList

        Dim lTagL0 As New ArrayList
        Dim lTagStd As New ArrayList
        Dim lTagCust As New ArrayList
        Dim lTag7 As New ArrayList

        lTagAll.Clear()
        lTagStd.Clear()
        lTagCust.Clear()
        lTag7.Clear()
        ' One accumulator string per layer, built by appending ";" and a name.
        For i = 0 To iTag
            lTagAll.Add("")
        Next

        ' RemoveText replaces each sTagName entry in place, so the array holds bare tag paths
        ' afterwards.
        For i = 0 To sTagName.Length - 1                               ' for each available tag in sTag_Att
            sTagName(i) = RemoveText(sTagName(i))                      ' remove text
            sTagLayer = sTagName(i).Split(cDotSep)                     ' get tag from "." separated layers
            ' add tag layers to proper tag level
            For ii = 0 To sTagLayer.Length - 1
                lTagAll(ii) = lTagAll(ii) & ";" & sTagLayer(ii).Trim
            Next
        Next
        ' Write all tag names by layer
        WriteOut(lMs(60) & vbCrLf & "-".PadRight(80, "-"), "¤")
        For i = 0 To iTag                                              ' for each layer

            ' Layers no path reached stay empty and are skipped.
            If lTagAll(i).ToString.Length > 0 Then
                ' Each append starts with ";", so the leading one is removed before splitting.
                lTagAll(i) = lTagAll(i).ToString.TrimStart(";")
                lTagL0.Clear()
                lTagL0.AddRange(lTagAll(i).ToString.Split(";"))        ' convert tag string to tag array list
                'separate by ";" and convert into tag array list
                ' reduce adjacent identical tags to 1
                lTagL0 = PrepTagNames(Base.ReduceMulti2One(lTagL0))
                ii = 0
                While lTagL0.Count > 0
                    sOut1 = ""
                    ' At most 15 names per line. After the loop ir equals Min(15, Count), which is
                    ' exactly how many were written, so RemoveRange drops them; 20 names give one
                    ' line of 15 and one of 5.
                    For ir = 0 To Math.Min(14, lTagL0.Count - 1)
                        sOut1 &= " " & lTagL0.Item(ir)
                    Next
                    ' The first line of a layer shows the layer number and its name count padded
                    ' to 4; continuation lines are indented 8 spaces.
                    If ii = 0 Then
                        WriteOut(" " & i & lTagL0.Count.ToString.PadLeft(4, " ") & ": " & sOut1, "¤")
                    Else
                        WriteOut("        " & sOut1, "¤")
                    End If
                    ' Every name written, each with a leading space, is gathered for the combined
                    ' list over all layers.
                    sGedTag &= sOut1
                    ii += 1
                    lTagL0.RemoveRange(0, ir)
                End While
            End If
        Next

        'all tag names in one line, TRIM added
        lTagL0 = Base.ReduceMulti2One(Base.ConvST2AL(sGedTag.Trim, " "))
        ' The combined count is followed by notes on skipped HEAD and SUBM records and any other
        ' skipped tags.
        WriteOut(lTagL0.Count & lMs(61) _
        & IIf(chkSkipHead.Checked, " HEAD", "") _
        & IIf(chkSkipSubm.Checked, " SUBM", "") _
        & IIf(aSkipTag.Count > 0, lMs(62) & " " & Join(aSkipTag.ToArray, " "), ""), "¤")
        ' Counters by group: 0 standard, 1 custom, 2 not in the standard list.
        Dim iLayer(2) As Integer

        For i = 0 To lTagL0.Count - 1
            ' The group comes from the first character PrepTagNames left in place: "7#FOO" was cut
            ' to "#FOO", custom names keep "_", standard names have no marker.
            Select Case lTagL0(i).ToString()(0)
                Case "#"c                                              'tag not in the standard tag list
                    lTag7.Add(lTagL0(i))
                    iLayer(2) += 1
                Case "_"c                                              'custom tag
                    lTagCust.Add(lTagL0(i))
                    iLayer(1) += 1
                Case Else                                              'standard tag
                    lTagStd.Add(lTagL0(i))
                    iLayer(0) += 1
            End Select
        Next

        ' A group heading is written only if it has names; WriteTagNames empties the list it is
        ' given.
        If iLayer(0) > 0 Then
            WriteOut(Base.InsDat(lMs(63), iLayer(0).ToString.PadLeft(3), "", "", ""), "¤")
            Call WriteTagNames(lTagStd)
        End If
        If iLayer(1) > 0 Then
            WriteOut(Base.InsDat(lMs(64), iLayer(1).ToString.PadLeft(3), "", "", ""), "¤")
            Call WriteTagNames(lTagCust)
        End If
        If iLayer(2) > 0 Then
            WriteOut(Base.InsDat(lMs(65), iLayer(2).ToString.PadLeft(3), "", "", ""), "¤")
            Call WriteTagNames(lTag7)
        End If

    End Sub

    'Write up to 15 tags by line
    Private Sub WriteTagNames(ByVal aTag As ArrayList)
        ' The list is consumed: the caller's ArrayList is empty afterwards. As in PrepOutTagName,
        ' ir ends at Min(15, Count) after the For loop, which equals the number of names written.
        While aTag.Count > 0
            Dim sOut1 As String = ""
            Dim ir As Integer

            For ir = 0 To Math.Min(14, aTag.Count - 1)
                sOut1 &= " " & aTag.Item(ir)
            Next
            WriteOut("        " & sOut1, "¤")
            aTag.RemoveRange(0, ir)
        End While
    End Sub
    'sort lTag by name within tag level and convert back into ArrayList
    Private Function PrepTagNames(ByVal aTag As ArrayList) As ArrayList
        ' The same list is changed in place and returned. Prefixes 0, 4 and 7 make the sort place
        ' standard tags first, then custom, then unknown, each group alphabetical.
        If aTag.Count > 0 Then
            For i = 0 To aTag.Count - 1
                'sorting requires a leading sort prefix
                'Prefix "0" if head, trailer or other standard tags
                'Prefix "4" if custom tag (beginning with "_")
                'Prefix "7#" if tag is not in the standard tag list
                If aTag(i).ToString(0) <> "_" Then
                    ' The lookup in sTagAllStd is an exact, case-sensitive match.
                    If Array.IndexOf(sTagAllStd, aTag(i).ToString) < 0 Then
                        aTag(i) = "7#" & aTag(i)
                    Else
                        aTag(i) = "0" & aTag(i)
                    End If
                Else
                    aTag(i) = "4" & aTag(i)
                End If
            Next
            'sort alphabetically
            aTag.Sort()

            'prefix for sorting is not needed for output
            For i = 0 To aTag.Count - 1
                ' Dropping one character removes "0" and "4" entirely but leaves "#" on unknown
                ' tags, which marks them for PrepOutTagName.
                aTag.Item(i) = aTag(i).ToString.Substring(1)
            Next
        End If
        Return aTag
    End Function

    'remove text from tag string
    Private Function RemoveText(ByVal sTxt As String) As String
        Dim i, ii As Integer
        ' Example, writing the layer separator as ".": "!INDI.SOUR @S1@.PAGE 12" is split on
        ' spaces after its first character into "INDI.SOUR", "@S1@.PAGE", "12".
        Dim s() As String = sTxt.Substring(1).Split(" ")
        Dim iTmax As Integer = s.Length - 1
        Dim s1 As String = cDotSep & "€@"
        ' A word with a separator keeps only what follows it ("@S1@.PAGE" becomes "PAGE"); a word
        ' without one ("12") becomes the "€@" placeholder.
        For i = 1 To iTmax
            ii = s(i).IndexOf(cDotSep)
            If ii > -1 Then
                s(i) = s(i).Substring(ii + 1)
            Else
                s(i) = "€@"
            End If
        Next
        sTxt = Join(s, cDotSep)
        ' Rejoined, the example reads "INDI.SOUR.PAGE.€@"; removing separator plus placeholder
        ' leaves "INDI.SOUR.PAGE". Value words with no separator vanish this way.
        sTxt = sTxt.Replace(s1, "").TrimEnd(CChar(cDotSep))
        Return sTxt
    End Function
    Private Function CheckHeaderData(ByVal sFina As String) As Boolean
        Dim bError As Byte
        Dim boReturn As Boolean
        Dim sCoTr As String = ""

        If File.Exists(sFina) Then
            ' A file found in the program folder sets boGedErr and error code 8 without its header
            ' being read.
            boGedErr = Base.CheckPgmFolder(sFina, sAppDir, "", "")

            If boGedErr Then
                boReturn = True : bError = 8
            Else
                'read header data from file
                'also set CharSet parameter
                'sCoTr: Name of company transferring data
                boGedErr = Base.GetHeadData_G7(sFina, iCntGedO, bCharSet, sCharSet, sCoTr, bError, lMs(11), lMb(13), sGedVers)

                ' The version's leading element is compared as text, so "7" and above count as
                ' GEDCOM 7 and "5.5.1" does not.
                boGedVers7 = (sGedVers(0) >= "7")
                lblGedVers1.Text = IIf(boGedVers7, "7.x", "5.5.1")
                ' The chk55 option is available only for files that are not version 7.
                chk55.Enabled = Not CBool(boGedVers7)
                ' The result is True when bCharSet is 0, and also on every error path above.
                boReturn = (bCharSet = 0)
            End If

        Else
            boGedErr = True : boReturn = True : bError = 9
        End If

        If boGedErr Then
            ' Codes 1, 2, 4 and 8 write a status and show a dialog, 3 only writes a status and
            ' refreshes, 9 only writes a status; other codes produce no message.
            Select Case bError
                Case 1
                    WriteTss(lMb(82))
                    MessageBox.Show(Base.InsDat(lMb(20), "ged", "", "", ""), Base.InsDat(lMb(17), "ged", "", "", ""), MessageBoxButtons.OK, MessageBoxIcon.Error)

                Case 2
                    WriteTss(lMb(82))
                    MessageBox.Show(lMb(39) & Base.InsDat(lMb(81), CStr(1), "", "", ""), Base.InsDat(lMb(17), "ged", "", "", ""), MessageBoxButtons.OK, MessageBoxIcon.Error)

                Case 3
                    WriteTss(lMb(82))
                    Me.Refresh()
                Case 4
                    WriteTss(lMb(82))
                    MessageBox.Show(lMb(70), Base.InsDat(lMb(17), "ged", "", "", ""), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case 8
                    WriteTss(lMb(82))
                    MessageBox.Show(Base.InsDat(lMb(75), sFina, "", "", ""), Base.InsDat(lMb(17), "ged", "", "", ""), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case 9
                    WriteTss(Base.InsDat(lMb(33), "ged", "", "", ""))
            End Select
        End If

        Return boReturn
    End Function
    'Try to Delete file
    Private Sub DeleteFile(ByVal sFiNa As String, ByVal sMod As String)
        Dim boAgain As Boolean

        ' The delete is retried until it succeeds or the user cancels.
        Do
            boAgain = False
            Try
                File.Delete(sFiNa)
            Catch ex As Exception
                'Error deleting file
                Dim loe As DialogResult
                loe = MessageBox.Show(Base.InsDat(lMb(6), sMod, sFiNa, "", "") & ex.Message & lMb(7) & lMb(8), lMb(5), MessageBoxButtons.RetryCancel, MessageBoxIcon.Error)
                ' Cancel stops the whole application with End, not just this operation.
                If loe = Windows.Forms.DialogResult.Cancel Then End Else boAgain = True
            End Try

        Loop While boAgain

    End Sub

End Class

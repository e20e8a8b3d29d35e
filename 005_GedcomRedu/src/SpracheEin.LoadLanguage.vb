Partial Public Class SpracheEin

    ' Buffer for the list keys of the language file (arrPerSelPar, arrSrtProb, ...).
    Private arrFrm() As String

    ''' <summary>
    ''' Reads ged-xx.lng: [MessagesR] into lMs, [FormDataR] into lFd, [BaseMessages] into lMb,
    ''' [FormTextR] and [FormToolTipR] straight into the controls. Other sections are skipped.
    ''' </summary>
    Sub GetLngData()
        Dim LngDatei As String, strRow As String, stAr As Short
        Dim sSize As String
        Dim SR As IO.StreamReader
        Dim sPosO As Integer, sLen As Integer

        ' No separator is inserted here, so sLngDir has to end with one; sGedLng(0) names the
        ' active language file.
        LngDatei = GedRed.sLngDir & GedRed.sGedLng(0)
        ' Without a language file no text can be shown, so after the bilingual message End stops
        ' the whole application.
        If Not IO.File.Exists(LngDatei) Then
            MessageBox.Show("Keine Sprachdatei im Verzeichnis """ & GedRed.sLngDir & """ gefunden !" & vbCrLf &
                            "Language file """ & GedRed.sGedLng(0) & """ not found in folder """ & GedRed.sAppDir & "\lng"" !",
                            "Sprachdatei Fehler / Language File Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If

        SR = New IO.StreamReader(LngDatei, System.Text.Encoding.Default)
        Try
        strRow = SR.ReadLine
        Do Until strRow Is Nothing
            If strRow.StartsWith("//") OrElse strRow.StartsWith(" ") OrElse strRow.Length = 0 Then
            ElseIf strRow.StartsWith("[") Then
                ' A header may carry its array size in parentheses: "[MessagesR](350)" gives sPosO
                ' 11, sLen 15-11-1 = 3 and sSize "350"; without parentheses the size is "200".
                sPosO = strRow.IndexOf("(")
                sLen = strRow.IndexOf(")") - sPosO - 1
                sSize = If(sPosO > 0 AndAlso sLen > 0, strRow.Substring(sPosO + 1, sLen), "200")
                If strRow.StartsWith("[MessagesR]") Then
                    ' ReDim drops earlier contents and makes indices 0 to sSize valid, so a
                    ' repeated section starts over.
                    stAr = 1 : ReDim GedRed.lMs(CInt(sSize))
                ElseIf strRow.StartsWith("[FormDataR]") Then
                    stAr = 2 : ReDim GedRed.lFd(CInt(sSize))
                ElseIf strRow.StartsWith("[FormTextR]") Then
                    stAr = 3
                ElseIf strRow.StartsWith("[FormToolTipR]") Then
                    stAr = 4
                ElseIf strRow.StartsWith("[BaseMessages]") Then
                    stAr = 5 : ReDim GedRed.lMb(CInt(sSize))
                Else
                    ' Rows of an unknown section are ignored, like rows before the first header,
                    ' where stAr is still 0.
                    stAr = 0
                End If
            ElseIf stAr > 0 Then
                ' A trailing "%//" comment is cut off with the spaces before it, e.g. "12 Text
                ' %// hint" becomes "12 Text".
                sPosO = strRow.IndexOf("%//")
                If sPosO > -1 Then strRow = strRow.Substring(0, sPosO).TrimEnd
                ' The replacement runs after the skip test, so "%b" lets a text begin with a
                ' space, which a raw leading space would prevent.
                strRow = strRow.Replace("%b", " ").Replace("%n", vbCrLf)
                Select Case stAr
                    Case 1 : GedRed.Base.LngTxtBuild(strRow, GedRed.lMs)
                    Case 2 : GedRed.Base.LngTxtBuild(strRow, GedRed.lFd)
                    Case 3 : LngFrmTextBuild(strRow)
                    Case 4 : LngToolTipBuild(strRow)
                    Case 5 : GedRed.Base.LngTxtBuild(strRow, GedRed.lMb)
                End Select
            End If
            strRow = SR.ReadLine
        Loop
        Finally
            ' The reader is closed even when a build call throws.
            SR.Close()
        End Try
    End Sub

End Class

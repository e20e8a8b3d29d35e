' Turns list box entries into indented text, writes group and text pairs to the open writer, and
' fills the output path labels when the output options tab is entered.
Partial Public Class GedList
    Inherits System.Windows.Forms.Form

#Region "Ausgabe"
    Private Function GetLiBoDef(ByVal sDat As ListBox) As String
        Dim sDef As String = "   "
        Dim sTxt As String = ""
        Dim ix As Integer

        ' Each entry gets its own line indented by three spaces, so the text begins with a line
        ' break and an empty list gives "".
        For ix = 0 To sDat.Items.Count - 1
            '-- in den Text übertragen
            sTxt = sTxt & vbCrLf & sDef & sDat.Items(ix)
        Next
        Return sTxt
    End Function

    Private Function RemoveCrLf(ByVal sTxt As String) As String
        Return sTxt.Replace(vbCrLf, " ")
    End Function

    Private Sub ListAus(ByVal sGrp As String, ByVal sTxt As String)
        oFiWl.WriteLine(sGrp.Trim)
        oFiWl.WriteLine(sTxt)
    End Sub
#End Region

    Private Sub TabListOutOpt_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabListOutOpt.Enter


        Try
            ' For example, C:\a\fam.ged with x.glsd gives C:\a\list\fam_x.html; if path parsing
            ' throws, the label shows "...".
            lblOutHtml.Text = System.IO.Path.GetDirectoryName(txtGedDatei.Text) & "\list\" & System.IO.Path.GetFileNameWithoutExtension(txtGedDatei.Text) & _
                            "_" & System.IO.Path.GetFileNameWithoutExtension(cmbGlsdDatei.Text) & ".html"
        Catch ex As Exception
            lblOutHtml.Text = "..."
        End Try
        ' The CSV path is the HTML path with ".html" swapped for ".csv".
        lblOutCsv.Text = lblOutHtml.Text.Replace(".html", ".csv")

    End Sub

    Public Sub DevelOnOff()
        Dim pDev As Boolean

        If sAppDir.StartsWith(ProjectAppDir) Then
            pDev = Me.Text.IndexOf("Hans Beispiel,") > -1
        Else
            pDev = False
        End If


    End Sub


End Class

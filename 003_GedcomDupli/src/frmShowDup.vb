''' <summary>
''' MshowDup: lists the pairs in GedDup.iGedDupIdx; the chosen row is read by the merge window after
''' OK. Cancel returns Abort.
''' </summary>
Public Class frmShowDup

    Private Sub FrmShowDup_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        FillList()
    End Sub

    Private Sub FillList()
        Dim k As Integer
        lsvDup.Items.Clear()
        For Each i As Integer In GedDup.iGedDupIdx
            Dim it As New ListViewItem(CStr(i + 1))
            For k = 0 To 1
                Dim sRec As String = GedDup.sGedDup(0, GedDup.arrGedDup.IndexOf(GedDup.iGedDup(k, i)))
                ' without chkDupData only the record head and the name line are shown
                it.SubItems.Add(If(chkDupData.Checked, sRec.TrimEnd("¤"c).Replace("¤", " | "), sRec.Split("¤"c)(0).Substring(2) & " " & GetNameLine(sRec)))
            Next
            lsvDup.Items.Add(it)
        Next
        If lsvDup.Items.Count > 0 Then lsvDup.Items(0).Selected = True
    End Sub

    Private Function GetNameLine(ByVal sRec As String) As String
        For Each s As String In sRec.Split("¤"c)
            If s.StartsWith("1 NAME ") Then Return s.Substring(7)
        Next
        Return ""
    End Function

    Private Sub ChkDupData_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkDupData.CheckedChanged
        FillList()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click, lsvDup.DoubleClick
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub CmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        DialogResult = Windows.Forms.DialogResult.Abort
    End Sub
End Class

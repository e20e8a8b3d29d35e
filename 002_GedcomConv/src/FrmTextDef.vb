''' <summary>
''' Lets the user rename four source-name labels: loading shows the defaults from sSourNamO and the
''' current values from row 1 of sSourNam, without spaces or a trailing colon, and closing writes
''' the edits back to that row.
''' </summary>
Public Class FrmTextDef

    Private Sub TextDef_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblTagNam1.Text = GedcomConverterForm.sSourNamO(0).Trim.TrimEnd(CType(":", Char))
        lblTagNam2.Text = GedcomConverterForm.sSourNamO(1).Trim.TrimEnd(CType(":", Char))
        lblTagNam3.Text = GedcomConverterForm.sSourNamO(2).Trim.TrimEnd(CType(":", Char))
        lblTagNam4.Text = GedcomConverterForm.sSourNamO(3).Trim.TrimEnd(CType(":", Char))
        txtTag1.Text = GedcomConverterForm.sSourNam(1, 0).Trim.TrimEnd(CType(":", Char))
        txtTag2.Text = GedcomConverterForm.sSourNam(1, 1).Trim.TrimEnd(CType(":", Char))
        txtTag3.Text = GedcomConverterForm.sSourNam(1, 2).Trim.TrimEnd(CType(":", Char))
        txtTag4.Text = GedcomConverterForm.sSourNam(1, 3).Trim.TrimEnd(CType(":", Char))
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        ' Trimming strips surrounding spaces and every trailing colon, so "Author:" is not stored
        ' with a doubled colon, and a box holding only spaces becomes empty.
        If txtTag1.Text.Length > 0 Then txtTag1.Text = txtTag1.Text.Trim.TrimEnd(CType(":", Char))
        ' An empty box restores the sSourNamO default; otherwise the text is stored as " text: ",
        ' so "Author" becomes " Author: ", the padding the load step strips.
        GedcomConverterForm.sSourNam(1, 0) = CStr(IIf(txtTag1.Text.Length = 0, GedcomConverterForm.sSourNamO(0), " " & txtTag1.Text & ": "))
        If txtTag2.Text.Length > 0 Then txtTag2.Text = txtTag2.Text.Trim.TrimEnd(CType(":", Char))
        GedcomConverterForm.sSourNam(1, 1) = CStr(IIf(txtTag2.Text.Length = 0, GedcomConverterForm.sSourNamO(1), " " & txtTag2.Text & ": "))
        If txtTag3.Text.Length > 0 Then txtTag3.Text = txtTag3.Text.Trim.TrimEnd(CType(":", Char))
        GedcomConverterForm.sSourNam(1, 2) = CStr(IIf(txtTag3.Text.Length = 0, GedcomConverterForm.sSourNamO(2), " " & txtTag3.Text & ": "))
        If txtTag4.Text.Length > 0 Then txtTag4.Text = txtTag4.Text.Trim.TrimEnd(CType(":", Char))
        GedcomConverterForm.sSourNam(1, 3) = CStr(IIf(txtTag4.Text.Length = 0, GedcomConverterForm.sSourNamO(3), " " & txtTag4.Text & ": "))

        Close()
    End Sub

    Private Sub CmdClearNeu_Click(sender As Object, e As EventArgs) Handles cmdClearNeu.Click
        ' Only the boxes are emptied here; on close, each empty box falls back to its default
        ' label.
        txtTag1.Text = ""
        txtTag2.Text = ""
        txtTag3.Text = ""
        txtTag4.Text = ""
    End Sub
End Class

' [FormText] lines of the language file: "control=text" for the main window, or
' "form.control=text" for an option window (form = DfOpt, OaFrm, PsFrm, PaFrm, PfFrm, NaFrm,
' PhFrm, FoFrm, PrFrm, SetFrm, IdxFrm, StFrm, UtFrm); "form.Text" or "Text" sets the caption.
Partial Public Class SpracheEin

    Friend Shared Function FrmByKey(k As String) As Form
        Select Case k
            Case "", "OFB" : Return My.Forms.OFB
            Case "DfOpt" : Return OFB.DfOpt
            Case "OaFrm" : Return OFB.OaFrm
            Case "PsFrm" : Return OFB.PsFrm
            Case "PaFrm" : Return OFB.PaFrm
            Case "PfFrm" : Return OFB.PfFrm
            Case "NaFrm" : Return OFB.NaFrm
            Case "PhFrm" : Return OFB.PhFrm
            Case "FoFrm" : Return OFB.FoFrm
            Case "PrFrm" : Return OFB.PrFrm
            Case "SetFrm" : Return OFB.SetFrm
            Case "IdxFrm" : Return OFB.IdxFrm
            Case "StFrm" : Return OFB.StFrm
            Case "UtFrm" : Return OFB.UtFrm
        End Select
        Return Nothing
    End Function

    Private Sub LngFrmTextBuild(ByVal s As String)
        Dim b As String = "", c As String = ""
        If s.Length = 0 Then Exit Sub
        SplitNameText(b, c, s, "="c)
        If b = "" Then Exit Sub
        Dim sFrm As String = "", sCtl As String = b
        Dim p As Integer = b.IndexOf("."c)
        If p > 0 Then sFrm = b.Substring(0, p) : sCtl = b.Substring(p + 1)
        Dim frm As Form = FrmByKey(sFrm)
        If frm Is Nothing Then Exit Sub
        If sCtl = "Text" Then frm.Text = c : Exit Sub
        Dim found() As Control = frm.Controls.Find(sCtl, True)
        If found.Length > 0 Then
            found(0).Text = c
        Else
            ' Tab pages are not always reached by Find before the form is shown.
            For Each tc As Control In frm.Controls.Find("tabMain", True)
                For Each tp As TabPage In CType(tc, TabControl).TabPages
                    If tp.Name = sCtl Then tp.Text = c
                Next
            Next
        End If
    End Sub

End Class

' Print/Word options: symbol rows (standard sign, sign in a symbol font, graphic), the font of
' the print version and the letters at which the print file is split.
Partial Public Class FrmPrintOpt

    ' One row per symbol: standard radio, graphic radio, text box, picture (or Nothing), standard
    ' sign, graphic file (sGenGr order: geb tau tod beg ver hei sch par man fra unb).
    Private Function SymRows() As Object()()
        Return New Object()() {
            New Object() {rdbBiSf, rdbBiGr, txtBirt, picBirt, OFB.sSignC(0), 0},
            New Object() {rdbChSf, rdbChGr, txtChr, picChr, OFB.sSignC(1), 1},
            New Object() {rdbDeSf, rdbDeGr, txtDeat, picDeat, OFB.sSignC(2), 2},
            New Object() {rdbBuSf, rdbBuGr, txtBuri, picBuri, OFB.sSignC(3), 3},
            New Object() {rdbMaSf, rdbMaGr, txtMarr, picMarr, OFB.sSignC(4), 5},
            New Object() {rdbDiSf, rdbDiGr, txtDiv, picDiv, OFB.sSignC(5), 6},
            New Object() {rdbPmSf, rdbPmGr, txtPart, picPart, OFB.sSignC(6), 7},
            New Object() {rdbPdSf, rdbPdGr, txtSepa, picSepa, OFB.sSignC(7), 4},
            New Object() {rdbDaSf, rdbDaGr, txtDia, picDia, OFB.sSignC(8), 4},
            New Object() {rdbMalSf, rdbMalGr, txtMale, picMale, OFB.sSexC(0), 8},
            New Object() {rdbFemSf, rdbFemGr, txtFema, picFema, OFB.sSexC(1), 9},
            New Object() {rdbUnkSf, rdbUnkGr, txtUnkn, Nothing, "", 10}}
    End Function

    ''' <summary>
    ''' c = "x" shows the chosen font in the status line; any other value stores it into
    ''' OFB.sFontGz (name, size in points, bold, italic) for the .ofd file and the print CSS.
    ''' </summary>
    Private Sub TransFont2Arr(c As Char)
        Dim fnt As Font = lblFontSize.Font
        If c = "x"c Then
            WriteTss(Base.InsDat(lMs(311), fnt.Name, fnt.SizeInPoints.ToString(Globalization.CultureInfo.InvariantCulture), "", ""))
            Exit Sub
        End If
        If OFB.sFontGz Is Nothing Then ReDim OFB.sFontGz(0, 3)
        OFB.sFontGz(0, 0) = fnt.Name
        OFB.sFontGz(0, 1) = fnt.SizeInPoints.ToString(Globalization.CultureInfo.InvariantCulture)
        OFB.sFontGz(0, 2) = If(fnt.Bold, "1", "0")
        OFB.sFontGz(0, 3) = If(fnt.Italic, "1", "0")
    End Sub

    ' Rows set to "graphic" show the picture of the symbol instead of the sign.
    Private Sub SetFontGrafik()
        Dim sImg As String = IO.Path.Combine(OFB.sAppDir, "img")
        For Each r As Object() In SymRows()
            Dim gr As RadioButton = CType(r(1), RadioButton)
            Dim pic As PictureBox = CType(r(3), PictureBox)
            If pic Is Nothing Then Continue For
            pic.Visible = gr.Checked
            CType(r(2), TextBox).Visible = Not gr.Checked
            If gr.Checked AndAlso pic.Image Is Nothing AndAlso OFB.sGenGrS IsNot Nothing Then
                Dim f As String = IO.Path.Combine(sImg, OFB.sGenGrS(CInt(r(5))))
                If IO.File.Exists(f) Then pic.Image = Image.FromStream(IO.File.OpenRead(f))
            End If
        Next
    End Sub

    ' Rows set to "standard" get the plain sign of the language file in the window font.
    Private Sub SetStandardText()
        For Each r As Object() In SymRows()
            If CType(r(0), RadioButton).Checked Then
                Dim t As TextBox = CType(r(2), TextBox)
                t.Font = Me.Font
                t.Text = CStr(r(4))
                t.Visible = True
                If r(3) IsNot Nothing Then CType(r(3), PictureBox).Visible = False
            End If
        Next
    End Sub

    Private Sub FrmPrintOpt_Load(sender As Object, e As EventArgs) Handles Me.Load
        SetStandardText()
        SetFontGrafik()
        SetTextColor(99)
        ChkPrntSplit_CheckedChanged(Nothing, Nothing)
    End Sub

    ' The split letters only count when the print file is split; nudSplitPrint parts need
    ' nudSplitPrint - 1 letters.
    Private Sub ChkPrntSplit_CheckedChanged(sender As Object, e As EventArgs) Handles chkPrntSplit.CheckedChanged
        pnlSplitPrint.Enabled = chkPrntSplit.Checked
        NudSplitPrint_ValueChanged(Nothing, Nothing)
    End Sub

    Private Sub NudSplitPrint_ValueChanged(sender As Object, e As EventArgs) Handles nudSplitPrint.ValueChanged
        Dim t() As TextBox = {txtSplit1, txtSplit2, txtSplit3, txtSplit4, txtSplit5, txtSplit6, txtSplit7, txtSplit8}
        For i As Integer = 0 To t.Length - 1
            t(i).Enabled = chkPrntSplit.Checked AndAlso i < nudSplitPrint.Value - 1
        Next
    End Sub

    ' A split mark is one capital letter.
    Private Sub TxtSplit_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSplit1.KeyPress, txtSplit2.KeyPress, txtSplit3.KeyPress, txtSplit4.KeyPress
        If Char.IsControl(e.KeyChar) Then Exit Sub
        If Not Char.IsLetter(e.KeyChar) Then e.Handled = True : Exit Sub
        e.KeyChar = Char.ToUpper(e.KeyChar)
        CType(sender, TextBox).Text = ""
    End Sub

End Class

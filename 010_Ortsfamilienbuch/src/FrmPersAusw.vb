' Person selection (PaFrm): up to five conditions on data fields (text contains / does not
' contain, or a date range) and four logical links of them; CheckFormel turns the window into
' the arrays AusSelect.SelectPerson_13 evaluates.
Public Class FrmPersAusw
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents cmbDf0, cmbDf1, cmbDf2, cmbDf3, cmbDf4, cmbDv0, cmbDv1, cmbDv2, cmbDv3, cmbDv4 As ComboBox
    Friend WithEvents txtDf0, txtDf1, txtDf2, txtDf3, txtDf4, txtVd0, txtVd1, txtVd2, txtBd0, txtBd1, txtBd2 As TextBox
    Friend WithEvents chkTb0, chkTb1, chkTb2, chkTb3, chkTb4 As CheckBox
    Friend WithEvents cmbW10, cmbW11, cmbW12, cmbW13, cmbWv0, cmbWv1, cmbWv2, cmbWv3, cmbW20, cmbW21, cmbW22, cmbW23 As ComboBox
    Friend WithEvents cmdLoe0, cmdLoeB0, cmdNeu, cmdPrüf, cmdSchliessen As Button
    Friend WithEvents grpVergleich, grpLogik As GroupBox
    Friend WithEvents lblSt, lblTb, lblVd0, lblVd1 As Label
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Arrays over the same controls as the named fields, so rows can be handled by index: five
    ''' condition rows (cDf, cDv, tDf, kTb) and four logic rows (cW1, cWv, cW2).
    ''' </summary>
    Private cDf(), cDv(), cW1(), cWv(), cW2() As ComboBox
    ''' <summary>
    ''' tVd and tBd have only three entries, so date ranges exist only on condition rows 0 to 2 and
    ''' every access to them is guarded by i &lt; 3.
    ''' </summary>
    Private tDf(), tVd(), tBd() As TextBox
    Private kTb() As CheckBox

    Public Sub New()
        components = New System.ComponentModel.Container()
        ToolTip1 = New ToolTip(components)
        grpVergleich = New GroupBox With {.Name = "grpVergleich", .Location = New Point(8, 4), .Size = New Size(620, 175)}
        lblSt = New Label With {.Name = "lblSt", .Text = "Text", .Location = New Point(250, 14), .AutoSize = True}
        lblTb = New Label With {.Name = "lblTb", .Text = "P", .Location = New Point(575, 14), .AutoSize = True}
        lblVd0 = New Label With {.Name = "lblVd0", .Text = "von", .Location = New Point(380, 14), .AutoSize = True}
        lblVd1 = New Label With {.Name = "lblVd1", .Text = "bis", .Location = New Point(470, 14), .AutoSize = True}
        grpVergleich.Controls.AddRange(New Control() {lblSt, lblTb, lblVd0, lblVd1})
        cDf = New ComboBox(4) {} : cDv = New ComboBox(4) {} : tDf = New TextBox(4) {} : kTb = New CheckBox(4) {}
        tVd = New TextBox(2) {} : tBd = New TextBox(2) {}
        For i As Integer = 0 To 4
            Dim y As Integer = 32 + 27 * i
            cDf(i) = New ComboBox With {.Name = "cmbDf" & i, .Location = New Point(8, y), .Width = 130, .DropDownStyle = ComboBoxStyle.DropDownList}
            cDv(i) = New ComboBox With {.Name = "cmbDv" & i, .Location = New Point(143, y), .Width = 100, .DropDownStyle = ComboBoxStyle.DropDownList}
            tDf(i) = New TextBox With {.Name = "txtDf" & i, .Location = New Point(250, y), .Width = 120}
            kTb(i) = New CheckBox With {.Name = "chkTb" & i, .Location = New Point(578, y), .AutoSize = True}
            grpVergleich.Controls.AddRange(New Control() {cDf(i), cDv(i), tDf(i), kTb(i)})
            If i < 3 Then
                tVd(i) = New TextBox With {.Name = "txtVd" & i, .Location = New Point(380, y), .Width = 85}
                tBd(i) = New TextBox With {.Name = "txtBd" & i, .Location = New Point(470, y), .Width = 85}
                grpVergleich.Controls.AddRange(New Control() {tVd(i), tBd(i)})
            End If
        Next
        cmbDf0 = cDf(0) : cmbDf1 = cDf(1) : cmbDf2 = cDf(2) : cmbDf3 = cDf(3) : cmbDf4 = cDf(4)
        cmbDv0 = cDv(0) : cmbDv1 = cDv(1) : cmbDv2 = cDv(2) : cmbDv3 = cDv(3) : cmbDv4 = cDv(4)
        txtDf0 = tDf(0) : txtDf1 = tDf(1) : txtDf2 = tDf(2) : txtDf3 = tDf(3) : txtDf4 = tDf(4)
        chkTb0 = kTb(0) : chkTb1 = kTb(1) : chkTb2 = kTb(2) : chkTb3 = kTb(3) : chkTb4 = kTb(4)
        txtVd0 = tVd(0) : txtVd1 = tVd(1) : txtVd2 = tVd(2) : txtBd0 = tBd(0) : txtBd1 = tBd(1) : txtBd2 = tBd(2)
        cmdLoe0 = New Button With {.Name = "cmdLoe0", .Text = "X", .Location = New Point(590, 145), .Width = 25}
        grpVergleich.Controls.Add(cmdLoe0)
        grpLogik = New GroupBox With {.Name = "grpLogik", .Location = New Point(8, 182), .Size = New Size(620, 135)}
        cW1 = New ComboBox(3) {} : cWv = New ComboBox(3) {} : cW2 = New ComboBox(3) {}
        For i As Integer = 0 To 3
            Dim y As Integer = 18 + 27 * i
            cW1(i) = New ComboBox With {.Name = "cmbW1" & i, .Location = New Point(8, y), .Width = 90, .DropDownStyle = ComboBoxStyle.DropDownList}
            cWv(i) = New ComboBox With {.Name = "cmbWv" & i, .Location = New Point(103, y), .Width = 70, .DropDownStyle = ComboBoxStyle.DropDownList}
            cW2(i) = New ComboBox With {.Name = "cmbW2" & i, .Location = New Point(178, y), .Width = 90, .DropDownStyle = ComboBoxStyle.DropDownList}
            grpLogik.Controls.AddRange(New Control() {cW1(i), cWv(i), cW2(i)})
        Next
        cmbW10 = cW1(0) : cmbW11 = cW1(1) : cmbW12 = cW1(2) : cmbW13 = cW1(3)
        cmbWv0 = cWv(0) : cmbWv1 = cWv(1) : cmbWv2 = cWv(2) : cmbWv3 = cWv(3)
        cmbW20 = cW2(0) : cmbW21 = cW2(1) : cmbW22 = cW2(2) : cmbW23 = cW2(3)
        cmdLoeB0 = New Button With {.Name = "cmdLoeB0", .Text = "X", .Location = New Point(590, 100), .Width = 25}
        grpLogik.Controls.Add(cmdLoeB0)
        cmdNeu = New Button With {.Name = "cmdNeu", .Text = "Neu", .Location = New Point(8, 325), .Width = 80}
        cmdPrüf = New Button With {.Name = "cmdPrüf", .Text = "Prüfen", .Location = New Point(96, 325), .Width = 80}
        cmdSchliessen = New Button With {.Name = "cmdSchliessen", .Text = "OK", .Location = New Point(548, 325), .Width = 80}
        Controls.AddRange(New Control() {grpVergleich, grpLogik, cmdNeu, cmdPrüf, cmdSchliessen})
        Name = "FrmPersAusw"
        ClientSize = New Size(636, 358)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False : MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        ' Filled here already; when OFB.lFd is not loaded yet the lists get blank entries of the
        ' same count, and calling FillLists again fills in the names while keeping the selections.
        FillLists()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    ' Field names and operators come from the language file (FormData 40-59); the row list of
    ' the logic part names the condition rows 1-9.
    Public Sub FillLists()
        ' Index 0 is the empty entry for no field; 1 to 8 come from OFB.lFd(41) to OFB.lFd(48).
        Dim sF() As String = {"", "", "", "", "", "", "", "", ""}
        Dim sV() As String = {"", ""}, sL() As String = {"", "", ""}
        ' Needs more than 60 entries; otherwise the blank defaults keep the same counts, so stored
        ' indices stay valid.
        If OFB.lFd IsNot Nothing AndAlso OFB.lFd.Length > 60 Then
            For i As Integer = 1 To 8 : sF(i) = If(OFB.lFd(40 + i), "") : Next
            ' If(x, "") turns a missing text into an empty one; sL starts with an empty entry,
            ' which CheckFormel treats as no link chosen.
            sV = {If(OFB.lFd(50), ""), If(OFB.lFd(51), "")} : sL = {"", If(OFB.lFd(52), ""), If(OFB.lFd(53), "")}
        End If
        For i As Integer = 0 To 4
            ' Selections are remembered before the lists are cleared; Math.Max turns -1 (nothing
            ' selected) into 0.
            Dim k As Integer = Math.Max(0, cDf(i).SelectedIndex), m As Integer = Math.Max(0, cDv(i).SelectedIndex)
            ' Rows 3 and 4 get only the first OFB.bIdxDat entries, so the indices from OFB.bIdxDat
            ' on, which CheckFormel reads as date ranges, are offered only on rows 0 to 2, the
            ' rows with date boxes; with OFB.bIdxDat = 5 rows 3 and 4 list indices 0 to 4.
            cDf(i).Items.Clear() : cDf(i).Items.AddRange(If(i < 3, sF, sF.Take(OFB.bIdxDat).ToArray()))
            cDv(i).Items.Clear() : cDv(i).Items.AddRange(sV)
            cDf(i).SelectedIndex = Math.Min(k, cDf(i).Items.Count - 1) : cDv(i).SelectedIndex = m
        Next
        For i As Integer = 0 To 3
            Dim k1 As Integer = Math.Max(0, cW1(i).SelectedIndex), k2 As Integer = Math.Max(0, cWv(i).SelectedIndex), k3 As Integer = Math.Max(0, cW2(i).SelectedIndex)
            cW1(i).Items.Clear() : cW2(i).Items.Clear() : cWv(i).Items.Clear()
            ' Logic row i lists the empty entry plus 1 to 5 + i, where 1 to 5 are the condition
            ' rows and 6 upward the earlier logic rows; for i = 2 the list is "", 1 to 7.
            For r As Integer = 0 To 5 + i
                cW1(i).Items.Add(If(r = 0, "", CStr(r))) : cW2(i).Items.Add(If(r = 0, "", CStr(r)))
            Next
            cWv(i).Items.AddRange(sL)
            cW1(i).SelectedIndex = k1 : cWv(i).SelectedIndex = k2 : cW2(i).SelectedIndex = k3
        Next
    End Sub

    ' Sets one condition row from its "SelectPersA" part (see OfdInOut.TransMaskOfbData).
    Public Sub SetRowA(ByVal i As Integer, ByVal s As String)
        Dim k As Integer = 0
        ' The first two characters are the field index plus 10, so "13..." gives 3; a shorter or
        ' non-numeric start gives 0.
        If s.Length >= 2 AndAlso IsNumeric(s.Substring(0, 2)) Then k = CInt(s.Substring(0, 2)) - 10
        ' An index outside the row's list falls back to 0, which matters for rows 3 and 4 with
        ' their shorter list.
        If k < 0 OrElse k >= cDf(i).Items.Count Then k = 0
        cDf(i).SelectedIndex = k
        ' Date form: after the code come the from-date (10 characters), the to-date and a final
        ' flag character; r = "1850.01.011900.12.311" gives 1850.01.01, 1900.12.31 and a checked
        ' box.
        If i < 3 AndAlso k >= OFB.bIdxDat Then
            Dim r As String = s.Substring(2)
            tVd(i).Text = If(r.Length >= 10, r.Substring(0, 10), r)
            ' Mid counts from 1, so position 11 is the first character after the from-date, and
            ' the length r.Length - 11 leaves out the final flag.
            tBd(i).Text = If(r.Length > 10, Mid(r, 11, Math.Max(0, r.Length - 11)), "")
            kTb(i).Checked = r.EndsWith("1") : tDf(i).Text = ""
        Else
            ' Text form: character 2 picks the operator ("1" the second one), character 3 the
            ' check box, and the rest is the pattern; for a text field "1201Smith;" gives field 2,
            ' the first operator, a checked box and "Smith;".
            cDv(i).SelectedIndex = If(s.Length > 2 AndAlso s(2) = "1"c, 1, 0)
            kTb(i).Checked = s.Length > 3 AndAlso s(3) = "1"c
            tDf(i).Text = If(s.Length > 4, s.Substring(4), "")
            If i < 3 Then tVd(i).Text = "" : tBd(i).Text = ""
        End If
    End Sub

    ' Sets one logic row from its "SelectPersB" part: two digits, one digit, two digits.
    Public Sub SetRowB(ByVal i As Integer, ByVal s As String)
        ' Padding with zeros lets short parts parse: "11" becomes "11000", giving a = 1, b = 0 and
        ' c = -10, which falls back to 0.
        s = s.PadRight(5, "0"c)
        ' Val gives 0 for non-digits; the two row numbers carry an offset of 10 and the link digit
        ' none, so "11215" gives rows 1 and 5 with link entry 2.
        Dim a As Integer = CInt(Val(s.Substring(0, 2))) - 10, b As Integer = CInt(Val(s.Substring(2, 1))), c As Integer = CInt(Val(s.Substring(3, 2))) - 10
        cW1(i).SelectedIndex = If(a < 0 OrElse a >= cW1(i).Items.Count, 0, a)
        cWv(i).SelectedIndex = If(b < 0 OrElse b > 2, 0, b)
        cW2(i).SelectedIndex = If(c < 0 OrElse c >= cW2(i).Items.Count, 0, c)
    End Sub

    ' Transfers the window into bPaA/sPaA/sPaAd/boPaA/bPaB and iIdxFmax. Returns True when the
    ' formula is faulty (a link to an empty or later row, or a date range without dates).
    Public Function CheckFormel() As Boolean
        Dim boErr As Boolean = False
        ' -1 means nothing is in use; the loops raise it to the highest row in use, counting
        ' condition rows 0 to 4 and logic row i as 5 + i.
        OFB.iIdxFmax = -1
        For i As Integer = 0 To 4
            Dim l As Integer = Math.Max(0, cDf(i).SelectedIndex)
            ' The operator is stored as 2 for the second entry and as 1 otherwise, including when
            ' nothing is selected.
            OFB.bPaA(i, 0) = l : OFB.bPaA(i, 1) = If(cDv(i).SelectedIndex = 1, 2, 1)
            OFB.boPaA(i, 0) = kTb(i).Checked
            ' Reset first so a row switched off leaves no old pattern or dates behind.
            OFB.sPaA(i, 0) = "" : OFB.sPaAd(i, 0) = "" : OFB.sPaAd(i, 1) = ""
            If l > 0 Then
                If l >= OFB.bIdxDat AndAlso i < 3 Then
                    ' Empty bounds take the widest default, so one open end is allowed: an empty
                    ' from-date gives 0000.00.00, an empty to-date 9999.99.99; only both empty
                    ' counts as a fault.
                    OFB.sPaAd(i, 0) = DateKey(tVd(i).Text, "0000.00.00") : OFB.sPaAd(i, 1) = DateKey(tBd(i).Text, "9999.99.99")
                    If tVd(i).Text.Trim = "" AndAlso tBd(i).Text.Trim = "" Then boErr = True
                Else
                    ' Patterns are separated by ";" and the list ends with ";" (the last item is
                    ' only the end mark for SelectPerson_13).
                    OFB.sPaA(i, 0) = tDf(i).Text.Trim.TrimEnd(";"c) & ";"
                    If tDf(i).Text.Trim = "" Then boErr = True
                End If
                OFB.iIdxFmax = i
            End If
        Next
        For i As Integer = 0 To 3
            Dim a As Integer = Math.Max(0, cW1(i).SelectedIndex), b As Integer = Math.Max(0, cWv(i).SelectedIndex), c As Integer = Math.Max(0, cW2(i).SelectedIndex)
            OFB.bPaB(i, 0) = a : OFB.bPaB(i, 1) = b : OFB.bPaB(i, 2) = c
            If a > 0 Then
                ' A link needs both rows and a link type and may name only rows up to the highest
                ' used so far; with conditions in rows 0 and 1 (iIdxFmax 1), linking 1 and 3 fails
                ' because 3 - 1 = 2 > 1.
                If b = 0 OrElse c = 0 OrElse a > 5 + i OrElse c > 5 + i OrElse a - 1 > OFB.iIdxFmax OrElse c - 1 > OFB.iIdxFmax Then boErr = True
                ' This logic row becomes number 6 + i in the lists, so later logic rows may refer
                ' to it.
                OFB.iIdxFmax = 5 + i
            End If
        Next
        ' Any fault leaves the arrays filled but sets iIdxFmax to -1, the same value an empty
        ' window gives.
        If boErr Then OFB.iIdxFmax = -1
        ' The selection button of the main window is red only while a formula without faults uses
        ' at least one row.
        OFB.cmdPersAusw.ForeColor = If(OFB.iIdxFmax >= 0, Color.Red, SystemColors.ControlText)
        Return boErr
    End Function

    ' "1.5.1850" or "1850" to the sortable form "1850.05.01"; empty gives the default.
    Private Shared Function DateKey(ByVal s As String, ByVal sDef As String) As String
        s = s.Trim
        If s = "" Then Return sDef
        Dim p() As String = s.Split("."c, "/"c, "-"c)
        ' Year only: month and day come from the default, so "1850" gives 1850.00.00 as the lower
        ' and 1850.99.99 as the upper bound, covering the whole year.
        If p.Length = 1 Then Return p(0).PadLeft(4, "0"c) & sDef.Substring(4)
        ' Month and year: "5.1850" gives 1850.05 followed by ".00" or ".99" from the default.
        If p.Length = 2 Then Return p(1).PadLeft(4, "0"c) & "." & p(0).PadLeft(2, "0"c) & sDef.Substring(7)
        ' Day, month and year: "1.5.1850" gives 1850.05.01; parts after the third are ignored.
        Return p(2).PadLeft(4, "0"c) & "." & p(1).PadLeft(2, "0"c) & "." & p(0).PadLeft(2, "0"c)
    End Function

    Private Sub CmdLoe0_Click(sender As Object, e As EventArgs) Handles cmdLoe0.Click
        For i As Integer = 0 To 4
            cDf(i).SelectedIndex = 0 : cDv(i).SelectedIndex = 0 : tDf(i).Text = "" : kTb(i).Checked = False
            If i < 3 Then tVd(i).Text = "" : tBd(i).Text = ""
        Next
    End Sub

    Private Sub CmdLoeB0_Click(sender As Object, e As EventArgs) Handles cmdLoeB0.Click
        For i As Integer = 0 To 3 : cW1(i).SelectedIndex = 0 : cWv(i).SelectedIndex = 0 : cW2(i).SelectedIndex = 0 : Next
    End Sub

    Private Sub CmdNeu_Click(sender As Object, e As EventArgs) Handles cmdNeu.Click
        CmdLoe0_Click(sender, e) : CmdLoeB0_Click(sender, e)
    End Sub

    Private Sub CmdPrüf_Click(sender As Object, e As EventArgs) Handles cmdPrüf.Click
        ' Checks the formula, stores the result in OFB.boPaErr and shows one of two messages in
        ' the status line while the window stays open.
        OFB.boPaErr = CheckFormel()
        OFB.WriteTss(If(OFB.boPaErr, OFB.lMs(301), OFB.lMs(302)))
    End Sub

    Private Sub CmdSchliessen_Click(sender As Object, e As EventArgs) Handles cmdSchliessen.Click
        ' OK closes only when the formula has no faults; otherwise a warning appears and the
        ' window stays open for correction, with OFB.boPaErr set.
        OFB.boPaErr = CheckFormel()
        If OFB.boPaErr Then
            MessageBox.Show(OFB.lMs(301), OFB.lMb(18), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            Close()
        End If
    End Sub
End Class

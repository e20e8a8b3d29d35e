''' <summary>
''' Person selection: rows A0-A4 compare a data field (cmbDf, index into GedRed.iPaDf) with search
''' patterns ("=" match, "&lt;&gt;" no match) or, for date fields (index &gt;= bIdxDat, rows A0-A2),
''' with a date range; rows B0-B3 combine two earlier rows with AND/OR. The last valid row is the
''' result. The simple selection instead takes "surname;given name" patterns from lstTextDef.
''' </summary>
Public Class FrmPersonenAuswahl

    ''' <summary>
    ''' Row i of this array is comparison row Ai, and a logic combo selects it as operand index i +
    ''' 1. Each call builds a new array over the same controls.
    ''' </summary>
    Private Function Rows() As (df As ComboBox, dv As ComboBox, tf As TextBox)()
        Return {(cmbDf0, cmbDv0, txtDf0), (cmbDf1, cmbDv1, txtDf1), (cmbDf2, cmbDv2, txtDf2), (cmbDf3, cmbDv3, txtDf3), (cmbDf4, cmbDv4, txtDf4)}
    End Function
    ''' <summary>
    ''' Each logic row Bi has two operand combos, w1 and w2, and an operator combo wv. Index 0 means
    ''' "none" in all three.
    ''' </summary>
    Private Function Logic() As (w1 As ComboBox, wv As ComboBox, w2 As ComboBox)()
        Return {(cmbW10, cmbWv0, cmbW20), (cmbW11, cmbWv1, cmbW21), (cmbW12, cmbWv2, cmbW22), (cmbW13, cmbWv3, cmbW23)}
    End Function
    ''' <summary>
    ''' Only rows A0-A2 have date-range boxes (from vd, to bd), so only those rows can compare date
    ''' fields.
    ''' </summary>
    Private Function Dates() As (vd As TextBox, bd As TextBox)()
        Return {(txtVd0, txtBd0), (txtVd1, txtBd1), (txtVd2, txtBd2)}
    End Function

    ''' <summary>
    ''' Clears all comparison and logic rows.
    ''' </summary>
    Public Sub InitPersA()
        For Each r In Rows()
            ' Data field index 0 marks a row as unused. The index is -1 only while the combo has
            ' no items.
            r.df.SelectedIndex = If(r.df.Items.Count > 0, 0, -1) : r.dv.SelectedIndex = 0 : r.tf.Text = ""
        Next
        For Each d In Dates()
            ' A fresh range runs from GedRed.sDat0 to 9999.12.31 in the yyyy.mm.dd form that
            ' CheckFormel demands, so it excludes no dated value.
            d.vd.Text = GedRed.sDat0 : d.bd.Text = "9999.12.31"
        Next
        For Each c As CheckBox In {chkTb0, chkTb1, chkTb2, chkTb3, chkTb4} : c.Checked = False : Next
        For Each l In Logic()
            l.w1.SelectedIndex = 0 : l.wv.SelectedIndex = If(l.wv.Items.Count > 0, 0, -1) : l.w2.SelectedIndex = 0
        Next
        ' Resetting the colour clears the "check pending" mark that the change handlers set.
        cmdPrüf.ForeColor = SystemColors.ControlText
    End Sub

    ''' <summary>
    ''' Clears the simple selection.
    ''' </summary>
    Public Sub InitPersEinf()
        lstTextDef.Items.Clear()
        txtNnam.Text = "" : txtVnam.Text = ""
        ' Switching back to the standard selection re-enables the formula groups through
        ' RdbSelect_CheckedChanged.
        rdbStdSelect.Checked = True
    End Sub

    ''' <summary>
    ''' Checks every row; sets GedRed.iIdxFmax to the last valid row (-1 if none) and returns False
    ''' when a started row is incomplete or refers to a later or empty row.
    ''' </summary>
    Public Function CheckFormel() As Boolean
        Dim Ok As Boolean = True
        ' boRow(0..4) holds the validity of A0-A4 and boRow(5..8) that of B0-B3. A logic combo
        ' index k refers to boRow(k - 1).
        Dim boRow(8) As Boolean
        GedRed.iIdxFmax = -1
        ' The simple selection needs no formula, so iIdxFmax stays -1 and the check always passes.
        If rdbEinfSelect.Checked Then Return True
        Dim r = Rows()
        For i As Integer = 0 To 4
            Dim ix As Integer = r(i).df.SelectedIndex
            ' An unused row (index 0) is skipped and does not count as an error.
            If ix > 0 Then
                If i < 3 AndAlso ix >= GedRed.bIdxDat Then
                    ' Both bounds must have the exact pattern, so "1850.01.01" passes and
                    ' "1850.1.1" makes the row invalid.
                    boRow(i) = Dates()(i).vd.Text Like "####.##.##" AndAlso Dates()(i).bd.Text Like "####.##.##"
                Else
                    ' A non-date row needs an operator and a non-empty pattern. A date field
                    ' chosen in row A3 or A4 fails here because those rows have no date boxes.
                    boRow(i) = ix < GedRed.bIdxDat AndAlso r(i).dv.SelectedIndex > 0 AndAlso r(i).tf.Text.Length > 0
                End If
                ' Rows are scanned in ascending order, so iIdxFmax ends on the highest valid row.
                ' An invalid started row only clears Ok.
                If boRow(i) Then GedRed.iIdxFmax = i Else Ok = False
            End If
        Next
        Dim l = Logic()
        For i As Integer = 0 To 3
            Dim ix As Integer = l(i).w1.SelectedIndex, ix2 As Integer = l(i).w2.SelectedIndex
            If ix > 0 Then
                ' Both operands must be distinct rows that are already valid. B rows are filled in
                ' order, so a reference to the row itself or to a later B row still reads False.
                ' Example: B1 using operand 8 reads boRow(7) (B2), which is False, so B1 fails.
                boRow(5 + i) = l(i).wv.SelectedIndex > 0 AndAlso ix2 > 0 AndAlso ix <> ix2 AndAlso boRow(ix - 1) AndAlso boRow(ix2 - 1)
                ' A valid logic row always lies after every comparison row, so it becomes the
                ' result row.
                If boRow(5 + i) Then GedRed.iIdxFmax = 5 + i Else Ok = False
            End If
        Next
        ' Red marks a failed or still-pending check.
        cmdPrüf.ForeColor = If(Ok, SystemColors.ControlText, Color.Red)
        Return Ok
    End Function

    Private Sub CmbDf_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDf0.SelectedIndexChanged, cmbDf1.SelectedIndexChanged, cmbDf2.SelectedIndexChanged
        ' Only rows A0-A2 use this handler, and the sender's position in the array gives the row
        ' number. Rows A3 and A4 go through Changed because they have no date boxes.
        Dim i As Integer = Array.IndexOf(New ComboBox() {cmbDf0, cmbDf1, cmbDf2}, sender)
        Dim boDat As Boolean = CType(sender, ComboBox).SelectedIndex >= GedRed.bIdxDat
        Dim ctl()() As Control = {New Control() {lblVd0, txtVd0, lblBd0, txtBd0, lblDate0}, New Control() {lblVd1, txtVd1, lblBd1, txtBd1, lblDate1}, New Control() {lblVd2, txtVd2, lblBd2, txtBd2, lblDate2}}
        For Each c As Control In ctl(i) : c.Visible = boDat : Next
        ' A date field shows the range boxes instead of the operator and pattern boxes, and any
        ' other field shows the reverse.
        Rows()(i).dv.Visible = Not boDat : Rows()(i).tf.Visible = Not boDat
        cmdPrüf.ForeColor = Color.Red
    End Sub

    Private Sub Changed(sender As Object, e As EventArgs) Handles cmbDf3.SelectedIndexChanged, cmbDf4.SelectedIndexChanged, cmbDv0.SelectedIndexChanged,
            cmbDv1.SelectedIndexChanged, cmbDv2.SelectedIndexChanged, cmbDv3.SelectedIndexChanged, cmbDv4.SelectedIndexChanged, cmbW10.SelectedIndexChanged,
            cmbW11.SelectedIndexChanged, cmbW12.SelectedIndexChanged, cmbW13.SelectedIndexChanged, cmbW20.SelectedIndexChanged, cmbW21.SelectedIndexChanged,
            cmbW22.SelectedIndexChanged, cmbW23.SelectedIndexChanged, cmbWv0.SelectedIndexChanged, cmbWv1.SelectedIndexChanged, cmbWv2.SelectedIndexChanged,
            cmbWv3.SelectedIndexChanged, txtDf0.TextChanged, txtDf1.TextChanged, txtDf2.TextChanged, txtDf3.TextChanged, txtDf4.TextChanged
        ' Any edit invalidates the last check until cmdPrüf is pressed again.
        cmdPrüf.ForeColor = Color.Red
    End Sub

    Private Sub CmdPrüf_Click(sender As Object, e As EventArgs) Handles cmdPrüf.Click
        GedRed.boPaNoErr = CheckFormel()
        ' On success, the message lMs(16) gets the code of the result row (sCodeF) inserted, or
        ' the label stays empty when no row is used. On failure, lMs(9) is shown.
        lblOaRmk1.Text = If(GedRed.boPaNoErr, If(GedRed.iIdxFmax >= 0, GedRed.Base.InsDat(GedRed.lMs(16), GedRed.sCodeF(GedRed.iIdxFmax)), ""), GedRed.lMs(9))
    End Sub

    Private Sub CmdNeu_Click(sender As Object, e As EventArgs) Handles cmdNeu.Click
        InitPersA()
        InitPersEinf()
    End Sub

    Private Sub CmdLoe0_Click(sender As Object, e As EventArgs) Handles cmdLoe0.Click
        ' Only the comparison rows are cleared. Date ranges, chkTb boxes and logic rows keep their
        ' values.
        For Each r In Rows() : r.df.SelectedIndex = 0 : r.dv.SelectedIndex = 0 : r.tf.Text = "" : Next
    End Sub

    Private Sub CmdLoeB0_Click(sender As Object, e As EventArgs) Handles cmdLoeB0.Click
        For Each l In Logic() : l.w1.SelectedIndex = 0 : l.wv.SelectedIndex = 0 : l.w2.SelectedIndex = 0 : Next
    End Sub

    Private Sub CmdSchliessen_Click(sender As Object, e As EventArgs) Handles cmdSchliessen.Click
        Close()
    End Sub

    Private Sub CmdIn2Lb_Click(sender As Object, e As EventArgs) Handles cmdIn2Lb.Click
        If txtNnam.Text.Trim.Length > 0 OrElse txtVnam.Text.Trim.Length > 0 Then
            ' An entry is stored as "surname;given name" with either part allowed to be empty. A
            ' surname alone gives "surname;".
            lstTextDef.Items.Add(txtNnam.Text.Trim & ";" & txtVnam.Text.Trim)
            txtNnam.Text = "" : txtVnam.Text = ""
        End If
    End Sub

    Private Sub CmdLb2In_Click(sender As Object, e As EventArgs) Handles cmdLb2In.Click
        If lstTextDef.SelectedIndex > -1 Then
            ' The appended ";" guarantees at least two parts, so a(1) exists even for an entry
            ' without a separator. "sur;giv" splits into {"sur", "giv", ""}.
            Dim a() As String = (lstTextDef.SelectedItem.ToString & ";").Split(";"c)
            txtNnam.Text = a(0) : txtVnam.Text = a(1)
            ' The entry is moved back into the text boxes for editing rather than copied.
            lstTextDef.Items.RemoveAt(lstTextDef.SelectedIndex)
        End If
    End Sub

    Private Sub CmdLstLoe_Click(sender As Object, e As EventArgs) Handles cmdLstLoe.Click
        If lstTextDef.SelectedIndex > -1 Then lstTextDef.Items.RemoveAt(lstTextDef.SelectedIndex)
    End Sub

    Private Sub CmdLoeText_Click(sender As Object, e As EventArgs) Handles cmdLoeText.Click
        txtNnam.Text = "" : txtVnam.Text = ""
    End Sub

    Private Sub RdbSelect_CheckedChanged(sender As Object, e As EventArgs) Handles rdbStdSelect.CheckedChanged, rdbEinfSelect.CheckedChanged
        ' Both radio buttons land here. The formula groups are enabled only for the standard
        ' selection, and the list controls only for the simple one.
        grpVergleich.Enabled = rdbStdSelect.Checked
        grpLogik.Enabled = rdbStdSelect.Checked
        For Each c As Control In {txtNnam, txtVnam, cmdIn2Lb, cmdLb2In, cmdLoeText, lstTextDef, cmdLstLoe}
            c.Enabled = rdbEinfSelect.Checked
        Next
    End Sub

End Class

''' <summary>
''' Person selection (PaFrm): rows A0-A4 compare one person field, rows B0-B3 join two earlier
''' rows with and/or. GedList reads the controls when a list is made.
''' </summary>
Public Class FrmPersonenAuswahl

    Private Function CmbDf(ByVal r As Integer) As ComboBox
        Return {cmbDf0, cmbDf1, cmbDf2, cmbDf3, cmbDf4}(r)
    End Function
    Private Function CmbDv(ByVal r As Integer) As ComboBox
        Return {cmbDv0, cmbDv1, cmbDv2, cmbDv3, cmbDv4}(r)
    End Function
    Private Function TxtDf(ByVal r As Integer) As TextBox
        Return {txtDf0, txtDf1, txtDf2, txtDf3, txtDf4}(r)
    End Function
    Private Function TxtVd(ByVal r As Integer) As TextBox
        Return {txtVd0, txtVd1, txtVd2}(r)
    End Function
    Private Function TxtBd(ByVal r As Integer) As TextBox
        Return {txtBd0, txtBd1, txtBd2}(r)
    End Function
    Private Function CmbW(ByVal c As Integer, ByVal q As Integer) As ComboBox
        Return {cmbW10, cmbW11, cmbW12, cmbW13, cmbWv0, cmbWv1, cmbWv2, cmbWv3, cmbW20, cmbW21, cmbW22, cmbW23}(4 * c + q)
    End Function

    Private Sub CmbDf_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDf0.SelectedIndexChanged, cmbDf1.SelectedIndexChanged, cmbDf2.SelectedIndexChanged
        ' Fields from bIdxDat on are dates: the row shows a from/to range instead of operator and text.
        Dim r As Integer = Array.IndexOf({cmbDf0, cmbDf1, cmbDf2}, sender)
        Dim boDat As Boolean = CmbDf(r).SelectedIndex >= bIdxDat
        For Each c As Control In New Control() {{lblVd0, lblVd1, lblVd2}(r), TxtVd(r), {lblBd0, lblBd1, lblBd2}(r), TxtBd(r), {lblDate0, lblDate1, lblDate2}(r)}
            c.Visible = boDat
        Next
        CmbDv(r).Visible = Not boDat
        TxtDf(r).Visible = Not boDat
        cmdPrüf.ForeColor = Color.Red
    End Sub

    Private Sub Formel_Changed(sender As Object, e As EventArgs) Handles cmbDf3.SelectedIndexChanged, cmbDf4.SelectedIndexChanged,
            cmbW10.SelectedIndexChanged, cmbW11.SelectedIndexChanged, cmbW12.SelectedIndexChanged, cmbW13.SelectedIndexChanged,
            cmbW20.SelectedIndexChanged, cmbW21.SelectedIndexChanged, cmbW22.SelectedIndexChanged, cmbW23.SelectedIndexChanged
        cmdPrüf.ForeColor = Color.Red
    End Sub

    Private Sub CmdLoe_Click(sender As Object, e As EventArgs) Handles cmdLoe0.Click, cmdLoe1.Click, cmdLoe2.Click, cmdLoe3.Click, cmdLoe4.Click,
            cmdLoeB0.Click, cmdLoeB1.Click, cmdLoeB2.Click, cmdLoeB3.Click
        LoeschFormel(Array.IndexOf(New Button() {cmdLoe0, cmdLoe1, cmdLoe2, cmdLoe3, cmdLoe4, cmdLoeB0, cmdLoeB1, cmdLoeB2, cmdLoeB3}, sender))
        GedList.WriteTss()
    End Sub

    ''' <summary>
    ''' Clears row b (0-4 the A rows, 5-8 the B rows); the date range gets its full default span.
    ''' </summary>
    Private Sub LoeschFormel(ByVal b As Integer)
        If b < 5 Then
            CmbDf(b).SelectedIndex = 0
            CmbDv(b).SelectedIndex = 0
            TxtDf(b).Text = ""
            If b < 3 Then TxtVd(b).Text = "0000.00.00" : TxtBd(b).Text = "9999.12.31"
        Else
            For c As Integer = 0 To 2 : CmbW(c, b - 5).SelectedIndex = 0 : Next
        End If
        cmdPrüf.ForeColor = Color.Red
    End Sub

    Public Sub InitPersA()
        For b As Integer = 0 To 8 : LoeschFormel(b) : Next
        boPaNoErr = CheckFormelPa()
    End Sub

    ''' <summary>
    ''' Checks all nine rows in order and returns True only when every chosen row is complete. It
    ''' sets bSelIdxF and iIdxFmax, the highest valid row (-1: no person selection).
    ''' </summary>
    Public Function CheckFormelPa() As Boolean
        Dim Ok As Boolean = True
        Dim lbl() As Label = {lblDf0, lblDf1, lblDf2, lblDf3, lblDf4, lblWe0, lblWe1, lblWe2, lblWe3}
        iIdxFmax = -1
        For i As Integer = 0 To 8
            Dim boErr As Boolean = False
            lbl(i).ForeColor = SystemColors.ControlText
            If i < 5 Then
                Dim ix As Integer = CmbDf(i).SelectedIndex
                bSelIdxF(i) = Math.Max(0, ix)
                If ix > 0 Then
                    If ix >= bIdxDat Then
                        boErr = i > 2 OrElse Not TxtVd(i).Text Like "####.##.##" OrElse Not TxtBd(i).Text Like "####.##.##"
                    Else
                        boErr = CmbDv(i).SelectedIndex < 1 OrElse TxtDf(i).Text.Length = 0
                    End If
                End If
            Else
                ' Targets are 1-based row numbers and must be earlier rows that are in use.
                Dim ix As Integer = CmbW(0, i - 5).SelectedIndex
                Dim ix2 As Integer = CmbW(2, i - 5).SelectedIndex
                bSelIdxF(i) = Math.Max(0, ix)
                If ix > 0 Then
                    boErr = CmbW(1, i - 5).SelectedIndex < 1 OrElse ix2 < 1 OrElse ix = ix2 OrElse
                            ix > i OrElse ix2 > i OrElse bSelIdxF(ix - 1) <= 0 OrElse bSelIdxF(ix2 - 1) <= 0
                End If
            End If
            If boErr Then
                lbl(i).ForeColor = Color.Red : Ok = False
            ElseIf bSelIdxF(i) > 0 Then
                iIdxFmax = i
            End If
        Next
        If Ok Then
            If iIdxFmax >= 0 Then GedList.WriteTss(Base.InsDat(lMs(17), sCodeF(iIdxFmax)))
            cmdPrüf.ForeColor = SystemColors.ControlText
        Else
            GedList.WriteTss(lMs(8))
            cmdPrüf.ForeColor = Color.Red
        End If
        Return Ok
    End Function

    Private Sub CmdNeu_Click(sender As Object, e As EventArgs) Handles cmdNeu.Click
        InitPersA()
        GedList.SetPersAuswColor(1)
    End Sub

    Private Sub CmdPrüf_Click(sender As Object, e As EventArgs) Handles cmdPrüf.Click
        boPaNoErr = CheckFormelPa()
        GedList.SetPersAuswColor(1)
    End Sub

    Private Sub CmdSchliessen_Click(sender As Object, e As EventArgs) Handles cmdSchliessen.Click
        Close()
    End Sub

    Private Sub FrmPersonenAuswahl_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Shown as a dialog, the form is only hidden on closing and kept for the next call.
        boPaNoErr = CheckFormelPa()
        GedList.SetPersAuswColor(1)
    End Sub

End Class

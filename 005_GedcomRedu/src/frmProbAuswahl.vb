''' <summary>
''' Proband choice for ancestors/descendants. sProbA holds one column per selected person: row 0 the
''' person index, 1 surname, 2 given names, 3 birth date, 4 death date (yyyy.mm.dd). The dialog
''' returns OK with the chosen persons in iProbSel, Ignore to keep all persons, Cancel to stop.
''' </summary>
Public Class frmProbAuswahl

    ''' <summary>
    ''' Holds one field per row and one person per column; BuildsProbA needs at least iAnzLbAva
    ''' columns, and SortsProbAS replaces the whole array.
    ''' </summary>
    Public Shared sProbA(4, 0) As String
    Public Shared iAnzLbAva As Integer
    ''' <summary>
    ''' CmdAccept_Click fills this with person indices from row 0, in the order of the chosen list.
    ''' </summary>
    Public Shared iProbSel As New List(Of Integer)

    ''' <summary>
    ''' This list item stores only a column number of sProbA, so after a sort the items must be
    ''' rebuilt to show the right persons.
    ''' </summary>
    Private Class Pers
        Public k As Integer
        Public Overrides Function ToString() As String
            ' Gives e.g. "Surname, Given  * 1850.03.02  + 1920.11.05".
            Return sProbA(1, k) & ", " & sProbA(2, k) & "  " & PrepDateB2D(sProbA(3, k), sProbA(4, k))
        End Function
    End Class

    ''' <summary>
    ''' Fills sProbA from the first iAnzLbAva persons in GedRed.iFndI.
    ''' </summary>
    Public Shared Sub BuildsProbA()
        For k As Integer = 0 To iAnzLbAva - 1
            ' GedRed.iFndI must hold at least iAnzLbAva person indices.
            Dim i As Integer = GedRed.iFndI(k)
            sProbA(0, k) = CStr(i)
            sProbA(1, k) = GedRed.sDaI(1, i)
            sProbA(2, k) = GedRed.sDaI(0, i)
            sProbA(3, k) = GedRed.sDaI(34, i)
            sProbA(4, k) = GedRed.sDaI(37, i)
        Next
    End Sub

    ''' <summary>
    ''' Sorts the columns of sProbA: iSrt 0 by name, 1 by birth, 2 by death, 3 by file order.
    ''' boShow refills the list of the open dialog.
    ''' </summary>
    Public Shared Sub SortsProbAS(iSrt As Integer, boAsc As Boolean, boShow As Boolean)
        Dim n As Integer = iAnzLbAva
        ' With fewer than two persons the order is left as it is.
        If n < 2 Then Return
        Dim keys(n - 1) As String, ix(n - 1) As Integer
        For k As Integer = 0 To n - 1
            ix(k) = k
            Select Case iSrt
                ' Dates in yyyy.mm.dd form compare correctly as strings, and names break ties
                ' between equal dates.
                Case 1 : keys(k) = sProbA(3, k) & sProbA(1, k) & sProbA(2, k)
                Case 2 : keys(k) = sProbA(4, k) & sProbA(1, k) & sProbA(2, k)
                ' Zero-padding makes ordinal order numeric: 42 gives "000000042", which sorts
                ' before "000000100".
                Case 3 : keys(k) = CInt(sProbA(0, k)).ToString("D9")
                ' Name order ignores case and uses the birth date as tie-breaker; any iSrt other
                ' than 1 to 3 lands here.
                Case Else : keys(k) = sProbA(1, k).ToLower & ", " & sProbA(2, k).ToLower & sProbA(3, k)
            End Select
        Next
        ' Sorts ix along with keys, so ix(k) names the old column that moves to position k.
        Array.Sort(keys, ix, StringComparer.Ordinal)
        ' Descending order reverses the ascending result, including the order of equal keys.
        If Not boAsc Then Array.Reverse(ix)
        Dim t(4, n) As String
        For k As Integer = 0 To n - 1
            For r As Integer = 0 To 4 : t(r, k) = sProbA(r, ix(k)) : Next
        Next
        ' Pers items refer to column numbers, and this swap changes them; boShow rebuilds the
        ' lists to match.
        sProbA = t
        If boShow Then GedRed.PrSel.FillLists()
    End Sub

    ''' <summary>
    ''' "* birth  + death"; unknown dates are left out.
    ''' </summary>
    Public Shared Function PrepDateB2D(sB As String, sD As String) As String
        Dim s As String = ""
        ' sDat0 marks an unknown date; with only a death date the result is "+ 1920.11.05" with no
        ' leading gap.
        If sB <> "" AndAlso sB <> GedRed.sDat0 Then s = "* " & sB
        If sD <> "" AndAlso sD <> GedRed.sDat0 Then s &= If(s = "", "", "  ") & "+ " & sD
        Return s
    End Function

    ''' <summary>
    ''' Rebuilds both lists from sProbA, so the chosen list is emptied and earlier choices are lost
    ''' after a re-sort.
    ''' </summary>
    Public Sub FillLists()
        lstPava.Items.Clear() : lstPsel.Items.Clear()
        For k As Integer = 0 To iAnzLbAva - 1
            lstPava.Items.Add(New Pers With {.k = k})
        Next
        cmdAccept.Enabled = False
    End Sub

    Private Sub FrmProbAuswahl_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        FillLists()
    End Sub

    Private Sub MoveItems(von As ListBox, nach As ListBox, boAll As Boolean)
        Dim a As New List(Of Object)
        ' Items are copied first, since removing from a collection while enumerating it throws.
        For Each o As Object In If(boAll, CType(von.Items, IEnumerable), von.SelectedItems) : a.Add(o) : Next
        For Each o As Object In a : von.Items.Remove(o) : nach.Items.Add(o) : Next
        ' Accept is possible only while at least one person is chosen.
        cmdAccept.Enabled = lstPsel.Items.Count > 0
    End Sub

    Private Sub CmdProb1_Click(sender As Object, e As EventArgs) Handles cmdProb1.Click
        MoveItems(lstPava, lstPsel, False)
    End Sub
    Private Sub CmdProb4_Click(sender As Object, e As EventArgs) Handles cmdProb4.Click
        MoveItems(lstPava, lstPsel, True)
    End Sub
    Private Sub CmdProb2_Click(sender As Object, e As EventArgs) Handles cmdProb2.Click
        MoveItems(lstPsel, lstPava, False)
    End Sub
    Private Sub CmdProb3_Click(sender As Object, e As EventArgs) Handles cmdProb3.Click
        MoveItems(lstPsel, lstPava, True)
    End Sub

    Private Sub CmbSrt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSrt.SelectedIndexChanged
        ' SelectedIndex is -1 when no entry is selected, and that is clamped to name order.
        GedRed.bProbSrtIdx = CShort(Math.Max(0, cmbSrt.SelectedIndex))
        ' Before the dialog is visible, only the index is stored; a re-sort from here always runs
        ' ascending.
        If Visible Then SortsProbAS(GedRed.bProbSrtIdx, True, True)
    End Sub

    Private Sub CmdAccept_Click(sender As Object, e As EventArgs) Handles cmdAccept.Click
        iProbSel.Clear()
        ' Row 0 turns each column number back into the person index.
        For Each o As Pers In lstPsel.Items : iProbSel.Add(CInt(sProbA(0, o.k))) : Next
        DialogResult = DialogResult.OK
    End Sub
    Private Sub CmdContin_Click(sender As Object, e As EventArgs) Handles cmdContin.Click
        DialogResult = DialogResult.Ignore
    End Sub
    Private Sub CmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        DialogResult = DialogResult.Cancel
    End Sub

End Class

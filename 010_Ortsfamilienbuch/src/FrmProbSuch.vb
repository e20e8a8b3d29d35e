' Lets the user pick one person from the loaded records by filtering on first and last name, and
' reports the choice through the shared iProband. CmdSuch_Click filters the matches, sorts them
' into sSortP and fills the list in that same order, so a list position is also a column of
' sSortP. The selection handler maps that column back to a record index. WriteTss drives the
' status strip at each step.
Imports System.Windows.Forms

Public Class FrmProbSuch

    Private Const sDat0 As String = "0000.00.00"
    ''' <summary>
    ''' One column per match, rows: 0 record index as text, 1 last name, 2 first name, 3 and 4 the
    ''' two dates shown in brackets.
    ''' </summary>
    Private sSortP(4, 0) As String

    Private Sub FrmProbSuch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Heading suffix from bTyp, e.g. bTyp = 2 picks lMs(94); above 6 it is lMs(99) plus
        ' lMs(96) for 7 and lMs(98) otherwise.
        If bTyp <= 6 Then
            grpInfo.Text = lMs(95) & lMs(92 + bTyp)    ' Vater, Mutter, ..., Ehepartner(in)
        Else
            grpInfo.Text = lMs(95) & lMs(99) & lMs(CInt(IIf(bTyp = 7, 96, 98))) ' Geschwister / Herkunftsfamilie
        End If

        lstProband.ClearSelected()                     ' Auswahl aufheben
        lstProband.Items.Clear()                       ' Liste löschen
        lstProband.Text = ""
        iProband = -1                                  ' keine Selektion
        cmdSchliessen.Enabled = False                  ' ohne Selektion unwirksam
        WriteTss(lMs(90))    ' wähle  %%% aus oder suche neu  %%% bzw. einfach 's setzen
    End Sub
    ''' <summary>
    ''' The first character of sTxt is a style code and is stripped: "!" red, "?" highlight colour
    ''' on the normal label, "|" red and "$" highlight on the bold label tssLabelB, anything else
    ''' plain. An empty text just clears both labels.
    ''' </summary>
    Private Sub WriteTss(sTxt As String)
        tssLabel.Visible = True
        tssLabelB.Visible = False
        tssLabel.Text = ""
        tssLabel.ForeColor = Drawing.SystemColors.ControlText
        tssLabelB.Text = ""
        tssLabelB.ForeColor = Drawing.SystemColors.ControlText
        If sTxt.Length > 0 Then
            If sTxt.StartsWith("!") Then
                tssLabel.ForeColor = Drawing.Color.Red
                tssLabel.Text = " " & sTxt.Remove(0, 1)
            ElseIf sTxt.StartsWith("?") Then
                tssLabel.ForeColor = Drawing.SystemColors.Highlight
                tssLabel.Text = " " & sTxt.Remove(0, 1)
            ElseIf sTxt.StartsWith("|") Then
                tssLabel.Visible = False        ' bold
                tssLabelB.Visible = True
                tssLabelB.ForeColor = Drawing.Color.Red
                tssLabelB.Text = " " & sTxt.Remove(0, 1)
            ElseIf sTxt.StartsWith("$") Then
                tssLabel.Visible = False        ' bold
                tssLabelB.Visible = True
                tssLabelB.ForeColor = Drawing.SystemColors.Highlight
                tssLabelB.Text = " " & sTxt.Remove(0, 1)
            Else
                tssLabel.Text = " " & sTxt
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears filters and list, so a new search starts without a selection.
    ''' </summary>
    Private Sub CmdNeu_Click(sender As Object, e As EventArgs) Handles cmdNeu.Click
        txtVorName.Text = ""
        txtNachName.Text = ""
        lstProband.Items.Clear()                       ' Liste löschen
        lstProband.Text = ""
        iProband = -1                                  ' keine Selektion
        cmdSchliessen.Enabled = False                  ' ohne Selektion unwirksam
        WriteTss(lMs(90))    ' wähle  %%% aus oder suche neu  %%% bzw. einfach 's setzen
    End Sub

    Private Sub CmdAbbruch_Click(sender As Object, e As EventArgs) Handles cmdAbbruch.Click
        iProband = -1                                  ' keine Selektion bedeutet Abbruch
        Me.Close()
    End Sub

    Private Sub CmdSchliessen_Click(sender As Object, e As EventArgs) Handles cmdSchliessen.Click
        ' Keeps the chosen iProband; the button is enabled only after a selection.
        Me.Close()
    End Sub

    Private Sub CmdSuch_Click(sender As Object, e As EventArgs) Handles cmdSuch.Click

        Dim jj, il, iii, ip As Int32
        Dim sPaL As String
        ' iRecId entries suffice because at most every record matches; with iRecId = 0 the array
        ' is empty, the loop is skipped and ip stays 0.
        Dim iAnz(iRecId - 1) As Int32
        lstProband.Items.Clear()
        lstProband.Text = ""

        cmdSchliessen.Enabled = False             ' ohne Selektion unwirksam

        ip = 0
        ' Inputs are lowercased in the text boxes themselves before matching.
        txtVorName.Text = txtVorName.Text.ToLower()
        txtNachName.Text = txtNachName.Text.ToLower()
        For il = 0 To iRecId - 1
            If CheckPaArr(sDaI(0, il), txtVorName.Text) Then
                If CheckPaArr(sDaI(1, il), txtNachName.Text) Then
                    iAnz(ip) = il
                    ip += 1
                End If
            End If
        Next il
        If ip > 0 Then
            ReDim sSortP(4, ip - 1)
            For jj = 0 To ip - 1
                il = iAnz(jj)                               ' real pointer
                sSortP(0, jj) = CType(CInt(il), String)
                sSortP(1, jj) = sDaI(1, il)
                sSortP(2, jj) = sDaI(0, il)
                ' When a date field equals sDat0 the alternative field is used instead: 6 for 3,
                ' 12 for 9.
                sSortP(3, jj) = CType(IIf(sDaI(3, il) = sDat0, sDaI(6, il), sDaI(3, il)), String)
                sSortP(4, jj) = CType(IIf(sDaI(9, il) = sDat0, sDaI(12, il), sDaI(9, il)), String)
            Next jj

            ' sortieren

            If ip > 1 Then
                ' Reorders whole columns of sSortP using rows 1, 3 and 2; it must run before the
                ' list is filled so list positions and columns line up. A single match needs no
                ' sort.
                Base.SortString_3Z(sSortP, CType(0, Int64), CType(ip - 1, Int64), 1, 3, 2, True)
            End If

            lstProband.BeginUpdate()                         ' Anzeige ausschalten
            For jj = 0 To ip - 1
                sPaL = sSortP(1, jj) & ", " & sSortP(2, jj) & " ( " & sSortP(3, jj) & " - " & sSortP(4, jj) & " )"
                ' The text "Last, First ( date - date )" passes through AusV.PrepDate2Person
                ' before display.
                lstProband.Items.Add(AusV.PrepDate2Person(sPaL))  ' fill list
            Next jj
            lstProband.EndUpdate()                           ' Anzeige einschalten
            WriteTss(lMs(91))    ' Name wählen oder neu suchen
        Else
            WriteTss(lMs(92))    ' kein passender Name
        End If
    End Sub

    Private Sub LstProband_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstProband.SelectedIndexChanged
        If lstProband.SelectedItems.Count > 0 Then           ' genau 1
            ' SelectedIndex is a column of sSortP, whose row 0 gives back the record index.
            iProband = CInt(sSortP(0, lstProband.SelectedIndex))
            cmdSchliessen.Enabled = True             ' sonst unwirksam
            WriteTss(lMs(93))    ' Proband ausgewählt  ... weiter mit ...
            ' With only one hit, choosing it closes the form at once.
            If lstProband.Items.Count = 1 Then Me.Close()
        Else
            ' No selection, so iProband returns to -1.
            iProband = -1
        End If
    End Sub

    Private Sub LstProband_DoubleClick(sender As Object, e As EventArgs) Handles lstProband.DoubleClick
        ' Closes with whatever iProband the selection already set.
        Me.Close()
    End Sub
End Class

''' <summary>
''' Lets the user choose which place-related data fields are searched and, optionally, a place-name
''' filter text. The load handler and the change handlers enable group boxes from the checkbox and
''' radio state and from flags on OFB. The same handlers color the field group and the filter label
''' red when a place search is requested but no field is checked or the filter text is empty.
''' InitOrtSel sets all eleven field checkboxes at once, and InitOrtAusw builds the default state on
''' top of it.
''' </summary>
Public Class FrmOrtswahl

    Private Sub FrmOrtswahl_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Selbst-GroupBox
        grpOrte.Enabled = Not OFB.boTyp48

        ' Ortsnamen-GroupBox
        grpOrtFilt.Enabled = chkSelOrt.Checked

        ' Person-GroupBox
        grpLocIncPerson.Enabled = rdbOrtNamInc.Checked AndAlso OFB.bTyp = 1 AndAlso chkSelOrt.Checked
    End Sub

    Private Sub CmdOrtNameEinAus_Click(sender As Object, e As EventArgs) Handles cmdOrtNameEinAus.Click
        ' The toggle follows the birth checkbox alone: if birth is checked, all eleven fields are
        ' cleared, otherwise all are set, so a mixed selection that includes birth becomes fully
        ' unchecked.
        InitOrtSel(Not chkOrtGeburt.Checked)
    End Sub

    ''' <summary>
    ''' Also bound to the filter text box, so the label color updates while typing; when place
    ''' selection is off, the label keeps whatever color it last had.
    ''' </summary>
    Private Sub ChkSelOrt_CheckedChanged(sender As Object, e As EventArgs) Handles chkSelOrt.CheckedChanged, txtOrtFilt.TextChanged
        ' Ortsnamen-Frame
        grpOrtFilt.Enabled = chkSelOrt.Checked

        ' Person-GroupBox
        grpLocIncPerson.Enabled = rdbOrtNamInc.Checked AndAlso OFB.bTyp = 1 AndAlso chkSelOrt.Checked

        '--- vorhandene Suchfelder ---
        Dim b As Boolean = chkOrtBestatt.Checked OrElse chkOrtBuerger.Checked OrElse chkOrtHeirat.Checked OrElse chkOrtLeben.Checked OrElse chkOrtSterbe.Checked OrElse chkOrtTauf.Checked _
                     OrElse chkOrtGeburt.Checked OrElse chkOrtEvenI.Checked OrElse chkOrtEvenF.Checked OrElse chkOrtResiI.Checked OrElse chkOrtResiF.Checked

        ' Datenfelder GroupBox
        If b OrElse Not (OFB.chkDokOrtsNam.Checked OrElse chkSelOrt.Checked) Then
            ' Red appears only when no field is checked while a place search is requested, either
            ' through chkSelOrt or through OFB.chkDokOrtsNam.
            grpOrtFeld.ForeColor = SystemColors.Highlight
        Else
            grpOrtFeld.ForeColor = Color.Red
        End If

        ' Suchtext GroupBox
        If chkSelOrt.Checked Then
            ' Example: place selection on, birth checked, empty filter gives a red label; typing
            ' one character restores the normal color.
            If b AndAlso txtOrtFilt.Text.Length > 0 Then
                lblOrtFilt.ForeColor = SystemColors.ControlText
            Else
                lblOrtFilt.ForeColor = Color.Red
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the same color rule as ChkSelOrt_CheckedChanged, then calls that handler, which
    ''' recomputes this color and also refreshes the filter label.
    ''' </summary>
    Private Sub ChkDatenfelder_CheckedChanged(sender As Object, e As EventArgs) Handles chkOrtBestatt.CheckedChanged, chkOrtBuerger.CheckedChanged, chkOrtHeirat.CheckedChanged, chkOrtLeben.CheckedChanged, chkOrtSterbe.CheckedChanged, chkOrtTauf.CheckedChanged, chkOrtGeburt.CheckedChanged, chkOrtEvenI.CheckedChanged, chkOrtEvenF.CheckedChanged, chkOrtResiI.CheckedChanged, chkOrtResiF.CheckedChanged
        If chkOrtBestatt.Checked OrElse chkOrtBuerger.Checked OrElse chkOrtHeirat.Checked OrElse chkOrtLeben.Checked OrElse chkOrtSterbe.Checked OrElse chkOrtTauf.Checked _
            OrElse chkOrtGeburt.Checked OrElse chkOrtEvenI.Checked OrElse chkOrtEvenF.Checked OrElse chkOrtResiI.Checked OrElse chkOrtResiF.Checked Then
            grpOrtFeld.ForeColor = SystemColors.Highlight
        Else
            If OFB.chkDokOrtsNam.Checked OrElse chkSelOrt.Checked Then
                grpOrtFeld.ForeColor = Color.Red
            Else
                grpOrtFeld.ForeColor = SystemColors.Highlight
            End If
        End If

        ' Suchtext-Farbe
        ChkSelOrt_CheckedChanged(sender, e)
    End Sub

    Private Sub CmdNeu_Click(sender As Object, e As EventArgs) Handles cmdNeu.Click
        InitOrtAusw()
    End Sub

    ''' <summary>
    ''' Each assignment that changes a checkbox state fires ChkDatenfelder_CheckedChanged, so the
    ''' colors are recomputed after every change.
    ''' </summary>
    Private Sub InitOrtSel(b As Boolean)
        chkOrtGeburt.Checked = b
        chkOrtTauf.Checked = b
        chkOrtLeben.Checked = b
        chkOrtHeirat.Checked = b
        chkOrtSterbe.Checked = b
        chkOrtBestatt.Checked = b
        chkOrtBuerger.Checked = b
        chkOrtEvenI.Checked = b
        chkOrtEvenF.Checked = b
        chkOrtResiI.Checked = b
        chkOrtResiF.Checked = b
    End Sub

    Private Sub InitOrtAusw()
        ' Ortsauswahl aktivieren
        InitOrtSel(True)
        ' Unchecking this fires its handler, which disables the filter and person group boxes.
        chkSelOrt.Checked = False
        chkLocIncPartner.Checked = True
        chkLocIncEltern.Checked = True
        txtOrtFilt.Text = ""
    End Sub

    Private Sub CmdSchliessen_Click(sender As Object, e As EventArgs) Handles cmdSchliessen.Click
        Close()
    End Sub

    Private Sub RdbOrtNamInc_CheckedChanged(sender As Object, e As EventArgs) Handles rdbOrtNamInc.CheckedChanged
        ' Person-GroupBox
        grpLocIncPerson.Enabled = rdbOrtNamInc.Checked AndAlso OFB.bTyp = 1 AndAlso chkSelOrt.Checked
    End Sub
End Class

' Event boxes (txtBirt … txtDia, txtMale, txtFema) are filled from per-font symbol tables and
' shaded when the font has an alternative entry. Every method finds the current font with
' Array.IndexOf(sFontName, cmdFont.Text), so the cmdFont caption is the only shared key; a caption
' not in sFontName gives -1 and selects the fallbacks sSignC/sSexC. A Gf radio click sets its
' box's font and text, then calls SetTextColor for that box. A box click calls SetMultiFontWerte
' to copy the font's sGenFontMult entry into txtFontZei. Both end in SetFontExplVisibility, which
' keeps lblFontExpl2 and lblFontZei from showing together.
Partial Public Class FrmPrintOpt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' idx picks one box: 0–8 use sGenFontMult columns 0–8, 9 and 10 use sSexFontMult columns 0 and
    ''' 1, and 99 refreshes all eleven. A box turns Linen only when the font is found, its Gf radio
    ''' is checked and the matching entry is non-empty; otherwise it gets SystemColors.Window.
    ''' Example: idx 3 with rdbBuGf checked and a non-empty sGenFontMult(iInd, 3) shades txtBuri.
    ''' Any other idx changes no box but still refreshes lblFontExpl2.
    ''' </summary>
    Private Sub SetTextColor(idx As Integer)
        ' IndexOf returns -1 for a caption that is not a listed font name, such as the default
        ' "Font".
        Dim iInd As Integer = Array.IndexOf(sFontName, cmdFont.Text)

        If idx = 0 Or idx = 99 Then
            ' AndAlso evaluates iInd first, so the two-dimensional array is never indexed with -1.
            If iInd > -1 AndAlso rdbBiGf.Checked = True AndAlso sGenFontMult(iInd, 0) <> "" Then
                txtBirt.BackColor = Color.Linen
            Else
                txtBirt.BackColor = SystemColors.Window
            End If
        End If

        If idx = 1 Or idx = 99 Then
            If iInd > -1 AndAlso rdbChGf.Checked = True AndAlso sGenFontMult(iInd, 1) <> "" Then
                txtChr.BackColor = Color.Linen
            Else
                txtChr.BackColor = SystemColors.Window
            End If
        End If

        If idx = 2 Or idx = 99 Then
            If iInd > -1 AndAlso rdbDeGf.Checked = True AndAlso sGenFontMult(iInd, 2) <> "" Then
                txtDeat.BackColor = Color.Linen
            Else
                txtDeat.BackColor = SystemColors.Window
            End If
        End If

        If idx = 3 Or idx = 99 Then
            If iInd > -1 AndAlso rdbBuGf.Checked = True AndAlso sGenFontMult(iInd, 3) <> "" Then
                txtBuri.BackColor = Color.Linen
            Else
                txtBuri.BackColor = SystemColors.Window
            End If
        End If

        If idx = 4 Or idx = 99 Then
            If iInd > -1 AndAlso rdbMaGf.Checked = True AndAlso sGenFontMult(iInd, 4) <> "" Then
                txtMarr.BackColor = Color.Linen
            Else
                txtMarr.BackColor = SystemColors.Window
            End If
        End If

        If idx = 5 Or idx = 99 Then
            If iInd > -1 AndAlso rdbDiGf.Checked = True AndAlso sGenFontMult(iInd, 5) <> "" Then
                txtDiv.BackColor = Color.Linen
            Else
                txtDiv.BackColor = SystemColors.Window
            End If
        End If

        If idx = 6 Or idx = 99 Then
            If iInd > -1 AndAlso rdbPmGf.Checked = True AndAlso sGenFontMult(iInd, 6) <> "" Then
                txtPart.BackColor = Color.Linen
            Else
                txtPart.BackColor = SystemColors.Window
            End If
        End If

        If idx = 7 Or idx = 99 Then
            If iInd > -1 AndAlso rdbPdGf.Checked = True AndAlso sGenFontMult(iInd, 7) <> "" Then
                txtSepa.BackColor = Color.Linen
            Else
                txtSepa.BackColor = SystemColors.Window
            End If
        End If

        If idx = 8 Or idx = 99 Then
            If iInd > -1 AndAlso rdbDaGf.Checked = True AndAlso sGenFontMult(iInd, 8) <> "" Then
                txtDia.BackColor = Color.Linen
            Else
                txtDia.BackColor = SystemColors.Window
            End If
        End If

        If idx = 9 Or idx = 99 Then
            ' The last two boxes read the separate sSexFontMult table, columns 0 and 1, not
            ' sGenFontMult.
            If iInd > -1 AndAlso rdbMalGf.Checked = True AndAlso sSexFontMult(iInd, 0) <> "" Then
                txtMale.BackColor = Color.Linen
            Else
                txtMale.BackColor = SystemColors.Window
            End If
        End If

        If idx = 10 Or idx = 99 Then
            If iInd > -1 AndAlso rdbFemGf.Checked = True AndAlso sSexFontMult(iInd, 1) <> "" Then
                txtFema.BackColor = Color.Linen
            Else
                txtFema.BackColor = SystemColors.Window
            End If
        End If

        ' Runs last so lblFontExpl2 reflects the lblFontZei state left by earlier calls.
        SetFontExplVisibility()

    End Sub

    Private Sub ChkFont_CheckedChanged(sender As Object, e As EventArgs)
        ' The checkbox drives both the font button and its explanation label, so they are always
        ' enabled and shown together.
        cmdFont.Enabled = chkFont.Checked
        lblFontExpl.Visible = chkFont.Checked

    End Sub

    Private Sub CmdFont_MouseHover(sender As Object, e As EventArgs)
        ' Any caption other than the literal "Font" counts as a chosen font and goes to
        ' TransFont2Arr with 'x'c; the default caption passes message lMs(157) to WriteTss
        ' instead.
        If cmdFont.Text <> "Font" Then
            TransFont2Arr("x"c)
        Else
            WriteTss(lMs(157))
        End If
    End Sub


    Private Sub CmdFont_MouseLeave(sender As Object, e As EventArgs)
        ' Passing "" to WriteTss clears whatever the hover wrote.
        WriteTss("")
    End Sub


    ''' <summary>
    ''' Each box click passes its Gf radio state and its column, using the same 0–8 numbering as
    ''' SetTextColor.
    ''' </summary>
    Private Sub TxtBirt_MouseClick(sender As Object, e As MouseEventArgs) Handles txtBirt.MouseClick
        SetMultiFontWerte(rdbBiGf.Checked, 0)
    End Sub


    Private Sub TxtChr_MouseClick(sender As Object, e As MouseEventArgs)
        SetMultiFontWerte(rdbChGf.Checked, 1)
    End Sub

    Private Sub TxtDeat_MouseClick(sender As Object, e As MouseEventArgs) Handles txtDeat.MouseClick
        SetMultiFontWerte(rdbDeGf.Checked, 2)
    End Sub


    Private Sub TxtBuri_MouseClick(sender As Object, e As MouseEventArgs) Handles txtBuri.MouseClick
        SetMultiFontWerte(rdbBuGf.Checked, 3)
    End Sub


    Private Sub TxtMarr_MouseClick(sender As Object, e As MouseEventArgs) Handles txtMarr.MouseClick
        SetMultiFontWerte(rdbMaGf.Checked, 4)
    End Sub

    Private Sub TxtDiv_MouseClick(sender As Object, e As MouseEventArgs) Handles txtDiv.MouseClick
        SetMultiFontWerte(rdbDiGf.Checked, 5)
    End Sub


    Private Sub TxtPart_MouseClick(sender As Object, e As MouseEventArgs) Handles txtPart.MouseClick
        SetMultiFontWerte(rdbPmGf.Checked, 6)
    End Sub


    Private Sub TxtSepa_MouseClick(sender As Object, e As MouseEventArgs)
        SetMultiFontWerte(rdbPdGf.Checked, 7)
    End Sub

    Private Sub TxtDia_MouseClick(sender As Object, e As MouseEventArgs)
        SetMultiFontWerte(rdbDaGf.Checked, 8)
    End Sub


    ''' <summary>
    ''' Clears txtFontZei and hides lblFontZei first, so an unknown font, an unchecked radio or an
    ''' empty entry all leave them blank. Example: idx 5 with rdbDiGf checked and a non-empty
    ''' sGenFontMult(iInd, 5) copies that entry into txtFontZei and shows lblFontZei.
    ''' </summary>
    Private Sub SetMultiFontWerte(boChecked As Boolean, idx As Integer)
        'Multi-Fontwerte setzen

        Dim iInd As Integer = Array.IndexOf(sFontName, cmdFont.Text)
        txtFontZei.Text = ""
        lblFontZei.Visible = False

        If iInd >= 0 Then
            If boChecked = True AndAlso sGenFontMult(iInd, idx) <> "" Then
                txtFontZei.Text = sGenFontMult(iInd, idx)
                lblFontZei.Visible = True
            End If
        End If


        ' Needed after lblFontZei changes, because lblFontExpl2 is derived from it.
        SetFontExplVisibility()

    End Sub

    ''' <summary>
    ''' lblFontExpl2 shows only when a font is found and lblFontZei is hidden. With no font,
    ''' SetMultiFontWerte never shows lblFontZei, so neither label is visible.
    ''' </summary>
    Private Sub SetFontExplVisibility()
        Dim iInd As Integer = Array.IndexOf(sFontName, cmdFont.Text)

        If iInd > -1 Then
            lblFontExpl2.Visible = Not lblFontZei.Visible
        Else
            lblFontExpl2.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Resets the same two controls as SetMultiFontWerte but does not call SetFontExplVisibility,
    ''' so lblFontExpl2 keeps its previous state.
    ''' </summary>
    Private Sub DelMultiFontWerte(sender As Object, e As MouseEventArgs)
        txtFontZei.Text = ""
        lblFontZei.Visible = False

    End Sub

    ''' <summary>
    ''' CheckedChanged fires for the radio losing its check as well as the one gaining it, so
    ''' SetFontGrafik can run twice per switch.
    ''' </summary>
    Private Sub RdbXxGr_CheckedChanged(sender As Object, e As EventArgs) Handles rdbBuGr.CheckedChanged, rdbPmGr.CheckedChanged, rdbDiGr.CheckedChanged, rdbBiGr.CheckedChanged, rdbMaGr.CheckedChanged, rdbDeGr.CheckedChanged
        SetFontGrafik()
    End Sub

    ''' <summary>
    ''' Standard text is written first, then all eleven box colours are recomputed with 99.
    ''' </summary>
    Private Sub RdbXxSf_Click(sender As Object, e As EventArgs) Handles rdbBuSf.Click, rdbPmSf.Click, rdbDiSf.Click, rdbBiSf.Click, rdbMaSf.Click, rdbDeSf.Click
        SetStandardText()
        SetTextColor(99)
    End Sub

    ''' <summary>
    ''' Font and text change only when rdbBiGf ends up checked, but the colour is refreshed in
    ''' either case. The box takes lblFontSize.Font so its symbols render in that label's font.
    ''' </summary>
    Private Sub RdbBiGf_Click(sender As Object, e As EventArgs) Handles rdbBiGf.Click
        Dim iInd As Integer = Array.IndexOf(sFontName, cmdFont.Text)
        If rdbBiGf.Checked Then
            txtBirt.Font = lblFontSize.Font
            ' With no listed font, the fallback sSignC entry of the same column is used instead of
            ' a sGenFontDef row.
            If iInd < 0 Then
                txtBirt.Text = sSignC(0)
            Else
                txtBirt.Text = sGenFontDef(iInd, 0)
            End If
        End If
        SetTextColor(0)

    End Sub

    Private Sub RdbChGf_Click(sender As Object, e As EventArgs)
        Dim iInd As Integer = Array.IndexOf(sFontName, cmdFont.Text)
        If rdbChGf.Checked Then
            txtChr.Font = lblFontSize.Font
            If iInd < 0 Then
                txtChr.Text = sSignC(1)
            Else
                txtChr.Text = sGenFontDef(iInd, 1)
            End If
        End If
        SetTextColor(1)

    End Sub

    Private Sub RdbDeGf_Click(sender As Object, e As EventArgs) Handles rdbDeGf.Click
        Dim iInd As Integer = Array.IndexOf(sFontName, cmdFont.Text)
        If rdbDeGf.Checked Then
            txtDeat.Font = lblFontSize.Font
            If iInd < 0 Then
                txtDeat.Text = sSignC(2)
            Else
                txtDeat.Text = sGenFontDef(iInd, 2)
            End If
        End If
        SetTextColor(2)

    End Sub

    Private Sub RdbBuGf_Click(sender As Object, e As EventArgs) Handles rdbBuGf.Click
        Dim iInd As Integer = Array.IndexOf(sFontName, cmdFont.Text)
        If rdbBuGf.Checked Then
            txtBuri.Font = lblFontSize.Font
            If iInd < 0 Then
                txtBuri.Text = sSignC(3)
            Else
                txtBuri.Text = sGenFontDef(iInd, 3)
            End If
        End If
        SetTextColor(3)

    End Sub

    ''' <summary>
    ''' Unlike its siblings, this handler calls SetTextColor(4) inside the If, so txtMarr is
    ''' recoloured only while rdbMaGf is checked.
    ''' </summary>
    Private Sub RdbMaGf_Click(sender As Object, e As EventArgs) Handles rdbMaGf.Click
        Dim iInd As Integer = Array.IndexOf(sFontName, cmdFont.Text)
        If rdbMaGf.Checked Then
            txtMarr.Font = lblFontSize.Font
            If iInd < 0 Then
                txtMarr.Text = sSignC(4)
            Else
                txtMarr.Text = sGenFontDef(iInd, 4)
            End If
            SetTextColor(4)
        End If

    End Sub

    Private Sub RdbDiGf_Click(sender As Object, e As EventArgs) Handles rdbDiGf.Click
        Dim iInd As Integer = Array.IndexOf(sFontName, cmdFont.Text)
        If rdbDiGf.Checked Then
            txtDiv.Font = lblFontSize.Font
            If iInd < 0 Then
                txtDiv.Text = sSignC(5)
            Else
                txtDiv.Text = sGenFontDef(iInd, 5)
            End If
        End If
        SetTextColor(5)

    End Sub

    Private Sub RdbPmGf_Click(sender As Object, e As EventArgs) Handles rdbPmGf.Click
        Dim iInd As Integer = Array.IndexOf(sFontName, cmdFont.Text)
        If rdbPmGf.Checked Then
            txtPart.Font = lblFontSize.Font
            If iInd < 0 Then
                txtPart.Text = sSignC(6)
            Else
                txtPart.Text = sGenFontDef(iInd, 6)
            End If
        End If
        SetTextColor(6)

    End Sub

    Private Sub RdbPdGf_Click(sender As Object, e As EventArgs)
        Dim iInd As Integer = Array.IndexOf(sFontName, cmdFont.Text)
        If rdbPdGf.Checked Then
            txtSepa.Font = lblFontSize.Font
            If iInd < 0 Then
                txtSepa.Text = sSignC(7)
            Else
                txtSepa.Text = sGenFontDef(iInd, 7)
            End If
        End If
        SetTextColor(7)

    End Sub

    Private Sub RdbDaGf_Click(sender As Object, e As EventArgs)
        Dim iInd As Integer = Array.IndexOf(sFontName, cmdFont.Text)
        If rdbDaGf.Checked Then
            txtDia.Font = lblFontSize.Font
            If iInd < 0 Then
                txtDia.Text = sSignC(8)
            Else
                txtDia.Text = sGenFontDef(iInd, 8)
            End If
        End If
        SetTextColor(8)

    End Sub


    ''' <summary>
    ''' The two sex boxes use sSexC and sSexFontDef columns 0 and 1, but colour indices 9 and 10 in
    ''' SetTextColor.
    ''' </summary>
    Private Sub RdbMalGf_Click(sender As Object, e As EventArgs)
        Dim iInd As Integer = Array.IndexOf(sFontName, cmdFont.Text)
        If rdbMalGf.Checked Then
            txtMale.Font = lblFontSize.Font
            If iInd < 0 Then
                txtMale.Text = sSexC(0)
            Else
                txtMale.Text = sSexFontDef(iInd, 0)
            End If
        End If
        SetTextColor(9)

    End Sub

    ''' <summary>
    ''' sSexFontDef column 1 and colour index 10 follow the same pattern as the male handler.
    ''' </summary>
    Private Sub RdbFemGf_Click(sender As Object, e As EventArgs)
        Dim iInd As Integer = Array.IndexOf(sFontName, cmdFont.Text)
        If rdbFemGf.Checked Then
            txtFema.Font = lblFontSize.Font
            If iInd < 0 Then
                txtFema.Text = sSexC(1)
            Else
                txtFema.Text = sSexFontDef(iInd, 1)
            End If
        End If
        SetTextColor(10)

    End Sub

End Class

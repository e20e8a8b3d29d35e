' Cover page options (IdxFrm): logo or standard page, three title lines with size and style.
Public Class FrmDeckblatt
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolTip1 As ToolTip
    ''' <summary>
    ''' rdbIdxLstStd and rdbIdxLstImg sit directly on the form while rdbTit1..4 sit in pnlTitLine;
    ''' WinForms groups radio buttons by their container, so the two sets switch independently of
    ''' each other.
    ''' </summary>
    Friend WithEvents rdbIdxLstStd, rdbIdxLstImg, rdbTit1, rdbTit2, rdbTit3, rdbTit4 As RadioButton
    Friend WithEvents cmdLogoFile, cmdLoeLogoFile, cmdLoeLin1, cmdNeu, cmdSchliessen As Button
    Friend WithEvents nudFotoPix, nudLin1Pt, nudLin2Pt, nudLin3Pt As NumericUpDown
    Friend WithEvents grpIdxLin As GroupBox
    Friend WithEvents chkLine1Bld, chkLine1Ita, chkLine2Bld, chkLine2Ita, chkLine3Bld, chkLine3Ita As CheckBox
    Friend WithEvents txtLine1Txt, txtLine2Txt, txtTitel, txtLogo As TextBox
    Friend WithEvents pnlTitLine, pnlTitFont As Panel
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        components = New System.ComponentModel.Container()
        ToolTip1 = New ToolTip(components)
        ' Top edge of the first row: the page choice sits at y and the logo row 26 to 28 pixels
        ' below it, so changing y moves both rows together.
        Dim y As Integer = 10
        rdbIdxLstStd = New RadioButton With {.Name = "rdbIdxLstStd", .Text = "Standard", .Location = New Point(10, y), .AutoSize = True, .Checked = True}
        rdbIdxLstImg = New RadioButton With {.Name = "rdbIdxLstImg", .Text = "Logo", .Location = New Point(120, y), .AutoSize = True}
        txtLogo = New TextBox With {.Name = "txtLogo", .Location = New Point(10, y + 28), .Width = 300, .ReadOnly = True}
        cmdLogoFile = New Button With {.Name = "cmdLogoFile", .Text = "...", .Location = New Point(315, y + 26), .Width = 30}
        cmdLoeLogoFile = New Button With {.Name = "cmdLoeLogoFile", .Text = "X", .Location = New Point(350, y + 26), .Width = 30}
        ' Logo width runs from 50 to 1000 and starts at 300; CmdNeu_Click sets the same 300, so
        ' both places must change together.
        nudFotoPix = New NumericUpDown With {.Name = "nudFotoPix", .Location = New Point(390, y + 28), .Width = 55, .Minimum = 50, .Maximum = 1000, .Value = 300}
        Controls.AddRange(New Control() {rdbIdxLstStd, rdbIdxLstImg, txtLogo, cmdLogoFile, cmdLoeLogoFile, nudFotoPix})
        grpIdxLin = New GroupBox With {.Name = "grpIdxLin", .Text = "", .Location = New Point(10, 70), .Size = New Size(440, 120)}
        pnlTitFont = New Panel With {.Name = "pnlTitFont", .Location = New Point(5, 15), .Size = New Size(430, 100)}
        txtLine1Txt = New TextBox With {.Name = "txtLine1Txt", .Location = New Point(0, 0), .Width = 250}
        txtTitel = New TextBox With {.Name = "txtTitel", .Location = New Point(0, 30), .Width = 250, .ReadOnly = True}
        txtLine2Txt = New TextBox With {.Name = "txtLine2Txt", .Location = New Point(0, 60), .Width = 250}
        ' Start sizes 16, 24 and 16 points with only the middle line bold; CmdNeu_Click restores
        ' exactly these values.
        nudLin1Pt = New NumericUpDown With {.Name = "nudLin1Pt", .Location = New Point(255, 0), .Width = 45, .Minimum = 6, .Maximum = 72, .Value = 16}
        nudLin2Pt = New NumericUpDown With {.Name = "nudLin2Pt", .Location = New Point(255, 30), .Width = 45, .Minimum = 6, .Maximum = 72, .Value = 24}
        nudLin3Pt = New NumericUpDown With {.Name = "nudLin3Pt", .Location = New Point(255, 60), .Width = 45, .Minimum = 6, .Maximum = 72, .Value = 16}
        chkLine1Bld = New CheckBox With {.Name = "chkLine1Bld", .Text = "B", .Location = New Point(305, 0), .AutoSize = True}
        chkLine1Ita = New CheckBox With {.Name = "chkLine1Ita", .Text = "I", .Location = New Point(345, 0), .AutoSize = True}
        chkLine2Bld = New CheckBox With {.Name = "chkLine2Bld", .Text = "B", .Location = New Point(305, 30), .AutoSize = True, .Checked = True}
        chkLine2Ita = New CheckBox With {.Name = "chkLine2Ita", .Text = "I", .Location = New Point(345, 30), .AutoSize = True}
        chkLine3Bld = New CheckBox With {.Name = "chkLine3Bld", .Text = "B", .Location = New Point(305, 60), .AutoSize = True}
        chkLine3Ita = New CheckBox With {.Name = "chkLine3Ita", .Text = "I", .Location = New Point(345, 60), .AutoSize = True}
        cmdLoeLin1 = New Button With {.Name = "cmdLoeLin1", .Text = "X", .Location = New Point(385, 0), .Width = 30}
        pnlTitFont.Controls.AddRange(New Control() {txtLine1Txt, txtTitel, txtLine2Txt, nudLin1Pt, nudLin2Pt, nudLin3Pt, chkLine1Bld, chkLine1Ita, chkLine2Bld, chkLine2Ita, chkLine3Bld, chkLine3Ita, cmdLoeLin1})
        grpIdxLin.Controls.Add(pnlTitFont)
        ' A panel of its own gives rdbTit1..4 a radio group apart from the page choice on the
        ' form.
        pnlTitLine = New Panel With {.Name = "pnlTitLine", .Location = New Point(10, 195), .Size = New Size(440, 25)}
        rdbTit1 = New RadioButton With {.Name = "rdbTit1", .Text = "1", .Location = New Point(0, 0), .AutoSize = True, .Checked = True}
        rdbTit2 = New RadioButton With {.Name = "rdbTit2", .Text = "2", .Location = New Point(60, 0), .AutoSize = True}
        rdbTit3 = New RadioButton With {.Name = "rdbTit3", .Text = "3", .Location = New Point(120, 0), .AutoSize = True}
        rdbTit4 = New RadioButton With {.Name = "rdbTit4", .Text = "4", .Location = New Point(180, 0), .AutoSize = True}
        pnlTitLine.Controls.AddRange(New Control() {rdbTit1, rdbTit2, rdbTit3, rdbTit4})
        cmdNeu = New Button With {.Name = "cmdNeu", .Text = "Neu", .Location = New Point(290, 230), .Width = 75}
        cmdSchliessen = New Button With {.Name = "cmdSchliessen", .Text = "OK", .Location = New Point(375, 230), .Width = 75}
        Controls.AddRange(New Control() {grpIdxLin, pnlTitLine, cmdNeu, cmdSchliessen})
        Name = "FrmDeckblatt"
        ClientSize = New Size(460, 265)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False : MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
    End Sub

    ' The middle line is the book's title (main window, right part of the title line).
    Private Sub FrmDeckblatt_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Shown fires only the first time the window is displayed, so the title is taken once per
        ' instance; the box is read-only, so the title is edited only in the main window.
        txtTitel.Text = OFB.Inst.txtNameOfbR.Text
        ' Called directly because CheckedChanged fires only on a change and the standard button is
        ' already checked when the handler is wired, so the logo controls would otherwise stay
        ' enabled.
        RdbIdxLst_CheckedChanged(Nothing, Nothing)
    End Sub

    ' Standard page: title lines; logo page: the picture and its width.
    Private Sub RdbIdxLst_CheckedChanged(sender As Object, e As EventArgs) Handles rdbIdxLstStd.CheckedChanged, rdbIdxLstImg.CheckedChanged
        ' Runs for both buttons, so a switch calls it twice, once for the button losing the check
        ' and once for the one gaining it; the result depends only on rdbIdxLstImg, so both calls
        ' agree.
        For Each c As Control In {txtLogo, cmdLogoFile, cmdLoeLogoFile, nudFotoPix} : c.Enabled = rdbIdxLstImg.Checked : Next
    End Sub

    ' A logo page needs its file: without one the window closes with the standard page.
    Private Sub FrmDeckblatt_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        ' Acts only when the window is hidden, as CmdSchliessen_Click does; a logo page without a
        ' file in OFB.sLogoFile falls back to the standard page, which also disables the logo
        ' controls through RdbIdxLst_CheckedChanged.
        If Not Visible AndAlso OFB.sLogoFile.Length = 0 Then rdbIdxLstStd.Checked = True
    End Sub

    Private Sub CmdLogoFile_Click(sender As Object, e As EventArgs) Handles cmdLogoFile.Click
        ' Two filter entries: the picture types gif, jpg, jpeg and png, and all files.
        Using d As New OpenFileDialog With {.Filter = "*.gif;*.jpg;*.jpeg;*.png|*.gif;*.jpg;*.jpeg;*.png|*.*|*.*"}
            ' Starts in the folder of the current logo only when one is set and that folder still
            ' exists; otherwise the dialog chooses its own start folder.
            If OFB.sLogoFile.Length > 0 AndAlso Directory.Exists(Path.GetDirectoryName(OFB.sLogoFile)) Then d.InitialDirectory = Path.GetDirectoryName(OFB.sLogoFile)
            ' Cancel leaves OFB.sLogoFile and the box unchanged.
            If d.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            ' txtLogo is read-only, so this handler and CmdLoeLogoFile_Click are the ways the
            ' shown path changes, each keeping it in step with OFB.sLogoFile.
            OFB.sLogoFile = d.FileName : txtLogo.Text = d.FileName
        End Using
    End Sub

    Private Sub CmdLoeLogoFile_Click(sender As Object, e As EventArgs) Handles cmdLoeLogoFile.Click
        ' With the file cleared, hiding the window while the logo page is chosen switches back to
        ' the standard page.
        OFB.sLogoFile = "" : txtLogo.Text = ""
    End Sub

    Private Sub CmdLoeLin1_Click(sender As Object, e As EventArgs) Handles cmdLoeLin1.Click
        ' Clears both editable title lines; the middle line is the book title and is left as it
        ' is.
        txtLine1Txt.Text = "" : txtLine2Txt.Text = ""
    End Sub

    ' Back to the defaults of a new project.
    Private Sub CmdNeu_Click(sender As Object, e As EventArgs) Handles cmdNeu.Click
        ' Reuses the clear handlers so the reset empties the logo file and both lines exactly as
        ' those buttons do.
        rdbIdxLstStd.Checked = True : CmdLoeLogoFile_Click(Nothing, Nothing) : CmdLoeLin1_Click(Nothing, Nothing)
        nudFotoPix.Value = 300 : nudLin1Pt.Value = 16 : nudLin2Pt.Value = 24 : nudLin3Pt.Value = 16
        For Each c As CheckBox In {chkLine1Bld, chkLine1Ita, chkLine2Ita, chkLine3Bld, chkLine3Ita} : c.Checked = False : Next
        chkLine2Bld.Checked = True : rdbTit1.Checked = True
    End Sub

    Private Sub CmdSchliessen_Click(sender As Object, e As EventArgs) Handles cmdSchliessen.Click
        ' Hide instead of Close keeps this instance and its control values for the caller, and it
        ' raises VisibleChanged, which checks the logo file.
        DialogResult = DialogResult.OK
        Hide()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposing the container also disposes ToolTip1, which was created in it.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class

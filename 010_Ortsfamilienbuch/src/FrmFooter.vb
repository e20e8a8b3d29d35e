' Footer text of every page and the link to the author's home page (FoFrm).
Public Class FrmFooter
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolTip1 As ToolTip
    ''' <summary>
    ''' txtIn1 holds the project's own footer text; txtIn3 shows a fixed, read-only line built in
    ''' FrmFooter_Load.
    ''' </summary>
    Friend WithEvents txtIn1, txtIn3, txtHomepage As TextBox
    Friend WithEvents chkHomepage As CheckBox
    Friend WithEvents rdbHomepageG, rdbHomepageE As RadioButton
    Friend WithEvents lblHomepage As Label
    Friend WithEvents cmdStandard, cmdNeu, cmdAbord, cmdSchliessen As Button
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        components = New System.ComponentModel.Container()
        ToolTip1 = New ToolTip(components)
        ' Multi-line for entry, but line breaks become spaces when OK stores the text.
        txtIn1 = New TextBox With {.Name = "txtIn1", .Location = New Point(10, 10), .Size = New Size(440, 60), .Multiline = True}
        txtIn3 = New TextBox With {.Name = "txtIn3", .Location = New Point(10, 75), .Size = New Size(440, 20), .ReadOnly = True}
        chkHomepage = New CheckBox With {.Name = "chkHomepage", .Text = "Homepage", .Location = New Point(10, 105), .AutoSize = True}
        rdbHomepageG = New RadioButton With {.Name = "rdbHomepageG", .Text = "G", .Location = New Point(120, 105), .AutoSize = True, .Checked = True}
        rdbHomepageE = New RadioButton With {.Name = "rdbHomepageE", .Text = "E", .Location = New Point(170, 105), .AutoSize = True}
        lblHomepage = New Label With {.Name = "lblHomepage", .Text = "URL", .Location = New Point(10, 135), .AutoSize = True}
        txtHomepage = New TextBox With {.Name = "txtHomepage", .Location = New Point(60, 132), .Width = 390}
        ' Standard and Neu only change the box; only OK stores it in OFB.sFoot, and Abbruch leaves
        ' OFB.sFoot unchanged.
        cmdStandard = New Button With {.Name = "cmdStandard", .Text = "Standard", .Location = New Point(10, 170), .Width = 80}
        cmdNeu = New Button With {.Name = "cmdNeu", .Text = "Neu", .Location = New Point(100, 170), .Width = 80}
        cmdAbord = New Button With {.Name = "cmdAbord", .Text = "Abbruch", .Location = New Point(280, 170), .Width = 80}
        cmdSchliessen = New Button With {.Name = "cmdSchliessen", .Text = "OK", .Location = New Point(370, 170), .Width = 80}
        Controls.AddRange(New Control() {txtIn1, txtIn3, chkHomepage, rdbHomepageG, rdbHomepageE, lblHomepage, txtHomepage, cmdStandard, cmdNeu, cmdAbord, cmdSchliessen})
        Name = "FrmFooter"
        ClientSize = New Size(460, 205)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False : MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    ' Shows the footer of the project; the last line is the program's own and stays fixed.
    Private Sub FrmFooter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Starts from OFB.sFoot, so the box shows the footer last stored with OK.
        txtIn1.Text = OFB.sFoot
        ' Built by OFB.Base.InsDat from the text OFB.lOu(39) and OFB.sAppFooNam; nothing in this
        ' window writes it back.
        txtIn3.Text = OFB.Base.InsDat(OFB.lOu(39), "", OFB.sAppFooNam, "", "")
        ' Called directly because the box starts unchecked and CheckedChanged fires only on a
        ' change, so the homepage controls would otherwise stay enabled.
        ChkHomepage_CheckedChanged(Nothing, Nothing)
    End Sub

    Private Sub ChkHomepage_CheckedChanged(sender As Object, e As EventArgs) Handles chkHomepage.CheckedChanged
        ' Both radio buttons, the URL box and its label follow the check box.
        rdbHomepageG.Enabled = chkHomepage.Checked : rdbHomepageE.Enabled = chkHomepage.Checked
        txtHomepage.Enabled = chkHomepage.Checked : lblHomepage.Enabled = chkHomepage.Checked
    End Sub

    Private Sub CmdStandard_Click(sender As Object, e As EventArgs) Handles cmdStandard.Click
        ' Replaces the entry with the standard text OFB.lOu(38); nothing is stored until OK.
        txtIn1.Text = OFB.lOu(38)
    End Sub

    Private Sub CmdNeu_Click(sender As Object, e As EventArgs) Handles cmdNeu.Click
        txtIn1.Text = ""
    End Sub

    Private Sub CmdAbord_Click(sender As Object, e As EventArgs) Handles cmdAbord.Click
        ' Closes without writing OFB.sFoot, so edits made since the window opened are dropped.
        Close()
    End Sub

    Private Sub CmdSchliessen_Click(sender As Object, e As EventArgs) Handles cmdSchliessen.Click
        ' Only the CR LF pair is replaced, each pair by one space, and every "¤" is removed; "Line
        ' A" CR LF "Line B¤" is stored as "Line A Line B".
        OFB.sFoot = txtIn1.Text.Replace(vbCrLf, " ").Replace("¤", "")
        Close()
    End Sub
End Class

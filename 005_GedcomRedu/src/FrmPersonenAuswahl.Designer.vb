<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmPersonenAuswahl
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents grpVergleich, grpLogik, grpHinweis, grpPersAuswEinf As GroupBox
    Friend WithEvents lblDf, lblDv, lblSt, lblTb, lblWv, lblW1, lblW2, lblInfo0 As Label
    Friend WithEvents lblDf0, lblDf1, lblDf2, lblDf3, lblDf4 As Label
    Friend WithEvents cmbDf0, cmbDf1, cmbDf2, cmbDf3, cmbDf4 As ComboBox
    Friend WithEvents cmbDv0, cmbDv1, cmbDv2, cmbDv3, cmbDv4 As ComboBox
    Friend WithEvents txtDf0, txtDf1, txtDf2, txtDf3, txtDf4 As TextBox
    Friend WithEvents chkTb0, chkTb1, chkTb2, chkTb3, chkTb4 As CheckBox
    Friend WithEvents lblVd0, lblVd1, lblVd2, lblBd0, lblBd1, lblBd2, lblDate0, lblDate1, lblDate2 As Label
    Friend WithEvents txtVd0, txtVd1, txtVd2, txtBd0, txtBd1, txtBd2 As TextBox
    Friend WithEvents lblWe0, lblWe1, lblWe2, lblWe3 As Label
    Friend WithEvents cmbW10, cmbW11, cmbW12, cmbW13, cmbWv0, cmbWv1, cmbWv2, cmbWv3, cmbW20, cmbW21, cmbW22, cmbW23 As ComboBox
    Friend WithEvents cmdLoe0, cmdLoeB0, cmdPrüf, cmdNeu, cmdSchliessen As Button
    Friend WithEvents rdbStdSelect, rdbEinfSelect As RadioButton
    Friend WithEvents lblNamExp1, lblNamExp2, lblNamExp3, lblNamList, lblNnam, lblVnam, lblOaRmk1, lblOaRmk2 As Label
    Friend WithEvents txtNnam, txtVnam As TextBox
    Friend WithEvents lstTextDef As ListBox
    Friend WithEvents cmdIn2Lb, cmdLb2In, cmdLstLoe, cmdLoeText As Button

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private Function Lbl(p As Control, x As Integer, y As Integer, w As Integer, t As String) As Label
        Dim c As New Label With {.Location = New Point(x, y), .Size = New Size(w, 16), .Text = t, .ForeColor = SystemColors.ControlText}
        p.Controls.Add(c) : Return c
    End Function
    Private Function Cmb(p As Control, x As Integer, y As Integer, w As Integer, items() As String) As ComboBox
        Dim c As New ComboBox With {.Location = New Point(x, y), .Width = w, .DropDownStyle = ComboBoxStyle.DropDownList, .MaxDropDownItems = 24}
        c.Items.AddRange(items) : p.Controls.Add(c) : Return c
    End Function
    Private Function Txt(p As Control, x As Integer, y As Integer, w As Integer) As TextBox
        Dim c As New TextBox With {.Location = New Point(x, y), .Width = w}
        p.Controls.Add(c) : Return c
    End Function
    Private Function Btn(p As Control, x As Integer, y As Integer, w As Integer, t As String) As Button
        Dim c As New Button With {.Location = New Point(x, y), .Size = New Size(w, 23), .Text = t, .UseVisualStyleBackColor = True, .ForeColor = SystemColors.ControlText}
        p.Controls.Add(c) : Return c
    End Function
    Private Function Grp(x As Integer, y As Integer, w As Integer, h As Integer, t As String) As GroupBox
        Dim c As New GroupBox With {.Location = New Point(x, y), .Size = New Size(w, h), .Text = t, .ForeColor = SystemColors.Highlight}
        Controls.Add(c) : Return c
    End Function

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        ToolTip1 = New ToolTip(components)
        SuspendLayout()
        Dim sW1() As String = {"", "A0", "A1", "A2", "A3", "A4", "B0", "B1", "B2"}
        Dim sDv() As String = {"", " =", "<>"}
        Dim sWv() As String = {"", " und", "oder"}

        grpVergleich = Grp(8, 6, 704, 176, "Vergleich")
        lblDf = Lbl(grpVergleich, 40, 16, 200, "Datenfeld")
        lblDv = Lbl(grpVergleich, 256, 16, 60, "Vergleich")
        lblSt = Lbl(grpVergleich, 330, 16, 200, "Suchtext - Aufzählungen durch "";"" trennen")
        lblTb = Lbl(grpVergleich, 600, 16, 100, "Taufe/Begräbnis")
        Dim y As Integer = 34
        lblDf0 = Lbl(grpVergleich, 8, y + 3, 30, "A0") : cmbDf0 = Cmb(grpVergleich, 40, y, 210, {""}) : cmbDv0 = Cmb(grpVergleich, 256, y, 64, sDv) : txtDf0 = Txt(grpVergleich, 330, y, 260)
        y += 27
        lblDf1 = Lbl(grpVergleich, 8, y + 3, 30, "A1") : cmbDf1 = Cmb(grpVergleich, 40, y, 210, {""}) : cmbDv1 = Cmb(grpVergleich, 256, y, 64, sDv) : txtDf1 = Txt(grpVergleich, 330, y, 260)
        y += 27
        lblDf2 = Lbl(grpVergleich, 8, y + 3, 30, "A2") : cmbDf2 = Cmb(grpVergleich, 40, y, 210, {""}) : cmbDv2 = Cmb(grpVergleich, 256, y, 64, sDv) : txtDf2 = Txt(grpVergleich, 330, y, 260)
        y += 27
        lblDf3 = Lbl(grpVergleich, 8, y + 3, 30, "A3") : cmbDf3 = Cmb(grpVergleich, 40, y, 210, {""}) : cmbDv3 = Cmb(grpVergleich, 256, y, 64, sDv) : txtDf3 = Txt(grpVergleich, 330, y, 260)
        y += 27
        lblDf4 = Lbl(grpVergleich, 8, y + 3, 30, "A4") : cmbDf4 = Cmb(grpVergleich, 40, y, 210, {""}) : cmbDv4 = Cmb(grpVergleich, 256, y, 64, sDv) : txtDf4 = Txt(grpVergleich, 330, y, 260)
        chkTb0 = New CheckBox With {.Location = New Point(610, 34), .Size = New Size(20, 20)}
        chkTb1 = New CheckBox With {.Location = New Point(610, 61), .Size = New Size(20, 20)}
        chkTb2 = New CheckBox With {.Location = New Point(610, 88), .Size = New Size(20, 20)}
        chkTb3 = New CheckBox With {.Location = New Point(610, 115), .Size = New Size(20, 20), .Visible = False}
        chkTb4 = New CheckBox With {.Location = New Point(610, 142), .Size = New Size(20, 20), .Visible = False}
        grpVergleich.Controls.AddRange({chkTb0, chkTb1, chkTb2, chkTb3, chkTb4})
        ' date range fields of rows 0-2, shown instead of comparison and text for date fields
        lblVd0 = Lbl(grpVergleich, 256, 37, 30, "von") : txtVd0 = Txt(grpVergleich, 288, 34, 80) : lblBd0 = Lbl(grpVergleich, 372, 37, 30, "bis") : txtBd0 = Txt(grpVergleich, 404, 34, 80) : lblDate0 = Lbl(grpVergleich, 490, 37, 110, "JJJJ.MM.TT")
        lblVd1 = Lbl(grpVergleich, 256, 64, 30, "von") : txtVd1 = Txt(grpVergleich, 288, 61, 80) : lblBd1 = Lbl(grpVergleich, 372, 64, 30, "bis") : txtBd1 = Txt(grpVergleich, 404, 61, 80) : lblDate1 = Lbl(grpVergleich, 490, 64, 110, "JJJJ.MM.TT")
        lblVd2 = Lbl(grpVergleich, 256, 91, 30, "von") : txtVd2 = Txt(grpVergleich, 288, 88, 80) : lblBd2 = Lbl(grpVergleich, 372, 91, 30, "bis") : txtBd2 = Txt(grpVergleich, 404, 88, 80) : lblDate2 = Lbl(grpVergleich, 490, 91, 110, "JJJJ.MM.TT")
        For Each c As Control In {lblVd0, txtVd0, lblBd0, txtBd0, lblDate0, lblVd1, txtVd1, lblBd1, txtBd1, lblDate1, lblVd2, txtVd2, lblBd2, txtBd2, lblDate2}
            c.Visible = False
        Next
        cmdLoe0 = Btn(grpVergleich, 672, 142, 24, "X")

        grpLogik = Grp(8, 186, 430, 150, "Logik")
        lblW1 = Lbl(grpLogik, 40, 16, 100, "Zeile")
        lblWv = Lbl(grpLogik, 150, 16, 100, "Verknüpfung")
        lblW2 = Lbl(grpLogik, 260, 16, 100, "Zeile")
        lblWe0 = Lbl(grpLogik, 8, 37, 30, "B0") : cmbW10 = Cmb(grpLogik, 40, 34, 100, sW1.Take(6).ToArray) : cmbWv0 = Cmb(grpLogik, 150, 34, 100, sWv) : cmbW20 = Cmb(grpLogik, 260, 34, 100, sW1.Take(6).ToArray)
        lblWe1 = Lbl(grpLogik, 8, 64, 30, "B1") : cmbW11 = Cmb(grpLogik, 40, 61, 100, sW1.Take(7).ToArray) : cmbWv1 = Cmb(grpLogik, 150, 61, 100, sWv) : cmbW21 = Cmb(grpLogik, 260, 61, 100, sW1.Take(7).ToArray)
        lblWe2 = Lbl(grpLogik, 8, 91, 30, "B2") : cmbW12 = Cmb(grpLogik, 40, 88, 100, sW1.Take(8).ToArray) : cmbWv2 = Cmb(grpLogik, 150, 88, 100, sWv) : cmbW22 = Cmb(grpLogik, 260, 88, 100, sW1.Take(8).ToArray)
        lblWe3 = Lbl(grpLogik, 8, 118, 30, "B3") : cmbW13 = Cmb(grpLogik, 40, 115, 100, sW1) : cmbWv3 = Cmb(grpLogik, 150, 115, 100, sWv) : cmbW23 = Cmb(grpLogik, 260, 115, 100, sW1)
        cmdLoeB0 = Btn(grpLogik, 366, 115, 24, "X")

        grpHinweis = Grp(446, 186, 266, 150, "Hinweis")
        lblInfo0 = Lbl(grpHinweis, 8, 18, 250, "")
        lblInfo0.Size = New Size(250, 126)

        grpPersAuswEinf = Grp(8, 340, 704, 150, "Einfache Personenauswahl")
        rdbStdSelect = New RadioButton With {.Location = New Point(10, 18), .AutoSize = True, .Text = "Standard", .Checked = True, .ForeColor = SystemColors.ControlText}
        rdbEinfSelect = New RadioButton With {.Location = New Point(10, 40), .AutoSize = True, .Text = "Einfach", .ForeColor = SystemColors.ControlText}
        grpPersAuswEinf.Controls.AddRange({rdbStdSelect, rdbEinfSelect})
        lblNamExp1 = Lbl(grpPersAuswEinf, 10, 64, 270, "") : lblNamExp2 = Lbl(grpPersAuswEinf, 10, 82, 270, "") : lblNamExp3 = Lbl(grpPersAuswEinf, 10, 100, 270, "")
        lblNnam = Lbl(grpPersAuswEinf, 290, 18, 80, "Nachname") : txtNnam = Txt(grpPersAuswEinf, 290, 36, 120)
        lblVnam = Lbl(grpPersAuswEinf, 290, 62, 80, "Vorname") : txtVnam = Txt(grpPersAuswEinf, 290, 80, 120)
        cmdIn2Lb = Btn(grpPersAuswEinf, 416, 34, 30, ">") : cmdLb2In = Btn(grpPersAuswEinf, 416, 62, 30, "<")
        cmdLoeText = Btn(grpPersAuswEinf, 386, 110, 24, "X")
        lblNamList = Lbl(grpPersAuswEinf, 452, 18, 240, "Liste Nachname;Vorname")
        lstTextDef = New ListBox With {.Location = New Point(452, 36), .Size = New Size(240, 82)}
        grpPersAuswEinf.Controls.Add(lstTextDef)
        cmdLstLoe = Btn(grpPersAuswEinf, 668, 120, 24, "-")
        lblOaRmk1 = Lbl(Me, 12, 496, 420, "") : lblOaRmk2 = Lbl(Me, 12, 514, 420, "")
        cmdPrüf = Btn(Me, 440, 500, 80, "&Prüfen")
        cmdNeu = Btn(Me, 526, 500, 80, "&Neu")
        cmdSchliessen = Btn(Me, 612, 500, 100, "S&chließen")

        AutoScaleDimensions = New SizeF(6.0!, 13.0!)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(720, 536)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "FrmPersonenAuswahl"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Personenauswahl"
        ResumeLayout(False)
    End Sub

End Class

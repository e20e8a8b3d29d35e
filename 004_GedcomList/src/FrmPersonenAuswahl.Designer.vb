<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmPersonenAuswahl
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents grpVergleich As System.Windows.Forms.GroupBox
    Friend WithEvents lblDf As System.Windows.Forms.Label
    Friend WithEvents lblDv As System.Windows.Forms.Label
    Friend WithEvents lblSt As System.Windows.Forms.Label
    Friend WithEvents lblDf0 As System.Windows.Forms.Label
    Friend WithEvents cmbDf0 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDv0 As System.Windows.Forms.ComboBox
    Friend WithEvents txtDf0 As System.Windows.Forms.TextBox
    Friend WithEvents cmdLoe0 As System.Windows.Forms.Button
    Friend WithEvents lblVd0 As System.Windows.Forms.Label
    Friend WithEvents txtVd0 As System.Windows.Forms.TextBox
    Friend WithEvents lblBd0 As System.Windows.Forms.Label
    Friend WithEvents txtBd0 As System.Windows.Forms.TextBox
    Friend WithEvents lblDate0 As System.Windows.Forms.Label
    Friend WithEvents lblDf1 As System.Windows.Forms.Label
    Friend WithEvents cmbDf1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDv1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtDf1 As System.Windows.Forms.TextBox
    Friend WithEvents cmdLoe1 As System.Windows.Forms.Button
    Friend WithEvents lblVd1 As System.Windows.Forms.Label
    Friend WithEvents txtVd1 As System.Windows.Forms.TextBox
    Friend WithEvents lblBd1 As System.Windows.Forms.Label
    Friend WithEvents txtBd1 As System.Windows.Forms.TextBox
    Friend WithEvents lblDate1 As System.Windows.Forms.Label
    Friend WithEvents lblDf2 As System.Windows.Forms.Label
    Friend WithEvents cmbDf2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDv2 As System.Windows.Forms.ComboBox
    Friend WithEvents txtDf2 As System.Windows.Forms.TextBox
    Friend WithEvents cmdLoe2 As System.Windows.Forms.Button
    Friend WithEvents lblVd2 As System.Windows.Forms.Label
    Friend WithEvents txtVd2 As System.Windows.Forms.TextBox
    Friend WithEvents lblBd2 As System.Windows.Forms.Label
    Friend WithEvents txtBd2 As System.Windows.Forms.TextBox
    Friend WithEvents lblDate2 As System.Windows.Forms.Label
    Friend WithEvents lblDf3 As System.Windows.Forms.Label
    Friend WithEvents cmbDf3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDv3 As System.Windows.Forms.ComboBox
    Friend WithEvents txtDf3 As System.Windows.Forms.TextBox
    Friend WithEvents cmdLoe3 As System.Windows.Forms.Button
    Friend WithEvents lblDf4 As System.Windows.Forms.Label
    Friend WithEvents cmbDf4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDv4 As System.Windows.Forms.ComboBox
    Friend WithEvents txtDf4 As System.Windows.Forms.TextBox
    Friend WithEvents cmdLoe4 As System.Windows.Forms.Button
    Friend WithEvents grpLogik As System.Windows.Forms.GroupBox
    Friend WithEvents lblW1 As System.Windows.Forms.Label
    Friend WithEvents lblWv As System.Windows.Forms.Label
    Friend WithEvents lblW2 As System.Windows.Forms.Label
    Friend WithEvents lblWe0 As System.Windows.Forms.Label
    Friend WithEvents cmbW10 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbWv0 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbW20 As System.Windows.Forms.ComboBox
    Friend WithEvents cmdLoeB0 As System.Windows.Forms.Button
    Friend WithEvents lblWe1 As System.Windows.Forms.Label
    Friend WithEvents cmbW11 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbWv1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbW21 As System.Windows.Forms.ComboBox
    Friend WithEvents cmdLoeB1 As System.Windows.Forms.Button
    Friend WithEvents lblWe2 As System.Windows.Forms.Label
    Friend WithEvents cmbW12 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbWv2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbW22 As System.Windows.Forms.ComboBox
    Friend WithEvents cmdLoeB2 As System.Windows.Forms.Button
    Friend WithEvents lblWe3 As System.Windows.Forms.Label
    Friend WithEvents cmbW13 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbWv3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbW23 As System.Windows.Forms.ComboBox
    Friend WithEvents cmdLoeB3 As System.Windows.Forms.Button
    Friend WithEvents grpHinweis As System.Windows.Forms.GroupBox
    Friend WithEvents lblInfo0 As System.Windows.Forms.Label
    Friend WithEvents lblOaRmk1 As System.Windows.Forms.Label
    Friend WithEvents lblOaRmk2 As System.Windows.Forms.Label
    Friend WithEvents cmdNeu As System.Windows.Forms.Button
    Friend WithEvents cmdPrüf As System.Windows.Forms.Button
    Friend WithEvents cmdSchliessen As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpVergleich = New System.Windows.Forms.GroupBox
        Me.lblDf = New System.Windows.Forms.Label
        Me.lblDv = New System.Windows.Forms.Label
        Me.lblSt = New System.Windows.Forms.Label
        Me.lblDf0 = New System.Windows.Forms.Label
        Me.cmbDf0 = New System.Windows.Forms.ComboBox
        Me.cmbDv0 = New System.Windows.Forms.ComboBox
        Me.txtDf0 = New System.Windows.Forms.TextBox
        Me.cmdLoe0 = New System.Windows.Forms.Button
        Me.lblVd0 = New System.Windows.Forms.Label
        Me.txtVd0 = New System.Windows.Forms.TextBox
        Me.lblBd0 = New System.Windows.Forms.Label
        Me.txtBd0 = New System.Windows.Forms.TextBox
        Me.lblDate0 = New System.Windows.Forms.Label
        Me.lblDf1 = New System.Windows.Forms.Label
        Me.cmbDf1 = New System.Windows.Forms.ComboBox
        Me.cmbDv1 = New System.Windows.Forms.ComboBox
        Me.txtDf1 = New System.Windows.Forms.TextBox
        Me.cmdLoe1 = New System.Windows.Forms.Button
        Me.lblVd1 = New System.Windows.Forms.Label
        Me.txtVd1 = New System.Windows.Forms.TextBox
        Me.lblBd1 = New System.Windows.Forms.Label
        Me.txtBd1 = New System.Windows.Forms.TextBox
        Me.lblDate1 = New System.Windows.Forms.Label
        Me.lblDf2 = New System.Windows.Forms.Label
        Me.cmbDf2 = New System.Windows.Forms.ComboBox
        Me.cmbDv2 = New System.Windows.Forms.ComboBox
        Me.txtDf2 = New System.Windows.Forms.TextBox
        Me.cmdLoe2 = New System.Windows.Forms.Button
        Me.lblVd2 = New System.Windows.Forms.Label
        Me.txtVd2 = New System.Windows.Forms.TextBox
        Me.lblBd2 = New System.Windows.Forms.Label
        Me.txtBd2 = New System.Windows.Forms.TextBox
        Me.lblDate2 = New System.Windows.Forms.Label
        Me.lblDf3 = New System.Windows.Forms.Label
        Me.cmbDf3 = New System.Windows.Forms.ComboBox
        Me.cmbDv3 = New System.Windows.Forms.ComboBox
        Me.txtDf3 = New System.Windows.Forms.TextBox
        Me.cmdLoe3 = New System.Windows.Forms.Button
        Me.lblDf4 = New System.Windows.Forms.Label
        Me.cmbDf4 = New System.Windows.Forms.ComboBox
        Me.cmbDv4 = New System.Windows.Forms.ComboBox
        Me.txtDf4 = New System.Windows.Forms.TextBox
        Me.cmdLoe4 = New System.Windows.Forms.Button
        Me.grpLogik = New System.Windows.Forms.GroupBox
        Me.lblW1 = New System.Windows.Forms.Label
        Me.lblWv = New System.Windows.Forms.Label
        Me.lblW2 = New System.Windows.Forms.Label
        Me.lblWe0 = New System.Windows.Forms.Label
        Me.cmbW10 = New System.Windows.Forms.ComboBox
        Me.cmbWv0 = New System.Windows.Forms.ComboBox
        Me.cmbW20 = New System.Windows.Forms.ComboBox
        Me.cmdLoeB0 = New System.Windows.Forms.Button
        Me.lblWe1 = New System.Windows.Forms.Label
        Me.cmbW11 = New System.Windows.Forms.ComboBox
        Me.cmbWv1 = New System.Windows.Forms.ComboBox
        Me.cmbW21 = New System.Windows.Forms.ComboBox
        Me.cmdLoeB1 = New System.Windows.Forms.Button
        Me.lblWe2 = New System.Windows.Forms.Label
        Me.cmbW12 = New System.Windows.Forms.ComboBox
        Me.cmbWv2 = New System.Windows.Forms.ComboBox
        Me.cmbW22 = New System.Windows.Forms.ComboBox
        Me.cmdLoeB2 = New System.Windows.Forms.Button
        Me.lblWe3 = New System.Windows.Forms.Label
        Me.cmbW13 = New System.Windows.Forms.ComboBox
        Me.cmbWv3 = New System.Windows.Forms.ComboBox
        Me.cmbW23 = New System.Windows.Forms.ComboBox
        Me.cmdLoeB3 = New System.Windows.Forms.Button
        Me.grpHinweis = New System.Windows.Forms.GroupBox
        Me.lblInfo0 = New System.Windows.Forms.Label
        Me.lblOaRmk1 = New System.Windows.Forms.Label
        Me.lblOaRmk2 = New System.Windows.Forms.Label
        Me.cmdNeu = New System.Windows.Forms.Button
        Me.cmdPrüf = New System.Windows.Forms.Button
        Me.cmdSchliessen = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.grpVergleich.Location = New System.Drawing.Point(8, 6)
        Me.grpVergleich.Name = "grpVergleich"
        Me.grpVergleich.Size = New System.Drawing.Size(566, 200)
        Me.grpVergleich.Text = "Vergleich"
        Me.Controls.Add(Me.grpVergleich)
        Me.lblDf.Location = New System.Drawing.Point(30, 16)
        Me.lblDf.Name = "lblDf"
        Me.lblDf.Size = New System.Drawing.Size(190, 16)
        Me.lblDf.Text = "Feld"
        Me.grpVergleich.Controls.Add(Me.lblDf)
        Me.lblDv.Location = New System.Drawing.Point(225, 16)
        Me.lblDv.Name = "lblDv"
        Me.lblDv.Size = New System.Drawing.Size(45, 16)
        Me.lblDv.Text = "Vgl."
        Me.grpVergleich.Controls.Add(Me.lblDv)
        Me.lblSt.Location = New System.Drawing.Point(275, 16)
        Me.lblSt.Name = "lblSt"
        Me.lblSt.Size = New System.Drawing.Size(160, 16)
        Me.lblSt.Text = "Suchtext"
        Me.grpVergleich.Controls.Add(Me.lblSt)
        Me.lblDf0.Location = New System.Drawing.Point(4, 37)
        Me.lblDf0.Name = "lblDf0"
        Me.lblDf0.Size = New System.Drawing.Size(26, 16)
        Me.lblDf0.Text = "A0:"
        Me.grpVergleich.Controls.Add(Me.lblDf0)
        Me.cmbDf0.Location = New System.Drawing.Point(30, 34)
        Me.cmbDf0.Name = "cmbDf0"
        Me.cmbDf0.Size = New System.Drawing.Size(190, 21)
        Me.cmbDf0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDf0.MaxDropDownItems = 21
        Me.cmbDf0.Items.AddRange(New Object() {""})
        Me.grpVergleich.Controls.Add(Me.cmbDf0)
        Me.cmbDv0.Location = New System.Drawing.Point(225, 34)
        Me.cmbDv0.Name = "cmbDv0"
        Me.cmbDv0.Size = New System.Drawing.Size(45, 21)
        Me.cmbDv0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDv0.Items.AddRange(New Object() {"", "=", "<>"})
        Me.grpVergleich.Controls.Add(Me.cmbDv0)
        Me.txtDf0.Location = New System.Drawing.Point(275, 34)
        Me.txtDf0.Name = "txtDf0"
        Me.txtDf0.Size = New System.Drawing.Size(250, 20)
        Me.grpVergleich.Controls.Add(Me.txtDf0)
        Me.cmdLoe0.Location = New System.Drawing.Point(532, 34)
        Me.cmdLoe0.Name = "cmdLoe0"
        Me.cmdLoe0.Size = New System.Drawing.Size(24, 21)
        Me.cmdLoe0.Text = "X"
        Me.grpVergleich.Controls.Add(Me.cmdLoe0)
        Me.lblVd0.Location = New System.Drawing.Point(225, 37)
        Me.lblVd0.Name = "lblVd0"
        Me.lblVd0.Size = New System.Drawing.Size(35, 16)
        Me.lblVd0.Text = "von:"
        Me.lblVd0.Visible = False
        Me.grpVergleich.Controls.Add(Me.lblVd0)
        Me.txtVd0.Location = New System.Drawing.Point(262, 34)
        Me.txtVd0.Name = "txtVd0"
        Me.txtVd0.Size = New System.Drawing.Size(72, 20)
        Me.txtVd0.Text = "0000.00.00"
        Me.txtVd0.Visible = False
        Me.grpVergleich.Controls.Add(Me.txtVd0)
        Me.lblBd0.Location = New System.Drawing.Point(336, 37)
        Me.lblBd0.Name = "lblBd0"
        Me.lblBd0.Size = New System.Drawing.Size(28, 16)
        Me.lblBd0.Text = "bis:"
        Me.lblBd0.Visible = False
        Me.grpVergleich.Controls.Add(Me.lblBd0)
        Me.txtBd0.Location = New System.Drawing.Point(366, 34)
        Me.txtBd0.Name = "txtBd0"
        Me.txtBd0.Size = New System.Drawing.Size(72, 20)
        Me.txtBd0.Text = "9999.12.31"
        Me.txtBd0.Visible = False
        Me.grpVergleich.Controls.Add(Me.txtBd0)
        Me.lblDate0.Location = New System.Drawing.Point(442, 37)
        Me.lblDate0.Name = "lblDate0"
        Me.lblDate0.Size = New System.Drawing.Size(86, 16)
        Me.lblDate0.Text = "JJJJ.MM.TT"
        Me.lblDate0.Visible = False
        Me.grpVergleich.Controls.Add(Me.lblDate0)
        Me.lblDf1.Location = New System.Drawing.Point(4, 69)
        Me.lblDf1.Name = "lblDf1"
        Me.lblDf1.Size = New System.Drawing.Size(26, 16)
        Me.lblDf1.Text = "A1:"
        Me.grpVergleich.Controls.Add(Me.lblDf1)
        Me.cmbDf1.Location = New System.Drawing.Point(30, 66)
        Me.cmbDf1.Name = "cmbDf1"
        Me.cmbDf1.Size = New System.Drawing.Size(190, 21)
        Me.cmbDf1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDf1.MaxDropDownItems = 21
        Me.cmbDf1.Items.AddRange(New Object() {""})
        Me.grpVergleich.Controls.Add(Me.cmbDf1)
        Me.cmbDv1.Location = New System.Drawing.Point(225, 66)
        Me.cmbDv1.Name = "cmbDv1"
        Me.cmbDv1.Size = New System.Drawing.Size(45, 21)
        Me.cmbDv1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDv1.Items.AddRange(New Object() {"", "=", "<>"})
        Me.grpVergleich.Controls.Add(Me.cmbDv1)
        Me.txtDf1.Location = New System.Drawing.Point(275, 66)
        Me.txtDf1.Name = "txtDf1"
        Me.txtDf1.Size = New System.Drawing.Size(250, 20)
        Me.grpVergleich.Controls.Add(Me.txtDf1)
        Me.cmdLoe1.Location = New System.Drawing.Point(532, 66)
        Me.cmdLoe1.Name = "cmdLoe1"
        Me.cmdLoe1.Size = New System.Drawing.Size(24, 21)
        Me.cmdLoe1.Text = "X"
        Me.grpVergleich.Controls.Add(Me.cmdLoe1)
        Me.lblVd1.Location = New System.Drawing.Point(225, 69)
        Me.lblVd1.Name = "lblVd1"
        Me.lblVd1.Size = New System.Drawing.Size(35, 16)
        Me.lblVd1.Text = "von:"
        Me.lblVd1.Visible = False
        Me.grpVergleich.Controls.Add(Me.lblVd1)
        Me.txtVd1.Location = New System.Drawing.Point(262, 66)
        Me.txtVd1.Name = "txtVd1"
        Me.txtVd1.Size = New System.Drawing.Size(72, 20)
        Me.txtVd1.Text = "0000.00.00"
        Me.txtVd1.Visible = False
        Me.grpVergleich.Controls.Add(Me.txtVd1)
        Me.lblBd1.Location = New System.Drawing.Point(336, 69)
        Me.lblBd1.Name = "lblBd1"
        Me.lblBd1.Size = New System.Drawing.Size(28, 16)
        Me.lblBd1.Text = "bis:"
        Me.lblBd1.Visible = False
        Me.grpVergleich.Controls.Add(Me.lblBd1)
        Me.txtBd1.Location = New System.Drawing.Point(366, 66)
        Me.txtBd1.Name = "txtBd1"
        Me.txtBd1.Size = New System.Drawing.Size(72, 20)
        Me.txtBd1.Text = "9999.12.31"
        Me.txtBd1.Visible = False
        Me.grpVergleich.Controls.Add(Me.txtBd1)
        Me.lblDate1.Location = New System.Drawing.Point(442, 69)
        Me.lblDate1.Name = "lblDate1"
        Me.lblDate1.Size = New System.Drawing.Size(86, 16)
        Me.lblDate1.Text = "JJJJ.MM.TT"
        Me.lblDate1.Visible = False
        Me.grpVergleich.Controls.Add(Me.lblDate1)
        Me.lblDf2.Location = New System.Drawing.Point(4, 101)
        Me.lblDf2.Name = "lblDf2"
        Me.lblDf2.Size = New System.Drawing.Size(26, 16)
        Me.lblDf2.Text = "A2:"
        Me.grpVergleich.Controls.Add(Me.lblDf2)
        Me.cmbDf2.Location = New System.Drawing.Point(30, 98)
        Me.cmbDf2.Name = "cmbDf2"
        Me.cmbDf2.Size = New System.Drawing.Size(190, 21)
        Me.cmbDf2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDf2.MaxDropDownItems = 21
        Me.cmbDf2.Items.AddRange(New Object() {""})
        Me.grpVergleich.Controls.Add(Me.cmbDf2)
        Me.cmbDv2.Location = New System.Drawing.Point(225, 98)
        Me.cmbDv2.Name = "cmbDv2"
        Me.cmbDv2.Size = New System.Drawing.Size(45, 21)
        Me.cmbDv2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDv2.Items.AddRange(New Object() {"", "=", "<>"})
        Me.grpVergleich.Controls.Add(Me.cmbDv2)
        Me.txtDf2.Location = New System.Drawing.Point(275, 98)
        Me.txtDf2.Name = "txtDf2"
        Me.txtDf2.Size = New System.Drawing.Size(250, 20)
        Me.grpVergleich.Controls.Add(Me.txtDf2)
        Me.cmdLoe2.Location = New System.Drawing.Point(532, 98)
        Me.cmdLoe2.Name = "cmdLoe2"
        Me.cmdLoe2.Size = New System.Drawing.Size(24, 21)
        Me.cmdLoe2.Text = "X"
        Me.grpVergleich.Controls.Add(Me.cmdLoe2)
        Me.lblVd2.Location = New System.Drawing.Point(225, 101)
        Me.lblVd2.Name = "lblVd2"
        Me.lblVd2.Size = New System.Drawing.Size(35, 16)
        Me.lblVd2.Text = "von:"
        Me.lblVd2.Visible = False
        Me.grpVergleich.Controls.Add(Me.lblVd2)
        Me.txtVd2.Location = New System.Drawing.Point(262, 98)
        Me.txtVd2.Name = "txtVd2"
        Me.txtVd2.Size = New System.Drawing.Size(72, 20)
        Me.txtVd2.Text = "0000.00.00"
        Me.txtVd2.Visible = False
        Me.grpVergleich.Controls.Add(Me.txtVd2)
        Me.lblBd2.Location = New System.Drawing.Point(336, 101)
        Me.lblBd2.Name = "lblBd2"
        Me.lblBd2.Size = New System.Drawing.Size(28, 16)
        Me.lblBd2.Text = "bis:"
        Me.lblBd2.Visible = False
        Me.grpVergleich.Controls.Add(Me.lblBd2)
        Me.txtBd2.Location = New System.Drawing.Point(366, 98)
        Me.txtBd2.Name = "txtBd2"
        Me.txtBd2.Size = New System.Drawing.Size(72, 20)
        Me.txtBd2.Text = "9999.12.31"
        Me.txtBd2.Visible = False
        Me.grpVergleich.Controls.Add(Me.txtBd2)
        Me.lblDate2.Location = New System.Drawing.Point(442, 101)
        Me.lblDate2.Name = "lblDate2"
        Me.lblDate2.Size = New System.Drawing.Size(86, 16)
        Me.lblDate2.Text = "JJJJ.MM.TT"
        Me.lblDate2.Visible = False
        Me.grpVergleich.Controls.Add(Me.lblDate2)
        Me.lblDf3.Location = New System.Drawing.Point(4, 133)
        Me.lblDf3.Name = "lblDf3"
        Me.lblDf3.Size = New System.Drawing.Size(26, 16)
        Me.lblDf3.Text = "A3:"
        Me.grpVergleich.Controls.Add(Me.lblDf3)
        Me.cmbDf3.Location = New System.Drawing.Point(30, 130)
        Me.cmbDf3.Name = "cmbDf3"
        Me.cmbDf3.Size = New System.Drawing.Size(190, 21)
        Me.cmbDf3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDf3.MaxDropDownItems = 21
        Me.cmbDf3.Items.AddRange(New Object() {""})
        Me.grpVergleich.Controls.Add(Me.cmbDf3)
        Me.cmbDv3.Location = New System.Drawing.Point(225, 130)
        Me.cmbDv3.Name = "cmbDv3"
        Me.cmbDv3.Size = New System.Drawing.Size(45, 21)
        Me.cmbDv3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDv3.Items.AddRange(New Object() {"", "=", "<>"})
        Me.grpVergleich.Controls.Add(Me.cmbDv3)
        Me.txtDf3.Location = New System.Drawing.Point(275, 130)
        Me.txtDf3.Name = "txtDf3"
        Me.txtDf3.Size = New System.Drawing.Size(250, 20)
        Me.grpVergleich.Controls.Add(Me.txtDf3)
        Me.cmdLoe3.Location = New System.Drawing.Point(532, 130)
        Me.cmdLoe3.Name = "cmdLoe3"
        Me.cmdLoe3.Size = New System.Drawing.Size(24, 21)
        Me.cmdLoe3.Text = "X"
        Me.grpVergleich.Controls.Add(Me.cmdLoe3)
        Me.lblDf4.Location = New System.Drawing.Point(4, 165)
        Me.lblDf4.Name = "lblDf4"
        Me.lblDf4.Size = New System.Drawing.Size(26, 16)
        Me.lblDf4.Text = "A4:"
        Me.grpVergleich.Controls.Add(Me.lblDf4)
        Me.cmbDf4.Location = New System.Drawing.Point(30, 162)
        Me.cmbDf4.Name = "cmbDf4"
        Me.cmbDf4.Size = New System.Drawing.Size(190, 21)
        Me.cmbDf4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDf4.MaxDropDownItems = 21
        Me.cmbDf4.Items.AddRange(New Object() {""})
        Me.grpVergleich.Controls.Add(Me.cmbDf4)
        Me.cmbDv4.Location = New System.Drawing.Point(225, 162)
        Me.cmbDv4.Name = "cmbDv4"
        Me.cmbDv4.Size = New System.Drawing.Size(45, 21)
        Me.cmbDv4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDv4.Items.AddRange(New Object() {"", "=", "<>"})
        Me.grpVergleich.Controls.Add(Me.cmbDv4)
        Me.txtDf4.Location = New System.Drawing.Point(275, 162)
        Me.txtDf4.Name = "txtDf4"
        Me.txtDf4.Size = New System.Drawing.Size(250, 20)
        Me.grpVergleich.Controls.Add(Me.txtDf4)
        Me.cmdLoe4.Location = New System.Drawing.Point(532, 162)
        Me.cmdLoe4.Name = "cmdLoe4"
        Me.cmdLoe4.Size = New System.Drawing.Size(24, 21)
        Me.cmdLoe4.Text = "X"
        Me.grpVergleich.Controls.Add(Me.cmdLoe4)
        Me.grpLogik.Location = New System.Drawing.Point(8, 210)
        Me.grpLogik.Name = "grpLogik"
        Me.grpLogik.Size = New System.Drawing.Size(300, 160)
        Me.grpLogik.Text = "Logik"
        Me.Controls.Add(Me.grpLogik)
        Me.lblW1.Location = New System.Drawing.Point(30, 16)
        Me.lblW1.Name = "lblW1"
        Me.lblW1.Size = New System.Drawing.Size(60, 16)
        Me.lblW1.Text = "Wert 1"
        Me.grpLogik.Controls.Add(Me.lblW1)
        Me.lblWv.Location = New System.Drawing.Point(95, 16)
        Me.lblWv.Name = "lblWv"
        Me.lblWv.Size = New System.Drawing.Size(85, 16)
        Me.lblWv.Text = "Vgl."
        Me.grpLogik.Controls.Add(Me.lblWv)
        Me.lblW2.Location = New System.Drawing.Point(185, 16)
        Me.lblW2.Name = "lblW2"
        Me.lblW2.Size = New System.Drawing.Size(60, 16)
        Me.lblW2.Text = "Wert 2"
        Me.grpLogik.Controls.Add(Me.lblW2)
        Me.lblWe0.Location = New System.Drawing.Point(4, 37)
        Me.lblWe0.Name = "lblWe0"
        Me.lblWe0.Size = New System.Drawing.Size(26, 16)
        Me.lblWe0.Text = "B0:"
        Me.grpLogik.Controls.Add(Me.lblWe0)
        Me.cmbW10.Location = New System.Drawing.Point(30, 34)
        Me.cmbW10.Name = "cmbW10"
        Me.cmbW10.Size = New System.Drawing.Size(60, 21)
        Me.cmbW10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbW10.Items.AddRange(New Object() {"", "A0", "A1", "A2", "A3", "A4"})
        Me.grpLogik.Controls.Add(Me.cmbW10)
        Me.cmbWv0.Location = New System.Drawing.Point(95, 34)
        Me.cmbWv0.Name = "cmbWv0"
        Me.cmbWv0.Size = New System.Drawing.Size(85, 21)
        Me.cmbWv0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWv0.Items.AddRange(New Object() {"", "und", "oder"})
        Me.grpLogik.Controls.Add(Me.cmbWv0)
        Me.cmbW20.Location = New System.Drawing.Point(185, 34)
        Me.cmbW20.Name = "cmbW20"
        Me.cmbW20.Size = New System.Drawing.Size(60, 21)
        Me.cmbW20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbW20.Items.AddRange(New Object() {"", "A0", "A1", "A2", "A3", "A4"})
        Me.grpLogik.Controls.Add(Me.cmbW20)
        Me.cmdLoeB0.Location = New System.Drawing.Point(252, 34)
        Me.cmdLoeB0.Name = "cmdLoeB0"
        Me.cmdLoeB0.Size = New System.Drawing.Size(24, 21)
        Me.cmdLoeB0.Text = "X"
        Me.grpLogik.Controls.Add(Me.cmdLoeB0)
        Me.lblWe1.Location = New System.Drawing.Point(4, 67)
        Me.lblWe1.Name = "lblWe1"
        Me.lblWe1.Size = New System.Drawing.Size(26, 16)
        Me.lblWe1.Text = "B1:"
        Me.grpLogik.Controls.Add(Me.lblWe1)
        Me.cmbW11.Location = New System.Drawing.Point(30, 64)
        Me.cmbW11.Name = "cmbW11"
        Me.cmbW11.Size = New System.Drawing.Size(60, 21)
        Me.cmbW11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbW11.Items.AddRange(New Object() {"", "A0", "A1", "A2", "A3", "A4", "B0"})
        Me.grpLogik.Controls.Add(Me.cmbW11)
        Me.cmbWv1.Location = New System.Drawing.Point(95, 64)
        Me.cmbWv1.Name = "cmbWv1"
        Me.cmbWv1.Size = New System.Drawing.Size(85, 21)
        Me.cmbWv1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWv1.Items.AddRange(New Object() {"", "und", "oder"})
        Me.grpLogik.Controls.Add(Me.cmbWv1)
        Me.cmbW21.Location = New System.Drawing.Point(185, 64)
        Me.cmbW21.Name = "cmbW21"
        Me.cmbW21.Size = New System.Drawing.Size(60, 21)
        Me.cmbW21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbW21.Items.AddRange(New Object() {"", "A0", "A1", "A2", "A3", "A4", "B0"})
        Me.grpLogik.Controls.Add(Me.cmbW21)
        Me.cmdLoeB1.Location = New System.Drawing.Point(252, 64)
        Me.cmdLoeB1.Name = "cmdLoeB1"
        Me.cmdLoeB1.Size = New System.Drawing.Size(24, 21)
        Me.cmdLoeB1.Text = "X"
        Me.grpLogik.Controls.Add(Me.cmdLoeB1)
        Me.lblWe2.Location = New System.Drawing.Point(4, 97)
        Me.lblWe2.Name = "lblWe2"
        Me.lblWe2.Size = New System.Drawing.Size(26, 16)
        Me.lblWe2.Text = "B2:"
        Me.grpLogik.Controls.Add(Me.lblWe2)
        Me.cmbW12.Location = New System.Drawing.Point(30, 94)
        Me.cmbW12.Name = "cmbW12"
        Me.cmbW12.Size = New System.Drawing.Size(60, 21)
        Me.cmbW12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbW12.Items.AddRange(New Object() {"", "A0", "A1", "A2", "A3", "A4", "B0", "B1"})
        Me.grpLogik.Controls.Add(Me.cmbW12)
        Me.cmbWv2.Location = New System.Drawing.Point(95, 94)
        Me.cmbWv2.Name = "cmbWv2"
        Me.cmbWv2.Size = New System.Drawing.Size(85, 21)
        Me.cmbWv2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWv2.Items.AddRange(New Object() {"", "und", "oder"})
        Me.grpLogik.Controls.Add(Me.cmbWv2)
        Me.cmbW22.Location = New System.Drawing.Point(185, 94)
        Me.cmbW22.Name = "cmbW22"
        Me.cmbW22.Size = New System.Drawing.Size(60, 21)
        Me.cmbW22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbW22.Items.AddRange(New Object() {"", "A0", "A1", "A2", "A3", "A4", "B0", "B1"})
        Me.grpLogik.Controls.Add(Me.cmbW22)
        Me.cmdLoeB2.Location = New System.Drawing.Point(252, 94)
        Me.cmdLoeB2.Name = "cmdLoeB2"
        Me.cmdLoeB2.Size = New System.Drawing.Size(24, 21)
        Me.cmdLoeB2.Text = "X"
        Me.grpLogik.Controls.Add(Me.cmdLoeB2)
        Me.lblWe3.Location = New System.Drawing.Point(4, 127)
        Me.lblWe3.Name = "lblWe3"
        Me.lblWe3.Size = New System.Drawing.Size(26, 16)
        Me.lblWe3.Text = "B3:"
        Me.grpLogik.Controls.Add(Me.lblWe3)
        Me.cmbW13.Location = New System.Drawing.Point(30, 124)
        Me.cmbW13.Name = "cmbW13"
        Me.cmbW13.Size = New System.Drawing.Size(60, 21)
        Me.cmbW13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbW13.Items.AddRange(New Object() {"", "A0", "A1", "A2", "A3", "A4", "B0", "B1", "B2"})
        Me.grpLogik.Controls.Add(Me.cmbW13)
        Me.cmbWv3.Location = New System.Drawing.Point(95, 124)
        Me.cmbWv3.Name = "cmbWv3"
        Me.cmbWv3.Size = New System.Drawing.Size(85, 21)
        Me.cmbWv3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWv3.Items.AddRange(New Object() {"", "und", "oder"})
        Me.grpLogik.Controls.Add(Me.cmbWv3)
        Me.cmbW23.Location = New System.Drawing.Point(185, 124)
        Me.cmbW23.Name = "cmbW23"
        Me.cmbW23.Size = New System.Drawing.Size(60, 21)
        Me.cmbW23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbW23.Items.AddRange(New Object() {"", "A0", "A1", "A2", "A3", "A4", "B0", "B1", "B2"})
        Me.grpLogik.Controls.Add(Me.cmbW23)
        Me.cmdLoeB3.Location = New System.Drawing.Point(252, 124)
        Me.cmdLoeB3.Name = "cmdLoeB3"
        Me.cmdLoeB3.Size = New System.Drawing.Size(24, 21)
        Me.cmdLoeB3.Text = "X"
        Me.grpLogik.Controls.Add(Me.cmdLoeB3)
        Me.grpHinweis.Location = New System.Drawing.Point(314, 210)
        Me.grpHinweis.Name = "grpHinweis"
        Me.grpHinweis.Size = New System.Drawing.Size(260, 160)
        Me.grpHinweis.Text = "Hinweis"
        Me.Controls.Add(Me.grpHinweis)
        Me.lblInfo0.Location = New System.Drawing.Point(6, 16)
        Me.lblInfo0.Name = "lblInfo0"
        Me.lblInfo0.Size = New System.Drawing.Size(248, 70)
        Me.grpHinweis.Controls.Add(Me.lblInfo0)
        Me.lblOaRmk1.Location = New System.Drawing.Point(6, 88)
        Me.lblOaRmk1.Name = "lblOaRmk1"
        Me.lblOaRmk1.Size = New System.Drawing.Size(248, 34)
        Me.grpHinweis.Controls.Add(Me.lblOaRmk1)
        Me.lblOaRmk2.Location = New System.Drawing.Point(6, 122)
        Me.lblOaRmk2.Name = "lblOaRmk2"
        Me.lblOaRmk2.Size = New System.Drawing.Size(248, 34)
        Me.grpHinweis.Controls.Add(Me.lblOaRmk2)
        Me.cmdNeu.Location = New System.Drawing.Point(8, 378)
        Me.cmdNeu.Name = "cmdNeu"
        Me.cmdNeu.Size = New System.Drawing.Size(100, 24)
        Me.cmdNeu.Text = "Neu"
        Me.Controls.Add(Me.cmdNeu)
        Me.cmdPrüf.Location = New System.Drawing.Point(114, 378)
        Me.cmdPrüf.Name = "cmdPrüf"
        Me.cmdPrüf.Size = New System.Drawing.Size(100, 24)
        Me.cmdPrüf.Text = "Prüfen"
        Me.Controls.Add(Me.cmdPrüf)
        Me.cmdSchliessen.Location = New System.Drawing.Point(474, 378)
        Me.cmdSchliessen.Name = "cmdSchliessen"
        Me.cmdSchliessen.Size = New System.Drawing.Size(100, 24)
        Me.cmdSchliessen.Text = "Schließen"
        Me.Controls.Add(Me.cmdSchliessen)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(582, 410)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPersonenAuswahl"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Personenauswahl"
        Me.ResumeLayout(False)
    End Sub
End Class

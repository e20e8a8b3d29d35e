' Designer part of frmShowDup (MshowDup): the list of other duplicate pairs that involve the persons
' shown in the merge window.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShowDup
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lsvDup = New System.Windows.Forms.ListView()
        Me.ColHead1 = New System.Windows.Forms.ColumnHeader()
        Me.ColHead2 = New System.Windows.Forms.ColumnHeader()
        Me.ColHead3 = New System.Windows.Forms.ColumnHeader()
        Me.lblDup1 = New System.Windows.Forms.Label()
        Me.lblDup2 = New System.Windows.Forms.Label()
        Me.chkDupData = New System.Windows.Forms.CheckBox()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lsvDup
        '
        Me.lsvDup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lsvDup.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColHead1, Me.ColHead2, Me.ColHead3})
        Me.lsvDup.FullRowSelect = True
        Me.lsvDup.HideSelection = False
        Me.lsvDup.Location = New System.Drawing.Point(12, 48)
        Me.lsvDup.MultiSelect = False
        Me.lsvDup.Name = "lsvDup"
        Me.lsvDup.Size = New System.Drawing.Size(600, 220)
        Me.lsvDup.TabIndex = 0
        Me.lsvDup.UseCompatibleStateImageBehavior = False
        Me.lsvDup.View = System.Windows.Forms.View.Details
        Me.ColHead1.Text = "Nr."
        Me.ColHead1.Width = 60
        Me.ColHead2.Text = "1"
        Me.ColHead2.Width = 265
        Me.ColHead3.Text = "2"
        Me.ColHead3.Width = 265
        '
        'lblDup1
        '
        Me.lblDup1.AutoSize = True
        Me.lblDup1.Location = New System.Drawing.Point(12, 9)
        Me.lblDup1.Name = "lblDup1"
        Me.lblDup1.Size = New System.Drawing.Size(40, 13)
        Me.lblDup1.Text = "lblDup1"
        '
        'lblDup2
        '
        Me.lblDup2.AutoSize = True
        Me.lblDup2.Location = New System.Drawing.Point(12, 27)
        Me.lblDup2.Name = "lblDup2"
        Me.lblDup2.Size = New System.Drawing.Size(40, 13)
        Me.lblDup2.Text = "lblDup2"
        '
        'chkDupData
        '
        Me.chkDupData.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkDupData.AutoSize = True
        Me.chkDupData.Location = New System.Drawing.Point(12, 280)
        Me.chkDupData.Name = "chkDupData"
        Me.chkDupData.TabIndex = 1
        Me.chkDupData.Text = "chkDupData"
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(432, 276)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(85, 24)
        Me.cmdClose.TabIndex = 2
        Me.cmdClose.Text = "OK"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(527, 276)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(85, 24)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "Cancel"
        '
        'frmShowDup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 312)
        Me.Controls.Add(Me.lsvDup)
        Me.Controls.Add(Me.lblDup1)
        Me.Controls.Add(Me.lblDup2)
        Me.Controls.Add(Me.chkDupData)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdCancel)
        Me.MinimizeBox = False
        Me.Name = "frmShowDup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmShowDup"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lsvDup As System.Windows.Forms.ListView
    Friend WithEvents ColHead1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColHead2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColHead3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblDup1 As System.Windows.Forms.Label
    Friend WithEvents lblDup2 As System.Windows.Forms.Label
    Friend WithEvents chkDupData As System.Windows.Forms.CheckBox
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class

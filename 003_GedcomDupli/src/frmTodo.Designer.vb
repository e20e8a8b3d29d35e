<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTodo
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTodo))
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdReturn = New System.Windows.Forms.Button()
        Me.cmdDelList = New System.Windows.Forms.Button()
        Me.lblTodoExpl = New System.Windows.Forms.Label()
        Me.lblLfdNr = New System.Windows.Forms.Label()
        Me.txtTodo = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(302, 173)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(60, 21)
        Me.cmdCancel.TabIndex = 86
        Me.cmdCancel.Text = "Abbruch"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdReturn
        '
        Me.cmdReturn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdReturn.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdReturn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReturn.Location = New System.Drawing.Point(369, 173)
        Me.cmdReturn.Name = "cmdReturn"
        Me.cmdReturn.Size = New System.Drawing.Size(81, 21)
        Me.cmdReturn.TabIndex = 85
        Me.cmdReturn.Text = "Übernehmen"
        Me.cmdReturn.UseVisualStyleBackColor = True
        '
        'cmdDelList
        '
        Me.cmdDelList.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelList.Location = New System.Drawing.Point(105, 173)
        Me.cmdDelList.Name = "cmdDelList"
        Me.cmdDelList.Size = New System.Drawing.Size(70, 21)
        Me.cmdDelList.TabIndex = 88
        Me.cmdDelList.Text = "&Lösch Liste"
        '
        'lblTodoExpl
        '
        Me.lblTodoExpl.AutoSize = True
        Me.lblTodoExpl.Location = New System.Drawing.Point(12, 12)
        Me.lblTodoExpl.Name = "lblTodoExpl"
        Me.lblTodoExpl.Size = New System.Drawing.Size(422, 13)
        Me.lblTodoExpl.TabIndex = 90
        Me.lblTodoExpl.Text = "Nachfolgender Text kann manuell verändert und in die Todo Liste übernommen werden" & _
    "."
        '
        'lblLfdNr
        '
        Me.lblLfdNr.AutoSize = True
        Me.lblLfdNr.Location = New System.Drawing.Point(12, 33)
        Me.lblLfdNr.Name = "lblLfdNr"
        Me.lblLfdNr.Size = New System.Drawing.Size(45, 13)
        Me.lblLfdNr.TabIndex = 91
        Me.lblLfdNr.Text = "Lfd. Nr: "
        '
        'txtTodo
        '
        Me.txtTodo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTodo.Location = New System.Drawing.Point(15, 50)
        Me.txtTodo.Multiline = True
        Me.txtTodo.Name = "txtTodo"
        Me.txtTodo.Size = New System.Drawing.Size(432, 109)
        Me.txtTodo.TabIndex = 92
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 8000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        '
        'lblInfo
        '
        Me.lblInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(20, 177)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(25, 13)
        Me.lblInfo.TabIndex = 93
        Me.lblInfo.Text = "Info"
        '
        'frmTodo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(462, 206)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.txtTodo)
        Me.Controls.Add(Me.lblLfdNr)
        Me.Controls.Add(Me.lblTodoExpl)
        Me.Controls.Add(Me.cmdDelList)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdReturn)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(478, 244)
        Me.Name = "frmTodo"
        Me.Text = "Todo - Gedcom Sync"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdReturn As System.Windows.Forms.Button
    Friend WithEvents cmdDelList As System.Windows.Forms.Button
    Friend WithEvents lblTodoExpl As System.Windows.Forms.Label
    Friend WithEvents lblLfdNr As System.Windows.Forms.Label
    Friend WithEvents txtTodo As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblInfo As System.Windows.Forms.Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmProbAuswahl
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents grpProb As GroupBox
    Friend WithEvents lblPwExpl, lblSrt As Label
    Friend WithEvents lstPava, lstPsel As ListBox
    Friend WithEvents cmdProb1, cmdProb2, cmdProb3, cmdProb4, cmdAccept, cmdCancel, cmdContin As Button
    Friend WithEvents cmbSrt As ComboBox

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private Function Btn(x As Integer, y As Integer, w As Integer, t As String) As Button
        Dim c As New Button With {.Location = New Point(x, y), .Size = New Size(w, 23), .Text = t, .UseVisualStyleBackColor = True, .ForeColor = SystemColors.ControlText}
        grpProb.Controls.Add(c) : Return c
    End Function

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        ToolTip1 = New ToolTip(components)
        SuspendLayout()
        lblPwExpl = New Label With {.Location = New Point(12, 8), .Size = New Size(690, 32), .Text = "Probanden für Vorfahren / Nachkommen wählen"}
        grpProb = New GroupBox With {.Location = New Point(8, 44), .Size = New Size(700, 360), .Text = "Probanden", .ForeColor = SystemColors.Highlight}
        lstPava = New ListBox With {.Location = New Point(10, 20), .Size = New Size(300, 290), .SelectionMode = SelectionMode.MultiExtended, .ForeColor = SystemColors.ControlText}
        lstPsel = New ListBox With {.Location = New Point(390, 20), .Size = New Size(300, 290), .SelectionMode = SelectionMode.MultiExtended, .ForeColor = SystemColors.ControlText}
        grpProb.Controls.AddRange({lstPava, lstPsel})
        cmdProb1 = Btn(320, 60, 60, ">")
        cmdProb4 = Btn(320, 90, 60, ">>")
        cmdProb2 = Btn(320, 150, 60, "<")
        cmdProb3 = Btn(320, 180, 60, "<<")
        lblSrt = New Label With {.Location = New Point(10, 324), .Size = New Size(80, 16), .Text = "Sortierung:", .ForeColor = SystemColors.ControlText}
        cmbSrt = New ComboBox With {.Location = New Point(92, 320), .Width = 218, .DropDownStyle = ComboBoxStyle.DropDownList}
        cmbSrt.Items.AddRange({"Nachname, Vorname", "Geburtsdatum", "Sterbedatum", "Datensatz"})
        grpProb.Controls.AddRange({lblSrt, cmbSrt})
        cmdAccept = New Button With {.Location = New Point(390, 416), .Size = New Size(100, 23), .Text = "&Übernehmen"}
        cmdContin = New Button With {.Location = New Point(498, 416), .Size = New Size(100, 23), .Text = "&Weiter (alle)"}
        cmdCancel = New Button With {.Location = New Point(606, 416), .Size = New Size(100, 23), .Text = "&Abbrechen"}
        Controls.AddRange({lblPwExpl, grpProb, cmdAccept, cmdContin, cmdCancel})
        AutoScaleDimensions = New SizeF(6.0!, 13.0!)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(716, 450)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "frmProbAuswahl"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Probandenauswahl"
        ResumeLayout(False)
    End Sub

End Class

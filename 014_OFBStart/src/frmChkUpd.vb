''' <summary>
''' Update reminder: shown by OfbStart.CheckUpdate when the next check date has passed. A ticked
''' chkNewUpd sets OfbStart.boCheckUpdate, so the start centre stores the next check date.
''' </summary>
Public Class frmChkUpd
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkNewUpd As New CheckBox With {.AutoSize = True, .Location = New Point(16, 16), .Checked = True}
    Friend WithEvents lblNewUpd2 As New Label With {.Location = New Point(16, 44), .Size = New Size(360, 60)}
    Friend WithEvents cmdClose As New Button With {.Location = New Point(290, 110), .Size = New Size(86, 26)}

    Public Sub New()
        Me.ClientSize = New Size(392, 150)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False : Me.MinimizeBox = False
        Me.Controls.AddRange(New Control() {chkNewUpd, lblNewUpd2, cmdClose})
        Me.AcceptButton = cmdClose
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        OfbStart.boCheckUpdate = chkNewUpd.Checked
        Me.Close()
    End Sub
End Class

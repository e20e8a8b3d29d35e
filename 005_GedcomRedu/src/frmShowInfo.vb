''' <summary>
''' An info window whose close button simply closes it. Its load handler is empty, so nothing on it
''' is changed when it opens.
''' </summary>
Public Class frmShowInfo

    '*****************************************************************************************
    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        'Formular schliessen
        '===================
        Me.Close()
    End Sub

    '*****************************************************************************************
    Private Sub FrmShowInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

End Class

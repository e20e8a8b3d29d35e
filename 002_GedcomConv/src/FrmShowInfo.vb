' Dialog form whose constructor builds the designer-generated controls and whose close button
' dismisses it; its load handler is empty.
Partial Public Class FrmShowInfo

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub FrmShowInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class

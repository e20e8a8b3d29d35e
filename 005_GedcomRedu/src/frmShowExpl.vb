''' <summary>
''' Shows an explanation window. When it loads, its title, heading, seven explanation labels and
''' close caption are all copied from GedRed, and closing it is the only action.
''' </summary>
Public Class frmShowExpl

    '*****************************************************************************************
    Private Sub FrmMergeOption_Load(sender As Object, e As EventArgs) Handles Me.Load
        'Lables- und Buttontexte vom aufrufenden Formular übernehmen
        '===========================================================

        With GedRed
            ' Entries 20 to 28 of lFd fill the title, the heading and labels 1 to 7, in that
            ' order.
            Me.Text = .lFd(20)
            Me.lblExplTitel.Text = .lFd(21)
            Me.lblTagTypeExpl1.Text = .lFd(22)
            Me.lblTagTypeExpl2.Text = .lFd(23)
            Me.lblTagTypeExpl3.Text = .lFd(24)
            Me.lblTagTypeExpl4.Text = .lFd(25)
            Me.lblTagTypeExpl5.Text = .lFd(26)
            Me.lblTagTypeExpl6.Text = .lFd(27)
            Me.lblTagTypeExpl7.Text = .lFd(28)
            ' The close caption reuses the text of GedRed's cmdSchliessen button.
            Me.cmdClose.Text = .cmdSchliessen.Text
        End With
    End Sub

    '*****************************************************************************************
    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class

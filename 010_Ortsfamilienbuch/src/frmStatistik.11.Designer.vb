Partial Class FrmStatistik
    Inherits System.Windows.Forms.Form

End Class

Partial Class FrmPrintOpt
    Inherits System.Windows.Forms.Form

End Class

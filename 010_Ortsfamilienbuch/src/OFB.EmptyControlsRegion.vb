Partial Public Class OFB
    Inherits System.Windows.Forms.Form

#Region "Controls"
#End Region 'Controls

End Class

Partial Public Class GedList
    Inherits System.Windows.Forms.Form

End Class

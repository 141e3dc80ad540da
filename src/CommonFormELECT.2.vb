Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

End Class

Public Class frmHelp
    Inherits Form
    Friend WithEvents LblTitle As New Label
End Class

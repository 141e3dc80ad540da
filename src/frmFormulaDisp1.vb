Public Class frmFormulaDisp1
    Inherits Form
    Friend WithEvents Label1 As New Label
    Friend WithEvents lbltitle As New Label
End Class

''' <summary>
''' Opens the program's help (Help menus of the main menu, MxCalc, Customize and New).
''' </summary>
Public Class ProcessInfo
    Public Sub Help()
        Dim objfrmHelp As New frmHelp
        objfrmHelp.Show()
    End Sub
End Class

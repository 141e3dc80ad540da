''' <summary>
''' The Pocket PC shows every form full screen: 240x268 under a menu bar, 240x294 without one.
''' Each form calls this once its controls are made, so that its own layout checks see that size.
''' </summary>
Module DeviceScreen
    Sub FitScreen(ByVal frm As Form)
        frm.FormBorderStyle = FormBorderStyle.None
        frm.StartPosition = FormStartPosition.Manual
        frm.Location = New Point(0, 0)
        If frm.Menu Is Nothing Then
            frm.Size = New Size(240, 294)
        Else
            frm.Size = New Size(240, 268)
        End If
    End Sub
End Module

''' <summary>
''' The Pocket PC shows every form full screen: 240x268 above the menu bar, 240x294 without one.
''' Each form calls this once its controls are made, so that its own layout checks see that size.
''' Once shown, a form with a menu gets the menu bar below those 268 lines, as on the device.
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
        AddHandler frm.Shown, AddressOf MenuBelow
    End Sub

    Private Sub MenuBelow(ByVal sender As Object, ByVal e As EventArgs)
        Dim frm As Form = CType(sender, Form)
        If Not frm.Menu Is Nothing Then frm.ClientSize = New Size(240, 268)
    End Sub
End Module

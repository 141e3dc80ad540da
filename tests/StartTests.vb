Public Class StartTests
    <Fact>
    Public Sub FirstStartShowsTrialAndMainMenu()
        Fresh()
        RunProgram(Sub()
                       Assert.Equal("Evaluation version will expire after 15 uses ", Messages(0))
                       Launch("Electrical", "Voltage Divider")
                       Assert.Equal("Voltage Divider", Screen(Of frm444ELECT)().lblTitle.Text)
                   End Sub)
    End Sub
End Class

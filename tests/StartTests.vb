''' <summary>
''' The start, the evaluation trial, registration and the main menu.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub EachStartCountsAUseAndTheSixteenthOpensTheLicenceScreen()
        Fresh()
        ' Each start shows the uses left as its first message: 15 on the first start, 14 on the
        ' second.
        RunProgram(Sub() Assert.Equal("Evaluation version will expire after 15 uses ", Messages(0)))
        RunProgram(Sub() Assert.Equal("Evaluation version will expire after 14 uses ", Messages(0)))
        ' Starts three to fifteen only need the main screen to open. After the loop, Messages(0)
        ' belongs to the fifteenth start, which leaves 1 use.
        For i As Integer = 3 To 15
            RunProgram(Sub() Screen(Of frmMain)())
        Next
        Assert.Equal("Evaluation version will expire after 1 uses ", Messages(0))
        ' The sixteenth start shows the expiry message and sets App_State to Expired. It opens the
        ' licence screen instead of the main screen.
        RunProgram(Sub()
                       Assert.StartsWith("Evaluation version has expired.", Messages(0))
                       Assert.Equal(Reg_State.Expired, CType(App_State, Reg_State))
                       Assert.Empty(Application.OpenForms.OfType(Of frmMain)())
                       Screen(Of frmLicense)()
                   End Sub)
    End Sub

    <Fact>
    Public Sub RegisterRefusesAWrongKey()
        Fresh()
        RunProgram(Sub()
                       ' MenuItem4 on the main screen opens the licence screen for a key.
                       Tap(Screen(Of frmMain)().MenuItem4)
                       Dim lic As frmLicense = Screen(Of frmLicense)()
                       lic.txtKey.Text = "ABCDEF123"
                       Tap(lic.cmdKey)
                       Assert.Equal("Invalid Key. Please try again.", Messages.Last())
                       ' A refused key also empties the key box.
                       Assert.Equal("", lic.txtKey.Text)
                   End Sub)
        ' The next start still counts down the trial, so the refused key registered nothing.
        RunProgram(Sub() Assert.Equal("Evaluation version will expire after 14 uses ", Messages(0)))
    End Sub

    <Fact>
    Public Sub MainMenuLaunchesItemsAndRemembersTheGroup()
        Fresh()
        RunProgram(Sub()
                       Dim main As frmMain = Screen(Of frmMain)()
                       ' A new user has no group picked, so the label shows the prompt.
                       Assert.Equal("<-- Tap here to Select a Group", main.Label2.Text)
                       Launch("Electrical", "Voltage Divider")
                       Assert.Equal("Voltage Divider", Screen(Of frm444ELECT)().lblTitle.Text)
                       main.lstMain.SelectedIndex = main.lstMain.FindStringExact("Transformer Values (Single Phase)")
                       Tap(main.mainlaunch)
                       ' The title is written without the space the list entry has before "(Single
                       ' Phase)".
                       Assert.Equal("Transformer Values(Single Phase)", Screen(Of frm444ELECT)().lblTitle.Text)
                       ' Another group picked and no item: nothing opens, not the last screen again.
                       Dim open As Integer = OpenForms().Length
                       ' The logo shows the group list; picking Mechanical fills the item list
                       ' with no item selected.
                       Tap(main.EngCalclogo)
                       main.ListBox1.SelectedIndex = main.ListBox1.FindStringExact("Mechanical")
                       Pump()
                       Tap(main.mainlaunch)
                       Assert.Equal("No Items Selected", Messages.Last())
                       ' Launching with no item only shows the message; the count of open forms is
                       ' unchanged.
                       Assert.Equal(open, OpenForms().Length)
                   End Sub)
        RunProgram(Sub()
                       Dim main As frmMain = Screen(Of frmMain)()
                       ' The next start brings back the last group picked and its items.
                       Assert.Equal("Mechanical", main.Label2.Text)
                       Assert.Contains("Tubing Wall Thickness(Barlow's)", main.lstMain.Items.Cast(Of Object).Select(Function(o) o.ToString()))
                   End Sub)
    End Sub

    <Fact>
    Public Sub GroupListHeadsWithTheFirstGroupAndAStartWithoutAPickKeepsIt()
        Fresh()
        RunProgram(Sub()
                       Dim main As frmMain = Screen(Of frmMain)()
                       Tap(main.EngCalclogo)
                       ' Tapping the logo alone shows the first group, Automotive.
                       Assert.Equal("Automotive", main.Label2.Text)
                   End Sub)
        RunProgram(Sub()
                       Dim main As frmMain = Screen(Of frmMain)()
                       ' The next start keeps Automotive even though no group was picked.
                       Assert.Equal("Automotive", main.Label2.Text)
                       Assert.Contains("Speedometer", main.lstMain.Items.Cast(Of Object).Select(Function(o) o.ToString()))
                   End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheSerial()
        Fresh()
        RunProgram(Sub()
                       Tap(Screen(Of frmMain)().MenuItem6)
                       Dim serial As String = ""
                       registry.GetStringValue("CYVELORTech", "CGEPSerial20", serial)
                       ' The stored serial is expected to be 19 characters long.
                       Assert.Equal(19, serial.Length)
                       ' The About screen shows the serial with its two characters at zero-based
                       ' positions 15 and 16 replaced by "74".
                       Assert.Equal(serial.Substring(0, 15) & "74" & serial.Substring(17), Screen(Of frmAbout)().txtserialz.Text)
                   End Sub)
    End Sub
End Class

Imports System.Reflection

''' <summary>
''' MxCalc's Solver and Currency modes (Equation_Solver, Webmoney), opened from the main menu's
''' MxCalc and MxCalc's own menu; the rate update asks the quote stand-in (stubs/QuoteServer.vb).
''' </summary>
Public Class CurrencyTests
    ''' <summary>An image key of a screen, found by the text its handler dispatches on.</summary>
    Private Shared Function Key(ByVal owner As Control, ByVal text As String) As PictureButton
        For Each c As Control In owner.Controls
            If TypeOf c Is PictureButton AndAlso c.Text = text Then Return DirectCast(c, PictureButton)
            Dim found As PictureButton = Key(c, text)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>Main menu → MxCalc, then MxCalc's MENU key and one of its menu keys.</summary>
    Private Shared Function Mode(Of T As Form)(ByVal menuKey As String) As T
        Tap(Screen(Of frmMain)().MenuItem1)
        Dim mx As MxCalcSE = Screen(Of MxCalcSE)()
        Tap(Key(mx, "MENU"))
        Tap(Key(mx, menuKey))
        Return Screen(Of T)()
    End Function

    Private Shared Function Solver(ByVal kind As Integer) As Equation_Solver
        Dim s As Equation_Solver = Mode(Of Equation_Solver)("Menu_8")
        Tap(Key(s, "_lst"))
        s.lst_Functions.SelectedIndex = kind
        Pump()
        Return s
    End Function

    ''' <summary>Types each value into its box, then presses the solve key.</summary>
    Private Shared Sub Solve(ByVal s As Equation_Solver, ByVal boxes() As TextBox, ByVal values() As String)
        For i As Integer = 0 To boxes.Length - 1
            boxes(i).Text = values(i)
        Next
        Tap(Key(s, "btn_1"))
    End Sub

    ''' <summary>Types into a converter box as a user does: focus it, then the keypad.</summary>
    Private Shared Sub TypeIn(ByVal w As Webmoney, ByVal box As TextBox, ByVal digits As String)
        box.Focus()
        Pump()
        For Each c As Char In digits
            Tap(Key(w, c))
        Next
    End Sub

    Private Shared Sub Pick(ByVal w As Webmoney, ByVal slot As Button, ByVal name As String)
        Tap(slot)
        w.lstcurrency.SelectedIndex = w.lstcurrency.FindStringExact(name)
        Pump()
    End Sub

    ''' <summary>
    ''' Runs steps with the quote stand-in up on a free loopback port, serving rates per US dollar
    ''' ("EUR 0.9234,JPY 125"; 2 for the other codes, USD 1), and the program's QuoteURL setting
    ''' pointing at it. The stored rates are put back afterwards.
    ''' </summary>
    Private Shared Sub WithQuotes(ByVal rates As String, ByVal steps As Action)
        Dim free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        free.Start()
        Dim port As Integer = CType(free.LocalEndpoint, Net.IPEndPoint).Port
        free.Stop()
        Dim served As New Dictionary(Of String, String) From {{"USD", "1"}}
        For Each r As String In rates.Split(","c)
            served(r.Split(" "c)(0)) = r.Split(" "c)(1)
        Next
        INICURR()
        Dim lines As New List(Of String)
        For Each code As String In CURRARR
            lines.Add(code & "," & If(served.ContainsKey(code), served(code), "2") & ",6/14/2024,4:00pm")
        Next
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "quotes-" & port & ".txt")
        IO.File.WriteAllLines(file, lines.ToArray())
        ' The appSettings the program reads are this process's; the configuration system reads
        ' them once and keeps them, so the key goes into the kept copy.
        Dim manager As Type = Type.GetType("System.Configuration.ConfigurationManager, System.Configuration, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")
        Dim system As Object = manager.GetField("configSystem", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim config As Object = system.GetType().GetProperty("Configuration", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(system)
        config.AppSettings.Settings.Remove("QuoteURL")
        config.AppSettings.Settings.Add("QuoteURL", "http://127.0.0.1:" & port & "/d/quotes.csv?f=sl1d1t1c1ohgv&e=.csv&s=")
        Dim db As String = IO.Path.Combine(AppPath(), "WinCK")
        IO.File.Copy(db, db & ".keep", True)
        QuoteServer.Start(port, file)
        Try
            steps()
        Finally
            QuoteServer.StopServer()
            IO.File.Copy(db & ".keep", db, True)
            IO.File.Delete(db & ".keep")
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub SolverQuadraticAndLinearSystems()
        Fresh()
        RunProgram(Sub()
                       Dim s As Equation_Solver = Solver(0)
                       Assert.Equal("Quadratic Equation", s.lbl_Head.Text)
                       Solve(s, {s.txt_X1, s.txt_Y1, s.txt_Z1}, {"1", "-3", "2"})
                       Assert.Equal({"2", "1"}, {s.txt_RX.Text, s.txt_RY.Text})
                       Solve(s, {s.txt_X1, s.txt_Y1, s.txt_Z1}, {"1", "0", "1"})
                       Assert.Equal("There is no real roots to equation", Messages.Last())
                       s = Solver(1)
                       ' x + y = 3, x - y = 1
                       Solve(s, {s.txt_X1, s.txt_Y1, s.txt_E1, s.txt_X2, s.txt_Y2, s.txt_E2}, {"1", "1", "3", "1", "-1", "1"})
                       Assert.Equal({"2", "1"}, {s.txt_RX.Text, s.txt_RY.Text})
                       Solve(s, {s.txt_X1, s.txt_Y1, s.txt_E1, s.txt_X2, s.txt_Y2, s.txt_E2}, {"1", "1", "3", "1", "1", "3"})
                       Assert.Equal("Is not a linear Equation", Messages.Last())
                       s = Solver(2)
                       ' 2x + y + z = 5, 4x + 3y + 3z = 13, 8x + 7y + 9z = 33
                       Solve(s, {s.txt_X1, s.txt_Y1, s.txt_Z1, s.txt_E1, s.txt_X2, s.txt_Y2, s.txt_Z2, s.txt_E2, s.txt_X3, s.txt_Y3, s.txt_Z3, s.txt_E3},
                             {"2", "1", "1", "5", "4", "3", "3", "13", "8", "7", "9", "33"})
                       Assert.Equal({"1", "1", "2"}, {s.txt_RX.Text, s.txt_RY.Text, s.txt_RZ.Text})
                   End Sub)
    End Sub

    <Fact>
    Public Sub SolverOneRootBlanksZeroPivotAndSingularSystem()
        Fresh()
        RunProgram(Sub()
                       Dim s As Equation_Solver = Solver(0)
                       Solve(s, {s.txt_X1, s.txt_Y1, s.txt_Z1}, {"1", "-2", "1"})
                       Assert.Equal("There is only one root to equation", Messages.Last())
                       Assert.Equal({"1", "1"}, {s.txt_RX.Text, s.txt_RY.Text})
                       ' Blank coefficients are taken as 1 and shown: x² + x + 1 has no real roots.
                       Solve(s, {s.txt_X1, s.txt_Y1, s.txt_Z1}, {"", "", ""})
                       Assert.Equal({"1", "1", "1"}, {s.txt_X1.Text, s.txt_Y1.Text, s.txt_Z1.Text})
                       Assert.Equal("There is no real roots to equation", Messages.Last())
                       s = Solver(1)
                       ' 2y = 4, x + y = 3: x comes from the second equation.
                       Solve(s, {s.txt_X1, s.txt_Y1, s.txt_E1, s.txt_X2, s.txt_Y2, s.txt_E2}, {"0", "2", "4", "1", "1", "3"})
                       Assert.Equal({"1", "2"}, {s.txt_RX.Text, s.txt_RY.Text})
                       ' x + 2y = 3, 2x + 4y = 5: parallel lines.
                       Solve(s, {s.txt_X1, s.txt_Y1, s.txt_E1, s.txt_X2, s.txt_Y2, s.txt_E2}, {"1", "2", "3", "2", "4", "5"})
                       Assert.Equal("Is not a linear Equation", Messages.Last())
                       s = Solver(2)
                       ' y + z = 5, y - z = -1, x + y + z = 6: only row 3 has an x, so rows 1 and 3 swap.
                       Solve(s, {s.txt_X1, s.txt_Y1, s.txt_Z1, s.txt_E1, s.txt_X2, s.txt_Y2, s.txt_Z2, s.txt_E2, s.txt_X3, s.txt_Y3, s.txt_Z3, s.txt_E3},
                             {"0", "1", "1", "5", "0", "1", "-1", "-1", "1", "1", "1", "6"})
                       Assert.Equal({"1", "2", "3"}, {s.txt_RX.Text, s.txt_RY.Text, s.txt_RZ.Text})
                       ' y + z = 5, x + z = 4, x + y = 3: the zero first pivot swaps rows 1 and 2.
                       Solve(s, {s.txt_X1, s.txt_Y1, s.txt_Z1, s.txt_E1, s.txt_X2, s.txt_Y2, s.txt_Z2, s.txt_E2, s.txt_X3, s.txt_Y3, s.txt_Z3, s.txt_E3},
                             {"0", "1", "1", "5", "1", "0", "1", "4", "1", "1", "0", "3"})
                       Assert.Equal({"1", "2", "3"}, {s.txt_RX.Text, s.txt_RY.Text, s.txt_RZ.Text})
                       ' Two equal rows leave no third pivot.
                       Solve(s, {s.txt_X1, s.txt_Y1, s.txt_Z1, s.txt_E1, s.txt_X2, s.txt_Y2, s.txt_Z2, s.txt_E2, s.txt_X3, s.txt_Y3, s.txt_Z3, s.txt_E3},
                             {"1", "1", "1", "3", "1", "1", "1", "3", "1", "2", "3", "6"})
                       Assert.Equal("Invalid or Inconplete set of equations", Messages.Last())
                   End Sub)
    End Sub

    <Fact>
    Public Sub CurrencyConvertsByStoredRatesWithTotals()
        Fresh()
        RunProgram(Sub()
                       Dim w As Webmoney = Mode(Of Webmoney)("Menu_6")
                       Assert.Equal({"USD", "EUR", "JPY"}, {w.btnbase.Text, w.btncurr1.Text, w.btncurr2.Text})
                       Pick(w, w.btnbase, "Euro")
                       ' The rate boxes follow the new base: yen per euro.
                       Assert.Equal({"EUR", "169.87"}, {w.ComboBox4.Text, CStr(Math.Round(CDbl(w.txtcurr2.Text), 3))})
                       Pick(w, w.btncurr1, "US Dollar")
                       Pick(w, w.btncurr2, "Pound Sterling")
                       Assert.Equal({"EUR", "USD", "GBP"}, {w.btnbase.Text, w.btncurr1.Text, w.btncurr2.Text})
                       ' Stored rates per US dollar: EUR 0.926, GBP 0.787.
                       TypeIn(w, w.TextBox1, "100")
                       Assert.Equal({"107.991", "84.989"}, {w.TextBox2.Text, w.TextBox3.Text})
                       ' With the other rows empty the totals are the first row's.
                       Assert.Equal({"100", "107.991", "84.989"}, {w.TextBox12.Text, w.TextBox11.Text, w.TextBox10.Text})
                       TypeIn(w, w.TextBox5, "50")
                       Assert.Equal({"46.3", "39.35"}, {w.TextBox6.Text, w.TextBox4.Text})
                       TypeIn(w, w.TextBox7, "10")
                       Assert.Equal({"11.766", "12.706"}, {w.TextBox9.Text, w.TextBox8.Text})
                       Assert.Equal({"158.066", "170.697", "134.339"}, {w.TextBox12.Text, w.TextBox11.Text, w.TextBox10.Text})
                       ' Emptying a box empties the rest of its row.
                       Tap(Key(w, "btn_2"))
                       Tap(Key(w, "btn_2"))
                       Assert.Equal({"", "", ""}, {w.TextBox9.Text, w.TextBox8.Text, w.TextBox7.Text})
                       ' The totals then add up the two rows left.
                       Assert.Equal("146.3", w.TextBox12.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub CurrencyUpdateStoresServedRatesThenSaysNoConnection()
        Fresh()
        WithQuotes("EUR 0.9234,JPY 125", Sub()
            RunProgram(Sub()
                           Dim w As Webmoney = Mode(Of Webmoney)("Menu_6")
                           Tap(Key(w, "btn_0"))
                           Assert.Equal("Currency updated", Messages.Last())
                           ' The label shows the time served; rates are kept to three places.
                           Assert.Equal(Date.Today.AddHours(16), CDate(w.lbldate.Text))
                           Assert.Equal({"0.923", "125"}, {w.txtcurr1.Text, w.txtcurr2.Text})
                           TypeIn(w, w.TextBox1, "10")
                           Assert.Equal({"9.23", "1250"}, {w.TextBox2.Text, w.TextBox3.Text})
                           w.Close()
                           ' A new converter reads the stored rates.
                           w = Mode(Of Webmoney)("Menu_6")
                           Assert.Equal({"0.923", "125"}, {w.txtcurr1.Text, w.txtcurr2.Text})
                           QuoteServer.StopServer()
                           Tap(Key(w, "btn_0"))
                           Assert.Equal("An Internet connection is not available.Please synchronize your device or make sure an Internet connection is available", Messages.Last())
                       End Sub)
        End Sub)
    End Sub

    <Fact>
    Public Sub CurrencyUpdateStoresTinyRateAsOneAndStopsAtAFailedQuote()
        Fresh()
        ' EUR rounds to 0 at three places; GBP's quote fails, so JPY (after it) keeps its rate.
        WithQuotes("EUR 0.0004,GBP none", Sub()
            RunProgram(Sub()
                           Dim w As Webmoney = Mode(Of Webmoney)("Menu_6")
                           Tap(Key(w, "btn_0"))
                           w.Close()
                           w = Mode(Of Webmoney)("Menu_6")
                           Assert.Equal({"1", "157.3"}, {w.txtcurr1.Text, w.txtcurr2.Text})
                       End Sub)
        End Sub)
    End Sub
End Class

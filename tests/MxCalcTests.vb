Imports System.Reflection
Imports System.Drawing

''' <summary>MxCalc (main menu → MxCalc) as a user drives it: its keys, MENU modes and screens.</summary>
Public Class MxCalcTests
    ''' <summary>Opens MxCalc from the main menu; fresh also removes its DATA.txt (a new user).</summary>
    Private Function OpenMx(Optional ByVal fresh As Boolean = True) As MxCalcSE
        ' File.Delete raises no error when DATA.txt is absent, so a fresh open works on a first
        ' run too. Passing False keeps the file, so MxCalc reads back what it saved when it was
        ' last closed.
        If fresh Then IO.File.Delete(IO.Path.Combine(AppPath(), "DATA.txt"))
        ' MenuItem1 on the main screen is the entry that opens MxCalc; the open form is then
        ' fetched by its type.
        Tap(Screen(Of frmMain)().MenuItem1)
        Return Screen(Of MxCalcSE)()
    End Function

    ''' <summary>
    ''' Depth-first search through every nested container, because keys sit inside panels. It
    ''' returns the first match and Nothing when no visible key has that caption.
    ''' </summary>
    Private Function FindKey(ByVal parent As Control, ByVal text As String) As PictureButton
        For Each c As Control In parent.Controls
            ' Hidden keys are passed over, so which key a caption finds depends on the MENU mode
            ' showing at the time. A key of the same caption on a hidden panel never matches.
            If TypeOf c Is PictureButton AndAlso c.Text = text AndAlso c.Visible Then Return DirectCast(c, PictureButton)
            ' Every child is searched, not only PictureButtons, since panels and other containers
            ' hold the keys.
            Dim k As PictureButton = FindKey(c, text)
            If k IsNot Nothing Then Return k
        Next
        Return Nothing
    End Function

    ''' <summary>Taps each key named, e.g. Keys(mx, "2", "+", "3").</summary>
    Private Sub Keys(ByVal mx As Control, ByVal ParamArray names() As String)
        For Each n As String In names
            Dim k As PictureButton = FindKey(mx, n)
            ' Fails with the missing caption before any later key is tapped, so a wrong mode shows
            ' up as "no key ...", not as a wrong result.
            Assert.True(k IsNot Nothing, "no key " & n)
            Tap(k)
        Next
    End Sub

    ''' <summary>Types a number or expression with the keypad (digits, ".", + - * /, "," and ")").</summary>
    Private Sub Type(ByVal mx As Control, ByVal text As String)
        ' Each character is one key tap. "16)" becomes "1", "6", "MID19", because the comma and
        ' parenthesis keys carry captions other than the characters themselves.
        For Each ch As Char In text
            Select Case ch
                Case ","c : Keys(mx, "COMMA")
                Case "("c : Keys(mx, "MID18")
                Case ")"c : Keys(mx, "MID19")
                Case Else : Keys(mx, CStr(ch))
            End Select
        Next
    End Sub

    ''' <summary>A tap on the grid's value cell of row r (rows are 18 high, the index column 40 wide).</summary>
    Private Sub TapCell(ByVal grid As C1.Win.C1FlexGrid.C1FlexGrid, ByVal r As Integer)
        ' OnMouseDown is protected, so it is raised through reflection. x = 60 lies past the
        ' 40-wide index column. y = (r - 1) * 18 + 9 is the middle of row r: for r = 3 it is 45,
        ' inside 36..54.
        grid.GetType().GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, New Object() {New MouseEventArgs(MouseButtons.Left, 1, 60, (r - 1) * 18 + 9, 0)})
        Pump()
    End Sub

    Private Sub Mode(ByVal mx As Form, ByVal n As Integer)
        ' The MENU tap must show the menu first, because FindKey only finds visible keys. For
        ' example, Mode(mx, 4) taps "MENU" then "Menu_4".
        Keys(mx, "MENU", "Menu_" & n)
    End Sub

    Private Function Result(ByVal mx As MxCalcSE, ByVal expr As String) As String
        ' Clearing first keeps text left from an earlier step out of the expression.
        Keys(mx, "CLEAR")
        Type(mx, expr)
        Keys(mx, "=")
        ' The display after "=" holds either the value or "Invalid Input".
        Return mx.txtVal.Text
    End Function

    ' Job 1: Math keys and "=".
    <Fact>
    Public Sub MathEvaluatesAndRejectsBadInput()
        Fresh()
        RunProgram(Sub()
                       Dim mx As MxCalcSE = OpenMx()
                       ' 14 shows that * binds before +. Working left to right would give 20.
                       Assert.Equal("14", Result(mx, "2+3*4"))
                       Keys(mx, "CLEAR")
                       ' Function keys such as "sqrt(" insert the name with its opening
                       ' parenthesis, so only the argument and ")" are typed.
                       Keys(mx, "sqrt(") : Type(mx, "16)") : Keys(mx, "=")
                       Assert.Equal("4", mx.txtVal.Text)
                       Keys(mx, "CLEAR")
                       Keys(mx, "fact(") : Type(mx, "5)") : Keys(mx, "=")
                       Assert.Equal("120", mx.txtVal.Text)
                       ' An unclosed "(", a stray ")" and two operators in a row each give
                       ' "Invalid Input".
                       Assert.Equal("Invalid Input", Result(mx, "(2+3"))
                       Assert.Equal("Invalid Input", Result(mx, "2+3)"))
                       Assert.Equal("Invalid Input", Result(mx, "2+*3"))
                   End Sub)
    End Sub
    ' Job 2: Trig in degrees, radians after the angle key; Hyp.
    <Fact>
    Public Sub TrigFollowsTheAngleKeyAndHypWorks()
        Fresh()
        RunProgram(Sub()
                       Dim mx As MxCalcSE = OpenMx()
                       ' Mode 1 shows the trig keys. A new user starts in degrees, so sin(30) =
                       ' 0.5.
                       Mode(mx, 1)
                       Keys(mx, "CLEAR")
                       Keys(mx, "sin(") : Type(mx, "30)") : Keys(mx, "=")
                       Assert.Equal("0.5", mx.txtVal.Text)
                       ' The angle picture switches the shared Angle_Type; 1 is the radian setting
                       ' checked here.
                       Tap(mx.Pic_Angle)
                       Assert.Equal(1, Angle_Type)
                       Keys(mx, "CLEAR")
                       ' SelectedText writes the whole expression into the display at the caret,
                       ' without keys. sin(pi/6) = 0.5 only holds in radians.
                       mx.txtVal.SelectedText = "sin(pi/6)"
                       Keys(mx, "=")
                       Assert.Equal("0.5", mx.txtVal.Text)
                       Mode(mx, 2)
                       Keys(mx, "CLEAR")
                       ' Mode 2 shows the hyperbolic keys; cosh(0) = 1.
                       Keys(mx, "cosh(") : Type(mx, "0)") : Keys(mx, "=")
                       Assert.Equal("1", mx.txtVal.Text)
                   End Sub)
    End Sub

    ' Job 3: Finance keys from their arguments, LOAN and AMORT.
    <Fact>
    Public Sub FinanceKeysLoanAndAmortization()
        Fresh()
        RunProgram(Sub()
                       Dim mx As MxCalcSE = OpenMx()
                       Mode(mx, 4)
                       ' PMT takes five arguments: rate per period 0.01, 12 periods, present value
                       ' 10000, future value 0 and type 0. The payment comes out negative,
                       ' -888.4879, and is checked to 9 decimal places.
                       Keys(mx, "PMT") : Type(mx, "0.01,12,10000,0,0)") : Keys(mx, "=")
                       Assert.Equal(-888.487886783417, CDbl(mx.txtVal.Text), 9)
                       ' Twelve payments of -100 at 1% grow to 100 × (1.01^12 - 1) / 0.01 ≈
                       ' 1268.2503.
                       Keys(mx, "FV") : Type(mx, "0.01,12,-100,0,0)") : Keys(mx, "=")
                       Assert.Equal(1268.25030132, CDbl(mx.txtVal.Text), 6)
                       ' Straight-line depreciation is (1000 - 100) / 5 = 180 a period.
                       Keys(mx, "SLN") : Type(mx, "1000,100,5)") : Keys(mx, "=")
                       Assert.Equal("180", mx.txtVal.Text)
                       Keys(mx, "LOAN")
                       Dim loan As frmloan = Screen(Of frmloan)()
                       loan.txtAmount.Text = "10000" : loan.txtRate.Text = "12" : loan.txtYears.Text = "1"
                       Tap(loan.btnCalculate)
                       ' 12% a year over 1 year gives the same 888.49 monthly payment as PMT
                       ' above. Total interest is 12 × 888.4879 - 10000 = 661.85.
                       Assert.Equal("888.49", loan.txtPayment.Text)
                       Assert.Equal("661.85", loan.txtInterest.Text)
                       ' The loan screen is closed before AMORT, so the keys are tapped on MxCalc
                       ' again.
                       Tap(loan.btnClose)
                       Keys(mx, "AMORT")
                       Dim am As frmmortgage = Screen(Of frmmortgage)()
                       am.txtAmount.Text = "10000" : am.txtRate.Text = "12" : am.txtYears.Text = "1"
                       Tap(am.btnCalculate)
                       ' One row a month for 1 year. The first row's interest is 1% of 10000 =
                       ' 100.00, its principal is 888.49 - 100.00 = 788.49, and the balance left
                       ' is 9211.51. The last row brings the balance to 0.00.
                       Assert.Equal(12, am.lstSchedule.Items.Count)
                       Assert.Equal("100.00 788.49 9211.51", String.Join(" ", {am.lstSchedule.Items(0).SubItems(1).Text, am.lstSchedule.Items(0).SubItems(2).Text, am.lstSchedule.Items(0).SubItems(3).Text}))
                       Assert.Equal("0.00", am.lstSchedule.Items(11).SubItems(3).Text)
                   End Sub)
    End Sub
    ' Job 4: the DATA grid with 2, 4, 4, 4, 5, 5, 7, 9, then the statistics keys.
    <Fact>
    Public Sub StatisticsFromTheDataGrid()
        Fresh()
        RunProgram(Sub()
                       Dim mx As MxCalcSE = OpenMx()
                       ' Mode 3 holds the statistics keys. DATA shows the statistics panel.
                       Mode(mx, 3)
                       Keys(mx, "DATA")
                       ' The search is limited to PnlStatistics so the panel's own keys are used,
                       ' not MxCalc's keypad keys of the same caption. Stats_1 then "8" sets eight
                       ' rows before btnOk.
                       Keys(mx.PnlStatistics, "Stats_1", "8")
                       Tap(mx.btnOk)
                       Dim data() As String = {"2", "4", "4", "4", "5", "5", "7", "9"}
                       For r As Integer = 1 To 8
                           ' Each row's value cell is tapped first, so the digit typed next goes
                           ' into that row.
                           TapCell(mx.C1FlexGrid1, r)
                           Keys(mx.PnlStatistics, data(r - 1))
                       Next
                       ' Stats_0 ends data entry and brings back the calculator keys used below.
                       Keys(mx.PnlStatistics, "Stats_0")
                       Keys(mx, "MEAN_MEDIAN", "=")
                       ' The mean is 40 / 8 = 5.
                       Assert.Equal("5", mx.txtVal.Text)
                       Keys(mx, "SD_SSD", "=")
                       ' Squared deviations from 5 are 9, 1, 1, 1, 0, 0, 4 and 16, summing to 32.
                       ' 32 / 8 = 4 and its root is 2, so the unshifted key gives the population
                       ' value; dividing by 7 would give about 2.138.
                       Assert.Equal("2", mx.txtVal.Text)
                       Keys(mx, "MIN_MAX", "=")
                       Assert.Equal("2", mx.txtVal.Text)
                       ' SHIFT selects the key's second function: the maximum, 9, instead of the
                       ' minimum, 2.
                       Keys(mx, "SHIFT", "MIN_MAX", "=")
                       Assert.Equal("9", mx.txtVal.Text)
                       Keys(mx, "FACT_N", "=")
                       ' With data present, FACT_N gives the count of values, 8.
                       Assert.Equal("8", mx.txtVal.Text)
                   End Sub)
    End Sub
    ' Job 5: TIP(persons, percent, amount) gives the tip and each person's share.
    <Fact>
    Public Sub TipAndSharePerPerson()
        Fresh()
        RunProgram(Sub()
                       Dim mx As MxCalcSE = OpenMx()
                       Mode(mx, 5)
                       ' Mode 5 starts the display with "TIP(", so only the arguments are typed.
                       Assert.Equal("TIP(", mx.txtVal.Text)
                       ' The tip screen uses its own comma key, Tip_Comma. TIP(4,15,100) means 4
                       ' persons, 15 percent, amount 100.
                       Keys(mx, "4", "Tip_Comma", "1", "5", "Tip_Comma", "1", "0", "0", "MID19", "=")
                       ' The tip, 15% of 100 = 15, is expected in txt_Person. Each share, (100 +
                       ' 15) / 4 = 28.75, is expected in txt_Percent.
                       Assert.Equal("15", mx.txt_Person.Text)
                       Assert.Equal("28.75", mx.txt_Percent.Text)
                   End Sub)
    End Sub

    Private Sub Pick(ByVal mx As MxCalcSE, ByVal key As String, ByVal list As ListBox, ByVal item As String)
        Keys(mx, key)
        ' The unit button must have shown its list, or the pick that follows would select in a
        ' hidden list.
        Assert.True(list.Visible, key & " shows no list")
        ' FindStringExact returns -1 when no item matches, which leaves nothing selected, and a
        ' later check fails.
        list.SelectedIndex = list.FindStringExact(item)
        Pump()
    End Sub

    ' Job 6: Units: property, From and To units, a value converts to the other side.
    <Fact>
    Public Sub UnitsConvertBothWaysAndTemperature()
        Fresh()
        RunProgram(Sub()
                       Dim mx As MxCalcSE = OpenMx()
                       ' Mode 7 is unit conversion; the result updates as each key is typed, with
                       ' no "=".
                       Mode(mx, 7)
                       Pick(mx, "Unitbtn_0", mx.lst_Prop, "Length")
                       Pick(mx, "Unitbtn_1", mx.lst_From_To, "ft")
                       Pick(mx, "Unitbtn_2", mx.lst_From_To, "in")
                       mx.txt_From.Focus()
                       Keys(mx, "3")
                       ' 3 ft × 12 = 36 in.
                       Assert.Equal("36", mx.txt_To.Text)
                       mx.txt_To.Focus()
                       ' Selecting all makes the typed 6 replace the 36. With the To box focused,
                       ' the conversion runs back into From: 6 / 12 = 0.5 ft.
                       mx.txt_To.SelectAll()
                       Keys(mx, "6")
                       Assert.Equal("0.5", mx.txt_From.Text)
                       Pick(mx, "Unitbtn_0", mx.lst_Prop, "Temperature")
                       Pick(mx, "Unitbtn_1", mx.lst_From_To, "°C")
                       Pick(mx, "Unitbtn_2", mx.lst_From_To, "°F")
                       mx.txt_From.Focus()
                       Keys(mx, "1", "0", "0")
                       ' 100 × 9/5 + 32 = 212, so the temperature conversion applies the offset,
                       ' not only a factor.
                       Assert.Equal("212", mx.txt_To.Text)
                   End Sub)
    End Sub
    ' Job 7: memory, constants, history, and the decimal and angle keys.
    <Fact>
    Public Sub MemoryConstantsHistoryAndDisplayKeys()
        Fresh()
        RunProgram(Sub()
                       Dim mx As MxCalcSE = OpenMx()
                       Keys(mx, "CLEAR")
                       ' M+ adds the display to memory each time: 2 + 3 = 5, which MR recalls.
                       Keys(mx, "2", "M+", "CLEAR", "3", "M+", "CLEAR", "MR")
                       Assert.Equal("5", mx.txtVal.Text)
                       ' MID17 shows the constants list; picking an entry puts its value in the
                       ' display.
                       Keys(mx, "CLEAR", "MID17")
                       mx.cbConstant.SelectedIndex = mx.cbConstant.FindStringExact("Faraday Constant")
                       Pump()
                       Assert.Equal("96485.3383", mx.txtVal.Text)
                       Keys(mx, "CLEAR", "MID17")
                       mx.cbConstant.SelectedIndex = mx.cbConstant.FindStringExact("Eulers Constant")
                       Pump()
                       Assert.Equal("0.5772156649", mx.txtVal.Text)
                       Assert.Equal("8", Result(mx, "2*4"))
                       Tap(mx.Pic_Info)
                       ' The information picture shows the history, where "2*4" from the line
                       ' before is listed. Picking it puts the expression back in the display.
                       mx.lstInfo.SelectedIndex = mx.lstInfo.FindStringExact("2*4")
                       Pump()
                       Assert.Equal("2*4", mx.txtVal.Text)
                       Tap(mx.Pic_Dec)
                       ' Each Pic_Dec tap moves the display format on: first to two fixed
                       ' decimals, 0.67.
                       Assert.Equal("0.67", Result(mx, "2/3"))
                       Tap(mx.Pic_Dec)
                       ' The next tap gives scientific notation, 6.666667E-001.
                       Assert.Equal("6.666667E-001", Result(mx, "2/3"))
                       Tap(mx.Pic_Dec)
                       ' Starting from degrees, two angle taps pass radians and reach a third
                       ' unit. sin(100) = 1 only when 100 is a right angle, as in grads. The plain
                       ' "1" also shows the third Pic_Dec tap has left the fixed two-decimal
                       ' format.
                       Tap(mx.Pic_Angle)
                       Tap(mx.Pic_Angle)
                       Mode(mx, 1)
                       Keys(mx, "CLEAR")
                       Keys(mx, "sin(") : Type(mx, "100)") : Keys(mx, "=")
                       Assert.Equal("1", mx.txtVal.Text)
                   End Sub)
    End Sub

    ' Job 8: Preferences change the display; closing and reopening MxCalc brings back the last
    ' value, the mode, the settings and the data (DATA.txt beside the program).
    <Fact>
    Public Sub PreferencesAndStateKeptInDataFile()
        Fresh()
        RunProgram(Sub()
                       Dim mx As MxCalcSE = OpenMx()
                       ' Mode 9 opens Preferences. A new user has degrees, normal display and the
                       ' green colour.
                       Mode(mx, 9)
                       Dim pref As Preferences = Screen(Of Preferences)()
                       Assert.True(pref.radio_deg.Checked And pref.radio_normal.Checked And pref.radio_green.Checked)
                       pref.radio_rad.Checked = True
                       pref.radio_fix.Checked = True
                       ' The fourth-from-zero entry, index 4, gives four fixed decimals, so 2/3
                       ' shows as 0.6667.
                       pref.Combo_dec.SelectedIndex = 4
                       pref.radio_gray.Checked = True
                       Tap(pref.ButtonOK)
                       Mode(mx, 1)
                       Assert.Equal("0.6667", Result(mx, "2/3"))
                       ' Closing MxCalc writes its state to DATA.txt. OpenMx(False) keeps that
                       ' file so the reopened screen reads it.
                       mx.Close()
                       Pump()
                       mx = OpenMx(False)
                       Assert.Equal("0.6667", mx.txtVal.Text)
                       ' The sin( key is visible again only if mode 1 was restored.
                       Assert.True(FindKey(mx, "sin(") IsNot Nothing)
                       Assert.Equal(1, Angle_Type)
                       ' Gray is compared as ARGB values, so any Color equal to 128, 128, 128
                       ' passes.
                       Assert.Equal(Color.FromArgb(128, 128, 128).ToArgb(), mx.BackColor.ToArgb())
                       Keys(mx, "CLEAR")
                       mx.txtVal.SelectedText = "cos(pi)"
                       Keys(mx, "=")
                       ' In the restored radians, cos(pi) = -1, and the restored fixed format
                       ' shows it as -1.0000.
                       Assert.Equal("-1.0000", mx.txtVal.Text)
                   End Sub)
    End Sub

    ' Job 9: Help > Contents on the main menu and MENU > Help in MxCalc show the help.
    <Fact>
    Public Sub HelpFromMainMenuAndMxCalc()
        Fresh()
        ' The shared help topic is cleared, so the help opens at its start. The last test shows a
        ' screen-set topic decides where it opens.
        strformName = Nothing
        RunProgram(Sub()
                       ' MenuItem5 on the main screen opens the help contents.
                       Tap(Screen(Of frmMain)().MenuItem5)
                       Dim h As frmHelp = Screen(Of frmHelp)()
                       Assert.Equal("EngCalc Help", h.LblTitle.Text)
                       Assert.Contains("Equation solver", h.txtHelp.Text)
                       Tap(h.btnClose)
                       Dim mx As MxCalcSE = OpenMx()
                       ' Mode 11 in MxCalc opens the same help screen.
                       Mode(mx, 11)
                       Assert.Contains("LOAN gives the payment", Screen(Of frmHelp)().txtHelp.Text)
                   End Sub)
    End Sub
    ' The rules the jobs rest on: argument counts, domain errors, empty data, the FACT key, and
    ' keys typing into the display again once the unit boxes are hidden.
    <Fact>
    Public Sub BadArgumentsAndEmptyDataShowInvalidInput()
        Fresh()
        RunProgram(Sub()
                       Dim mx As MxCalcSE = OpenMx()
                       Mode(mx, 4)
                       ' PMT needs five arguments; two give "Invalid Input".
                       Keys(mx, "PMT") : Type(mx, "0.01,12)") : Keys(mx, "=")
                       Assert.Equal("Invalid Input", mx.txtVal.Text)
                       Mode(mx, 3)
                       ' A fresh user has no statistics data, so the mean cannot be taken.
                       Keys(mx, "MEAN_MEDIAN", "=")
                       Assert.Equal("Invalid Input", mx.txtVal.Text)
                       ' nCr(5,2) = 5! / (2! × 3!) = 10.
                       Keys(mx, "NZ_nCr") : Type(mx, "5,2)") : Keys(mx, "=")
                       Assert.Equal("10", mx.txtVal.Text)
                       ' r larger than n is refused.
                       Keys(mx, "NZ_nCr") : Type(mx, "2,5)") : Keys(mx, "=")
                       Assert.Equal("Invalid Input", mx.txtVal.Text)
                       ' Choosing or arranging none of 5 gives 1 either way.
                       Keys(mx, "NZ_nCr") : Type(mx, "5,0)") : Keys(mx, "=")
                       Assert.Equal("1", mx.txtVal.Text)
                       Keys(mx, "Z_nPr") : Type(mx, "5,0)") : Keys(mx, "=")
                       Assert.Equal("1", mx.txtVal.Text)
                       Keys(mx, "CLEAR")
                       ' With no data, FACT_N applies a factorial to the typed 5 (5! = 120). In
                       ' the statistics job, with eight rows, the same key gave the count 8.
                       Keys(mx, "5", "FACT_N", "=")
                       Assert.Equal("120", mx.txtVal.Text)
                       Mode(mx, 7)
                       Pick(mx, "Unitbtn_0", mx.lst_Prop, "Length")
                       mx.txt_From.Focus()
                       ' Unitbtn_6 hides the unit boxes that had focus. After Menu_0, a typed 7
                       ' must go to the main display, not txt_From.
                       Keys(mx, "Unitbtn_6", "Menu_0", "CLEAR", "7")
                       Assert.Equal("7", mx.txtVal.Text)
                       Mode(mx, 4)
                       Keys(mx, "LOAN")
                       ' Calculating with every loan field empty shows the message checked next.
                       ' Messages(Messages.Count - 1) is the latest one.
                       Tap(Screen(Of frmloan)().btnCalculate)
                       Assert.Equal("Enter the amount, the rate, the years and the payments a year as numbers", Messages(Messages.Count - 1))
                   End Sub)
    End Sub

    ' DATA.txt keeps the statistics data too (the median takes them in order), and a help topic
    ' set by a screen opens the help there.
    <Fact>
    Public Sub DataKeptAndHelpOpensAtTheTopic()
        Fresh()
        RunProgram(Sub()
                       Dim mx As MxCalcSE = OpenMx()
                       Mode(mx, 3)
                       Keys(mx, "DATA")
                       ' Three rows are entered out of order as 6, 2, 4.
                       Keys(mx.PnlStatistics, "Stats_1", "3")
                       Tap(mx.btnOk)
                       For r As Integer = 1 To 3
                           TapCell(mx.C1FlexGrid1, r)
                           Keys(mx.PnlStatistics, {"6", "2", "4"}(r - 1))
                       Next
                       Keys(mx.PnlStatistics, "Stats_0")
                       ' The data go through DATA.txt, because the screen is closed and reopened
                       ' with the file kept.
                       mx.Close()
                       Pump()
                       mx = OpenMx(False)
                       Keys(mx, "SUMX_SUMX2", "=")
                       ' 6 + 2 + 4 = 12, so all three values came back.
                       Assert.Equal("12", mx.txtVal.Text)
                       Keys(mx, "SHIFT", "MEAN_MEDIAN", "=")
                       ' The median is 4 only once the values are sorted to 2, 4, 6. The stored
                       ' order 6, 2, 4 would put 2 in the middle.
                       Assert.Equal("4", mx.txtVal.Text)
                       ' Mode 10 sets the help topic to "Register", and Mode 11 then opens the
                       ' help at it.
                       Mode(mx, 10)
                       Mode(mx, 11)
                       Dim h As frmHelp = Screen(Of frmHelp)()
                       Assert.Equal("Register", h.LblTitle.Text)
                       ' The caret is placed at the topic, so the text from SelectionStart onward
                       ' begins with "Register".
                       Assert.StartsWith("Register", h.txtHelp.Text.Substring(h.txtHelp.SelectionStart))
                   End Sub)
    End Sub
End Class

Imports System.IO

''' <summary>
''' The electrical and automotive calculator screens (CommonFormELECT, CommonfrmAUTO), run from the
''' main menu as a new user would. A new user gets the metric unit lists, so lengths are typed in m
''' and the formulas take ft.
''' </summary>
Public Class ElectTests
    ''' <summary>
    ''' Launch picks the group and item on the main menu and asserts the item exists. Screen then
    ''' returns the last open form of type T, which is the screen just opened.
    ''' </summary>
    Private Shared Function Open(Of T As Form)(ByVal group As String, ByVal item As String) As T
        Launch(group, item)
        Return Screen(Of T)()
    End Function

    ''' <summary>
    ''' FindStringExact returns -1 when no entry matches the whole text, which clears the selection
    ''' and fails the assert that names the missing choice. Pump then lets the form handle whatever
    ''' its selection handlers posted before the next step reads the screen.
    ''' </summary>
    Private Shared Sub Pick(ByVal cbo As ComboBox, ByVal text As String)
        cbo.SelectedIndex = cbo.FindStringExact(text)
        Assert.True(cbo.SelectedIndex >= 0, "no choice " & text)
        Pump()
    End Sub

    ''' <summary>The field holds the expected value to nine significant digits.</summary>
    Private Shared Sub Near(ByVal expected As Double, ByVal box As TextBox)
        ' The tolerance is relative: for 15.8036603806027 the field may differ by at most about
        ' 1.6E-8. An expected 0 demands an exact match. Text that is not a number makes CDbl
        ' throw, which also fails the test.
        Assert.True(Math.Abs(CDbl(box.Text) - expected) <= Math.Abs(expected) * 0.000000001, expected & " <> " & box.Text)
    End Sub

    ''' <summary>A tap on a field: it takes the focus (its GotFocus runs even when Xvfb gives the screen no input focus).</summary>
    Private Shared Sub TapField(ByVal box As TextBox)
        ' Focus alone is not relied on to raise GotFocus. The protected OnGotFocus is invoked
        ' through reflection so the field's GotFocus handlers run, and the keypad checks below
        ' depend on those handlers.
        box.Focus()
        GetType(Control).GetMethod("OnGotFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, New Object() {EventArgs.Empty})
        Pump()
    End Sub

    ''' <summary>
    ''' These are the shared inputs for the voltage drop screen: copper, 10 AWG, 120 V single phase
    ''' and 20 A. The length is passed as text, so callers can give "100", "" or "abc" to reach the
    ''' normal, empty and invalid paths.
    ''' </summary>
    Private Shared Sub VoltageDropInputs(ByVal f As CommonFormELECT, ByVal length As String)
        Pick(f.cboval0, "COPPER")
        Pick(f.cboval1, "10 AWG")
        Pick(f.cboval2, "120 Volts 1-phase")
        f.txtValues0.Text = length
        f.txtValues1.Text = "20"
    End Sub

    ''' <summary>
    ''' Fresh removes the registry key first, so the screen opens with the metric lists and the
    ''' length label reads m.
    ''' </summary>
    <Fact>
    Public Sub VoltageDrop()
        Fresh()
        RunProgram(Sub()
                       Dim f As CommonFormELECT = Open(Of CommonFormELECT)("Electrical", "Voltage Drop Calculator")
                       Assert.Equal("1-way circuit length (m)", f.lblValues4.Text)
                       VoltageDropInputs(f, "100")
                       ' MenuItem1 is the calculate command that every test in this class taps.
                       Tap(f.MenuItem1)
                       ' 2 x 12.5 x 328.084 ft x 20 A / 10380 cmil
                       Near(15.8036603806027, f.txtValOP0)
                       ' The remaining voltage is 120 − 15.8036603806027 = 104.196339619397. The
                       ' percentage below is 15.8036603806027 / 120 × 100 = 13.1697169838356.
                       Near(104.196339619397, f.txtValOP1)
                       ' The circular mils are compared as exact text, not through Near.
                       Assert.Equal("10380", f.txtValOP2.Text)
                       Near(13.1697169838356, f.txtValOP3)
                       ' 16 AWG is 2580 cmil
                       Pick(f.cboval1, "16 AWG")
                       ' Calculating again after the gauge change shows that the gauge list is
                       ' read on each calculate rather than kept from the first run.
                       Tap(f.MenuItem1)
                       Assert.Equal("2580", f.txtValOP2.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub WireTensionStraightAndCurved()
        Fresh()
        RunProgram(Sub()
                       Dim f As CommonFormELECT = Open(Of CommonFormELECT)("Electrical", "Wire Tension Pull Calculator for Straight")
                       Pick(f.cboval0, "COPPER")
                       Pick(f.cboval1, "10 AWG")
                       Pick(f.cboval2, "0.5")
                       Pick(f.cboval3, "1.96")
                       Pick(f.cboval4, "3")
                       Pick(f.cboval5, "Add")
                       f.txtValues0.Text = "100"
                       Tap(f.MenuItem1)
                       ' 10 AWG gives the same 10380 circular mils here as on the voltage drop
                       ' screen.
                       Assert.Equal("10380", f.txtValOP0.Text)
                       ' 7.854E-7 x 10380 x 3 x 12 x 0.321 x 1.96 lb per ft
                       Near(0.18465108121152, f.txtValOP1)
                       Near(1108.140964992, f.txtValOP2)
                       Near(1611.97302483724, f.txtValOP3)
                       Near(134.738997360308, f.txtValOP4)
                       ' Closing before the next Open leaves only the new CommonFormELECT for
                       ' Screen to find.
                       f.Close()

                       f = Open(Of CommonFormELECT)("Electrical", "Wire Tension Pull Calculator for Curved")
                       ' A new user sees the radius in mm. The 914.4 mm typed below is 3 ft (914.4
                       ' / 304.8).
                       Assert.Equal("Radius of bend (mm)", f.lblValues3.Text)
                       Pick(f.cboval0, "0.5")
                       f.txtValues0.Text = "100"
                       f.txtValues1.Text = "90"
                       f.txtValues2.Text = "914.4"
                       f.txtValues3.Text = "50"
                       Tap(f.MenuItem1)
                       ' 50 + 100 x 2.718^(0.5 x 90 / 57.3) lbf; sidewall pressures in N/m
                       Near(269.29745992035, f.txtValOP0)
                       Near(1066.80194543141, f.txtValOP1)
                       ' 13134.51261 N/m is exactly 900 lbf/ft at 14.5939029 N/m per lbf/ft. The
                       ' same factor gives the two sheave pressures further down.
                       Near(13134.51261, f.txtValOP2)
                   End Sub)
    End Sub

    <Fact>
    Public Sub CableTensionStraightAndSheave()
        Fresh()
        RunProgram(Sub()
                       Dim f As CommonFormELECT = Open(Of CommonFormELECT)("Electrical", "Cable Tension Pull Calculator for Straight Pulls")
                       Pick(f.cboval0, "COPPER")
                       Pick(f.cboval1, "10 AWG")
                       Pick(f.cboval2, "0.5")
                       Pick(f.cboval3, "1.96")
                       Pick(f.cboval4, "3")
                       Pick(f.cboval5, "Add")
                       Pick(f.cboval6, "30")
                       ' Index 0 takes whatever entry the list holds first, so this step does not
                       ' depend on that entry's text.
                       f.cboval7.SelectedIndex = 0
                       f.txtValues0.Text = "100"
                       Tap(f.MenuItem1)
                       ' With the same inputs, the first three outputs match the straight wire
                       ' pull above.
                       Near(0.18465108121152, f.txtValOP1)
                       Near(1108.140964992, f.txtValOP2)
                       Near(1611.97302483724, f.txtValOP3)
                       Near(20.5342231977109, f.txtValOP4)
                       Near(251.426391954783, f.txtValOP5)
                       Pick(f.cboval1, "16 AWG")
                       Tap(f.MenuItem1)
                       ' The weight per foot is linear in circular mils, so 16 AWG gives
                       ' 0.18465108121152 × 2580 / 10380.
                       Near(0.18465108121152 * 2580 / 10380, f.txtValOP1)
                       f.Close()

                       f = Open(Of CommonFormELECT)("Electrical", "Cable Tension Pull Calculator for Sheave and Sidewall Pressure")
                       Pick(f.cboval0, "100")
                       Pick(f.cboval1, "24")
                       Pick(f.cboval2, "500")
                       f.txtValues0.Text = "1000"
                       Tap(f.MenuItem1)
                       ' The tension out is 1000 + 100 = 1100, shown as exact text.
                       Assert.Equal("1100", f.txtValOP0.Text)
                       ' 1100 lbf / 1 ft and 500 lbf/ft x 1 ft, shown in N/m
                       Near(16053.29319, f.txtValOP1)
                       Near(7296.95145, f.txtValOP2)
                   End Sub)
    End Sub

    <Fact>
    Public Sub RollerSpacing()
        Fresh()
        RunProgram(Sub()
                       Dim f As CommonFormELECT = Open(Of CommonFormELECT)("Electrical", "Roller Spacing Estimator")
                       Pick(f.cboval0, "COPPER")
                       Pick(f.cboval1, "10 AWG")
                       Pick(f.cboval2, "1.96")
                       Pick(f.cboval3, "3")
                       f.cboval4.SelectedIndex = 0
                       f.txtValues0.Text = "10"
                       f.txtValues1.Text = "500"
                       Tap(f.MenuItem1)
                       ' Sqrt(8 x 32.808 ft x 500 lbf / 0.18465 lb per ft), in m
                       Near(256.957648652776, f.txtValOP0)
                       Pick(f.cboval1, "16 AWG")
                       Tap(f.MenuItem1)
                       ' The spacing goes with the square root of 1 / weight, and the weight goes
                       ' with circular mils. The lighter 16 AWG wire therefore lengthens it by
                       ' Sqrt(10380 / 2580), about 2.006.
                       Near(256.957648652776 * Math.Sqrt(10380 / 2580), f.txtValOP0)
                   End Sub)
    End Sub

    <Fact>
    Public Sub BoardEtchImpedance()
        Fresh()
        RunProgram(Sub()
                       Dim f As CommonFormELECT = Open(Of CommonFormELECT)("Electrical", "Board Etch Run Impedance")
                       Pick(f.cboval0, "1 Ounce")
                       f.txtValues0.Text = "4.5"
                       ' 0.254 mm and 0.127 mm are the 10 mil and 5 mil of the comment below, at
                       ' 0.0254 mm per mil.
                       f.txtValues1.Text = "0.254"
                       f.txtValues2.Text = "0.127"
                       Tap(f.MenuItem1)
                       ' 10 mil trace on 5 mil substrate, 1.4 mil copper
                       Near(3.42899938703376, f.txtValOP0)
                       Near(0.27008881961488, f.txtValOP1)
                       Near(0.05588, f.txtValOP2)
                       Near(46.6030256962068, f.txtValOP3)
                   End Sub)
    End Sub

    <Fact>
    Public Sub RFWavelengthButtons()
        Fresh()
        RunProgram(Sub()
                       Dim f As CommonFormELECT = Open(Of CommonFormELECT)("Electrical", "RF Signal Frequency Wavelength")
                       f.txtValues0.Text = "100"
                       ' txtValOP0 stays 3 for every button, while txtValOP5 is the button's
                       ' fraction of it: 3 × 3/4 = 2.25, 3 × 5/8 = 1.875, 3 × 1/2 = 1.5 and 3 ×
                       ' 1/4 = 0.75.
                       Dim expected As New Dictionary(Of Button, String) From {{f.cmdfull, "3"}, {f.cmd34, "2.25"}, {f.cmd58, "1.875"}, {f.cmd12, "1.5"}, {f.cmd14, "0.75"}}
                       For Each b As Button In expected.Keys
                           ' Each button is tapped from the first tab, so every tap starts from
                           ' the same screen state.
                           f.TabControl1.SelectedIndex = 0
                           Tap(b)
                           Assert.Equal("3", f.txtValOP0.Text)
                           Assert.Equal(expected(b), f.txtValOP5.Text)
                       Next
                   End Sub)
    End Sub

    <Fact>
    Public Sub SeriesParallelRunningTotalsAndClear()
        Fresh()
        RunProgram(Sub()
                       Dim f As CommonFormELECT = Open(Of CommonFormELECT)("Electrical", "Series-Parallel Resistors")
                       ' Each calc adds the entry to running totals: series 100 + 100 = 200, and
                       ' parallel 100 × 100 / 200 = 50.
                       For Each r As String In {"100", "100"}
                           f.txtValues0.Text = r
                           Tap(f.but_calc)
                       Next
                       Assert.Equal("200", f.txtValues1.Text)
                       Assert.Equal("50", f.txtValues2.Text)
                       ' Clear resets both totals, so a lone 30 is its own parallel value.
                       Tap(f.but_clear)
                       f.txtValues0.Text = "30"
                       Tap(f.but_calc)
                       Assert.Equal("30", f.txtValues2.Text)
                       f.TabControl1.SelectedIndex = 1
                       ' The second tab finds the resistor that, in parallel with txtValuesN0,
                       ' gives txtValuesN1: 1 / (1/50 − 1/100) = 100.
                       f.txtValuesN0.Text = "100"
                       f.txtValuesN1.Text = "50"
                       Tap(f.but_calc1)
                       Assert.Equal("100", f.txtValuesN2.Text)
                       f.Close()

                       Dim a As CommonfrmAUTO = Open(Of CommonfrmAUTO)("Automotive", "Series Parallel Calculations")
                       ' The automotive screen keeps the same totals: 6 + 3 = 9 and 6 × 3 / 9 = 2.
                       ' After Clear, a lone 4 is both totals, and the second tab gives 1 / (1/2 −
                       ' 1/6) = 3.
                       For Each r As String In {"6", "3"}
                           a.txtValues0.Text = r
                           Tap(a.but_calc)
                       Next
                       Assert.Equal("9", a.txtValues1.Text)
                       Assert.Equal("2", a.txtValues2.Text)
                       Tap(a.but_clear)
                       a.txtValues0.Text = "4"
                       Tap(a.but_calc)
                       Assert.Equal("4", a.txtValues1.Text)
                       Assert.Equal("4", a.txtValues2.Text)
                       a.TabControl1.SelectedIndex = 1
                       a.txtValuesN0.Text = "6"
                       a.txtValuesN1.Text = "2"
                       Tap(a.but_calc1)
                       Assert.Equal("3", a.txtValuesN2.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub AutomotiveCalculators()
        Fresh()
        RunProgram(Sub()
                       Dim f As CommonfrmAUTO = Open(Of CommonfrmAUTO)("Automotive", "Highway Crosswind")
                       f.txtValues0.Text = "30"
                       f.txtValues1.Text = "60"
                       f.txtValues2.Text = "100"
                       Tap(f.MenuItem1)
                       ' 62.14 mph wind 30 degrees off: 31 and 54 mph, shown in km/h
                       Assert.Equal({"right", "loss"}, {f.txtValOP0.Text, f.txtValOP2.Text})
                       ' Components are shown in whole mph before conversion. For example, 62.14 ×
                       ' sin 30° = 31.07 becomes 31, so the field holds exactly 31 × 1.609344.
                       Near(49.889664, f.txtValOP1)
                       Near(86.904576, f.txtValOP3)
                       f.Close()

                       f = Open(Of CommonfrmAUTO)("Automotive", "Annual Gas Cost Approximation")
                       Pick(f.cboval1, "Honda, Civic")
                       ' Picking a car fills txtValues0 with that car's listed figure before any
                       ' typing.
                       Assert.Equal("32.50", f.txtValues0.Text)
                       f.txtValues1.Text = "12000"
                       f.txtValues2.Text = "3"
                       Tap(f.MenuItem1)
                       ' 12000 km is 7456.45 mi. 7456.45 / 32.50 = 229.43, and × 3 gives 688.288.
                       Near(688.288089862893, f.txtValOP0)
                       f.Close()

                       f = Open(Of CommonfrmAUTO)("Automotive", "Fuel Injector Size")
                       Pick(f.cboval0, "turbocharged")
                       Pick(f.cboval1, "8")
                       f.txtValues0.Text = "150"
                       f.txtValues1.Text = "0.8"
                       f.txtValues2.Text = "43.5"
                       f.txtValues3.Text = "58"
                       Tap(f.MenuItem1)
                       Near(7.71655766782483, f.txtValOP0)
                       f.Close()

                       f = Open(Of CommonfrmAUTO)("Automotive", "Model Car Life Size Scale")
                       f.txtValues0.Text = "1"
                       f.txtValues1.Text = "4"
                       Tap(f.MenuItem1)
                       ' With no scale picked, calculate only shows the message and leaves both
                       ' outputs empty.
                       Assert.Equal("Please select a value first", Messages.Last)
                       Assert.Equal({"", ""}, {f.txtValOP0.Text, f.txtValOP1.Text})
                       Pick(f.cboval0, "Eighth")
                       f.txtValues0.Text = "1"
                       f.txtValues1.Text = "4"
                       Tap(f.MenuItem1)
                       ' 2 in to the foot, and a 13.12 ft car is 20 in: shown in cm
                       Near(5.08, f.txtValOP0)
                       Near(50.8, f.txtValOP1)
                       f.Close()

                       f = Open(Of CommonfrmAUTO)("Automotive", "Total Dynamic Head")
                       Pick(f.cboval0, "Plastic")
                       f.txtValues0.Text = "100"
                       f.txtValues1.Text = "50"
                       f.txtValues2.Text = "100"
                       f.txtValues3.Text = "10"
                       Tap(f.MenuItem1)
                       Near(11.5570087126055, f.txtValOP0)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ScreenCommands()
        Fresh()
        RunProgram(Sub()
                       Dim f As CommonFormELECT = Open(Of CommonFormELECT)("Electrical", "Voltage Drop Calculator")
                       VoltageDropInputs(f, "")
                       Tap(f.MenuItem1)
                       ' An empty length gives this message instead of a result. Assert.Contains
                       ' passes wherever in the list it was recorded.
                       Assert.Contains("Please enter a value first", Messages)
                       ' Length typed on the keypad, then taken in ft through the unit list.
                       TapField(f.txtValues0)
                       Assert.True(f.Pnlkeybrdnew.Visible)
                       ' The keypad taps build "100" in the field that took the focus.
                       For Each k As Control In {f.but_1, f.but_0, f.but_0}
                           Tap(k)
                       Next
                       Tap(f.but_uconv)
                       f.lstbox.SelectedIndex = f.lstbox.FindStringExact("ft")
                       Tap(f.unitok)
                       Assert.Contains("100 ft=30.48 m", Messages)
                       ' After the unit change the label reads ft, written without the space that
                       ' the metric label has.
                       Assert.Equal("1-way circuit length(ft)", f.lblValues4.Text)
                       Tap(f.MenuItem1)
                       ' The drop is linear in length, so 100 ft gives 15.8036603806027 × 0.3048 =
                       ' 4.81695568400771.
                       Near(4.81695568400771, f.txtValOP0)
                       ' Save twice under one name: the second report is appended.
                       Dim name As String = "elect-" & Guid.NewGuid().ToString("N")
                       For i As Integer = 1 To 2
                           Tap(f.MenuItem2)
                           Assert.Equal("Voltage Drop Calculator", f.TextBox3.Text)
                           f.TextBox3.Text = name
                           Tap(f.Buttonsave)
                       Next
                       ' The report lands under /My Documents at the file system root, named after
                       ' the text in TextBox3 plus .txt.
                       Dim report As String = File.ReadAllText("/My Documents/" & name & ".txt")
                       File.Delete("/My Documents/" & name & ".txt")
                       Assert.StartsWith("Voltage Drop Calculator", report)
                       Assert.Contains("1-way circuit length(ft) = 100", report)
                       Assert.Contains("Voltage drop (V) = " & f.txtValOP0.Text, report)
                       ' Splitting on "Inputs :" yields one more piece than there are headers, so
                       ' 2 means both saves wrote a report.
                       Assert.Equal(2, report.Split({"Inputs :"}, StringSplitOptions.None).Length - 1)
                       ' MenuItem3 empties inputs and outputs alike.
                       Tap(f.MenuItem3)
                       Assert.Equal({"", ""}, {f.txtValues0.Text, f.txtValOP0.Text})
                       ' Options: no input panel on focus.
                       f.TabControl1.SelectedIndex = 0
                       ' MenuItem5 opens the options panel. option_n stops the keypad from showing
                       ' on focus, and the later option_y turns it back on for the rest of the
                       ' test.
                       Tap(f.MenuItem5)
                       Assert.True(f.pnl_options.Visible, "options")
                       f.option_n.Checked = True
                       Tap(f.OptionOK)
                       Assert.False(f.pnl_options.Visible)
                       TapField(f.txtValues1)
                       Assert.False(f.Pnlkeybrdnew.Visible)
                       Tap(f.MenuItem5)
                       f.option_y.Checked = True
                       Tap(f.OptionOK)
                       TapField(f.txtValues1)
                       Assert.True(f.Pnlkeybrdnew.Visible)
                   End Sub)
    End Sub

    <Fact>
    Public Sub NewEntryReplacesUnitListValue()
        Fresh()
        RunProgram(Sub()
                       Dim f As CommonFormELECT = Open(Of CommonFormELECT)("Electrical", "Voltage Drop Calculator")
                       VoltageDropInputs(f, "100")
                       TapField(f.txtValues0)
                       Tap(f.but_uconv)
                       f.lstbox.SelectedIndex = f.lstbox.FindStringExact("ft")
                       Tap(f.unitok)
                       Assert.Contains("100 ft=30.48 m", Messages)
                       ' Typing over the field drops the value taken through the unit list, so the
                       ' length is read as 200 m.
                       f.txtValues0.Text = "200"
                       Tap(f.MenuItem1)
                       ' 200 m, as after Clear, not the 100 ft taken through the list
                       Near(31.6073207612054, f.txtValOP0)
                       f.Close()

                       Dim a As CommonfrmAUTO = Open(Of CommonfrmAUTO)("Automotive", "Highway Crosswind")
                       a.txtValues0.Text = "0"
                       ' With these two entries, txtValOP1 shows the whole typed wind speed: 10
                       ' mph as 16.09344 km/h.
                       a.txtValues1.Text = "90"
                       TapField(a.txtValues2)
                       Tap(a.but_1)
                       Tap(a.but_0)
                       Tap(a.but_uconv)
                       a.lstbox.SelectedIndex = a.lstbox.FindStringExact("mph")
                       Tap(a.unitok)
                       Assert.Contains("10 mph=16.09344 km/h", Messages)
                       Tap(a.MenuItem1)
                       Near(16.09344, a.txtValOP1)
                       a.TabControl1.SelectedIndex = 0
                       ' The typed 20 replaces the 10 mph from the list and is taken in km/h.
                       a.txtValues2.Text = "20"
                       Tap(a.MenuItem1)
                       ' 20 km/h is 12.43 mph, rounded to 12 mph
                       Near(19.312128, a.txtValOP1)
                   End Sub)
    End Sub

    <Fact>
    Public Sub CrosswindSidesAndReport()
        Fresh()
        RunProgram(Sub()
                       Dim f As CommonfrmAUTO = Open(Of CommonfrmAUTO)("Automotive", "Highway Crosswind")
                       f.txtValues0.Text = "200"
                       f.txtValues1.Text = "20"
                       f.txtValues2.Text = "100"
                       Tap(f.MenuItem1)
                       ' Wind from straight behind: from the left, a gain of the whole 62 mph
                       Assert.Equal({"left", "gain"}, {f.txtValOP0.Text, f.txtValOP2.Text})
                       ' 62 mph × 1.609344 = 99.779328, the whole wind counted as a forward gain.
                       Near(99.779328, f.txtValOP3)
                       Dim name As String = "auto-" & Guid.NewGuid().ToString("N")
                       Tap(f.MenuItem2)
                       Assert.Equal("Highway Crosswind", f.TextBox3.Text)
                       ' A name with a slash gives a message containing that name and leaves the
                       ' save panel open, so the second try with the plain name can still save.
                       f.TextBox3.Text = "auto/" & name
                       Tap(f.Buttonsave)
                       Assert.Contains("auto/" & name, Messages.Last)
                       Assert.True(f.Panelsave.Visible)
                       f.TextBox3.Text = name
                       Tap(f.Buttonsave)
                       Dim report As String = File.ReadAllText("/My Documents/" & name & ".txt")
                       File.Delete("/My Documents/" & name & ".txt")
                       Assert.StartsWith("Highway Crosswind", report)
                       Assert.Contains("Wind Speed (km/h) = 100", report)
                       ' The report puts each output's label and its " = value" on separate lines,
                       ' joined by vbCrLf.
                       Assert.Contains("Highway Forward Speed (km/h) = gain" & vbCrLf & " = " & f.txtValOP3.Text, report)
                       Tap(f.MenuItem3)
                       ' Clear empties the wind speed and the forward speed result.
                       Assert.Equal({"", ""}, {f.txtValues2.Text, f.txtValOP3.Text})
                       f.txtValues0.Text = "30"
                       f.txtValues1.Text = "60"
                       f.txtValues2.Text = "100"
                       Tap(f.MenuItem1)
                       Assert.Equal("loss", f.txtValOP2.Text)
                       ' Changing only the second field from 60 to 120 flips the forward effect
                       ' from loss to gain.
                       f.txtValues1.Text = "120"
                       Tap(f.MenuItem1)
                       Assert.Equal("gain", f.txtValOP2.Text)
                       f.txtValues0.Text = "0"
                       f.txtValues1.Text = "360"
                       Tap(f.MenuItem1)
                       ' 0 and 360 give a crosswind of exactly "0", so a full turn acts as no
                       ' angle.
                       Assert.Equal("0", f.txtValOP1.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ErrorMessages()
        Fresh()
        RunProgram(Sub()
                       Dim f As CommonFormELECT = Open(Of CommonFormELECT)("Electrical", "Voltage Drop Calculator")
                       Tap(f.MenuItem1)
                       VoltageDropInputs(f, "abc")
                       Tap(f.MenuItem1)
                       ' Messages counts from the start of RunProgram, and entry 0 is not checked.
                       ' Entries 1 and 2 must be the prompt for the screen with nothing chosen and
                       ' the one for "abc". Any extra message earlier in this test shifts these
                       ' indices.
                       Assert.Equal({"First,select the item ", "Invalid input"}, Messages.GetRange(1, 2).ToArray())
                       f.Close()
                       f = Open(Of CommonFormELECT)("Electrical", "Board Etch Run Impedance")
                       TapField(f.txtValues0)
                       Tap(f.but_4)
                       Tap(f.but_uconv)
                       ' Converting a keypad entry on a field whose unit has no base unit gives
                       ' entry 3.
                       Assert.Equal("Base unit does not exist", Messages(3))
                       f.Close()
                       Dim a As CommonfrmAUTO = Open(Of CommonfrmAUTO)("Automotive", "Total Dynamic Head")
                       Tap(a.MenuItem1)
                       ' Calculating Total Dynamic Head with nothing picked in cboval0 gives entry
                       ' 4.
                       Assert.Equal("Please select a value first", Messages(4))
                   End Sub)
    End Sub

    <Fact>
    Public Sub USUnitLists()
        Fresh()
        RunProgram(Sub()
                       Dim settings As frmMainSettings
                       ' The Finally puts the settings back to metric even when an assert fails,
                       ' so the steps that follow see the metric lists again.
                       Try
                           Tap(Screen(Of frmMain)().MenuItem7)
                           settings = Screen(Of frmMainSettings)()
                           settings.radio_us.Checked = True
                           Tap(settings.ButtonOK)
                           Dim f As CommonfrmAUTO = Open(Of CommonfrmAUTO)("Automotive", "Total Dynamic Head")
                           ' With US units, the labels switch to gpm and ft.
                           Assert.Equal("Pump Flow Rate (gpm)", f.lblValues2.Text)
                           Assert.Equal("Total Dynamic Head TDH (ft)", f.lblValO1.Text)
                           Pick(f.cboval0, "Plastic")
                           f.txtValues0.Text = "100"
                           f.txtValues1.Text = "2"
                           f.txtValues2.Text = "100"
                           f.txtValues3.Text = "10"
                           Tap(f.MenuItem1)
                           ' Hazen-Williams, C = 150: 10 ft plus the friction head
                           Near(26.9144934729491, f.txtValOP0)
                       Finally
                           Tap(Screen(Of frmMain)().MenuItem7)
                           settings = Screen(Of frmMainSettings)()
                           settings.radio_metric.Checked = True
                           Tap(settings.ButtonOK)
                       End Try
                   End Sub)
    End Sub
End Class

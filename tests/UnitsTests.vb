''' <summary>
''' The four-value calculators (frm444ELECT: 434-437, 454; frm444AUTO: 865, 809, 810), their unit
''' change, Save, Clear and Options, and the Settings screen that feeds them.
''' </summary>
Public Class UnitsTests
    Implements IDisposable

    ' The settings live in Module2 for the whole process: each test starts and ends as a new user.
    Public Sub New()
        ' xUnit makes a new instance for each test and disposes it afterwards. The settings are
        ' reset before the test as well as after it, since the shared settings outlive any one
        ' test.
        Dispose()
        Fresh()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Zero in each of the four shared status values is taken as a new user's setting. The
        ' tests rely on this, for example metric units and the keypad opening on focus.
        us_met_status = 0 : Ans_prefer_status = 0 : DecPoint_status = 0 : iputpnl_yn_status = 0
    End Sub

    ''' <summary>Clear, type the given values (empty = left blank), Calc; returns the four fields.</summary>
    Private Shared Function Calc(ByVal f As Form, ByVal ParamArray v() As String) As String()
        ' MenuItem4 is Clear, so values from the last calculation are not counted as inputs.
        ' Controls are looked up by their field names.
        Tap(Field(Of MenuItem)(f, "MenuItem4"))
        ' Only the given fields are filled; the rest stay empty after Clear. Three values fill
        ' txtValues1 to txtValues3.
        For i As Integer = 0 To v.Length - 1
            Field(Of TextBox)(f, "txtValues" & (i + 1)).Text = v(i)
        Next
        ' MenuItem1 runs the calculation.
        Tap(Field(Of MenuItem)(f, "MenuItem1"))
        Dim r(3) As String
        ' All four fields are read even on three-field screens, so the array always has four
        ' entries.
        For i As Integer = 0 To 3
            r(i) = Field(Of TextBox)(f, "txtValues" & (i + 1)).Text
        Next
        Return r
    End Function

    ''' <summary>Focus a field and type on the keypad that opens with it.</summary>
    Private Shared Sub KeyIn(ByVal f As Form, ByVal box As String, ByVal keys As String)
        Field(Of TextBox)(f, box).Focus()
        ' Pumping after the focus lets the keypad open before its keys are tapped. An empty keys
        ' string only focuses the field.
        Pump()
        For Each k As Char In keys
            ' Digits map to but_0 to but_9 and "." maps to but_dec.
            If k = "."c Then Tap(Field(Of Control)(f, "but_dec")) Else Tap(Field(Of Control)(f, "but_" & k))
        Next
    End Sub

    Private Shared Function Settings() As frmMainSettings
        ' MenuItem7 on the main screen opens the settings.
        Tap(Screen(Of frmMain)().MenuItem7)
        Return Screen(Of frmMainSettings)()
    End Function

    <Fact>
    Public Sub VoltageDividerAnyThreeGiveTheFourth()
        RunProgram(Sub()
                       Launch("Electrical", "Voltage Divider")
                       Dim f = Screen(Of frm444ELECT)()
                       ' Vout = Vin × R2 / (R1 + R2): 12 × 2000 / 3000 = 8. Each blank field is
                       ' solved from the other three.
                       Assert.Equal("2000", Calc(f, "12", "1000", "", "8")(2))
                       Assert.Equal("8", Calc(f, "12", "1000", "2000", "")(3))
                       Assert.Equal("1000", Calc(f, "12", "", "2000", "8")(1))
                       Assert.Equal("12", Calc(f, "", "1000", "2000", "8")(0))
                   End Sub)
    End Sub

    <Fact>
    Public Sub TransformerSingleAndThreePhase()
        RunProgram(Sub()
                       Launch("Electrical", "Transformer Values (Single Phase)")
                       Dim f = Screen(Of frm444ELECT)()
                       Assert.Equal("Power (kW)", f.lblvalues3.Text)
                       ' Single phase: 400 V × 10 A / 1000 = 4 kW, and back from 4 kW the voltage
                       ' is 400.
                       Assert.Equal("4", Calc(f, "400", "10", "")(2))
                       Assert.Equal("400", Calc(f, "", "10", "4")(0))
                       Launch("Electrical", "Transformer Values (Three Phase)")
                       Dim g = Screen(Of frm444ELECT)()
                       ' Three phase adds √3: √3 × 400 × 10 / 1000 ≈ 6.928 kW. Back from 6.928 kW
                       ' the current is expected as 10.
                       Assert.Equal(6.928, CDbl(Calc(g, "400", "10", "")(2)), 9)
                       Assert.Equal(10, CDbl(Calc(g, "400", "", "6.928")(1)), 9)
                   End Sub)
    End Sub

    <Fact>
    Public Sub LedAndZenerResistor()
        RunProgram(Sub()
                       Launch("Electrical", "L.E.D. and Zener diode resistor")
                       Dim f = Screen(Of frm444ELECT)()
                       Assert.Equal("Idiode value (mA)", f.lblvalues4.Text)
                       ' The formula works in A: 3 V over 150 ohm is 0.02 A, shown as 20 mA, and back.
                       Assert.Equal(20, CDbl(Calc(f, "5", "2", "150", "")(3)), 9)
                       ' R = (5 - 2) V / 0.020 A = 150 ohm.
                       Assert.Equal(150, CDbl(Calc(f, "5", "2", "", "20")(2)), 9)
                       ' Vs = 2 + 0.020 × 150 = 5 V.
                       Assert.Equal(5, CDbl(Calc(f, "", "2", "150", "20")(0)), 9)
                   End Sub)
    End Sub

    <Fact>
    Public Sub HighPassFilter()
        RunProgram(Sub()
                       Launch("Electrical", "High Pass Passive Filter")
                       Dim f = Screen(Of frm444ELECT)()
                       ' -3.0103 dB is a gain of 1/sqrt(2): C = 1/(2 pi 1000 Hz 1000 ohm) = 0.159155 uF.
                       Assert.Equal(0.1591549, CDbl(Calc(f, "1000", "-3.0103", "1000", "")(3)), 6)
                       ' Back-solving frequency and gain is checked to 2 and 3 decimal places,
                       ' since 0.1591549 uF is itself rounded.
                       Assert.Equal(1000, CDbl(Calc(f, "", "-3.0103", "1000", "0.1591549")(0)), 2)
                       Assert.Equal(-3.011, CDbl(Calc(f, "1000", "", "1000", "0.1591549")(1)), 3)
                   End Sub)
    End Sub

    <Fact>
    Public Sub OhmsLawTwoGiveTheOtherTwo()
        RunProgram(Sub()
                       Launch("Electrical", "Ohm's Law Factors With Power")
                       Dim f = Screen(Of frm444AUTO)()
                       Assert.Equal({"12", "3", "4", "36"}, Calc(f, "12", "3", "", ""))
                       Assert.Equal({"12", "3", "4", "36"}, Calc(f, "", "", "4", "36"))
                       Assert.Equal({"12", "3", "4", "36"}, Calc(f, "", "3", "", "36"))
                   End Sub)
    End Sub

    <Fact>
    Public Sub OhmsLawTypedValueReplacesTheUnitChange()
        RunProgram(Sub()
                       Launch("Electrical", "Ohm's Law Factors With Power")
                       Dim f = Screen(Of frm444AUTO)()
                       ' 500 typed into the current field and changed to mA is shown as 0.5 A.
                       KeyIn(f, "txtValues2", "500")
                       Tap(f.but_uconv)
                       f.lstbox.SelectedIndex = f.lstbox.FindStringExact("mA")
                       Tap(f.unitok)
                       Assert.Equal("500 mA=0.5 A", Messages.Last)
                       f.txtValues1.Text = "12"
                       Tap(f.MenuItem1)
                       ' Calc uses 0.5 A: R = 12 / 0.5 = 24 and P = 12 × 0.5 = 6.
                       Assert.Equal({"24", "6"}, {f.txtValues3.Text, f.txtValues4.Text})
                       ' The current box emptied: 10 V over 40 ohm is 0.25 A, not the 0.5 A converted before.
                       f.txtValues2.Text = "" : f.txtValues1.Text = "10" : f.txtValues3.Text = "40" : f.txtValues4.Text = ""
                       Tap(f.MenuItem1)
                       ' 10 / 40 = 0.25 A, and P = 10 × 0.25 = 2.5 W.
                       Assert.Equal({"0.25", "2.5"}, {f.txtValues2.Text, f.txtValues4.Text})
                   End Sub)
    End Sub

    <Fact>
    Public Sub SpeedometerAndRingAndPinion()
        RunProgram(Sub()
                       Launch("Automotive", "Speedometer")
                       Dim f = Screen(Of frm444AUTO)()
                       Assert.Equal("Orig Tire Dia (mm)", f.lblvalues1.Text)
                       ' The new reading is 60 × 650 / 625 = 62.4.
                       Assert.Equal(62.4, CDbl(Calc(f, "625", "650", "60", "")(3)), 9)
                       ' 62.4 × 625 / 60 = 650 mm.
                       Assert.Equal(650, CDbl(Calc(f, "625", "", "60", "62.4")(1)), 9)
                       Launch("Automotive", "Ring and Pinion")
                       Dim g = Screen(Of frm444AUTO)()
                       ' 41 / 10 = 4.1.
                       Assert.Equal("4.1", Calc(g, "41", "10", "")(2))
                       ' The badly formed "4..1" in the result field is not counted as a third
                       ' input. The ratio from 41 and 10 replaces it.
                       Assert.Equal("4.1", Calc(g, "41", "10", "4..1")(2))
                       ' 41 / 4.1 = 10.
                       Assert.Equal(10, CDbl(Calc(g, "41", "", "4.1")(1)), 9)
                   End Sub)
    End Sub

    <Fact>
    Public Sub WrongNumberOfInputsGivesTheScreensMessage()
        RunProgram(Sub()
                       Launch("Electrical", "Voltage Divider")
                       ' Four filled values are left as they are, with a message to clear.
                       Assert.Equal({"12", "1", "2", "3"}, Calc(Screen(Of frm444ELECT)(), "12", "1", "2", "3"))
                       Assert.Equal("You need only three inputs, please press clear and enter only three inputs", Messages.Last)
                       Calc(Screen(Of frm444ELECT)(), "12", "1000", "", "")
                       Assert.Equal("You need atleast three inputs", Messages.Last)
                       Calc(Screen(Of frm444ELECT)(), "12", "", "", "")
                       Assert.Equal("You need atleast three inputs", Messages.Last)
                       Launch("Electrical", "Transformer Values (Single Phase)")
                       ' One input on the transformer screen leaves every field unchanged.
                       Assert.Equal({"", "", "4", ""}, Calc(Screen(Of frm444ELECT)(), "", "", "4"))
                       Assert.Equal("You need atleast two inputs", Messages.Last)
                       Launch("Electrical", "Ohm's Law Factors With Power")
                       ' The Ohm's law screen accepts two inputs only.
                       Assert.Equal({"12", "3", "4", ""}, Calc(Screen(Of frm444AUTO)(), "12", "3", "4", ""))
                       Assert.Equal("You cannot have more than two inputs", Messages.Last)
                       Launch("Automotive", "Speedometer")
                       Calc(Screen(Of frm444AUTO)(), "625", "650", "", "")
                       Assert.Equal("You need atleast three inputs", Messages.Last)
                   End Sub)
    End Sub

    <Fact>
    Public Sub UnitChangeConvertsRelabelsAndCalcUsesIt()
        RunProgram(Sub()
                       Launch("Electrical", "Voltage Divider")
                       Dim f = Screen(Of frm444ELECT)()
                       f.txtValues1.Text = "12" : f.txtValues4.Text = "8"
                       KeyIn(f, "txtValues2", "1.5")
                       ' Typing into a field shows its label and value in the title.
                       Assert.Equal("Resistance (Ω) = 1.5", f.lblTitle.Text)
                       Tap(f.but_uconv)
                       ' Resistance offers ohm, kilohm and megohm, with the field's present unit
                       ' first.
                       Assert.Equal({"Ω", "kΩ", "MΩ"}, f.lstbox.Items.Cast(Of String)().ToArray())
                       f.lstbox.SelectedIndex = 1
                       Tap(f.unitok)
                       ' 1.5 kΩ = 1500 Ω; the field is relabelled and the unit panel closes.
                       Assert.Equal("1.5 kΩ=1500 Ω", Messages.Last)
                       Assert.Equal("Resistance(kΩ)", f.lblvalues2.Text)
                       Assert.False(f.Panel4.Visible)
                       Tap(f.MenuItem1)
                       ' Calc uses 1500 ohm: R2 = R1 × Vout / (Vin - Vout) = 1500 × 8 / 4 = 3000.
                       Assert.Equal("3000", f.txtValues3.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub UsUnitsFromSettingsOnTheNextLaunch()
        RunProgram(Sub()
                       Dim s = Settings()
                       Assert.True(s.radio_metric.Checked)
                       Tap(s.radio_us)
                       ' Cancel drops the US choice, so the next launch still shows millimetres.
                       Tap(s.ButtonCancel)
                       Launch("Automotive", "Speedometer")
                       Assert.Equal("Orig Tire Dia (mm)", Screen(Of frm444AUTO)().lblvalues1.Text)
                       s = Settings()
                       Tap(s.radio_us)
                       ' OK keeps the US choice, and it applies from the next launch.
                       Tap(s.ButtonOK)
                       Launch("Automotive", "Speedometer")
                       Dim f = Screen(Of frm444AUTO)()
                       Assert.Equal("Orig Tire Dia (in)", f.lblvalues1.Text)
                       Assert.Equal("Speedometer (mph)", f.lblvalues3.Text)
                       ' The unit list starts from the US unit: 63.5 cm is 25 in.
                       f.txtValues2.Text = "25" : f.txtValues3.Text = "60"
                       KeyIn(f, "txtValues1", "63.5")
                       Tap(f.but_uconv)
                       f.lstbox.SelectedIndex = f.lstbox.FindStringExact("cm")
                       Tap(f.unitok)
                       Assert.Equal("63.5 cm=25 in", Messages.Last)
                       Assert.Equal("Orig Tire Dia(cm)", f.lblvalues1.Text)
                       Tap(f.MenuItem1)
                       ' With both diameters at 25 in, the reading stays 60.
                       Assert.Equal("60", f.txtValues4.Text)
                       ' The settings screen still shows US units, so the choice stayed in the
                       ' shared settings.
                       Assert.True(Settings().radio_us.Checked)
                   End Sub)
    End Sub

    <Fact>
    Public Sub SaveAppendsTheReportClearAndInputPanelOption()
        Dim file As String = "/My Documents/unitsvd.txt"
        ' Deleting the report first lets the test count exactly the reports it writes.
        IO.File.Delete(file)
        RunProgram(Sub()
                       Launch("Electrical", "Voltage Divider")
                       Dim f = Screen(Of frm444ELECT)()
                       Calc(f, "12", "1000", "", "8")
                       Tap(f.MenuItem3)
                       f.TextBox3.Text = "units/vd"
                       Tap(f.Buttonsave)
                       ' A name with "/" is refused, and the save panel stays open for another
                       ' name.
                       Assert.Equal("File could not be saved. Please enter a valid file name.", Messages.Last)
                       Assert.True(f.Panelsave.Visible)
                       For n As Integer = 1 To 2
                           Tap(f.MenuItem3)
                           ' Each save starts with the screen title as the file name.
                           Assert.Equal("Voltage Divider", f.TextBox3.Text)
                           f.TextBox3.Text = "unitsvd"
                           Tap(f.Buttonsave)
                       Next
                       Assert.Equal("File Saved As \My Documents\unitsvd.txt", Messages.Last)
                       Dim report As String = IO.File.ReadAllText(file)
                       ' Splitting on the report header and subtracting 1 counts the headers. Two
                       ' means the second save appended rather than replaced.
                       Assert.Equal(2, Split(report, "Voltage Divider" & vbCrLf & "Date:").Length - 1)
                       Assert.Contains("Input Voltage (V) = 12" & vbCrLf, report)
                       Assert.Contains("Resistance (Ω) = 2000" & vbCrLf, report)
                       Assert.Contains("Output Voltage (V) = 8" & vbCrLf, report)
                       Tap(f.MenuItem4)
                       ' Clear empties all four fields.
                       Assert.Equal("", f.txtValues1.Text & f.txtValues2.Text & f.txtValues3.Text & f.txtValues4.Text)
                       ' Options: the keypad no longer opens on focus, here and on the next screen.
                       Tap(f.MenuItem5)
                       Tap(f.option_n)
                       Tap(f.OptionOK)
                       ' Two fields are focused in turn, so a focus change happens after the
                       ' option was set.
                       f.txtValues2.Focus() : f.txtValues3.Focus() : Pump()
                       Assert.False(f.Pnlkeybrdnew.Visible)
                       Launch("Electrical", "Ohm's Law Factors With Power")
                       Dim g = Screen(Of frm444AUTO)()
                       g.txtValues2.Focus() : g.txtValues1.Focus() : Pump()
                       Assert.False(g.Pnlkeybrdnew.Visible)
                       ' The option is stored in the shared settings, which the settings screen
                       ' shows. Cancel closes it unchanged.
                       Assert.True(Settings().N_iputpanel.Checked)
                       Tap(Screen(Of frmMainSettings)().ButtonCancel)
                       Tap(g.MenuItem5)
                       Assert.True(g.option_n.Checked)
                       ' Switching back to yes makes the keypad open on focus again.
                       Tap(g.option_y)
                       Tap(g.OptionOK)
                       g.txtValues2.Focus() : Pump()
                       Assert.True(g.Pnlkeybrdnew.Visible)
                   End Sub)
    End Sub

    <Fact>
    Public Sub SaveOnAutomotiveUsesItsGroupLayout()
        Dim file As String = "/My Documents/unitsrp.txt"
        IO.File.Delete(file)
        RunProgram(Sub()
                       Launch("Automotive", "Ring and Pinion")
                       Dim f = Screen(Of frm444AUTO)()
                       Calc(f, "41", "10", "")
                       Tap(f.MenuItem3)
                       Assert.Equal("Ring and Pinion", f.TextBox3.Text)
                       f.TextBox3.Text = "units/rp"
                       Tap(f.Buttonsave)
                       ' The automotive screen refuses the same bad name with a different message.
                       Assert.Equal("Invalid File Name", Messages.Last)
                       Assert.True(f.Panelsave.Visible)
                       f.TextBox3.Text = "unitsrp"
                       Tap(f.Buttonsave)
                       Dim report As String = IO.File.ReadAllText(file)
                       ' The report file is new, so it begins with the screen title and the date
                       ' line.
                       Assert.StartsWith("Ring and Pinion" & vbCrLf & "Date:", report)
                       Assert.Contains("Ring Gear = 41" & vbCrLf, report)
                       Assert.Contains("Gear Ratio = 4.1" & vbCrLf, report)
                   End Sub)
    End Sub

    <Fact>
    Public Sub UnitButtonRefusesBlankTextAndFieldsWithoutUnit()
        RunProgram(Sub()
                       Launch("Electrical", "High Pass Passive Filter")
                       Dim f = Screen(Of frm444ELECT)()
                       ' Only the focus is given, so the field stays blank for the unit check.
                       KeyIn(f, "txtValues1", "")
                       Tap(f.but_uconv)
                       Assert.Equal("Blank Input", Messages.Last)
                       KeyIn(f, "txtValues2", "3")
                       Tap(f.but_uconv)
                       ' The gain field has no unit to convert, so the unit panel is not shown.
                       Assert.Equal("Base unit does not exist", Messages.Last)
                       Assert.False(f.Panel4.Visible)
                   End Sub)
    End Sub

    <Fact>
    Public Sub OutputFormatFromSettingsAndCancelKeepsIt()
        RunProgram(Sub()
                       Dim s = Settings()
                       Tap(s.radio_fix)
                       s.Combo_dec.SelectedIndex = 2
                       Tap(s.ButtonOK)
                       Launch("Automotive", "Speedometer")
                       ' Fixed with 2 decimals shows 62.4 as 62.40.
                       Assert.Equal("62.40", Calc(Screen(Of frm444AUTO)(), "625", "650", "60", "")(3))
                       s = Settings()
                       ' The settings screen reads back the stored decimals.
                       Assert.Equal("2", s.Combo_dec.Text)
                       Tap(s.radio_sci)
                       Tap(s.ButtonCancel)
                       Launch("Electrical", "Voltage Divider")
                       ' Cancel keeps the fixed format, so 2000 shows as 2000.00.
                       Assert.Equal("2000.00", Calc(Screen(Of frm444ELECT)(), "12", "1000", "", "8")(2))
                       s = Settings()
                       Tap(s.radio_sci)
                       Tap(s.ButtonOK)
                       Launch("Electrical", "Voltage Divider")
                       ' After OK, scientific notation shows 2000 as 2.000000E+003.
                       Assert.Equal("2.000000E+003", Calc(Screen(Of frm444ELECT)(), "12", "1000", "", "8")(2))
                   End Sub)
    End Sub
End Class

Imports System.IO

''' <summary>
''' The formula screen (frmFormulaDisp1) for the database's formula items, run from the main menu
''' as a new user would. Expected values are worked by hand from the items' formulas.
''' </summary>
Public Class FormulaTests
    Private Shared Function Open(ByVal group As String, ByVal item As String, ByVal ParamArray inputs() As String) As frmFormulaDisp1
        Launch(group, item)
        Dim f As frmFormulaDisp1 = Screen(Of frmFormulaDisp1)()
        Assert.Equal(item, f.lbltitle.Text)
        For i As Integer = 0 To inputs.Length - 1
            f.txtIn(i).Text = inputs(i)
        Next
        Return f
    End Function

    ''' <summary>The field holds the expected value to nine significant digits.</summary>
    Private Shared Sub Near(ByVal expected As Double, ByVal box As TextBox)
        Assert.True(Math.Abs(CDbl(box.Text) - expected) <= Math.Abs(expected) * 0.000000001, expected & " <> " & box.Text)
    End Sub

    ''' <summary>Options → Settings on the main menu: US or metric units, normal or fixed output.</summary>
    Private Shared Sub Settings(ByVal us As Boolean, ByVal fixedDecimals As Integer)
        Tap(Screen(Of frmMain)().MenuItem7)
        Dim s As frmMainSettings = Screen(Of frmMainSettings)()
        If us Then s.radio_us.Checked = True Else s.radio_metric.Checked = True
        If fixedDecimals >= 0 Then
            s.radio_fix.Checked = True
            s.Combo_dec.SelectedIndex = fixedDecimals
        Else
            s.radio_normal.Checked = True
        End If
        Tap(s.ButtonOK)
    End Sub

    ' Job 1: two or more inputs, one output. Barlow: t = P D / (2 S) = 10 x 60 / 300 = 2 mm.
    <Fact>
    Public Sub BarlowWallThickness()
        Fresh()
        RunProgram(Sub()
                       Dim f As frmFormulaDisp1 = Open("Mechanical", "Tubing Wall Thickness(Barlow's)", "10", "60", "150")
                       Assert.Equal("Internal pressure (MPa)", f.lblIn(0).Text)
                       Assert.Equal("Wall thickness (mm)", f.lblOut(0).Text)
                       Tap(f.MenuItem1)
                       Assert.Equal("2", f.txtOut(0).Text)
                   End Sub)
    End Sub

    ' Job 2: several outputs (the second uses the first), and US units.
    ' Clavarino: t = 100/2 (sqrt((100 + 0.4 x 20) / (100 - 1.3 x 20)) - 1) = 50 (sqrt(108/74) - 1);
    ' Do = 100 + 2t. US Barlow: 1500 psi x 2 in / (2 x 20000 psi) = 0.075 in.
    <Fact>
    Public Sub ClavarinoOutputsAndBarlowInUSUnits()
        Fresh()
        RunProgram(Sub()
                       Dim f As frmFormulaDisp1 = Open("Mechanical", "Tubing Wall Thickness(Clavarino's)", "20", "100", "100", "0.3")
                       Assert.Equal("Poisson's ratio", f.lblIn(3).Text)
                       Tap(f.MenuItem1)
                       Near(10.4040449692622, f.txtOut(0))
                       Near(120.808089938524, f.txtOut(1))
                       Try
                           Settings(True, -1)
                           f = Open("Mechanical", "Tubing Wall Thickness(Barlow's)", "1500", "2", "20000")
                           Assert.Equal("Outside diameter (in)", f.lblIn(1).Text)
                           Tap(f.MenuItem1)
                           Near(0.075, f.txtOut(0))
                       Finally
                           us_met_status = 1
                       End Try
                   End Sub)
    End Sub

    ' Job 3: an empty input gives a message and no result; a unit change converts the input
    ' (6 cm = 60 mm); Save appends the report; Clear empties the fields.
    <Fact>
    Public Sub EmptyInputUnitChangeSaveAndClear()
        Dim file As String = "/My Documents/formula_job3.txt"
        If IO.File.Exists(file) Then IO.File.Delete(file)
        Fresh()
        RunProgram(Sub()
                       Dim f As frmFormulaDisp1 = Open("Mechanical", "Tubing Wall Thickness(Barlow's)", "10", "", "150")
                       Tap(f.MenuItem1)
                       Assert.Equal("Please enter a value first", Messages(Messages.Count - 1))
                       Assert.Equal("", f.txtOut(0).Text)
                       f.txtIn(1).Text = "6"
                       Tap(f.lblIn(1))
                       Assert.True(f.Panel4.Visible)
                       f.lstbox.SelectedIndex = f.lstbox.FindStringExact("cm")
                       Tap(f.unitok)
                       Assert.Equal("60", f.txtIn(1).Text)
                       Assert.Equal("6 cm=60 mm", Messages(Messages.Count - 1))
                       Tap(f.MenuItem1)
                       For i As Integer = 1 To 2
                           Tap(f.MenuItem2)
                           Assert.Equal("Tubing Wall Thickness(Barlow's)", f.TextBox3.Text)
                           f.TextBox3.Text = "formula_job3"
                           Tap(f.Buttonsave)
                       Next
                       Assert.Equal("File Saved As \My Documents\formula_job3.txt", Messages(Messages.Count - 1))
                       Tap(f.MenuItem3)
                       Assert.Equal("", f.txtIn(0).Text & f.txtIn(1).Text & f.txtIn(2).Text & f.txtOut(0).Text)
                   End Sub)
        Dim report As String = IO.File.ReadAllText(file)
        Assert.Equal(2, report.Split(New String() {"Tubing Wall Thickness(Barlow's)"}, StringSplitOptions.None).Length - 1)
        Assert.Contains("Outside diameter (mm) = 60" & vbCrLf, report)
        Assert.Contains("Wall thickness (mm) = 2" & vbCrLf, report)
    End Sub

    ' Rules the jobs rest on: an item with a 6-character ID opens through formdisd2, and inputs and
    ' outputs go between the units shown and the formula's units (72 km/h = 20 m/s;
    ' 1000 x 20^2 / 2 = 200000 J = 200 kJ); temperatures go through their offsets (0 °C = 273.15 K;
    ' 1 x 8.314462618 x 273.15 / 0.022414 m³ = 101324.86 Pa).
    <Fact>
    Public Sub UnitsOfTheItemAndTemperatures()
        Fresh()
        RunProgram(Sub()
                       Dim f As frmFormulaDisp1 = Open("Mechanical", "Kinetic Energy", "1000", "72")
                       Assert.Equal("Velocity (km/h)", f.lblIn(1).Text)
                       Tap(f.MenuItem1)
                       Near(200, f.txtOut(0))
                       f = Open("Chemical", "Ideal Gas Law - Pressure", "1", "0", "22.414")
                       Tap(f.MenuItem1)
                       Near(101.324862322954, f.txtOut(0))
                   End Sub)
    End Sub

    ' US temperature in °F (122 °F = 50 °C), three chained outputs, and the fixed output format:
    ' ps = 0.133322368 x 10^(8.07131 - 1730.63 / 283.426) kPa = 1.7848 psi,
    ' phi = 1 - exp(-47.58 x 0.1^1.877 - 0.10085 x 50 x 0.1^1.0585) = 0.6578, pv = phi ps = 1.1740 psi.
    <Fact>
    Public Sub VapourPressureInUSUnitsFixedFormat()
        Fresh()
        RunProgram(Sub()
                       Try
                           Settings(True, 4)
                           Dim f As frmFormulaDisp1 = Open("Pulp and Paper", "Bond's Correlation - WaterVapor Pressure in Paper", "122", "0.1")
                           Assert.Equal("Temperature (°F)", f.lblIn(0).Text)
                           Tap(f.MenuItem1)
                           Assert.Equal("1.7848", f.txtOut(0).Text)
                           Assert.Equal("0.6578", f.txtOut(1).Text)
                           Assert.Equal("1.1740", f.txtOut(2).Text)
                       Finally
                           us_met_status = 1
                           Ans_prefer_status = 3
                       End Try
                   End Sub)
    End Sub

    ' Options: the input panel shows when an input takes the focus, unless Options set it to No.
    <Fact>
    Public Sub OptionsInputPanel()
        Fresh()
        RunProgram(Sub()
                       Dim f As frmFormulaDisp1 = Open("Mechanical", "Kinetic Energy")
                       Dim focus As Reflection.MethodInfo = GetType(Control).GetMethod("OnGotFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                       Try
                           For Each choice As RadioButton In New RadioButton() {f.option_n, f.option_y}
                               Tap(f.MenuItem5)
                               choice.Checked = True
                               Tap(f.OptionOK)
                               focus.Invoke(f.txtIn(0), New Object() {EventArgs.Empty})
                               Assert.Equal(choice Is f.option_y, f.InputPanel1.Enabled)
                               Assert.False(f.pnl_options.Visible)
                           Next
                       Finally
                           iputpnl_yn_status = 1
                       End Try
                   End Sub)
    End Sub

    ' Error paths: a value that is no number; inputs for which the formula has no real result
    ' (Clavarino with S - (1 + nu) P below 0: 100 - 1.3 x 80 < 0); a unit change on a blank field
    ' and on a field without a unit.
    <Fact>
    Public Sub ErrorPaths()
        Fresh()
        RunProgram(Sub()
                       Dim f As frmFormulaDisp1 = Open("Mechanical", "Tubing Wall Thickness(Clavarino's)", "80", "100", "abc", "0.3")
                       Tap(f.MenuItem1)
                       Assert.Equal("Invalid input", Messages(Messages.Count - 1))
                       f.txtIn(2).Text = "100"
                       Tap(f.MenuItem1)
                       Assert.Equal("No result for Wall thickness with these inputs", Messages(Messages.Count - 1))
                       Assert.Equal("", f.txtOut(0).Text & f.txtOut(1).Text)
                       Tap(f.lblIn(3))
                       Assert.Equal("Base unit does not exist", Messages(Messages.Count - 1))
                       f.txtIn(1).Text = ""
                       Tap(f.lblIn(1))
                       Assert.Equal("Blank Input", Messages(Messages.Count - 1))
                       Assert.False(f.Panel4.Visible)
                   End Sub)
    End Sub
End Class

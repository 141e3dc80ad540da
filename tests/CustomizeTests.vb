Imports System.Reflection

''' <summary>
''' Options → Customize (frmoption) and Options → New (frmNew). Each test puts back what it hid or
''' added, since the tests share one database.
''' </summary>
Public Class CustomizeTests

    ''' <summary>Set-up and clean-up on the program's own database, values as parameters.</summary>
    Private Shared Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Object
        ' The connection's non-public Db field is read by reflection from Module2.con, so set-up
        ' and clean-up run on the same database object the program's screens use. Changes made
        ' here are therefore the ones the screens read, without a second connection to keep in
        ' step.
        Dim db As Object = GetType(InTheHand.AdoceNet.Connection).GetField("Db", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Module2.con)
        Dim cmd As Object = db.CreateCommand()
        cmd.CommandText = text
        For i As Integer = 0 To values.Length - 1
            ' Each value is bound to @p0, @p1 and so on, in the order passed, so the SQL text must
            ' use those names. For example, Sql("delete from tbProperty where TypeName=@p0",
            ' "Span") binds "Span" to @p0.
            cmd.Parameters.AddWithValue("@p" & i, values(i))
        Next
        ' The result is the first column of the first row. The count queries rely on it, and
        ' callers of update, insert and delete ignore it.
        Sql = cmd.ExecuteScalar()
        cmd.Dispose()
    End Function

    Private Shared Function Shown(ByVal lst As ListControl) As String
        Dim items As New List(Of String)
        ' Items is declared separately on ListBox and ComboBox, so the control is cast to reach
        ' it. The lst argument must be one of those two types.
        Dim source As IEnumerable = If(TypeOf lst Is ListBox, DirectCast(lst, ListBox).Items, DirectCast(lst, ComboBox).Items)
        For Each item As Object In source
            ' GetItemText gives the text each item displays, so the joined result matches what a
            ' user sees. For example, items Area and Length give "Area|Length", and an empty list
            ' gives "".
            items.Add(lst.GetItemText(item))
        Next
        Return String.Join("|", items)
    End Function

    Private Shared Sub Pick(ByVal lst As ListControl, ByVal text As String)
        ' A name that is not in the list fails the test here with the missing text. Otherwise
        ' SelectedIndex would quietly become -1 and a later step would fail with less to go on.
        Dim i As Integer = If(TypeOf lst Is ListBox, DirectCast(lst, ListBox).FindStringExact(text), DirectCast(lst, ComboBox).FindStringExact(text))
        Assert.True(i >= 0, "no " & text)
        lst.SelectedIndex = i
        Pump()
    End Sub

    Private Shared Function Customize() As frmoption
        ' Customize is opened from the main screen's menu item, and the resulting screen is
        ' fetched by its form type.
        Tap(Screen(Of frmMain)().MenuItem11)
        Return Screen(Of frmoption)()
    End Function

    ''' <summary>The item list of a group picked on the main menu.</summary>
    Private Shared Function Items(ByVal group As String) As String
        Dim main As frmMain = Screen(Of frmMain)()
        Tap(main.EngCalclogo)
        ' Clearing the selection first means picking the same group again is still a change of
        ' selection. The group's handler then runs again and refills lstMain from the current
        ' data.
        main.ListBox1.SelectedIndex = -1
        Pick(main.ListBox1, group)
        Return Shown(main.lstMain)
    End Function

    ''' <summary>MxCalc → Menu → Units, then the property picked; returns MxCalc.</summary>
    Private Shared Function MxUnits(ByVal prop As String) As MxCalcSE
        Tap(Screen(Of frmMain)().MenuItem1)
        Dim mx As MxCalcSE = Screen(Of MxCalcSE)()
        ' The MENU key is found by its text among the pbtn keys, and empty slots in that array are
        ' skipped.
        For Each b As PictureButton In Field(Of PictureButton())(mx, "pbtn")
            If b IsNot Nothing AndAlso b.Text = "MENU" Then Tap(b)
        Next
        ' Menu key 7 and then Unitbtn(0) reach the Units screen's property list. Convert below
        ' uses Unitbtn(1) and Unitbtn(2) to choose the from and to units in the shared lst_From_To
        ' list.
        Tap(Field(Of PictureButton())(mx, "Menubtn")(7))
        Tap(Field(Of PictureButton())(mx, "Unitbtn")(0))
        Pick(mx.lst_Prop, prop)
        Return mx
    End Function

    ''' <summary>Converts value from one unit to another on MxCalc's Units screen.</summary>
    Private Shared Function Convert(ByVal mx As MxCalcSE, ByVal value As String, ByVal fromUnit As String, ByVal toUnit As String) As Double
        mx.txt_From.Text = value
        Tap(Field(Of PictureButton())(mx, "Unitbtn")(1))
        Pick(mx.lst_From_To, fromUnit)
        Tap(Field(Of PictureButton())(mx, "Unitbtn")(2))
        Pick(mx.lst_From_To, toUnit)
        ' The converted value is read back as a number, so callers can compare it with a
        ' tolerance. For example, 2.5 from m to cm gives 250.
        Return CDbl(mx.txt_To.Text)
    End Function

    <Fact>
    Public Sub HiddenGroupLeavesTheMainMenuAndComesBack()
        Fresh()
        RunProgram(Sub()
                       Dim f As frmoption = Customize()
                       Dim all As String = Shown(f.lst1)
                       ' The Finally block sets GrpDF to '0' on every group, so a failed assertion
                       ' does not leave groups hidden for later tests on the shared database.
                       Try
                           Assert.Contains("Automotive|", all)
                           Pick(f.lst1, "Automotive")
                           Tap(f.rightarr)
                           Assert.Equal("Changes will take effect after you restart the applicatoin.", Messages.Last())
                           Assert.Equal("Automotive", Shown(f.lst2))
                           Tap(Screen(Of frmMain)().EngCalclogo)
                           ' The main screen's group list is checked straight after the move. In
                           ' this same run it already lacks Automotive and keeps every other group
                           ' in its order.
                           Assert.Equal(all.Replace("Automotive|", ""), Shown(Screen(Of frmMain)().ListBox1))
                           Pick(f.lst2, "Automotive")
                           Tap(f.leftarr)
                           ' Comparing against the whole original string checks that the returned
                           ' group goes back to its old position, not to the end of the list.
                           Assert.Equal(all, Shown(f.lst1))
                       Finally
                           Sql("update tbGroup set GrpDF='0'")
                       End Try
                   End Sub)
        ' A second run of the program shows that the reset above took effect. Automotive is listed
        ' again when the main screen starts afresh.
        RunProgram(Sub()
                       Tap(Screen(Of frmMain)().EngCalclogo)
                       Dim all As String = Shown(Screen(Of frmMain)().ListBox1)
                       Assert.Contains("Automotive|", all)
                       ' Move-all: every group to Hide and back.
                       Dim f As frmoption = Customize()
                       Try
                           Pick(f.lst1, "Electrical")
                           ' The move-all key empties the Show list even though only one group was
                           ' picked. The Hide list then holds every group in the original order.
                           Tap(f.rightdblarr)
                           Assert.Equal("", Shown(f.lst1))
                           Assert.Equal(all, Shown(f.lst2))
                           Pick(f.lst2, "Electrical")
                           Tap(f.leftdblarr)
                           Assert.Equal(all, Shown(f.lst1))
                       Finally
                           Sql("update tbGroup set GrpDF='0'")
                       End Try
                   End Sub)
    End Sub

    <Fact>
    Public Sub HiddenFormulaItemLeavesItsGroupsList()
        Fresh()
        RunProgram(Sub()
                       ' After a launch the database is still open for Customize.
                       Launch("Electrical", "Voltage Divider")
                       Dim f As frmoption = Customize()
                       Try
                           Tap(f.rbutFormula)
                           ' In Formula mode the screen asks for a group before it lists any
                           ' items.
                           Assert.Equal("Select a Group from the list Below", Messages.Last())
                           Pick(f.cbProperty1, "Electrical")
                           ' Both groups' item lists are captured from the main screen before
                           ' anything is hidden, to serve as baselines. Automotive's baseline
                           ' later shows that hiding is limited to the chosen group.
                           Dim electrical As String = Items("Electrical"), automotive As String = Items("Automotive")
                           Assert.Equal(electrical, Shown(f.lst1))
                           Pick(f.lst1, "Voltage Divider")
                           Tap(f.rightarr)
                           Assert.Equal("Voltage Divider", Shown(f.lst2))
                           ' The removed text includes the separator before it, because Voltage
                           ' Divider is not the first item in Electrical's list.
                           Assert.Equal(electrical.Replace("|Voltage Divider", ""), Items("Electrical"))
                           Pick(f.lst2, "Voltage Divider")
                           Tap(f.leftarr)
                           Assert.Equal(electrical, Items("Electrical"))
                           ' Moving all items affects only the group chosen in cbProperty1.
                           ' Electrical's list empties while Automotive's stays the same.
                           Tap(f.rightdblarr)
                           Assert.Equal("", Shown(f.lst1))
                           Assert.Equal("", Items("Electrical"))
                           Assert.Equal(automotive, Items("Automotive"))
                           Pick(f.lst2, "Voltage Divider")
                           Tap(f.leftdblarr)
                           Assert.Equal("", Shown(f.lst2))
                           Assert.Equal(electrical, Items("Electrical"))
                       Finally
                           Sql("update tbMain set DF='0'")
                       End Try
                   End Sub)
        ' This run hides the formula and does not put it back, so the next run can check that the
        ' hidden state survives a restart.
        RunProgram(Sub()
                       Dim f As frmoption = Customize()
                       Tap(f.rbutFormula)
                       Pick(f.cbProperty1, "Electrical")
                       Pick(f.lst1, "Voltage Divider")
                       Tap(f.rightarr)
                   End Sub)
        RunProgram(Sub()
                       Try
                           ' The third run checks the main item list as it stands at start-up,
                           ' then restores every formula whether or not the check passes.
                           Assert.DoesNotContain("Voltage Divider", Shown(Screen(Of frmMain)().lstMain).Split("|"c))
                       Finally
                           Sql("update tbMain set DF='0'")
                       End Try
                   End Sub)
    End Sub

    <Fact>
    Public Sub HiddenPropertyMovesToTheHideList()
        Fresh()
        RunProgram(Sub()
                       Dim f As frmoption = Customize()
                       Try
                           Tap(f.rButProperty)
                           Pick(f.lst1, "Area")
                           Tap(f.rightarr)
                           Assert.Equal("Area", Shown(f.lst2))
                           Assert.DoesNotContain("Area", Shown(f.lst1))
                           Pick(f.lst2, "Area")
                           Tap(f.leftarr)
                           Assert.Equal("", Shown(f.lst2))
                           ' The full property list is captured only after Area is restored, so
                           ' the move-all round trip is compared against the complete list.
                           Dim all As String = Shown(f.lst1)
                           Tap(f.rightdblarr)
                           Assert.Equal(all, Shown(f.lst2))
                           Assert.Equal("", Shown(f.lst1))
                           Tap(f.leftdblarr)
                           Assert.Equal(all, Shown(f.lst1))
                       Finally
                           Sql("update tbProperty set DF='0'")
                       End Try
                   End Sub)
    End Sub

    <Fact>
    Public Sub HiddenUnitLeavesMxCalcsUnitList()
        Fresh()
        RunProgram(Sub()
                       Dim f As frmoption = Customize()
                       Try
                           Tap(f.rbutUnit)
                           Assert.Equal("Select a Property from the list Below", Messages.Last())
                           Pick(f.cbProperty1, "Length")
                           ' A count is enough for the baseline here, since the checks that follow
                           ' look at one named unit at a time.
                           Dim length As Integer = f.lst1.Items.Count
                           Pick(f.lst1, "km")
                           Tap(f.rightarr)
                           Assert.Equal("km", Shown(f.lst2))
                           Assert.Equal(length - 1, f.lst1.Items.Count)
                           Dim mx As MxCalcSE = MxUnits("Length")
                           Assert.DoesNotContain("km", Shown(mx.lst_From_To).Split("|"c))
                           ' The units that are still shown keep converting normally after km is
                           ' hidden.
                           Assert.Equal(250, Convert(mx, "2.5", "m", "cm"))
                           mx.Close()
                           Pick(f.lst2, "km")
                           Tap(f.leftarr)
                           Assert.Equal(length, f.lst1.Items.Count)
                           Pick(f.lst1, "km")
                           Tap(f.rightarr)
                           ' Hiding km and m, then restoring only km, leaves just m in the Hide
                           ' list. Each unit moves on its own.
                           Pick(f.lst1, "m")
                           Tap(f.rightarr)
                           Pick(f.lst2, "km")
                           Tap(f.leftarr)
                           Assert.Equal("m", Shown(f.lst2))
                           ' Switching to Time reloads both lists for that property. After the
                           ' move-all, the Hide list holds exactly Time's units and not Length's
                           ' m, so each property has its own Hide list.
                           Pick(f.cbProperty1, "Time")
                           Dim time As Integer = f.lst1.Items.Count
                           Tap(f.rightdblarr)
                           Assert.Equal("", Shown(f.lst1))
                           Assert.Equal(time, f.lst2.Items.Count)
                           ' With every Time unit hidden, MxCalc's unit list for Time is empty.
                           Assert.Equal("", Shown(MxUnits("Time").lst_From_To))
                           Screen(Of MxCalcSE)().Close()
                           Tap(f.leftdblarr)
                           Assert.Equal(time, f.lst1.Items.Count)
                           Assert.Equal(time, MxUnits("Time").lst_From_To.Items.Count)
                       Finally
                           ' Resetting DF on every unit row clears all the units hidden during the
                           ' test, including those hidden under Time.
                           Sql("update tbUnits set DF='0'")
                       End Try
                   End Sub)
    End Sub

    <Fact>
    Public Sub NewPropertyAppearsInMxCalcWithItsBaseUnit()
        Fresh()
        RunProgram(Sub()
                       Try
                           ' New starts in property mode. The name goes in txtValue and the new
                           ' property's base unit goes in txtUnitValue.
                           Tap(Screen(Of frmMain)().MenuItem12)
                           Dim n As frmNew = Screen(Of frmNew)()
                           n.txtValue.Text = "Span"
                           n.txtUnitValue.Text = "km"
                           Tap(n.MenuItem1)
                           ' Every message after the first is treated as a refusal, so an empty
                           ' tail means the save went through.
                           Assert.Empty(Messages.Skip(1))
                           Assert.Equal("km", Shown(MxUnits("Span").lst_From_To))
                           Screen(Of MxCalcSE)().Close()
                           Dim f As frmoption = Customize()
                           Tap(f.rbutUnit)
                           Pick(f.cbProperty1, "Span")
                           Pick(f.lst1, "km")
                           Tap(f.rightarr)
                           Assert.Equal("km", Shown(f.lst2))
                           Pick(f.cbProperty1, "Length")
                           ' Hiding km under Span leaves Length's km shown, so a hidden flag
                           ' belongs to one property's unit.
                           Assert.Contains("km", Shown(f.lst1).Split("|"c))
                           Pick(f.cbProperty1, "Span")
                           Pick(f.lst2, "km")
                           Tap(f.leftarr)
                           Assert.Equal("km", Shown(f.lst1))
                       Finally
                           Sql("update tbUnits set DF='0'")
                           ' Unit rows are deleted before the property row because their subquery
                           ' finds the PropID through tbProperty. Deleting the property first
                           ' would leave the unit rows unmatched.
                           Sql("delete from tbUnits where PropID in (select PropID from tbProperty where TypeName=@p0)", "Span")
                           Sql("delete from tbUserUnits where PropID in (select PropID from tbProperty where TypeName=@p0)", "Span")
                           Sql("delete from tbProperty where TypeName=@p0", "Span")
                           Sql("delete from tbUserProperty where TypeName=@p0", "Span")
                       End Try
                   End Sub)
    End Sub

    ''' <summary>A new unit with its factor against cm: 1 cm = 0.1 dm, so 1 m = 10 dm.</summary>
    <Fact>
    Public Sub NewUnitConvertsByItsFactor()
        Fresh()
        RunProgram(Sub()
                       Try
                           Tap(Screen(Of frmMain)().MenuItem12)
                           Dim n As frmNew = Screen(Of frmNew)()
                           Tap(n.rbutUnit)
                           Pick(n.cbProperty, "Length")
                           Pick(n.cbUnit, "cm")
                           n.txtValue.Text = "dm"
                           n.txtUnitValue.Text = "0.1"
                           Tap(n.MenuItem1)
                           Assert.Empty(Messages.Skip(1))
                           Dim mx As MxCalcSE = MxUnits("Length")
                           Assert.Contains("dm", Shown(mx.lst_From_To).Split("|"c))
                           ' The factor is measured against cm. So 2.5 m is 250 cm, which is 25
                           ' dm, and the comparison allows for rounding to 9 places.
                           Assert.Equal(25, Convert(mx, "2.5", "m", "dm"), 9)
                       Finally
                           ' Unit names are stored in the form EncryptText gives with this key, so
                           ' the delete matches on that same form.
                           Sql("delete from tbUnits where UName=@p0", EncryptText("dm", "dbwinck"))
                           Sql("delete from tbUserUnits where UName=@p0", EncryptText("dm", "dbwinck"))
                       End Try
                   End Sub)
    End Sub

    <Fact>
    Public Sub NewRefusesEmptyFieldsAndNoProperty()
        Fresh()
        RunProgram(Sub()
                       ' Both row counts are kept as one "properties,units" string, so a single
                       ' comparison at the end shows nothing was stored.
                       Dim before As String = Sql("select count(*) from tbProperty").ToString() & "," & Sql("select count(*) from tbUnits").ToString()
                       Tap(Screen(Of frmMain)().MenuItem12)
                       Dim n As frmNew = Screen(Of frmNew)()
                       n.txtValue.Text = "Luminance"
                       Tap(n.MenuItem1)
                       n.txtUnitValue.Text = "5"
                       Tap(n.MenuItem1)
                       n.txtValue.Text = ""
                       n.txtUnitValue.Text = "nit"
                       Tap(n.MenuItem1)
                       Tap(n.rbutUnit)
                       n.txtValue.Text = "dm"
                       n.txtUnitValue.Text = ""
                       Tap(n.MenuItem1)
                       n.txtValue.Text = ""
                       n.txtUnitValue.Text = "10"
                       Tap(n.MenuItem1)
                       n.txtValue.Text = "dm"
                       n.txtUnitValue.Text = "10"
                       Tap(n.MenuItem1)
                       ' A base unit typed over the picked one, that Length does not have.
                       Pick(n.cbProperty, "Length")
                       Pick(n.cbUnit, "cm")
                       n.cbUnit.Text = "cmx"
                       Tap(n.MenuItem1)
                       ' There is one message for each of the seven saves above, in order. The
                       ' first two are a property without a usable base unit, and the third has an
                       ' empty name. The next two are a unit with an empty factor and one with an
                       ' empty name. The sixth is a unit with no property picked, and the seventh
                       ' has a typed base unit.
                       Assert.Equal({"Invalid Base Unit", "Invalid Base Unit", "Invalid Property Name", "Invalid Base Unit", "Invalid Unit Name", "Select a Property from the list Below", "Select a Property from the list Below"}, Messages.Skip(1).ToArray())
                       Assert.Equal(before, Sql("select count(*) from tbProperty").ToString() & "," & Sql("select count(*) from tbUnits").ToString())
                   End Sub)
    End Sub
    ''' <summary>
    ''' A property that shares another's units (SID maps 1023 to Length's 1021): its base units are
    ''' Length's, and a new unit is stored under 1021 so every reader finds it. The factor is against
    ''' "in", whose stored factor is the expression 1/0.0254: 1 in = 0.25 hand.
    ''' </summary>
    <Fact>
    Public Sub NewUnitOfASharingPropertyGoesUnderTheSharedKey()
        Fresh()
        RunProgram(Sub()
                       ' Distance is added directly with PropID 1023 and DF '0', so it is shown.
                       ' Per the summary, it takes its base units from Length.
                       Sql("insert into tbProperty values (@p0, @p1, '0')", "1023", "Distance")
                       Try
                           Tap(Screen(Of frmMain)().MenuItem12)
                           Dim n As frmNew = Screen(Of frmNew)()
                           Tap(n.rbutUnit)
                           Pick(n.cbProperty, "Distance")
                           Pick(n.cbUnit, "in")
                           n.txtValue.Text = "hand"
                           n.txtUnitValue.Text = "0.25"
                           Tap(n.MenuItem1)
                           Assert.Empty(Messages.Skip(1))
                           ' The stored factor says 1 in = 0.25 hand, so converting 1 hand to in
                           ' gives 4.
                           Assert.Equal(4, Convert(MxUnits("Distance"), "1", "hand", "in"), 9)
                           ' The same unit also shows under Length, because it was stored under
                           ' the shared key.
                           Assert.Contains("hand", Shown(MxUnits("Length").lst_From_To).Split("|"c))
                       Finally
                           Sql("delete from tbProperty where PropID=@p0", "1023")
                           Sql("delete from tbUnits where UName=@p0", EncryptText("hand", "dbwinck"))
                           Sql("delete from tbUserUnits where UName=@p0", EncryptText("hand", "dbwinck"))
                       End Try
                   End Sub)
    End Sub

    <Fact>
    Public Sub DuplicatesAndEmptyListsAreRefused()
        Fresh()
        RunProgram(Sub()
                       Dim before As String = Sql("select count(*) from tbProperty").ToString() & "," & Sql("select count(*) from tbUnits").ToString()
                       Tap(Screen(Of frmMain)().MenuItem12)
                       Dim n As frmNew = Screen(Of frmNew)()
                       n.txtValue.Text = "Voltage"
                       n.txtUnitValue.Text = "volt"
                       Tap(n.MenuItem1)
                       Tap(n.rbutUnit)
                       Pick(n.cbProperty, "Length")
                       n.txtValue.Text = "cm"
                       n.txtUnitValue.Text = "100"
                       Tap(n.MenuItem1)
                       Dim f As frmoption = Customize()
                       ' No group is hidden at this point, so both left-moving keys find an empty
                       ' Hide list and refuse.
                       Tap(f.leftarr)
                       Tap(f.leftdblarr)
                       ' Four refusals give four messages, and the row counts compared next show
                       ' that neither duplicate was stored.
                       Assert.Equal({"Property already exsists", "Unit already exsists", "No Data For This Operation", "No Data For This Operation"}, Messages.Skip(1).ToArray())
                       Assert.Equal(before, Sql("select count(*) from tbProperty").ToString() & "," & Sql("select count(*) from tbUnits").ToString())
                   End Sub)
    End Sub
End Class

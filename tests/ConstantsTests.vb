''' <summary>Constants groups: FrmConstperiodic (selections 2, 3, 4) and FrmMultiValues ("p" and "v").</summary>
Public Class ConstantsTests

    ''' <summary>
    ''' Selects the item whose text matches exactly and returns the same combo box. FindStringExact
    ''' gives -1 for text that is not in the list, and setting SelectedIndex to -1 clears the
    ''' selection instead of failing, so a misspelt name shows up later as a failed assertion.
    ''' </summary>
    Private Function Pick(ByVal cb As ComboBox, ByVal text As String) As ComboBox
        cb.SelectedIndex = cb.FindStringExact(text)
        Pump()
        Return cb
    End Function

    ''' <summary>Name/value rows of the selection 2 property grid.</summary>
    Private Function Props(ByVal f As FrmConstperiodic) As String
        ' Builds one "name=value" text from the first two columns of each DataTable row, in table
        ' order, with pairs joined by "; ". An empty table gives "". The DirectCast throws if
        ' DataSource is not a DataTable, so this helper only suits the property-grid selection,
        ' not the ArrayList-bound screens.
        Dim s As New List(Of String)
        For Each r As DataRow In DirectCast(f.DataGrid1.DataSource, DataTable).Rows
            s.Add(r(0) & "=" & r(1))
        Next
        Return String.Join("; ", s.ToArray())
    End Function

    <Fact>
    Public Sub GalvanicSeriesListsMetals()
        Fresh()
        RunProgram(Sub()
                       Launch("Metals", "Galvanic Series of Metals")
                       Dim f As FrmConstperiodic = Screen(Of FrmConstperiodic)()
                       ' The grid here is bound to an ArrayList. Members such as Metals, Field1
                       ' and Field3 are reached by late binding on Object, so they are looked up
                       ' by name at run time.
                       Dim rows As ArrayList = DirectCast(f.DataGrid1.DataSource, ArrayList)
                       ' Seventeen metals means indexes 0 to 16, so rows(16) below is the last
                       ' one, the cathodic end.
                       Assert.Equal(17, rows.Count)
                       Assert.Equal("Magnesium (anodic)", rows(0).Metals)
                       Assert.Equal("Platinum (cathodic)", rows(16).Metals)
                       ' The galvanic series has no material to choose, so the material list is
                       ' expected to be hidden.
                       Assert.False(f.cbochem.Visible)
                       Tap(f.DataGrid1)
                       ' Reads the newest entry of Messages, so only what the tap produced is
                       ' checked: here the text of the first row.
                       Assert.Equal("Magnesium (anodic)", Messages(Messages.Count - 1))
                   End Sub)
    End Sub

    <Fact>
    Public Sub AluminiumTempersListNameAndValue()
        Fresh()
        RunProgram(Sub()
                       Launch("Metals", "Aluminium Alloy Tempers")
                       Dim f As FrmConstperiodic = Screen(Of FrmConstperiodic)()
                       Dim rows As ArrayList = DirectCast(f.DataGrid1.DataSource, ArrayList)
                       Assert.Equal(13, rows.Count)
                       ' Field1 and Field2 are joined with one space, so the temper code "F" and
                       ' its text "As fabricated" read as one line.
                       Assert.Equal("F As fabricated", rows(0).Field1 & " " & rows(0).Field2)
                       ' A row with no temper continues the H tempers, shown with a blank name.
                       Assert.Equal(" ", rows(5).Field1)
                       ' CurrentRowIndex is zero-based, so 10 is the eleventh item, the T6 temper,
                       ' and the tap reports that row, not the first.
                       f.DataGrid1.CurrentRowIndex = 10
                       Tap(f.DataGrid1)
                       Assert.Equal("T6 = Solution heat-treated, artificially aged", Messages(Messages.Count - 1))
                   End Sub)
    End Sub

    <Fact>
    Public Sub MechanicalPropertiesShowEachValueOfMaterialAndType()
        Fresh()
        RunProgram(Sub()
                       Launch("Mechanical Properties", "Metals (SI)")
                       Dim f As FrmConstperiodic = Screen(Of FrmConstperiodic)()
                       ' Captions come from the table's last row and stay after Load.
                       Assert.Equal("Metal", f.lblchem.Text)
                       Assert.Equal("Condition", f.lbltype.Text)
                       Assert.Equal(New Object() {"Aluminium 6061", "Steel AISI 1020", "Copper C11000", "Titanium Ti-6Al-4V"}, f.cbochem.Items.Cast(Of Object).ToArray())
                       Pick(f.cbochem, "Steel AISI 1020")
                       Assert.Equal(New Object() {"Cold drawn", "Hot rolled"}, f.cbotype.Items.Cast(Of Object).ToArray())
                       Pick(f.cbotype, "Hot rolled")
                       Assert.Equal("Condition = Hot rolled", f.Label1.Text)
                       ' The whole property list is compared in row order. A value that goes
                       ' missing or moves makes the test fail.
                       Assert.Equal("Density (kg/m3)=7870; Elastic Modulus (GPa)=200; Tensile Strength (MPa)=380; Yield Strength (MPa)=210; Elongation (%)=25", Props(f))
                       Tap(f.DataGrid1)
                       Assert.Equal("Density (kg/m3) = 7870", Messages(Messages.Count - 1))
                   End Sub)
    End Sub

    <Fact>
    Public Sub MechanicalPropertiesNewMaterialRefillsTypesAndValues()
        Fresh()
        RunProgram(Sub()
                       Launch("Mechanical Properties", "Non-Metals (US)")
                       Dim f As FrmConstperiodic = Screen(Of FrmConstperiodic)()
                       Assert.Equal("Material Grade", f.lblchem.Text & " " & f.lbltype.Text)
                       Pick(f.cbochem, "Alumina")
                       Pick(f.cbotype, "99.5%")
                       ' Picking a second material after a type was already chosen checks that the
                       ' type list is rebuilt. The expected items hold only Nylon grades, so none
                       ' of Alumina's may remain.
                       Pick(f.cbochem, "Nylon 6/6")
                       Assert.Equal(New Object() {"30% glass filled, dry", "Unfilled, dry"}, f.cbotype.Items.Cast(Of Object).ToArray())
                       Pick(f.cbotype, "Unfilled, dry")
                       Assert.Equal("Density (lb/in3)=0.0412; Elastic Modulus (Msi)=0.42; Tensile Strength (ksi)=12.0; Elongation (%)=60", Props(f))
                   End Sub)
    End Sub

    <Fact>
    Public Sub TableScreenMovesEveryListToThePickedRow()
        Fresh()
        RunProgram(Sub()
                       Launch("Periodic Table", "Elements 1 to 18")
                       Dim f As FrmMultiValues = Screen(Of FrmMultiValues)()
                       Assert.Equal("Atomic Number|Symbol|Element|Atomic Weight|Group|Period", String.Join("|", {f.lblValues1.Text, f.lblValues2.Text, f.lblValues3.Text, f.lblValues4.Text, f.lblValues5.Text, f.lblValues6.Text}))
                       ' Six captions are filled, so the seventh list, cbval6, is expected to stay
                       ' hidden.
                       Assert.False(f.cbval6.Visible)
                       f.cbval2.Focus()
                       Pick(f.cbval2, "Carbon")
                       ' Picking Carbon in the third list must move all six lists to Carbon's row:
                       ' number 6, symbol C, weight 12.011, group 14, period 2.
                       Assert.Equal("6 C Carbon 12.011 14 2", String.Join(" ", {f.cbval0.Text, f.cbval1.Text, f.cbval2.Text, f.cbval3.Text, f.cbval4.Text, f.cbval5.Text}))
                       Assert.Equal("Element = Carbon", f.LblTitle1.Text)
                       ' The second tab lists every row, the caption row first.
                       Dim rows As ArrayList = DirectCast(f.DataGrid1.DataSource, ArrayList)
                       ' Eighteen elements plus the caption row give 19 items. Argon, element 18,
                       ' is therefore at index 18.
                       Assert.Equal(19, rows.Count)
                       Assert.Equal("Atomic Number", rows(0).Field1)
                       Assert.Equal("Argon 39.95", rows(18).Field3 & " " & rows(18).Field4)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ValueItemOpensTableScreenThatScrolls()
        Fresh()
        RunProgram(Sub()
                       Launch("Physical Constants", "Fundamental Constants")
                       Dim f As FrmMultiValues = Screen(Of FrmMultiValues)()
                       Assert.Equal("Constant Symbol Value Unit", String.Join(" ", {f.lblValues1.Text, f.lblValues2.Text, f.lblValues3.Text, f.lblValues4.Text}))
                       Pick(f.cbval0, "Planck constant")
                       Assert.Equal("h 6.62607015E-34 J s", String.Join(" ", {f.cbval1.Text, f.cbval2.Text, f.cbval3.Text}))
                       ' The full table of constants is bound as 11 items, whatever row the lists
                       ' show.
                       Assert.Equal(11, DirectCast(f.DataGrid1.DataSource, ArrayList).Count)
                       ' At the full-screen size the scroll bar moves the rows 5 pixels a step.
                       f.VScrollBar1.Value = 20
                       ' A scroll value of 20 at 5 pixels a step moves the panel up 100 pixels, so
                       ' its Top becomes -100.
                       Assert.Equal(-100, f.Panelscroll1.Top)
                   End Sub)
    End Sub
End Class

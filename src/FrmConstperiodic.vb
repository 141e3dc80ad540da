Imports adoce = InTheHand.AdoceNet

''' <summary>
''' Reference screen whose contents depend on registry.selection. With 2, the user picks a chemical
''' and a type and sees that entry's properties. With 3, it lists single-column names. With 4, it
''' lists two-column name and value rows. Data is read from registry.tablename through con, using
''' the shared rec1 and rec2.
''' </summary>
Public Class FrmConstperiodic

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' InitializeComponent sets nothing here, so the controls are created in the constructor.
        ' They are only positioned and added to the form by the layout methods.
        lblchem = New Label
        cbochem = New ComboBox
        lbltype = New Label
        cbotype = New ComboBox
        Label1 = New TextBox
        DataGrid1 = New DataGrid
        FitScreen(Me)
        ' The device keeps a form at full screen, so the ClientSize the layouts set (240x293 in
        ' portrait) leaves it at the size the Load, Resize and grid width checks look for.
        Me.MinimumSize = Me.Size
        Me.MaximumSize = Me.Size

    End Sub

    Dim count As String
    Dim count1 As String
    Dim m_make As String
    Dim m_model As String
    Dim i As Integer
    Dim name1, field As String
    Dim bool_Intialize, bool_LandScape, bool_Potrait As Boolean


    ''' <summary>
    ''' ts1 and the three column styles live at form level. All layouts and the type handler share
    ''' them, so a change to one path's mapping or width shows up in the others.
    ''' </summary>
    Dim ts1 As New DataGridTableStyle()
    ' Declare a DataGridTextBoxColumn object. 
    Dim TextCol As New DataGridTextBoxColumn()
    Dim TextCol1 As New DataGridTextBoxColumn()
    Dim TextCol2 As New DataGridTextBoxColumn()

    ''' <summary>
    ''' Chemical choice. It echoes the pick into Label1 and, only for selection 2, refills the type
    ''' list with every Type stored for that chemical. Any error leaves the list as filled so far.
    ''' </summary>
    Private Sub cbochem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbochem.SelectedIndexChanged
        Try
            ' An empty text skips the echo, so Label1 is never set to a bare "Chem Name = ".
            If Len(cbochem.Text) > 0 Then
                Label1.Text = lblchem.Text & " = " & cbochem.Text
                cbochem.Focus()
            End If
        Catch
        End Try

        ' Clear the items inside the cbotype dropdown on every click
        cbotype.Items.Clear()
        ' Only selection 2 has chemical and type pickers. The type list is cleared above for every
        ' selection.
        If registry.selection = 2 Then
            Try

                cbochem.Visible = True
                lblchem.Visible = True
                cbotype.Visible = True
                lbltype.Visible = True

                'Fetching the chemical name from the Constant period table
                name1 = cbochem.SelectedItem.ToString()

                'open recordset for the Constant table
                rec1 = New adoce.Recordset
                ' rec1 is opened here only to read the first column's name.
                rec1.Open("select * from " & registry.tablename, con)
                ' The filter column is taken from the first column's name, so this query does not
                ' depend on what that column is called.
                field = rec1.Fields(0).Name

                'open recordset for the Autoflow table
                rec2 = New adoce.Recordset
                ' Replace doubles each single quote so a name containing one stays inside the SQL
                ' string literal; for example a'b is sent as 'a''b'.
                rec2.Open("select Type from " & registry.tablename & " where " & field & " = '" & Replace(name1, "'", "''") & "'", con)

                'Find out the number of rows in the table

                rec1.MoveLast()
                While rec2.EOF = False

                    'Add the value of type field in the combobox cbotype
                    cbotype.Items.Add(rec2.Fields(0).Value)

                    'move the recordset to the next row
                    rec2.MoveNext()
                End While
                'Close the recordset
                rec1.Close()
                rec2.Close()
            Catch
            End Try
        End If

   End Sub

    ''' <summary>
    ''' Type choice. It echoes the pick, builds a two-column property table for the chosen chemical
    ''' and type, and then applies the grid style that matches the form size.
    ''' </summary>
    Private Sub cbotype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbotype.SelectedIndexChanged
        Try
            ' As for the chemical, the echo is skipped when the text is empty.
            If Len(cbotype.Text) > 0 Then
                Label1.Text = lbltype.Text & " = " & cbotype.Text
                cbotype.Focus()
            End If

        Catch
        End Try
        Try
            'Fetching the validated Chemical name and type from the combobox.
            Dim typeName As String = cbotype.SelectedItem.ToString()

            'open recordset for the Autoflow table
            rec1 = New adoce.Recordset
            ' rec1 supplies the column name for the first column of each grid row, and rec2 the
            ' value for the second.
            rec1.Open("select * from " & registry.tablename & " where Material =  Material and Type =  Type ", con)

            rec2 = New adoce.Recordset
            ' name1 is the chemical stored by the chemical handler, so the type list and this
            ' query use the chemical picked last. Both values are quote-escaped the same way as in
            ' that handler.
            rec2.Open("select * from " & registry.tablename & " where Material = '" & Replace(name1, "'", "''") & "'and Type = '" & Replace(typeName, "'", "''") & "'", con)
            'Create a datatable

            Dim dt As New DataTable("newTable")
            ' These column names must match the MappingName of TextCol1 and TextCol2 set below, or
            ' the grid ignores the column styles.
            dt.Columns.Add("PropertyName", Type.GetType("System.String"))
            dt.Columns.Add("PropertyValue", Type.GetType("System.String"))
            Dim i As Integer
            ' Starting at index 2 leaves the first two columns out of the property list. A table
            ' with two or fewer columns gives an empty grid.
            For i = 2 To rec1.Fields.Count - 1

                Dim r As DataRow = dt.NewRow()

                r(0) = rec1.Fields(i).Name
                r(1) = rec2.Fields(i).Value
                dt.Rows.Add(r)
                DataGrid1.DataSource = dt

            Next
            'Close the recordset
            rec1.Close()
            rec2.Close()
        Catch

            'Close the recordset
            If rec1.State <> 0 Then rec1.Close()
            If rec2.State <> 0 Then rec2.Close()
        End Try
        ' The style applies only while ts1.MappingName equals the DataTable name "newTable" given
        ' when the table was created.
        Try
            '  Set the MappingName of the table style to the name of the table.
            ts1.MappingName = "newTable"

            '  When you specify values for the MappingName properties of the two
            '  DataGridTextBoxColumn Objects below, you are specifying the names of the 
            '  PropertyDescriptor objects that are bound to the columns of the DataGrid.
            TextCol1.MappingName = "PropertyName"
            TextCol2.MappingName = "PropertyValue"

            '  Set the HeaderText properties of the two DataGridTextBoxColumns to a 
            '  more user-friendly caption.
            TextCol1.HeaderText = "PropertyName"
            TextCol2.HeaderText = "PropertyValue"
            Try
                ' Each column pair fills the visible grid width: 2 x 119 = 238 of 240, 2 x 152 =
                ' 304 of 320, and 2 x 112 = 224 on the square screen. At any other size the widths
                ' keep their previous values.
                If Me.Height = 294 And Me.Width = 240 Then

                    'Set the width accordingly
                    TextCol1.Width = 119
                    TextCol2.Width = 119


                ElseIf Me.Height = 214 And Me.Width = 320 Then 'For Windows desktop devices
                    'Set the width accordingly
                    TextCol1.Width = 152
                    TextCol2.Width = 152

                ElseIf Me.Height = 214 And Me.Width = 240 Then

                    'Set the width accordingly
                    TextCol1.Width = 112
                    TextCol2.Width = 112
                End If
            Catch
            End Try

            '  Add the DataGridTextBoxColumns to the DataGridTableStyle. 
            ts1.GridColumnStyles.Add(TextCol1)
            ts1.GridColumnStyles.Add(TextCol2)

            '  Add the DataGridTableStyle instances to 
            '  the GridTableStylesCollection of the DataGrid.
            DataGrid1.TableStyles.Add(ts1)
            DataGrid1.BackColor = Color.Azure
            DataGrid1.ForeColor = Color.Blue
        Catch

        End Try

    End Sub

    'This function is to call the appropriate Potrait or LandScape function depending on the screen width and height
    Sub Loadcontrols()
        ' Orientation comes from the primary screen bounds, not the form size. When width equals
        ' height neither branch runs, and nothing is laid out.
        Try
            ' If the primary screen width is greater than its height, then its a LandScape
            If Screen.PrimaryScreen.Bounds.Width > Screen.PrimaryScreen.Bounds.Height Then
                'Call the LandScape function
                LandScape()
            Else
                'If the Primary screen's width is less than its height, then its a Potrait screen
                If Screen.PrimaryScreen.Bounds.Width < Screen.PrimaryScreen.Bounds.Height Then
                    Potrait()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    'This function is to resize the controls in potrait mode 
    Sub Potraitresize()

        ' Portrait relayout used on an orientation change. It repositions controls without
        ' reloading data, then reapplies the grid style for the current selection.
        lblchem.Location = New Point(0, 32)
        lblchem.Size = New Size(116, 20)
        lblchem.Text = "Chem Name"


        cbochem.Location = New Point(120, 30)
        cbochem.Size = New Size(120, 22)


        lbltype.Location = New Point(0, 54)
        lbltype.Size = New Size(116, 20)
        lbltype.Text = "Type"


        cbotype.Location = New Point(120, 54)
        cbotype.Size = New Size(120, 22)

        Label1.BackColor = Color.Gainsboro
        Label1.Multiline = True
        Label1.ScrollBars = ScrollBars.Vertical
        ' Label1 keeps the default location (0,0) and is 28 high, so it sits above the rows that
        ' start at y 30 and 32.
        Label1.Size = New Size(240, 28)
        Label1.Text = ""


        DataGrid1.BackColor = Color.White
        DataGrid1.ForeColor = Color.Black
        ' The grid sits 22 pixels left of the form edge, so 262 - 22 = 240 pixels show, matching
        ' the form width.
        DataGrid1.Location = New Point(-22, 0)
        DataGrid1.Size = New Size(262, 292)
        DataGrid1.Text = "DataGrid1"
        DataGrid1.Visible = False

        Me.ClientSize = New Size(240, 293)

        'Adding the respective control to the form
        Me.Controls.Add(Label1)
        Me.Controls.Add(cbotype)
        Me.Controls.Add(lbltype)
        Me.Controls.Add(cbochem)
        Me.Controls.Add(lblchem)
        Me.Controls.Add(DataGrid1)


        Me.MinimizeBox = False

        common_datagrd_stl()
    End Sub
    'This function is to resize the controls in LandScape mode 
    Sub LandScaperesize()

        ' Landscape relayout used on an orientation change. Unlike portrait, labels are
        ' right-aligned against the wider 172-pixel picker column.
        lblchem.Location = New Point(0, 32)
        lblchem.Size = New Size(170, 20)
        lblchem.Text = "Chem Name"
        lblchem.TextAlign = ContentAlignment.TopRight

        cbochem.Location = New Point(172, 30)
        cbochem.Size = New Size(148, 22)

        lbltype.Location = New Point(0, 54)
        lbltype.Size = New Size(170, 20)
        lbltype.Text = "Type"
        lbltype.TextAlign = ContentAlignment.TopRight

        cbotype.Location = New Point(172, 54)
        cbotype.Size = New Size(148, 22)

        Label1.BackColor = Color.Gainsboro
        Label1.Multiline = True
        Label1.ScrollBars = ScrollBars.Vertical
        Label1.Size = New Size(320, 28)
        Label1.Text = ""

        DataGrid1.BackColor = Color.White
        DataGrid1.ForeColor = Color.Black
        ' As in portrait, 342 - 22 = 320 visible pixels match the landscape width.
        DataGrid1.Location = New Point(-22, 0)
        DataGrid1.Size = New Size(342, 212)
        DataGrid1.Text = "DataGrid1"
        DataGrid1.Visible = False

        Me.ClientSize = New Size(314, 215)

        'Adding the respective control to the form
        Me.Controls.Add(Label1)
        Me.Controls.Add(cbotype)
        Me.Controls.Add(lbltype)
        Me.Controls.Add(cbochem)
        Me.Controls.Add(lblchem)
        Me.Controls.Add(DataGrid1)

        Me.MinimizeBox = False

        common_datagrd_stl()
    End Sub

    'This function sets the properties of the datagrid
    Sub common_datagrd_stl()
        ' Only reapplies styling and visibility for the two recognised sizes. The data source
        ' bound at load is left as is.
        If registry.selection = 3 Then
            If Me.Height = 294 And Me.Width = 240 Then

                'Make it visible

                DataGrid1.Visible = True


                DataGrid1.BackColor = Color.Azure
                DataGrid1.ForeColor = Color.Blue

                TextCol.MappingName = "Metals"

                TextCol.HeaderText = "Metals"

                'Set the width accordingly
                TextCol.Width = 225

                ts1.GridColumnStyles.Add(TextCol)

                'Add the DataGridTableStyle instances to the GridTableStylesCollection of the DataGrid.
                DataGrid1.TableStyles.Add(ts1)

            ElseIf Me.Height = 214 And Me.Width = 320 Then
                'Make it visible

                DataGrid1.Visible = True

                DataGrid1.BackColor = Color.Azure
                DataGrid1.ForeColor = Color.Blue

                TextCol.MappingName = "Metals"

                TextCol.HeaderText = "Metals"


                'Set the width accordingly
                TextCol.Width = 304

                ts1.GridColumnStyles.Add(TextCol)

                '  Add the DataGridTableStyle instances to 
                '  the GridTableStylesCollection of the DataGrid.
                DataGrid1.TableStyles.Add(ts1)


            End If

        ElseIf registry.selection = 4 Then


            If Me.Height = 294 And Me.Width = 240 Then

                'Make it visible
                DataGrid1.Visible = True

                DataGrid1.BackColor = Color.Azure
                DataGrid1.ForeColor = Color.Blue

                TextCol1.MappingName = "Field1"
                TextCol2.MappingName = "Field2"


                TextCol1.HeaderText = "Field1"
                TextCol2.HeaderText = "Field2"

                'Set the width accordingly
                TextCol1.Width = 112
                TextCol2.Width = 112

                ts1.GridColumnStyles.Add(TextCol1)
                ts1.GridColumnStyles.Add(TextCol2)

                DataGrid1.TableStyles.Add(ts1)


            ElseIf Me.Height = 214 And Me.Width = 320 Then

                'Make it visible
                DataGrid1.Visible = True

                DataGrid1.BackColor = Color.Azure
                DataGrid1.ForeColor = Color.Blue

                TextCol1.MappingName = "Field1"
                TextCol2.MappingName = "Field2"


                TextCol1.HeaderText = "Field1"
                TextCol2.HeaderText = "Field2"


                'Set the width accordingly
                TextCol1.Width = 152
                TextCol2.Width = 152


                ts1.GridColumnStyles.Add(TextCol1)
                ts1.GridColumnStyles.Add(TextCol2)

                '  Add the DataGridTableStyle instances to 
                '  the GridTableStylesCollection of the DataGrid.
                DataGrid1.TableStyles.Add(ts1)


            End If

        ElseIf registry.selection = 2 Then

            If Me.Height = 294 And Me.Width = 240 Then
                cbochem.Visible = True
                lblchem.Visible = True
                cbotype.Visible = True
                lbltype.Visible = True
                Label1.Visible = True
                DataGrid1.Visible = True

                ' The grid starts at y 76, just under the Type row (54 + 22). Its height of 216
                ' ends at 292, inside the 293 client height.
                DataGrid1.Location = New Point(-22, 76)
                DataGrid1.Size = New Size(262, 216)

                DataGrid1.BackColor = Color.Azure
                DataGrid1.ForeColor = Color.Blue

                TextCol1.MappingName = "PropertyName"
                TextCol2.MappingName = "PropertyValue"

                TextCol1.HeaderText = "PropertyName"
                TextCol2.HeaderText = "PropertyValue"

                'Set the width accordingly
                TextCol1.Width = 119
                TextCol2.Width = 119

                'Add the DataGridTableStyle instances to 
                '  the GridTableStylesCollection of the DataGrid.
                ts1.GridColumnStyles.Add(TextCol1)
                ts1.GridColumnStyles.Add(TextCol2)

                DataGrid1.TableStyles.Add(ts1)

            ElseIf Me.Height = 214 And Me.Width = 320 Then
                cbochem.Visible = True
                lblchem.Visible = True
                cbotype.Visible = True
                lbltype.Visible = True
                Label1.Visible = True
                DataGrid1.Visible = True

                ' Here 76 + 136 = 212, inside the 215 landscape client height.
                DataGrid1.Location = New Point(-22, 76)
                DataGrid1.Size = New Size(342, 136)

                DataGrid1.BackColor = Color.Azure
                DataGrid1.ForeColor = Color.Blue

                TextCol1.MappingName = "PropertyName"
                TextCol2.MappingName = "PropertyValue"

                TextCol1.HeaderText = "PropertyName"
                TextCol2.HeaderText = "PropertyValue"

                'Set the width accordingly
                TextCol1.Width = 152
                TextCol2.Width = 152

                ts1.GridColumnStyles.Add(TextCol1)
                ts1.GridColumnStyles.Add(TextCol2)

                '  Add the DataGridTableStyle instances to 
                '  the GridTableStylesCollection of the DataGrid.
                DataGrid1.TableStyles.Add(ts1)
            End If
        End If
    End Sub

    'This function is to configure the controls for Potrait Devices
    Sub Potrait()

        ' Initial portrait layout. It positions all controls, then loads the list for selection 3
        ' or 4 or shows the pickers for selection 2. A load error is shown to the user in a
        ' message box.
        lblchem.Location = New Point(0, 32)
        lblchem.Size = New Size(116, 20)

        cbochem.Location = New Point(120, 30)
        cbochem.Size = New Size(120, 22)

        lbltype.Location = New Point(0, 54)
        lbltype.Size = New Size(116, 20)

        cbotype.Location = New Point(120, 54)
        cbotype.Size = New Size(120, 22)

        Label1.BackColor = Color.Gainsboro
        Label1.Multiline = True
        Label1.ScrollBars = ScrollBars.Vertical
        Label1.Size = New Size(240, 28)
        Label1.Text = ""

        DataGrid1.BackColor = Color.White
        DataGrid1.ForeColor = Color.Black
        DataGrid1.Location = New Point(-22, 0)
        DataGrid1.Size = New Size(262, 292)
        DataGrid1.Text = "DataGrid1"
        DataGrid1.Visible = False

        Me.ClientSize = New Size(240, 293)

        'Adding the respective control to the form
        Me.Controls.Add(Label1)
        Me.Controls.Add(cbotype)
        Me.Controls.Add(lbltype)
        Me.Controls.Add(cbochem)
        Me.Controls.Add(lblchem)
        Me.Controls.Add(DataGrid1)

        Me.MinimizeBox = False

        Try
            ' Selection 3 reads only the first column of every row.
            If registry.selection = 3 Then
                ' Make the datagrid visible
                DataGrid1.Visible = True
                'Open recordset for the Auto Flow table
                rec1 = New adoce.Recordset
                rec1.Open("select  * from " & registry.tablename, con)

                'Create an array list
                Dim materials As New ArrayList

                'Move to the other items in the table
                While rec1.EOF = False

                    'Add the information in the rows to the array list.
                    materials.Add(New classMaterial1(rec1.Fields(0).Value))

                    rec1.MoveNext()
                End While
                ' The rows were read in recordset order. Reversing puts the last row read at the
                ' top of the grid.
                materials.Reverse()
                'Bind the ArrayList As The Data Source of the DataGrid.
                DataGrid1.DataSource = materials
                ' For an ArrayList data source, the grid matches a table style by the name
                ' "ArrayList". Each column MappingName must be a public property name on the list
                ' items.
                ts1.MappingName = "ArrayList"

                TextCol.MappingName = "Metals"

                TextCol.HeaderText = "Metals"


                'Set the width accordingly
                TextCol.Width = 225

                ts1.GridColumnStyles.Add(TextCol)

                '  Add the DataGridTableStyle instances to 
                '  the GridTableStylesCollection of the DataGrid.
                DataGrid1.TableStyles.Add(ts1)

                DataGrid1.BackColor = Color.Azure
                DataGrid1.ForeColor = Color.Blue

                'Close the recordset
                rec1.Close()

            ElseIf registry.selection = 4 Then
                'Make the datagrid visible
                DataGrid1.Visible = True

                rec2 = New ADOCE.Recordset
                rec2.Open("select  * from " & registry.tablename, con)
                'Create an array list
                Dim materials As New ArrayList
                Dim i As Integer = 0
                'Move to the other items in the table
                While rec2.EOF = False

                    ' A null first field becomes a single space, so the row still appears with its
                    ' value and a blank name.
                    If IsDBNull(rec2.Fields(0).Value) Then
                        materials.Add(New classMaterial2(" ", rec2.Fields(1).Value))
                    Else

                        'Add the information in the rows to the arraylist
                        materials.Add(New classMaterial2(rec2.Fields(0).Value, rec2.Fields(1).Value))


                    End If
                    rec2.MoveNext()
                End While

                materials.Reverse()
                'Bind the ArrayList As The Data Source of the DataGrid
                DataGrid1.DataSource = materials
                ' Same rule as the metals list: "ArrayList" selects this style, and Field1 and
                ' Field2 must be property names on the items.
                ts1.MappingName = "ArrayList"


                TextCol1.MappingName = "Field1"
                TextCol2.MappingName = "Field2"


                TextCol1.HeaderText = "Field1"
                TextCol2.HeaderText = "Field2"

                'Set the width accordingly
                TextCol1.Width = 112
                TextCol2.Width = 112

                ts1.GridColumnStyles.Add(TextCol1)
                ts1.GridColumnStyles.Add(TextCol2)

                '  Add the DataGridTableStyle instances to 
                '  the GridTableStylesCollection of the DataGrid.
                DataGrid1.TableStyles.Add(ts1)

                DataGrid1.BackColor = Color.Azure
                DataGrid1.ForeColor = Color.Blue

                'Close the recordset
                rec2.Close()

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        'if the page is autoflow then make them visible
        If registry.selection = 2 Then
            cbochem.Visible = True
            lblchem.Visible = True
            cbotype.Visible = True
            lbltype.Visible = True
            Label1.Visible = True
            DataGrid1.Visible = True

            DataGrid1.Location = New Point(-22, 76)
            DataGrid1.Size = New Size(262, 216)
        End If


    End Sub

    'This function is used to configure the controls for LandScape mode
    Sub LandScape()

        ' Initial landscape layout. It does the same steps as Potrait with the 320-wide sizes.
        lblchem.Location = New Point(0, 32)
        lblchem.Size = New Size(170, 20)
        lblchem.TextAlign = ContentAlignment.TopRight


        cbochem.Location = New Point(172, 30)
        cbochem.Size = New Size(148, 22)

        lbltype.Location = New Point(0, 54)
        lbltype.Size = New Size(170, 20)
        lbltype.TextAlign = ContentAlignment.TopRight


        cbotype.Location = New Point(172, 54)
        cbotype.Size = New Size(148, 22)

        Label1.BackColor = Color.Gainsboro
        Label1.Multiline = True
        Label1.ScrollBars = ScrollBars.Vertical
        Label1.Size = New Size(320, 28)
        Label1.Text = ""

        DataGrid1.BackColor = Color.White
        DataGrid1.ForeColor = Color.Black
        DataGrid1.Location = New Point(-22, 0)
        DataGrid1.Size = New Size(342, 212)
        DataGrid1.Text = "DataGrid1"
        DataGrid1.Visible = False

        Me.ClientSize = New Size(314, 215)

        'Adding the respective control to the form
        Me.Controls.Add(Label1)
        Me.Controls.Add(cbotype)
        Me.Controls.Add(lbltype)
        Me.Controls.Add(cbochem)
        Me.Controls.Add(lblchem)
        Me.Controls.Add(DataGrid1)

        Me.MinimizeBox = False

        Try
            'If the selection is AutoFlow then.
            If registry.selection = 3 Then
                'Make the datagrid visible
                DataGrid1.Visible = True

                'Open recordset for the Auto Flow table

                rec1 = New adoce.Recordset
                rec1.Open("select  * from " & registry.tablename, con)
                'Create an array list

                Dim materials As New ArrayList
                'Move to the other items in the table
                While rec1.EOF = False

                    'Add the information in the rows to the array list.
                    materials.Add(New classMaterial1(rec1.Fields(0).Value))

                    rec1.MoveNext()
                End While
                materials.Reverse()
                'Bind the ArrayList As The Data Source of the DataGrid.
                DataGrid1.DataSource = materials
                ts1.MappingName = "ArrayList"


                TextCol.MappingName = "Metals"

                TextCol.HeaderText = "Metals"


                'Set the width accordingly
                TextCol.Width = 304

                ts1.GridColumnStyles.Add(TextCol)

                '  Add the DataGridTableStyle instances to 
                '  the GridTableStylesCollection of the DataGrid.
                DataGrid1.TableStyles.Add(ts1)

                DataGrid1.BackColor = Color.Azure
                DataGrid1.ForeColor = Color.Blue

                'Close the recordset
                rec1.Close()
                'If the selection is constant period then.
            ElseIf registry.selection = 4 Then
                'Make the datagrid visible
                DataGrid1.Visible = True

                'open recordset for the Constant table
                rec2 = New adoce.Recordset
                rec2.Open("select  * from " & registry.tablename, con)

                'Create an array list
                Dim materials As New ArrayList
                'Move to the other items in the table
                Dim i As Integer = 0
                While rec2.EOF = False


                    If IsDBNull(rec2.Fields(0).Value) Then
                        materials.Add(New classMaterial2(" ", rec2.Fields(1).Value))
                    Else
                        'Add the information in the rows to the arraylist
                        materials.Add(New classMaterial2(rec2.Fields(0).Value, rec2.Fields(1).Value))

                    End If
                    rec2.MoveNext()
                End While

                materials.Reverse()
                'Bind the ArrayList As The Data Source of the DataGrid
                DataGrid1.DataSource = materials
                ts1.MappingName = "ArrayList"


                TextCol1.MappingName = "Field1"
                TextCol2.MappingName = "Field2"


                TextCol1.HeaderText = "Field1"
                TextCol2.HeaderText = "Field2"


                'Set the width accordingly
                TextCol1.Width = 152
                TextCol2.Width = 152

                ts1.GridColumnStyles.Add(TextCol1)
                ts1.GridColumnStyles.Add(TextCol2)

                '  Add the DataGridTableStyle instances to 
                '  the GridTableStylesCollection of the DataGrid.
                DataGrid1.TableStyles.Add(ts1)

                DataGrid1.BackColor = Color.Azure
                DataGrid1.ForeColor = Color.Blue

                'Close the recordset
                rec2.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        'if the page is autoflow then make them visible
        If registry.selection = 2 Then
            cbochem.Visible = True
            lblchem.Visible = True
            cbotype.Visible = True
            lbltype.Visible = True
            Label1.Visible = True
            DataGrid1.Visible = True

            DataGrid1.Location = New Point(-22, 76)
            DataGrid1.Size = New Size(342, 136)
        End If

    End Sub

    'The function is to configure the controls for Square shaped devices 
    Sub Loadcontrols_Square()

        ' Layout for the 240x214 screen. It loads data like Potrait, but a load error here is
        ' swallowed without a message.
        lblchem.Location = New Point(0, 32)
        lblchem.Size = New Size(112, 20)

        cbochem.Location = New Point(114, 30)
        cbochem.Size = New Size(126, 22)

        lbltype.Location = New Point(0, 54)
        lbltype.Size = New Size(112, 20)

        cbotype.Location = New Point(114, 54)
        cbotype.Size = New Size(126, 22)

        Label1.BackColor = Color.Gainsboro
        Label1.Multiline = True
        Label1.ScrollBars = ScrollBars.Vertical
        Label1.Size = New Size(240, 28)
        Label1.Text = ""

        DataGrid1.BackColor = Color.White
        DataGrid1.ForeColor = Color.Black
        DataGrid1.Location = New Point(-22, 0)
        DataGrid1.Size = New Size(262, 212)
        DataGrid1.Text = "DataGrid1"
        DataGrid1.Visible = False

        Me.ClientSize = New Size(234, 215)

        'Adding the respective control to the form
        Me.Controls.Add(Label1)
        Me.Controls.Add(cbotype)
        Me.Controls.Add(lbltype)
        Me.Controls.Add(cbochem)
        Me.Controls.Add(lblchem)
        Me.Controls.Add(DataGrid1)

        Me.MinimizeBox = False

        Try

            'If the selection is auto flow then.
            If registry.selection = 3 Then
                'Make the datagrid visible
                DataGrid1.Visible = True

                'Open recordset for the Auto Flow table

                rec1 = New adoce.Recordset
                rec1.Open("select  * from " & registry.tablename, con)
                'Create an array list

                Dim materials As New ArrayList
                'Move to the other items in the table
                While rec1.EOF = False

                    'Add the information in the rows to the array list.
                    materials.Add(New classMaterial1(rec1.Fields(0).Value))

                    rec1.MoveNext()
                End While
                materials.Reverse()
                'Bind the ArrayList As The Data Source of the DataGrid.
                'The following two lines of code are used to refresh the DataGrid
                DataGrid1.DataSource = Nothing
                DataGrid1.DataSource = materials
                ts1.MappingName = "ArrayList"

                TextCol.MappingName = "Metals"

                TextCol.HeaderText = "Metals"


                'Set the width accordingly
                TextCol.Width = 224

                ts1.GridColumnStyles.Add(TextCol)

                '  Add the DataGridTableStyle instances to 
                '  the GridTableStylesCollection of the DataGrid.
                DataGrid1.TableStyles.Add(ts1)

                DataGrid1.BackColor = Color.Azure
                DataGrid1.ForeColor = Color.Blue

                'Close the recordset
                rec1.Close()
                'If the selection is constant period then.
            ElseIf registry.selection = 4 Then
                'Make the datagrid visible
                DataGrid1.Visible = True
                'open recordset for the Constant table

                rec2 = New adoce.Recordset
                rec2.Open("select  * from " & registry.tablename, con)

                'Create an array list
                Dim materials As New ArrayList

                'Move to the other items in the table
                Dim i As Integer = 0
                While rec2.EOF = False


                    If IsDBNull(rec2.Fields(0).Value) Then
                        materials.Add(New classMaterial2(" ", rec2.Fields(1).Value))

                    Else
                        'Add the information in the rows to the arraylist
                        materials.Add(New classMaterial2(rec2.Fields(0).Value, rec2.Fields(1).Value))

                    End If
                    rec2.MoveNext()
                End While

                materials.Reverse()
                'Bind the ArrayList As The Data Source of the DataGrid

                'The following two lines of code are used to refresh the DataGrid

                DataGrid1.DataSource = Nothing
                DataGrid1.DataSource = materials
                ts1.MappingName = "ArrayList"


                TextCol1.MappingName = "Field1"
                TextCol2.MappingName = "Field2"


                TextCol1.HeaderText = "Field1"
                TextCol2.HeaderText = "Field2"


                'Set the width accordingly
                TextCol1.Width = 112
                TextCol2.Width = 112

                ts1.GridColumnStyles.Add(TextCol1)
                ts1.GridColumnStyles.Add(TextCol2)

                '  Add the DataGridTableStyle instances to 
                '  the GridTableStylesCollection of the DataGrid.
                DataGrid1.TableStyles.Add(ts1)

                DataGrid1.BackColor = Color.Azure
                DataGrid1.ForeColor = Color.Blue

                'Close the recordset
                rec2.Close()
            End If
        Catch ex As Exception
        End Try

        'if the page is autoflow then make them visible
        If registry.selection = 2 Then
            cbochem.Visible = True
            lblchem.Visible = True
            cbotype.Visible = True
            lbltype.Visible = True
            Label1.Visible = True
            DataGrid1.Visible = True

            DataGrid1.Location = New Point(-22, 76)
            DataGrid1.Size = New Size(262, 136)
        End If
    End Sub


    Private Sub FrmConstperiodic_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Only exact outer sizes are recognised: 240x294 and 320x214 go through the
            ' orientation check, and 240x214 gets the square layout. Any other size gets no
            ' layout, and no controls are added to the form.
            If (Me.Height = 294 And Me.Width = 240) Or (Me.Height = 214 And Me.Width = 320) Then

                'Restoring the form
                Me.WindowState = FormWindowState.Normal

                ' checking for the type of device and setting the Device_Type accordingly(to reuse it in the resize later)

                Device_Type = 1

                Loadcontrols()

            ElseIf Me.Height = 214 And Me.Width = 240 Then

                'Restoring the form
                Me.WindowState = FormWindowState.Normal

                Device_Type = 2

                Loadcontrols_Square()

            End If
        Catch
        End Try
        ' This is set after the Try, so Resize handling is switched on even if the load layout
        ' threw part way.
        bool_Intialize = True
    End Sub

    Private Sub FrmConstperiodic_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Try
            ' Resize events fire while the form is being built and loaded. Until Load has set
            ' bool_Intialize, they must not run a layout, or it would run before Loadcontrols has
            ' chosen one.
            If Not bool_Intialize Then
                Exit Sub
            End If

            ' For the two recognised sizes, a change in screen orientation triggers the matching
            ' relayout. The opposite orientation flag is cleared each time.
            If (Me.Height = 294 And Me.Width = 240) Or (Me.Height = 214 And Me.Width = 320) Then

                ' if the screen width is higher than screen height then the screen is in 
                ' LandScape mode (like in desktop and other touchscreens) in this case set
                ' the LandScape variable to true and Potrait to False second If block does
                ' the exact opposite the third if block is to work with devices having same 
                ' class name

                If Screen.PrimaryScreen.Bounds.Width > Screen.PrimaryScreen.Bounds.Height Then
                    If bool_LandScape = False Then
                        ' call landscape screen resize sub
                        LandScaperesize()
                    End If
                    bool_Potrait = False
                Else
                    ' An exactly square screen matches neither orientation and leaves the layout
                    ' unchanged.
                    If Screen.PrimaryScreen.Bounds.Width < Screen.PrimaryScreen.Bounds.Height Then
                        If bool_Potrait = False Then
                            'call potrait screen resize sub
                            Potraitresize()
                        End If
                        bool_LandScape = False
                    End If
                End If
            Else
                If Device_Type = 3 Then

                    ' if the screen width is higher than screen height then the screen is in 
                    ' LandScape mode (like in desktop and other touchscreens)

                    If Screen.PrimaryScreen.Bounds.Width > Screen.PrimaryScreen.Bounds.Height Then


                        If bool_LandScape = False Then


                        End If
                        bool_Potrait = False

                    Else
                        If Screen.PrimaryScreen.Bounds.Width < Screen.PrimaryScreen.Bounds.Height Then

                            If bool_Potrait = False Then


                            End If
                            bool_LandScape = False

                        End If
                    End If
                End If

            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows the clicked row in a message box. For selection 3 that is one column; for 2 and 4 it
    ''' is "name = value". Any error, such as a click with no rows, is swallowed.
    ''' </summary>
    Private Sub DataGrid1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.Click
        Try
            If registry.selection = 3 Then
                MsgBox(DataGrid1.Item(DataGrid1.CurrentRowIndex, 0))

            ElseIf registry.selection = 2 Or registry.selection = 4 Then
                MsgBox(DataGrid1.Item(DataGrid1.CurrentRowIndex, 0) & " = " & DataGrid1.Item(DataGrid1.CurrentRowIndex, 1))

            End If

        Catch
        End Try
    End Sub

    Private Sub FrmConstperiodic_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    End Sub
End Class

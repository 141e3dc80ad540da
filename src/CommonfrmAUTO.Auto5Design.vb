' Builds the screen of a two-tab form for sizing fuel injectors. The Input tab holds labelled
' entry rows for brake specific fuel consumption, number of injectors, horsepower, injector flow
' rate, and old and new fuel pressure. The Output tab shows the injector size in lbs/hour and
' holds a hidden file-name panel with Save and Cancel buttons. Auto5_design works on control
' fields shared across the partial class: it parents each control, sets its place, size and
' caption, calls Add_menu_items, puts the tab control on the form, sets the menu and title, and
' calls auto5_fill last.
Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form

#Region " Initialization "

#End Region

    ''' <summary>
    ''' Every control named here must already be created before this runs, since it only sets
    ''' properties and parents controls; running it twice would add the tab control to the form
    ''' again.
    ''' </summary>
    Public Sub Auto5_design()

        ' Design Function  ***************************************************

        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
        ' Index 0 is TabPage1 because it was added first, so the form opens on the Input tab.
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New Size(240, 268)

        ' TabPage1
        TabPage1.Controls.Add(VScrollBar1)
        TabPage1.Controls.Add(Paneliput)
        TabPage1.Controls.Add(Panelscroll1)
        TabPage1.Location = New System.Drawing.Point(4, 4)
        TabPage1.Size = New System.Drawing.Size(232, 242)
        TabPage1.Text = "Input"

        ' TabPage1
        ComboBox1.Location = New System.Drawing.Point(76, 210)
        ComboBox1.Size = New System.Drawing.Size(98, 22)
        ' ComboBox1 starts hidden at y=210, below the last visible row, but is still placed in the
        ' scrolling panel.
        ComboBox1.Visible = False
        txtValues3.Location = New System.Drawing.Point(126, 184)
        txtValues3.Size = New System.Drawing.Size(96, 22)
        txtValues3.Text = ""

        ' Rows sit at y=38, 72, 100, 128, 156 and 184, mostly 28 px apart; the first gap is 34
        ' because the first caption is two lines and 28 px tall.
        lblValues6.Location = New System.Drawing.Point(0, 184)
        lblValues6.Size = New System.Drawing.Size(126, 22)
        lblValues6.Text = "New Fuel Pressure"
        cboval1.Location = New System.Drawing.Point(126, 72)
        cboval1.Size = New System.Drawing.Size(96, 22)

        lblValues5.Location = New System.Drawing.Point(0, 156)
        lblValues5.Size = New System.Drawing.Size(126, 22)
        lblValues5.Text = "Old Fuel Pressure"
        txtValues2.Location = New System.Drawing.Point(126, 156)
        txtValues2.Size = New System.Drawing.Size(96, 22)
        txtValues2.Text = ""
        txtValues1.Location = New System.Drawing.Point(126, 128)
        txtValues1.Size = New System.Drawing.Size(96, 22)
        txtValues1.Text = ""
        txtValues0.Location = New System.Drawing.Point(126, 100)
        txtValues0.Size = New System.Drawing.Size(96, 22)
        txtValues0.Text = ""

        Label1.BackColor = Color.Gainsboro
        Label1.Location = New System.Drawing.Point(0, 4)
        ' Label1 takes text-box properties here (MaxLength, Multiline, ScrollBars,
        ' HorizontalAlignment), so the input header is a one-line, 30 px tall text strip across
        ' the full 240 px width.
        Label1.MaxLength = 30
        Label1.Multiline = True
        Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Label1.Size = New System.Drawing.Size(240, 30)
        Label1.Text = ""
        Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        cboval0.Location = New System.Drawing.Point(126, 38)
        cboval0.Size = New System.Drawing.Size(96, 22)

        lblValues4.Location = New System.Drawing.Point(0, 128)
        lblValues4.Size = New System.Drawing.Size(126, 22)
        lblValues4.Text = "Injector Flow Rate"
        lblValues3.Location = New System.Drawing.Point(0, 100)
        lblValues3.Size = New System.Drawing.Size(126, 22)
        lblValues3.Text = "Horsepower"
        lblValues2.Location = New System.Drawing.Point(0, 72)
        lblValues2.Size = New System.Drawing.Size(126, 22)
        lblValues2.Text = "Number of Injectors"

        lblValues1.Location = New System.Drawing.Point(0, 38)
        lblValues1.Size = New System.Drawing.Size(126, 28)
        lblValues1.Text = "Brake Specific Fuel consumption"

        ' TabPage2
        TabPage2.Controls.Add(VScrollBar2)
        TabPage2.Controls.Add(Paneloput)
        TabPage2.Controls.Add(Panelscroll2)
        TabPage2.Location = New System.Drawing.Point(4, 4)
        TabPage2.Size = New System.Drawing.Size(232, 242)
        TabPage2.Text = "Output"

        lblTitle.BackColor = Color.Gainsboro
        lblTitle.Location = New System.Drawing.Point(0, 4)
        lblTitle.MaxLength = 30
        lblTitle.Multiline = True
        lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        lblTitle.Size = New System.Drawing.Size(240, 30)
        lblTitle.Text = ""
        lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        txtValOP0.Location = New System.Drawing.Point(128, 40)
        txtValOP0.Size = New System.Drawing.Size(96, 22)
        txtValOP0.Text = ""

        lblValO1.Location = New System.Drawing.Point(2, 40)
        lblValO1.Size = New System.Drawing.Size(126, 30)
        lblValO1.Text = "Injector Size US (lbs/hour) "

        ' PanelSave
        Panelsave.BackColor = Color.White
        Panelsave.Controls.Add(Panel6)
        Panelsave.Controls.Add(Panel18)
        Panelsave.Controls.Add(Label2)
        Panelsave.Controls.Add(TextBox3)
        Panelsave.Controls.Add(Buttonsave)
        Panelsave.Controls.Add(Buttoncancel)
        Panelsave.Location = New System.Drawing.Point(9, 80)
        Panelsave.Size = New System.Drawing.Size(216, 122)
        Panelsave.Visible = False

        Panel6.BackColor = Color.Black
        Panel6.Location = New System.Drawing.Point(258, 0)
        Panel6.Size = New System.Drawing.Size(2, 112)
        ' A 1 px black strip at the panel's left edge serves as a border line.
        Panel18.BackColor = Color.Black
        Panel18.Location = New System.Drawing.Point(0, 2)
        Panel18.Size = New System.Drawing.Size(1, 102)

        Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Label2.ForeColor = Color.Black
        Label2.Location = New System.Drawing.Point(8, 6)
        Label2.Size = New System.Drawing.Size(200, 22)
        Label2.Text = "File Name :"

        TextBox3.Location = New System.Drawing.Point(8, 36)
        TextBox3.Size = New System.Drawing.Size(200, 22)
        TextBox3.Text = ""

        Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttonsave.Location = New System.Drawing.Point(32, 78)
        Buttonsave.Size = New System.Drawing.Size(70, 20)
        Buttonsave.Text = "Save"

        Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttoncancel.Location = New System.Drawing.Point(112, 78)
        Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Buttoncancel.Text = "Cancel"

        ' Add_menu_items runs after the save panel is built and before MainMenu1 is assigned to
        ' the form.
        Add_menu_items()

        ' Add items to the Panelscrolls
        Panelscroll1.Controls.Add(cboval0)
        Panelscroll1.Controls.Add(cboval1)
        Panelscroll1.Controls.Add(lblValues6)
        Panelscroll1.Controls.Add(lblValues1)
        Panelscroll1.Controls.Add(lblValues4)
        Panelscroll1.Controls.Add(lblValues3)
        Panelscroll1.Controls.Add(lblValues2)
        Panelscroll1.Controls.Add(txtValues3)
        Panelscroll1.Controls.Add(ComboBox1)
        Panelscroll1.Controls.Add(txtValues2)
        Panelscroll1.Controls.Add(lblValues5)
        Panelscroll1.Controls.Add(txtValues1)
        Panelscroll1.Controls.Add(txtValues0)
        Panelscroll1.Size = New System.Drawing.Size(226, 238)

        ' Add items to the Panels
        Paneliput.Controls.Add(Label1)

        ' Shifting the header panel up 4 px cancels Label1's 4 px offset: 4 + (-4) = 0, so the
        ' header lands at the page top and ends at y=30, near the scroll bar's top at y=29.
        Paneliput.Location = New System.Drawing.Point(0, -4)
        Paneliput.Size = New System.Drawing.Size(240, 34)

        VScrollBar1.Location = New System.Drawing.Point(227, 29)
        VScrollBar1.Maximum = 91
        VScrollBar1.Size = New System.Drawing.Size(13, 217)

        ' Add items to the Panelscrolls
        Panelscroll2.Controls.Add(txtValOP0)
        Panelscroll2.Controls.Add(lblValO1)
        ' Parenting the save panel here makes it scroll with the output values.
        Panelscroll2.Controls.Add(Panelsave)
        Panelscroll2.Size = New System.Drawing.Size(228, 238)

        ' Add items to the Panels
        Paneloput.Controls.Add(lblTitle)

        Paneloput.Location = New System.Drawing.Point(0, -4)
        Paneloput.Size = New System.Drawing.Size(240, 34)


        VScrollBar2.Location = New System.Drawing.Point(227, 29)
        VScrollBar2.Maximum = 91
        VScrollBar2.Size = New System.Drawing.Size(13, 217)

        ' Add items to the form
        Me.Controls.Add(TabControl1)

        Menu = MainMenu1
        MinimizeBox = False

        Text = ("Fuel Injector Size  - EngCalc")

        ' auto5_fill is called only after every control is parented and placed and the menu and
        ' title are set.
        auto5_fill()

    End Sub

End Class

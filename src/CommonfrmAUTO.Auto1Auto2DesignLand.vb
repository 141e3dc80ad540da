' Builds one of two layouts on the same form: Auto1_designLAND sets up a highway crosswind
' calculator and Auto2_designLAND a model scale converter. Both place the shared fields in
' TabControl1, which gets an Input page (a header box, three labelled inputs and a scroll bar) and
' an Output page (a header box, result text boxes and a hidden file-name save panel). They reuse
' the same control fields and change only the captions, positions and how many inputs and outputs
' are added. Each sub parents every child into its panel first, then calls Add_menu_items, sizes
' the client area, adds TabControl1 to the form and attaches MainMenu1. Auto2_designLAND ends by
' calling auto2_fill once the whole layout is in place.
Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Crosswind layout with three text-box inputs (highway heading, wind-from direction, wind
    ''' speed). On the Output page it adds four result boxes but only two captions.
    ''' </summary>
    Sub Auto1_designLAND()
        '_Land form with Tabcontrol

        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        ' Index 0 is the Input page, since TabPage1 was added first; the pages must be added
        ' before this selection points at anything.
        Me.TabControl1.SelectedIndex = 0
        ' Width 314 matches the ClientSize set near the end, so the tab control fills the form
        ' horizontally.
        Me.TabControl1.Size = New System.Drawing.Size(314, 187)


        ' The Input page holds three parts: a scroll bar on the right, a 34-pixel header strip at
        ' the top and the taller panel with the input rows.
        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        Me.TabPage1.Controls.Add(Me.Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(306, 161)
        Me.TabPage1.Text = "Input"

        Me.VScrollBar1.Location = New System.Drawing.Point(307, 29)
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 136)

        Me.Paneliput.Controls.Add(Me.Label1)
        ' The strip starts 4 pixels above the page and Label1 sits 4 pixels down inside it, so the
        ' header box's top edge lands at page y = 0.
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(320, 34)

        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        ' Label1 is given text-box properties here: at most 30 typed characters, multiline with a
        ' vertical scroll bar, and text centred.
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(320, 30)
        Me.Label1.Text = ""
        Me.Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        ' Rows are 36 pixels apart (caption tops at 36, 72 and 108). Each text box sits 2 pixels
        ' lower than its 30-pixel caption so the two line up, with captions at x = 2 and boxes at
        ' x = 182.
        Me.Panelscroll1.Controls.Add(Me.txtValues2)
        Me.Panelscroll1.Controls.Add(Me.lblValues3)
        Me.Panelscroll1.Controls.Add(Me.lblValues2)
        Me.Panelscroll1.Controls.Add(Me.lblValues1)
        Me.Panelscroll1.Controls.Add(Me.txtValues1)
        Me.Panelscroll1.Controls.Add(Me.txtValues0)
        ' The panel is 204 pixels tall while the page is 161, so anything below page y = 161 is
        ' clipped unless the panel is moved.
        Me.Panelscroll1.Size = New System.Drawing.Size(308, 204)

        ' txtValues2 is on the wind-speed row (y 110 against the caption at 108), txtValues1 is on
        ' the wind-direction row and txtValues0 is on the highway-heading row.
        Me.txtValues2.Location = New System.Drawing.Point(182, 110)
        Me.txtValues2.Size = New System.Drawing.Size(122, 22)
        Me.txtValues2.Text = ""

        Me.lblValues3.Location = New System.Drawing.Point(2, 108)
        Me.lblValues3.Size = New System.Drawing.Size(172, 30)
        Me.lblValues3.Text = "Wind Speed ( MPH )"

        Me.lblValues2.Location = New System.Drawing.Point(2, 72)
        Me.lblValues2.Size = New System.Drawing.Size(172, 30)
        Me.lblValues2.Text = "Wind (From) Compass Direction "

        Me.lblValues1.Location = New System.Drawing.Point(2, 36)
        Me.lblValues1.Size = New System.Drawing.Size(172, 30)
        Me.lblValues1.Text = "Highway Direction Compass Heading"

        Me.txtValues1.Location = New System.Drawing.Point(182, 74)
        Me.txtValues1.Size = New System.Drawing.Size(122, 22)
        Me.txtValues1.Text = ""

        Me.txtValues0.Location = New System.Drawing.Point(182, 38)
        Me.txtValues0.Size = New System.Drawing.Size(122, 22)
        Me.txtValues0.Text = ""

        '------------OUTPUT=Values2-------

        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(306, 161)
        Me.TabPage2.Text = "Output"

        Me.VScrollBar2.Location = New System.Drawing.Point(307, 29)
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 136)

        Me.Paneloput.Controls.Add(Me.lblTitle)
        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New System.Drawing.Size(320, 34)

        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(320, 30)
        Me.lblTitle.Text = ""
        Me.lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        ' The output rows here are not one-to-one with captions. lblValO1 shares y = 40 with
        ' txtValOP0 and lblValO2 shares y = 102 with txtValOP2, while txtValOP1 (y 66) and
        ' txtValOP3 (y 128) have no caption beside them.
        Me.Panelscroll2.Controls.Add(Me.txtValOP2)
        Me.Panelscroll2.Controls.Add(Me.txtValOP1)
        Me.Panelscroll2.Controls.Add(Me.lblValO2)
        Me.Panelscroll2.Controls.Add(Me.txtValOP3)
        Me.Panelscroll2.Controls.Add(Me.txtValOP0)
        Me.Panelscroll2.Controls.Add(Me.lblValO1)
        Me.Panelscroll2.Controls.Add(Me.Panelsave)
        Me.Panelscroll2.Size = New System.Drawing.Size(308, 204)

        Me.txtValOP2.Location = New System.Drawing.Point(182, 102)
        Me.txtValOP2.Size = New System.Drawing.Size(122, 22)
        Me.txtValOP2.Text = ""

        Me.txtValOP1.Location = New System.Drawing.Point(182, 66)
        Me.txtValOP1.Size = New System.Drawing.Size(122, 22)
        Me.txtValOP1.Text = ""

        Me.lblValO2.Location = New System.Drawing.Point(2, 102)
        Me.lblValO2.Size = New System.Drawing.Size(172, 30)
        Me.lblValO2.Text = "Highway Forward Speed ( MPH )"

        Me.txtValOP3.Location = New System.Drawing.Point(182, 128)
        Me.txtValOP3.Size = New System.Drawing.Size(122, 22)
        Me.txtValOP3.Text = ""

        Me.txtValOP0.Location = New System.Drawing.Point(182, 40)
        Me.txtValOP0.Size = New System.Drawing.Size(122, 22)
        Me.txtValOP0.Text = ""

        Me.lblValO1.Location = New System.Drawing.Point(2, 40)
        Me.lblValO1.Size = New System.Drawing.Size(172, 30)
        Me.lblValO1.Text = "Crosswind Factor ( MPH )"

        ' The save panel is the same in both layouts: a white box 260 by 110 at (24, 36), so it
        ' spans x 24 to 284 inside the 308-wide output panel, over the result rows.
        Me.Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        Me.Panelsave.Location = New System.Drawing.Point(24, 36)
        Me.Panelsave.Size = New System.Drawing.Size(260, 110)
        ' It starts hidden; none of the code here shows it, so the file-name box and the Save and
        ' Cancel buttons stay invisible after layout.
        Me.Panelsave.Visible = False

        ' A 1-pixel-wide black panel, 102 tall, on the left edge of the save box, which draws a
        ' vertical border line.
        Me.Panel18.BackColor = System.Drawing.Color.Black
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        Me.Panel18.Size = New System.Drawing.Size(1, 102)
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(6, 6)
        Me.Label2.Size = New System.Drawing.Size(250, 22)
        Me.Label2.Text = "File Name :"

        Me.TextBox3.Location = New System.Drawing.Point(4, 36)
        Me.TextBox3.Size = New System.Drawing.Size(252, 22)
        Me.TextBox3.Text = ""
        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttonsave.Location = New System.Drawing.Point(22, 78)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"

        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(154, 78)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"

        ' Add_menu_items runs before Me.Menu is set to MainMenu1 below. ClientSize and the
        ' TabControl1 add come after every child is already parented.
        Add_menu_items()
        Me.ClientSize = New System.Drawing.Size(314, 166)
        ' TabControl1 joins the form only after all its pages and their panels are filled, so the
        ' form receives the finished control tree.
        Me.Controls.Add(Me.TabControl1)


        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Text = "Highway Crosswind - EngCalc"


    End Sub
    ''' <summary>
    ''' Model-scale layout. The first input is the combo box cboval0 for the current scale, and
    ''' txtValues0 and txtValues1 hold the scale fraction and the life-size feet. The Output page
    ''' has two result rows, and auto2_fill runs after layout.
    ''' </summary>
    Sub Auto2_designLAND() '_Land2 form with Tabcontrol
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(314, 187)


        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        Me.TabPage1.Controls.Add(Me.Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(384, 161)
        Me.TabPage1.Text = "Input"

        Me.VScrollBar1.Location = New System.Drawing.Point(307, 29)
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 136)

        Me.Paneliput.Controls.Add(Me.Label1)
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(320, 34)

        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(320, 30)
        Me.Label1.Text = ""
        Me.Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        ' Captions sit at x = 4 and inputs at x = 182, 36 pixels apart with tops at 40, 76 and
        ' 112. Caption and input share the same y on each row, unlike the crosswind layout's
        ' 2-pixel offset.
        Me.Panelscroll1.Controls.Add(Me.txtValues1)
        Me.Panelscroll1.Controls.Add(Me.txtValues0)
        Me.Panelscroll1.Controls.Add(Me.cboval0)
        Me.Panelscroll1.Controls.Add(Me.lblValues3)
        Me.Panelscroll1.Controls.Add(Me.lblValues2)
        Me.Panelscroll1.Controls.Add(Me.lblValues1)
        Me.Panelscroll1.Size = New System.Drawing.Size(308, 204)

        Me.txtValues1.Location = New System.Drawing.Point(182, 112)
        Me.txtValues1.Size = New System.Drawing.Size(122, 22)
        Me.txtValues1.Text = ""

        Me.txtValues0.Location = New System.Drawing.Point(182, 76)
        Me.txtValues0.Size = New System.Drawing.Size(122, 22)
        Me.txtValues0.Text = ""

        ' cboval0 takes the top row, so txtValues0 and txtValues1 shift down one row compared with
        ' Auto1_designLAND. No items or text are set for the combo box here.
        Me.cboval0.Location = New System.Drawing.Point(182, 40)
        Me.cboval0.Size = New System.Drawing.Size(122, 22)


        ' lblValues3 is 32 pixels tall here, against 22 for the other two captions, which leaves
        ' room for its longer caption to wrap.
        Me.lblValues3.Location = New System.Drawing.Point(4, 112)
        Me.lblValues3.Size = New System.Drawing.Size(164, 32)
        Me.lblValues3.Text = "Life Size Feet (to be scaled) "

        Me.lblValues2.Location = New System.Drawing.Point(4, 76)
        Me.lblValues2.Size = New System.Drawing.Size(164, 22)
        Me.lblValues2.Text = "Model Scale Fraction "

        Me.lblValues1.Location = New System.Drawing.Point(4, 40)
        Me.lblValues1.Size = New System.Drawing.Size(164, 22)
        Me.lblValues1.Text = "Current Model Scale "

        '------------OUTPUT=Values2-------

        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(306, 161)
        Me.TabPage2.Text = "Output"

        Me.VScrollBar2.Location = New System.Drawing.Point(307, 29)
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 136)

        Me.Paneloput.Controls.Add(Me.lblTitle)
        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New System.Drawing.Size(320, 34)

        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(320, 30)
        Me.lblTitle.Text = ""
        Me.lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        ' Only two result boxes are parented in this layout, so txtValOP2 and txtValOP3 are not
        ' added to Panelscroll2 by this sub.
        Me.Panelscroll2.Controls.Add(Me.txtValOP1)
        Me.Panelscroll2.Controls.Add(Me.txtValOP0)
        Me.Panelscroll2.Controls.Add(Me.lblValO2)
        Me.Panelscroll2.Controls.Add(Me.lblValO1)
        Me.Panelscroll2.Controls.Add(Me.Panelsave)
        Me.Panelscroll2.Size = New System.Drawing.Size(308, 204)

        ' The result rows are 40 pixels apart (44 and 84). The first caption sits at 46, 2 pixels
        ' below its box, and the second shares y = 84 with its box.
        Me.txtValOP1.Location = New System.Drawing.Point(182, 84)
        Me.txtValOP1.Size = New System.Drawing.Size(122, 22)
        Me.txtValOP1.Text = ""

        Me.txtValOP0.Location = New System.Drawing.Point(182, 44)
        Me.txtValOP0.Size = New System.Drawing.Size(122, 22)
        Me.txtValOP0.Text = ""

        Me.lblValO2.Location = New System.Drawing.Point(2, 84)
        Me.lblValO2.Size = New System.Drawing.Size(164, 22)
        Me.lblValO2.Text = "Inches (scale size) "


        Me.lblValO1.Location = New System.Drawing.Point(2, 46)
        Me.lblValO1.Size = New System.Drawing.Size(164, 22)
        Me.lblValO1.Text = "Inches = 1 foot "

        ' Same hidden save panel as the crosswind layout, with the same position, size, border
        ' line, fonts and buttons.
        Me.Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        Me.Panelsave.Location = New System.Drawing.Point(24, 36)
        Me.Panelsave.Size = New System.Drawing.Size(260, 110)
        Me.Panelsave.Visible = False

        Me.Panel18.BackColor = System.Drawing.Color.Black
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        Me.Panel18.Size = New System.Drawing.Size(1, 102)
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(6, 6)
        Me.Label2.Size = New System.Drawing.Size(250, 22)
        Me.Label2.Text = "File Name :"

        Me.TextBox3.Location = New System.Drawing.Point(4, 36)
        Me.TextBox3.Size = New System.Drawing.Size(252, 22)
        Me.TextBox3.Text = ""
        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttonsave.Location = New System.Drawing.Point(22, 78)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"

        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(154, 78)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"


        ' Same closing order as Auto1_designLAND: menu items, client size, adding TabControl1,
        ' then the menu and the title.
        Add_menu_items()
        Me.ClientSize = New System.Drawing.Size(314, 166)
        Me.Controls.Add(Me.TabControl1)

        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Text = "Model Car Life Size Scale  - EngCalc"
        ' auto2_fill runs last, after every control is parented and the title is set, so it works
        ' on the finished model-scale layout.
        auto2_fill()
    End Sub

End Class

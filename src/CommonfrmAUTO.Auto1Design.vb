' Creates and lays out the controls of a two-tab form: an Input tab with fields labelled highway
' heading, wind compass direction and wind speed, and an Output tab with result boxes, a crosswind
' factor row and a hidden file-name save panel. The *_initialization subs only construct control
' objects into the class's shared fields, each sub covering a different set of controls.
' Auto1_design then sets their size, position and text, nests them into panels and tab pages,
' calls Add_menu_items, and attaches the tab control and menu to the form last. Every field that
' Auto1_design touches must already hold an instance before it runs, or the first access to an
' unset field throws a NullReferenceException.
Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates new instances for the shared control fields, including two output text boxes and two
    ''' output labels. Calling this or any other initialization sub again replaces the instances
    ''' already held, so controls added to the form earlier are no longer referenced by these
    ''' fields.
    ''' </summary>
    Sub Auto2_initialization()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.Paneliput = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.TextBox
        Me.Panelscroll1 = New System.Windows.Forms.Panel
        Me.txtValues1 = New System.Windows.Forms.TextBox
        Me.txtValues0 = New System.Windows.Forms.TextBox
        Me.cboval0 = New System.Windows.Forms.ComboBox
        Me.lblValues3 = New System.Windows.Forms.Label
        Me.lblValues2 = New System.Windows.Forms.Label
        Me.lblValues1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.VScrollBar2 = New System.Windows.Forms.VScrollBar
        Me.Paneloput = New System.Windows.Forms.Panel
        Me.lblTitle = New System.Windows.Forms.TextBox
        Me.Panelscroll2 = New System.Windows.Forms.Panel
        Me.txtValOP1 = New System.Windows.Forms.TextBox
        Me.txtValOP0 = New System.Windows.Forms.TextBox
        Me.lblValO2 = New System.Windows.Forms.Label
        Me.lblValO1 = New System.Windows.Forms.Label
    End Sub

    ''' <summary>
    ''' Builds a set with combo boxes (ComboBox1, ComboBox2, cboval1) and five input labels, but
    ''' only one output box and one output label.
    ''' </summary>
    Sub Auto3_initialization()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.Paneliput = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.TextBox
        Me.Panelscroll1 = New System.Windows.Forms.Panel
        Me.lblValues4 = New System.Windows.Forms.Label
        Me.lblValues3 = New System.Windows.Forms.Label
        Me.lblValues2 = New System.Windows.Forms.Label
        Me.lblValues1 = New System.Windows.Forms.Label
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.cboval1 = New System.Windows.Forms.ComboBox
        Me.lblValues5 = New System.Windows.Forms.Label
        Me.txtValues2 = New System.Windows.Forms.TextBox
        Me.txtValues1 = New System.Windows.Forms.TextBox
        Me.txtValues0 = New System.Windows.Forms.TextBox
        Me.cboval0 = New System.Windows.Forms.ComboBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.VScrollBar2 = New System.Windows.Forms.VScrollBar
        Me.Paneloput = New System.Windows.Forms.Panel
        Me.lblTitle = New System.Windows.Forms.TextBox
        Me.Panelscroll2 = New System.Windows.Forms.Panel
        Me.txtValOP0 = New System.Windows.Forms.TextBox
        Me.lblValO1 = New System.Windows.Forms.Label
    End Sub
    ''' <summary>
    ''' Adds txtValues3 to the input set, and creates the panels and scroll bars after the tab
    ''' content instead of before it. Creation order has no effect on layout, because positions and
    ''' parent containers are assigned later.
    ''' </summary>
    Sub Auto4_initialization()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.txtValues3 = New System.Windows.Forms.TextBox
        Me.lblValues5 = New System.Windows.Forms.Label
        Me.txtValues2 = New System.Windows.Forms.TextBox
        Me.txtValues1 = New System.Windows.Forms.TextBox
        Me.txtValues0 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.TextBox
        Me.cboval0 = New System.Windows.Forms.ComboBox
        Me.lblValues4 = New System.Windows.Forms.Label
        Me.lblValues3 = New System.Windows.Forms.Label
        Me.lblValues2 = New System.Windows.Forms.Label
        Me.lblValues1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.lblTitle = New System.Windows.Forms.TextBox
        Me.txtValOP0 = New System.Windows.Forms.TextBox
        Me.lblValO1 = New System.Windows.Forms.Label
        Me.Panelscroll1 = New System.Windows.Forms.Panel
        Me.Paneliput = New System.Windows.Forms.Panel
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.Panelscroll2 = New System.Windows.Forms.Panel
        Me.Paneloput = New System.Windows.Forms.Panel
        Me.VScrollBar2 = New System.Windows.Forms.VScrollBar

    End Sub
    ''' <summary>
    ''' Matches Auto4_initialization, plus lblValues6 and cboval1.
    ''' </summary>
    Sub Auto5_initialization()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.txtValues3 = New System.Windows.Forms.TextBox
        Me.lblValues6 = New System.Windows.Forms.Label
        Me.cboval1 = New System.Windows.Forms.ComboBox
        Me.lblValues5 = New System.Windows.Forms.Label
        Me.txtValues2 = New System.Windows.Forms.TextBox
        Me.txtValues1 = New System.Windows.Forms.TextBox
        Me.txtValues0 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.TextBox
        Me.cboval0 = New System.Windows.Forms.ComboBox
        Me.lblValues4 = New System.Windows.Forms.Label
        Me.lblValues3 = New System.Windows.Forms.Label
        Me.lblValues2 = New System.Windows.Forms.Label
        Me.lblValues1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.lblTitle = New System.Windows.Forms.TextBox
        Me.txtValOP0 = New System.Windows.Forms.TextBox
        Me.lblValO1 = New System.Windows.Forms.Label
        Me.Panelscroll1 = New System.Windows.Forms.Panel
        Me.Paneliput = New System.Windows.Forms.Panel
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.Panelscroll2 = New System.Windows.Forms.Panel
        Me.Paneloput = New System.Windows.Forms.Panel
        Me.VScrollBar2 = New System.Windows.Forms.VScrollBar
    End Sub

    ''' <summary>
    ''' Also creates calculate, save and clear buttons in two groups, the N-suffixed input fields,
    ''' and the extra panels Panel1 and Panel3.
    ''' </summary>
    Sub frm4SPResistor_initialization()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.Paneliput = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.TextBox
        Me.Panelscroll1 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblValues1 = New System.Windows.Forms.Label
        Me.txtValues0 = New System.Windows.Forms.TextBox
        Me.lblValues2 = New System.Windows.Forms.Label
        Me.txtValues2 = New System.Windows.Forms.TextBox
        Me.lblValues3 = New System.Windows.Forms.Label
        Me.txtValues1 = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.VScrollBar2 = New System.Windows.Forms.VScrollBar
        Me.Paneloput = New System.Windows.Forms.Panel
        Me.lblTitle = New System.Windows.Forms.TextBox
        Me.Panelscroll2 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.but_calc = New System.Windows.Forms.Button
        Me.but_save = New System.Windows.Forms.Button
        Me.but_clear = New System.Windows.Forms.Button
        Me.but_calc1 = New System.Windows.Forms.Button
        Me.but_save1 = New System.Windows.Forms.Button
        Me.but_clear1 = New System.Windows.Forms.Button
        Me.txtValuesN2 = New System.Windows.Forms.TextBox
        Me.txtValuesN1 = New System.Windows.Forms.TextBox
        Me.txtValuesN0 = New System.Windows.Forms.TextBox
        Me.lblValuesN3 = New System.Windows.Forms.Label
        Me.lblValuesN2 = New System.Windows.Forms.Label
        Me.lblValuesN1 = New System.Windows.Forms.Label
    End Sub


    ''' <summary>
    ''' Sets the layout, text and nesting of the constructed controls. Children are added to their
    ''' containers first, and the whole tree is attached to the form only at the end.
    ''' </summary>
    Sub Auto1_design()

        Me.TabControl1.Controls.Add(TabPage1)
        Me.TabControl1.Controls.Add(TabPage2)
        ' Opens the form on the Input tab, which is index 0 because TabPage1 was added first.
        Me.TabControl1.SelectedIndex = 0
        ' At 240 wide, the tab control fills the form width that every inner panel and header box
        ' also uses.
        Me.TabControl1.Size = New System.Drawing.Size(240, 268)

        ' Controls added earlier sit in front in the z-order. Paneliput is added before
        ' Panelscroll1, so the header covers the top of the scroll panel.
        Me.TabPage1.Controls.Add(VScrollBar1)
        Me.TabPage1.Controls.Add(Paneliput)
        Me.TabPage1.Controls.Add(Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(232, 242)
        Me.TabPage1.Text = "Input"

        ' Starts at y=29 so the scroll bar sits just below the header. Its range runs from 0 to
        ' 91, and nothing in this sub handles its events.
        Me.VScrollBar1.Location = New System.Drawing.Point(227, 29)
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 217)

        Me.Paneliput.Controls.Add(Label1)
        ' The y=-4 offset, combined with the text box at y=4 inside the panel, puts the header
        ' text at y=0 of the tab page. The panel spans y=-4 to 30, so the first input row starts
        ' at y=36, just below it.
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(240, 34)

        ' Label1 is declared as a TextBox and styled as a grey centred header. MaxLength stops
        ' typing after 30 characters, and the 30-pixel height relies on its vertical scroll bar
        ' for longer wrapped text.
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(240, 30)
        Me.Label1.Text = ""
        Me.Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        ' Panelscroll1 has no Location set, so it sits at (0,0) of the tab page and holds every
        ' input row. Its height of 238 fits inside the 242-high tab page.
        Me.Panelscroll1.Controls.Add(txtValues2)
        Me.Panelscroll1.Controls.Add(lblValues3)
        Me.Panelscroll1.Controls.Add(lblValues2)
        Me.Panelscroll1.Controls.Add(lblValues1)
        Me.Panelscroll1.Controls.Add(txtValues1)
        Me.Panelscroll1.Controls.Add(txtValues0)
        Me.Panelscroll1.Size = New System.Drawing.Size(228, 238)

        ' Input rows are 36 pixels apart (y=38/36, 74, 110). Labels occupy x=2 to 128 and text
        ' boxes x=128 to 224, inside the 228-wide panel.
        Me.txtValues2.Location = New System.Drawing.Point(128, 110)
        Me.txtValues2.Size = New System.Drawing.Size(96, 22)
        Me.txtValues2.Text = ""

        ' Labels are 30 high so that two-line captions wrap, while the text boxes beside them are
        ' 22 high.
        Me.lblValues3.Location = New System.Drawing.Point(2, 110)
        Me.lblValues3.Size = New System.Drawing.Size(126, 30)
        Me.lblValues3.Text = "Wind Speed ( MPH )"

        Me.lblValues2.Location = New System.Drawing.Point(2, 74)
        Me.lblValues2.Size = New System.Drawing.Size(126, 30)
        Me.lblValues2.Text = "Wind (From) Compass Direction "

        Me.lblValues1.Location = New System.Drawing.Point(2, 36)
        Me.lblValues1.Size = New System.Drawing.Size(126, 30)
        Me.lblValues1.Text = "Highway Direction Compass Heading"

        Me.txtValues1.Location = New System.Drawing.Point(128, 74)
        Me.txtValues1.Size = New System.Drawing.Size(96, 22)
        Me.txtValues1.Text = ""

        Me.txtValues0.Location = New System.Drawing.Point(128, 38)
        Me.txtValues0.Size = New System.Drawing.Size(96, 22)
        Me.txtValues0.Text = ""

        '=============output tab=====================


        Me.TabPage2.Controls.Add(VScrollBar2)
        ' The Output tab repeats the Input tab's structure: scroll bar, header panel and scroll
        ' panel. It uses the same z-order, so the header covers the scroll panel's top.
        Me.TabPage2.Controls.Add(Paneloput)
        Me.TabPage2.Controls.Add(Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(232, 242)
        Me.TabPage2.Text = "Output"

        ' Same geometry and range as VScrollBar1, so both tabs line up when switched.
        Me.VScrollBar2.Location = New System.Drawing.Point(227, 29)
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 217)

        ' lblTitle is declared as a TextBox, styled like Label1, and also capped at 30 characters.
        Me.Paneloput.Controls.Add(lblTitle)
        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New System.Drawing.Size(240, 34)

        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(240, 30)
        Me.lblTitle.Text = ""
        Me.lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        ' Panelsave is added last, so it is at the back of Panelscroll2's z-order. txtValOP2 and
        ' txtValOP3 are added here, but only two captions (lblValO1, lblValO2) are created for the
        ' four boxes.
        Me.Panelscroll2.Controls.Add(txtValOP2)
        Me.Panelscroll2.Controls.Add(txtValOP1)
        Me.Panelscroll2.Controls.Add(lblValO2)
        Me.Panelscroll2.Controls.Add(txtValOP3)
        Me.Panelscroll2.Controls.Add(txtValOP0)
        Me.Panelscroll2.Controls.Add(lblValO1)
        Me.Panelscroll2.Controls.Add(Panelsave)
        Me.Panelscroll2.Size = New System.Drawing.Size(228, 238)
        '
        'txtValOP2
        '
        Me.txtValOP2.Location = New System.Drawing.Point(126, 102)
        ' Output boxes sit at x=126, two pixels left of the input column. Rows are at y=40, 66,
        ' 102 and 128, not evenly spaced.
        Me.txtValOP2.Size = New System.Drawing.Size(96, 22)
        Me.txtValOP2.Text = ""
        '
        'txtValOP1
        '
        Me.txtValOP1.Location = New System.Drawing.Point(126, 66)
        Me.txtValOP1.Size = New System.Drawing.Size(96, 22)
        Me.txtValOP1.Text = ""
        '
        'lblValO2
        '
        Me.lblValO2.Location = New System.Drawing.Point(0, 102)
        ' This caption lines up with txtValOP2 at y=102. lblValO1 lines up with txtValOP0 at y=40.
        Me.lblValO2.Size = New System.Drawing.Size(126, 30)
        Me.lblValO2.Text = "Highway Forward Speed ( MPH )"
        '
        'txtValOP3
        '
        Me.txtValOP3.Location = New System.Drawing.Point(126, 128)
        Me.txtValOP3.Size = New System.Drawing.Size(96, 22)
        Me.txtValOP3.Text = ""
        '
        'txtValOP0
        '
        Me.txtValOP0.Location = New System.Drawing.Point(126, 40)
        Me.txtValOP0.Size = New System.Drawing.Size(96, 22)
        Me.txtValOP0.Text = ""
        '
        'lblValO1
        '
        Me.lblValO1.Location = New System.Drawing.Point(0, 40)
        Me.lblValO1.Size = New System.Drawing.Size(126, 30)
        Me.lblValO1.Text = "Crosswind Factor ( MPH )"
        '
        'Panelsave
        '
        Me.Panelsave.BackColor = System.Drawing.Color.White
        ' The panel's children are the two thin black panels, the caption, the file-name box and
        ' the Save and Cancel buttons.
        Me.Panelsave.Controls.Add(Panel6)
        Me.Panelsave.Controls.Add(Panel18)
        Me.Panelsave.Controls.Add(Label2)
        Me.Panelsave.Controls.Add(TextBox3)
        Me.Panelsave.Controls.Add(Buttonsave)
        Me.Panelsave.Controls.Add(Buttoncancel)
        ' At (9,80) and 216x122, the panel overlaps the output rows at y=102 and 128 whenever it
        ' is made visible.
        Me.Panelsave.Location = New System.Drawing.Point(9, 80)
        Me.Panelsave.Size = New System.Drawing.Size(216, 122)
        ' Starts hidden; nothing in this sub shows it, so the save dialog depends on other code
        ' setting Visible.
        Me.Panelsave.Visible = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Black
        ' A 2-pixel-wide black strip 112 high. Its x of 258 lies beyond the parent's 216-pixel
        ' width.
        Me.Panel6.Location = New System.Drawing.Point(258, 0)
        Me.Panel6.Size = New System.Drawing.Size(2, 112)
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.Black
        ' A 1-pixel black strip down the panel's left side, 102 high, starting at y=2.
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        Me.Panel18.Size = New System.Drawing.Size(1, 102)
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 6)
        Me.Label2.Size = New System.Drawing.Size(200, 22)
        Me.Label2.Text = "File Name :"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(8, 36)
        ' The file-name entry spans x=8 to 208, inside the panel's 216-pixel width, and starts
        ' empty.
        Me.TextBox3.Size = New System.Drawing.Size(200, 22)
        Me.TextBox3.Text = ""
        '
        'Buttonsave
        '
        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        ' Save spans x=32 to 102 and Cancel spans x=112 to 182 on the same row at y=78, leaving a
        ' 10-pixel gap between them.
        Me.Buttonsave.Location = New System.Drawing.Point(32, 78)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"
        '
        'Buttoncancel
        '
        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(112, 78)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"
        '
        'Add menu items
        '
        Add_menu_items()
        '
        'form
        '
        Me.Controls.Add(Me.TabControl1)
        ' The menu is assigned to the form after Add_menu_items runs, and after the tab control is
        ' attached.
        Me.Menu = Me.MainMenu1
        ' With MinimizeBox turned off, the form's title bar shows no minimize button.
        Me.MinimizeBox = False
        ' The caption appears in the form's title bar and does not change with the tab in use.
        Me.Text = "Highway Crosswind - EngCalc"

    End Sub


End Class

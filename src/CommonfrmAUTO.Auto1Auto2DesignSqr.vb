' Builds one of two calculator screens inside the same form, chosen by which method is called: a
' highway crosswind calculator or a model-car scale converter. Each method fills TabControl1 with
' an Input page and an Output page. Each page has a title strip, a scroll panel of label and value
' rows, and a vertical scroll bar. The Output page also gets a hidden save-file panel. Both
' methods reuse the same control fields at different positions, so the layout depends only on
' which method ran. Each then adds menu items, attaches the finished tab control to the form and
' sets the window title, and Auto2 then calls auto2_fill as its last step. Every field touched
' here must already hold an instance, or the first member access throws a NullReferenceException.
Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form

    Sub Auto1_designSQR()
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)

        ' Runs after both pages are added, so the form opens on the Input tab.
        TabControl1.SelectedIndex = 0

        TabControl1.Size = New System.Drawing.Size(234, 188)
        ' Z-order follows add order, because earlier children in a Controls collection are drawn
        ' in front. The scroll bar is on top, then the title strip, and Panelscroll1 is at the
        ' back. Panelscroll1 keeps the default location (0,0), so the strip covers its top 30
        ' pixels.
        TabPage1.Controls.Add(VScrollBar1)
        TabPage1.Controls.Add(Paneliput)
        TabPage1.Controls.Add(Panelscroll1)

        TabPage1.Location = New System.Drawing.Point(4, 4)
        TabPage1.Size = New System.Drawing.Size(226, 162)
        TabPage1.Text = "Input"
        VScrollBar1.Location = New System.Drawing.Point(227, 29)
        VScrollBar1.Maximum = 91
        VScrollBar1.Size = New System.Drawing.Size(13, 135)

        Paneliput.Controls.Add(Label1)

        ' At y = -4 the panel's top 4 pixels are above the page, and Label1 at y = 4 inside it
        ' lands at page y = 0. The panel's bottom edge is at -4 + 34 = 30, which is why the first
        ' value row starts at about y = 36.
        Paneliput.Location = New System.Drawing.Point(0, -4)
        Paneliput.Size = New System.Drawing.Size(240, 34)
        Label1.BackColor = System.Drawing.Color.Gainsboro
        Label1.Location = New System.Drawing.Point(0, 4)
        ' MaxLength limits only what the user types, not text assigned from code. The box stays
        ' multiline with a vertical scroll bar, so a long title wraps inside the 30-pixel-high
        ' strip.
        Label1.MaxLength = 30
        Label1.Multiline = True
        Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Label1.Size = New System.Drawing.Size(240, 30)
        Label1.Text = ""
        Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        Panelscroll1.Controls.Add(txtValues2)
        Panelscroll1.Controls.Add(lblValues3)
        Panelscroll1.Controls.Add(lblValues2)
        Panelscroll1.Controls.Add(lblValues1)
        Panelscroll1.Controls.Add(txtValues1)
        Panelscroll1.Controls.Add(txtValues0)
        Panelscroll1.Size = New System.Drawing.Size(228, 176)

        ' The input rows are 36 pixels apart (y = 38, 74, 110). Each label is 126 wide starting at
        ' x = 2, and each text box starts at x = 128, just right of its label. Labels are 30 high
        ' so two-line captions fit.
        txtValues2.Location = New System.Drawing.Point(128, 110)
        txtValues2.Size = New System.Drawing.Size(96, 22)
        txtValues2.Text = ""
        lblValues3.Location = New System.Drawing.Point(2, 110)
        lblValues3.Size = New System.Drawing.Size(126, 30)
        lblValues3.Text = "Wind Speed ( MPH )"

        lblValues2.Location = New System.Drawing.Point(2, 74)
        lblValues2.Size = New System.Drawing.Size(126, 30)
        lblValues2.Text = "Wind (From) Compass Direction "
        lblValues1.Location = New System.Drawing.Point(2, 36)
        lblValues1.Size = New System.Drawing.Size(126, 30)
        lblValues1.Text = "Highway Direction Compass Heading"
        txtValues1.Location = New System.Drawing.Point(128, 74)
        txtValues1.Size = New System.Drawing.Size(96, 22)
        txtValues1.Text = ""
        txtValues0.Location = New System.Drawing.Point(128, 38)
        txtValues0.Size = New System.Drawing.Size(96, 22)
        txtValues0.Text = ""

        TabPage2.Controls.Add(VScrollBar2)
        TabPage2.Controls.Add(Paneloput)
        TabPage2.Controls.Add(Panelscroll2)

        TabPage2.Location = New System.Drawing.Point(4, 4)
        TabPage2.Size = New System.Drawing.Size(392, 162)
        TabPage2.Text = "Output"
        VScrollBar2.Location = New System.Drawing.Point(227, 29)
        VScrollBar2.Maximum = 91
        VScrollBar2.Size = New System.Drawing.Size(13, 135)

        Paneloput.Controls.Add(lblTitle)

        Paneloput.Location = New System.Drawing.Point(0, -4)
        Paneloput.Size = New System.Drawing.Size(240, 34)

        lblTitle.BackColor = System.Drawing.Color.Gainsboro
        lblTitle.Location = New System.Drawing.Point(0, 4)
        lblTitle.MaxLength = 30
        lblTitle.Multiline = True
        lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        lblTitle.Size = New System.Drawing.Size(240, 30)
        lblTitle.Text = ""
        lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        ' Panelsave is added to this scroll panel rather than to the page. It therefore moves with
        ' the panel contents and sits behind the output boxes added before it.
        Panelscroll2.Controls.Add(txtValOP2)
        Panelscroll2.Controls.Add(txtValOP1)
        Panelscroll2.Controls.Add(lblValO2)
        Panelscroll2.Controls.Add(txtValOP3)
        Panelscroll2.Controls.Add(txtValOP0)
        Panelscroll2.Controls.Add(lblValO1)
        Panelscroll2.Controls.Add(Panelsave)
        Panelscroll2.Size = New System.Drawing.Size(228, 176)

        ' The output rows sit at y = 40, 66, 102 and 128. Only the rows at 40 and 102 get captions
        ' here, so txtValOP1 and txtValOP3 have no label beside them.
        txtValOP2.Location = New System.Drawing.Point(128, 102)
        txtValOP2.Size = New System.Drawing.Size(96, 22)
        txtValOP2.Text = ""
        txtValOP1.Location = New System.Drawing.Point(128, 66)
        txtValOP1.Size = New System.Drawing.Size(96, 22)
        txtValOP1.Text = ""

        lblValO2.Location = New System.Drawing.Point(2, 102)
        lblValO2.Size = New System.Drawing.Size(126, 30)
        lblValO2.Text = "Highway Forward Speed ( MPH )"
        txtValOP3.Location = New System.Drawing.Point(128, 128)
        txtValOP3.Size = New System.Drawing.Size(96, 22)
        txtValOP3.Text = ""
        txtValOP0.Location = New System.Drawing.Point(128, 40)
        txtValOP0.Size = New System.Drawing.Size(96, 22)
        txtValOP0.Text = ""
        lblValO1.Location = New System.Drawing.Point(2, 40)
        lblValO1.Size = New System.Drawing.Size(126, 30)
        lblValO1.Text = "Crosswind Factor ( MPH )"

        ' The file-name panel starts hidden and overlays the output rows at (11,58). Setting
        ' Visible from elsewhere is the only way it appears; nothing in this method shows it.
        Panelsave.BackColor = System.Drawing.Color.White
        Panelsave.Controls.Add(Panel18)
        Panelsave.Controls.Add(Label2)
        Panelsave.Controls.Add(TextBox3)
        Panelsave.Controls.Add(Buttonsave)
        Panelsave.Controls.Add(Buttoncancel)
        Panelsave.Location = New System.Drawing.Point(11, 58)
        Panelsave.Size = New System.Drawing.Size(202, 86)
        Panelsave.Visible = False

        ' This one-pixel-wide black panel draws a left border line. Its 102-pixel height is
        ' clipped to the 86-pixel parent.
        Panel18.BackColor = System.Drawing.Color.Black
        Panel18.Location = New System.Drawing.Point(0, 2)
        Panel18.Size = New System.Drawing.Size(1, 102)
        ' The trailing ! marks 12.0 as a Single, which is the type the Font constructor takes for
        ' the size.
        Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Label2.ForeColor = System.Drawing.Color.Black
        Label2.Location = New System.Drawing.Point(8, 6)
        Label2.Size = New System.Drawing.Size(186, 22)
        Label2.Text = "File Name :"
        TextBox3.Location = New System.Drawing.Point(6, 32)
        TextBox3.Size = New System.Drawing.Size(188, 22)
        TextBox3.Text = ""

        Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttonsave.Location = New System.Drawing.Point(24, 60)
        Buttonsave.Size = New System.Drawing.Size(70, 20)
        Buttonsave.Text = "Save"
        Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttoncancel.Location = New System.Drawing.Point(104, 60)
        Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Buttoncancel.Text = "Cancel"


        ' Menu items are added before MainMenu1 is assigned to the form.
        Add_menu_items()


        Me.ClientSize = New System.Drawing.Size(234, 192)
        ' The tab control joins the form only after its whole child tree is built, so it appears
        ' fully laid out. The client height of 192 leaves 4 pixels below the 188-high tab control.
        Me.Controls.Add(Me.TabControl1)
        Me.Menu = MainMenu1
        Me.MinimizeBox = False
        Me.Text = "Highway Crosswind - EngCalc"
    End Sub

    ''' <summary>
    ''' Uses the same two-page structure as Auto1_designSQR but with a different field set. It must
    ''' not be expected to combine with the crosswind layout, because both methods place the same
    ''' fields.
    ''' </summary>
    Public Sub Auto2_designSQR()
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)

        TabControl1.SelectedIndex = 0

        TabControl1.Size = New System.Drawing.Size(234, 188)
        TabPage1.Controls.Add(VScrollBar1)
        TabPage1.Controls.Add(Paneliput)
        TabPage1.Controls.Add(Panelscroll1)

        TabPage1.Location = New System.Drawing.Point(4, 4)
        TabPage1.Size = New System.Drawing.Size(426, 162)
        TabPage1.Text = "Input"
        VScrollBar1.Location = New System.Drawing.Point(227, 29)
        VScrollBar1.Maximum = 91
        VScrollBar1.Size = New System.Drawing.Size(13, 135)

        Paneliput.Controls.Add(Label1)

        Paneliput.Location = New System.Drawing.Point(0, -4)
        Paneliput.Size = New System.Drawing.Size(240, 34)
        Label1.BackColor = System.Drawing.Color.Gainsboro
        Label1.Location = New System.Drawing.Point(0, 4)
        Label1.MaxLength = 30
        Label1.Multiline = True
        Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Label1.Size = New System.Drawing.Size(240, 30)
        Label1.Text = ""
        Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        ' Here the first input row holds the combo box cboval0, and txtValues0 and txtValues1 move
        ' down one row each. The rows run cboval0 at y = 38, txtValues0 at 74 and txtValues1 at
        ' 110.
        Panelscroll1.Controls.Add(txtValues1)
        Panelscroll1.Controls.Add(txtValues0)
        Panelscroll1.Controls.Add(cboval0)
        Panelscroll1.Controls.Add(lblValues3)
        Panelscroll1.Controls.Add(lblValues2)
        Panelscroll1.Controls.Add(lblValues1)
        Panelscroll1.Size = New System.Drawing.Size(228, 176)

        txtValues1.Location = New System.Drawing.Point(128, 110)
        txtValues1.Size = New System.Drawing.Size(96, 22)
        txtValues1.Text = ""
        txtValues0.Location = New System.Drawing.Point(128, 74)
        txtValues0.Size = New System.Drawing.Size(96, 22)
        txtValues0.Text = ""
        ' The combo box gets only a location and size here. Its items and any selection are not
        ' set in this method.
        cboval0.Location = New System.Drawing.Point(128, 38)
        cboval0.Size = New System.Drawing.Size(96, 22)

        ' Labels are 124 wide in this layout, leaving a 4-pixel gap before the value column at x =
        ' 128. Only this bottom label is 32 high, room for its longer caption to wrap.
        lblValues3.Location = New System.Drawing.Point(2, 110)
        lblValues3.Size = New System.Drawing.Size(124, 32)
        lblValues3.Text = "Life Size Feet (to be scaled) "

        lblValues2.Location = New System.Drawing.Point(2, 74)
        lblValues2.Size = New System.Drawing.Size(124, 22)
        lblValues2.Text = "Model Scale Fraction "
        lblValues1.Location = New System.Drawing.Point(2, 38)
        lblValues1.Size = New System.Drawing.Size(124, 22)
        lblValues1.Text = "Current Model Scale "

        TabPage2.Controls.Add(VScrollBar2)
        TabPage2.Controls.Add(Paneloput)
        TabPage2.Controls.Add(Panelscroll2)

        TabPage2.Location = New System.Drawing.Point(4, 4)
        TabPage2.Size = New System.Drawing.Size(226, 162)
        TabPage2.Text = "Output"
        VScrollBar2.Location = New System.Drawing.Point(227, 29)
        VScrollBar2.Maximum = 91
        VScrollBar2.Size = New System.Drawing.Size(13, 135)

        Paneloput.Controls.Add(lblTitle)

        Paneloput.Location = New System.Drawing.Point(0, -4)
        Paneloput.Size = New System.Drawing.Size(240, 34)

        lblTitle.BackColor = System.Drawing.Color.Gainsboro
        lblTitle.Location = New System.Drawing.Point(0, 4)
        lblTitle.MaxLength = 30
        lblTitle.Multiline = True
        lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        lblTitle.Size = New System.Drawing.Size(240, 30)
        lblTitle.Text = ""
        lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        ' Only two output rows exist in this layout, at y = 40 and 78, each with its own caption.
        Panelscroll2.Controls.Add(txtValOP1)
        Panelscroll2.Controls.Add(txtValOP0)
        Panelscroll2.Controls.Add(lblValO2)
        Panelscroll2.Controls.Add(lblValO1)
        Panelscroll2.Controls.Add(Panelsave)
        Panelscroll2.Size = New System.Drawing.Size(228, 176)

        txtValOP1.Location = New System.Drawing.Point(128, 78)
        txtValOP1.Size = New System.Drawing.Size(96, 22)
        txtValOP1.Text = ""
        txtValOP0.Location = New System.Drawing.Point(128, 40)
        txtValOP0.Size = New System.Drawing.Size(96, 22)
        txtValOP0.Text = ""

        lblValO2.Location = New System.Drawing.Point(2, 78)
        lblValO2.Size = New System.Drawing.Size(124, 22)
        lblValO2.Text = "Inches (scale size) "

        lblValO1.Location = New System.Drawing.Point(2, 40)
        lblValO1.Size = New System.Drawing.Size(124, 22)
        lblValO1.Text = "Inches = 1 foot "

        ' The save panel and its children are set up exactly as in the crosswind layout. The
        ' hidden overlay sits at the same spot within Panelscroll2.
        Panelsave.BackColor = System.Drawing.Color.White
        Panelsave.Controls.Add(Panel18)
        Panelsave.Controls.Add(Label2)
        Panelsave.Controls.Add(TextBox3)
        Panelsave.Controls.Add(Buttonsave)
        Panelsave.Controls.Add(Buttoncancel)
        Panelsave.Location = New System.Drawing.Point(11, 58)
        Panelsave.Size = New System.Drawing.Size(202, 86)
        Panelsave.Visible = False

        Panel18.BackColor = System.Drawing.Color.Black
        Panel18.Location = New System.Drawing.Point(0, 2)
        Panel18.Size = New System.Drawing.Size(1, 102)
        Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Label2.ForeColor = System.Drawing.Color.Black
        Label2.Location = New System.Drawing.Point(8, 6)
        Label2.Size = New System.Drawing.Size(186, 22)
        Label2.Text = "File Name :"
        TextBox3.Location = New System.Drawing.Point(6, 32)
        TextBox3.Size = New System.Drawing.Size(188, 22)
        TextBox3.Text = ""

        Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttonsave.Location = New System.Drawing.Point(24, 60)
        Buttonsave.Size = New System.Drawing.Size(70, 20)
        Buttonsave.Text = "Save"
        Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttoncancel.Location = New System.Drawing.Point(104, 60)
        Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Buttoncancel.Text = "Cancel"


        ' As in Auto1, menu items are added before the main menu is assigned and the tab control
        ' is attached.
        Add_menu_items()


        Me.ClientSize = New System.Drawing.Size(234, 192)
        Me.Controls.Add(Me.TabControl1)
        Me.Menu = MainMenu1
        Me.MinimizeBox = False
        Me.Text = "Model Car Life Size Scale  - EngCalc"

        ' This call comes last, after every control is parented and positioned and the form is
        ' configured. Any work it does on these controls therefore sees the final layout.
        auto2_fill()
    End Sub

End Class

Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lays out both tabs, then the form itself, and calls auto3_fill last, so the fill runs only
    ''' after every control below has its size, place and parent.
    ''' </summary>
    Sub Auto3_designLAND()
        ' Both pages go into TabControl1 before any of their own children are added, so every
        ' later Controls.Add call fills a page that is already placed in the tab strip.
        Me.TabControl1.Controls.Add(TabPage1)
        Me.TabControl1.Controls.Add(TabPage2)
        ' TabPage1 is added first, so index 0 opens the form on the Input tab.
        Me.TabControl1.SelectedIndex = 0
        ' The tab control's width of 314 equals the form's client width set near the end, so the
        ' tabs span the whole form.
        Me.TabControl1.Size = New System.Drawing.Size(314, 187)
        'Input Tab Page
        Me.TabPage1.Controls.Add(VScrollBar1)
        Me.TabPage1.Controls.Add(Paneliput)
        ' Panelscroll1 gets no Location here; only its size is set, and that size (308 by 236) is
        ' taller than the 161-high page that holds it.
        Me.TabPage1.Controls.Add(Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(306, 161)
        Me.TabPage1.Text = "Input"
        ' The scroll bar sits just right of the 306-wide page (307 + 13 = 320). Its top at 29
        ' meets the header panel's bottom edge (-4 + 34 = 30).
        Me.VScrollBar1.Location = New System.Drawing.Point(307, 29)
        ' VScrollBar2 below uses the same maximum and size, so both tabs keep matching scroll
        ' bars.
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 136)
        Me.Paneliput.Controls.Add(Me.Label1)
        ' The -4 offset plus Label1's top of 4 puts the title flush with the page top.
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(320, 34)
        'lables
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        ' Label1 takes MaxLength, Multiline and ScrollBars, so it is used as a multi-line text
        ' field for the tab title, capped at 30 characters, despite its name.
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(320, 30)
        Me.Label1.Text = ""
        Me.Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Panel
        Me.Panelscroll1.Controls.Add(Me.lblValues4)
        Me.Panelscroll1.Controls.Add(Me.lblValues3)
        Me.Panelscroll1.Controls.Add(Me.lblValues2)
        Me.Panelscroll1.Controls.Add(Me.lblValues1)
        Me.Panelscroll1.Controls.Add(Me.ComboBox2)
        Me.Panelscroll1.Controls.Add(Me.ComboBox1)
        ' cboval1 and cboval0 are the two vehicle pickers, while txtValues0 to txtValues2 take the
        ' typed numbers.
        Me.Panelscroll1.Controls.Add(Me.cboval1)
        Me.Panelscroll1.Controls.Add(Me.lblValues5)
        Me.Panelscroll1.Controls.Add(Me.txtValues2)
        Me.Panelscroll1.Controls.Add(Me.txtValues1)
        Me.Panelscroll1.Controls.Add(Me.txtValues0)
        Me.Panelscroll1.Controls.Add(Me.cboval0)
        ' Rows sit about 32 to 34 pixels apart (38, 70, 102, 136, 170). Labels take x 2 to 168 and
        ' inputs take x 182 to 304, so both columns fit inside the panel's 308 width.
        Me.Panelscroll1.Size = New System.Drawing.Size(308, 236)
        ''Labels
        Me.lblValues4.Location = New System.Drawing.Point(2, 136)
        ' Label and input indexes do not line up: lblValues1 pairs with cboval0 at y 38,
        ' lblValues2 with cboval1 at 70, lblValues3 with txtValues0 at 102, lblValues4 with
        ' txtValues1 at 136, and lblValues5 with txtValues2 at 170. Keep these y values matched
        ' when moving a row.
        Me.lblValues4.Size = New System.Drawing.Size(166, 32)
        Me.lblValues4.Text = "Annual Miles(To The Nearest 1000 ) "
        Me.lblValues3.Location = New System.Drawing.Point(2, 102)
        Me.lblValues3.Size = New System.Drawing.Size(166, 30)
        Me.lblValues3.Text = "Average miles per gallon "
        Me.lblValues2.Location = New System.Drawing.Point(2, 70)
        Me.lblValues2.Size = New System.Drawing.Size(166, 22)
        Me.lblValues2.Text = "Vehicle(Other)"
        Me.lblValues1.Location = New System.Drawing.Point(2, 38)
        Me.lblValues1.Size = New System.Drawing.Size(166, 22)
        Me.lblValues1.Text = "Vehicle(American)"
        'Combo
        Me.ComboBox2.Location = New System.Drawing.Point(16, 206)
        Me.ComboBox2.Size = New System.Drawing.Size(98, 22)
        ' ComboBox2 and ComboBox1 sit hidden in a row at y 206, below the last visible row. Their
        ' bottom edge at 228 still fits within the panel's height of 236.
        Me.ComboBox2.Visible = False
        Me.ComboBox1.Location = New System.Drawing.Point(118, 206)
        Me.ComboBox1.Size = New System.Drawing.Size(98, 22)
        Me.ComboBox1.Visible = False
        Me.cboval1.Location = New System.Drawing.Point(182, 70)
        Me.cboval1.Size = New System.Drawing.Size(122, 22)
        Me.lblValues5.Location = New System.Drawing.Point(2, 170)
        Me.lblValues5.Size = New System.Drawing.Size(166, 28)
        Me.lblValues5.Text = "Price Per Gallon Of Gas "
        Me.txtValues2.Location = New System.Drawing.Point(182, 170)
        Me.txtValues2.Size = New System.Drawing.Size(122, 22)
        Me.txtValues2.Text = ""
        Me.txtValues1.Location = New System.Drawing.Point(182, 136)
        Me.txtValues1.Size = New System.Drawing.Size(122, 22)
        Me.txtValues1.Text = ""
        Me.txtValues0.Location = New System.Drawing.Point(182, 102)
        Me.txtValues0.Size = New System.Drawing.Size(122, 22)
        Me.txtValues0.Text = ""
        Me.cboval0.Location = New System.Drawing.Point(182, 38)
        ' cboval0 is the top input, level with lblValues1 at y 38.
        Me.cboval0.Size = New System.Drawing.Size(122, 22)
        'Output Tap Page
        Me.TabPage2.Controls.Add(VScrollBar2)
        Me.TabPage2.Controls.Add(Paneloput)
        Me.TabPage2.Controls.Add(Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(306, 161)
        Me.TabPage2.Text = "Output"
        ' This mirrors VScrollBar1 exactly, so the Output tab's header and scroll bar line up with
        ' the Input tab's.
        Me.VScrollBar2.Location = New System.Drawing.Point(307, 29)
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 136)
        Me.Paneloput.Controls.Add(Me.lblTitle)
        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New System.Drawing.Size(320, 34)
        'lables Tap2
        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(320, 30)
        Me.lblTitle.Text = ""
        Me.lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Panel Tap 2
        Me.Panelscroll2.Controls.Add(Me.txtValOP0)
        Me.Panelscroll2.Controls.Add(Me.lblValO1)
        Me.Panelscroll2.Controls.Add(Me.Panelsave)
        ' Panelscroll2 is 204 high against the page's 161, so its contents can also reach past the
        ' visible page area.
        Me.Panelscroll2.Size = New System.Drawing.Size(308, 204)

        ' txtValOP0 shares y 44 with lblValO1, putting the result to the right of its caption.
        Me.txtValOP0.Location = New System.Drawing.Point(182, 44)
        Me.txtValOP0.Size = New System.Drawing.Size(122, 22)
        Me.txtValOP0.Text = ""

        Me.lblValO1.Location = New System.Drawing.Point(2, 44)
        Me.lblValO1.Size = New System.Drawing.Size(168, 32)
        Me.lblValO1.Text = "Expense For One Years's Gas "

        'Arrange Panel Save
        Me.Panelsave.BackColor = System.Drawing.Color.White
        ' The save box's children are positioned relative to Panelsave itself, not to the page.
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        ' At x 24 and 260 wide, the box ends at 284, inside Panelscroll2's 308 width. It spans y
        ' 36 to 146, so it covers the result row at y 44.
        Me.Panelsave.Location = New System.Drawing.Point(24, 36)
        Me.Panelsave.Size = New System.Drawing.Size(260, 110)
        ' The save box starts hidden, so the Output tab first shows only the result row.
        Me.Panelsave.Visible = False

        ' A 1-pixel-wide black panel, 102 high, draws a line down the save box's left edge.
        Me.Panel18.BackColor = System.Drawing.Color.Black
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        Me.Panel18.Size = New System.Drawing.Size(1, 102)

        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(6, 6)
        Me.Label2.Size = New System.Drawing.Size(250, 22)
        Me.Label2.Text = "File Name :"

        ' TextBox3 holds the file name typed under the "File Name :" caption. Its span from 4 to
        ' 256 leaves a 4-pixel margin inside the 260-wide box.
        Me.TextBox3.Location = New System.Drawing.Point(4, 36)
        Me.TextBox3.Size = New System.Drawing.Size(252, 22)
        Me.TextBox3.Text = ""

        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        ' Save spans x 22 to 92 and Cancel spans 154 to 224, both at y 78. Their bottom at 98
        ' stays within the box's height of 110.
        Me.Buttonsave.Location = New System.Drawing.Point(22, 78)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"

        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(154, 78)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"
        '=========================================================
        Add_menu_items()
        ' The client width of 314 matches the TabControl width.
        Me.ClientSize = New System.Drawing.Size(314, 166)
        ' The tab control is added to the form only after every page and child has been configured
        ' above.
        Me.Controls.Add(Me.TabControl1)
        ' MainMenu1 is attached only after the Add_menu_items call above has run.
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Text = "Annual Gas Cost Approximation  - EngCalc"
        Call auto3_fill()
    End Sub
End Class

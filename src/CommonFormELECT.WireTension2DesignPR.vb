' Lays out a two-tab wire tension screen by setting positions, sizes and captions on controls held
' as fields of this partial form, then nesting them. Each tab page gets a vertical scroll bar, a
' header panel holding a multiline title box, and a scrolling panel of label and value rows: five
' inputs on the Input tab and three results on the Output tab. The Output panel also holds a
' hidden file-name prompt with Save and Cancel buttons. The Sub only configures and adds controls,
' so every field it touches must already be instantiated, or the first member call on Nothing
' throws.
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

    Sub frm4WireTension2_DesignPR()

        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        ' Index 0 refers to TabPage1 because it was added first, so the Input tab is the one
        ' selected when the form opens.
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(240, 268)


        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        Me.TabPage1.Controls.Add(Me.Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(232, 242)
        Me.TabPage1.Text = "Input"
        '
        'VScrollBar1
        '
        Me.VScrollBar1.Location = New System.Drawing.Point(227, 29)
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 217)

        '
        'Paneliput
        '
        Me.Paneliput.Controls.Add(Me.Label1)
        ' The header panel starts 4 px above the page top and Label1 sits 4 px inside it, so the
        ' header box shows flush at y = 0 on the page and its bottom edge lands at 4 + 30 - 4 =
        ' 30.
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(240, 34)

        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        ' Label1 takes MaxLength, Multiline and ScrollBars, so it is set up as an editable box
        ' rather than a plain caption, and typed input is capped at 30 characters.
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(240, 30)
        Me.Label1.Text = ""

        '
        'Panelscroll1
        '
        Me.Panelscroll1.Controls.Add(Me.cboval0)
        ' In Windows Forms the first control added to a collection is drawn on top, so the order
        ' of these Add calls sets stacking as well as membership.
        Me.Panelscroll1.Controls.Add(Me.txtValues3)
        Me.Panelscroll1.Controls.Add(Me.txtValues2)
        Me.Panelscroll1.Controls.Add(Me.txtValues1)
        Me.Panelscroll1.Controls.Add(Me.txtValues0)
        Me.Panelscroll1.Controls.Add(Me.lblValues5)
        Me.Panelscroll1.Controls.Add(Me.lblValues4)
        Me.Panelscroll1.Controls.Add(Me.lblValues3)
        Me.Panelscroll1.Controls.Add(Me.lblValues2)
        Me.Panelscroll1.Controls.Add(Me.lblValues1)
        Me.Panelscroll1.Size = New System.Drawing.Size(230, 240)

        '
        'cboval0
        '
        Me.cboval0.Location = New System.Drawing.Point(128, 182)
        ' The value column starts at x = 128, just past the 126 px label column that begins at x =
        ' 2, and rows step 36 px from y = 38, so cboval0 at 182 is the fifth row.
        Me.cboval0.Size = New System.Drawing.Size(98, 22)

        '
        'txtValues3
        '
        Me.txtValues3.Location = New System.Drawing.Point(128, 146)
        Me.txtValues3.Size = New System.Drawing.Size(98, 22)

        '
        'txtValues2
        '
        Me.txtValues2.Location = New System.Drawing.Point(128, 110)
        Me.txtValues2.Size = New System.Drawing.Size(98, 22)

        '
        'txtValues1
        '
        Me.txtValues1.Location = New System.Drawing.Point(128, 74)
        Me.txtValues1.Size = New System.Drawing.Size(98, 22)

        '
        'txtValues0
        '
        Me.txtValues0.Location = New System.Drawing.Point(128, 38)
        Me.txtValues0.Size = New System.Drawing.Size(98, 22)

        '
        'lblValues5
        '
        Me.lblValues5.Location = New System.Drawing.Point(2, 182)
        ' Each value control pairs with the label at the same y, and the label's number is one
        ' higher: txtValues0 with lblValues1 at 38, txtValues3 with lblValues4 at 146, cboval0
        ' with lblValues5 at 182.
        Me.lblValues5.Size = New System.Drawing.Size(126, 22)
        Me.lblValues5.Text = "Coefficient of Friction "

        '
        'lblValues4
        '
        Me.lblValues4.Location = New System.Drawing.Point(2, 146)
        ' Captions that wrap to two lines get a 30 px height, while the shorter friction caption
        ' above fits in 22.
        Me.lblValues4.Size = New System.Drawing.Size(126, 30)
        Me.lblValues4.Text = "Tension at pulling end straight section"

        '
        'lblValues3
        '
        Me.lblValues3.Location = New System.Drawing.Point(2, 110)
        Me.lblValues3.Size = New System.Drawing.Size(126, 30)
        Me.lblValues3.Text = "Radius of bend (in) "

        '
        'lblValues2
        '
        Me.lblValues2.Location = New System.Drawing.Point(2, 74)
        Me.lblValues2.Size = New System.Drawing.Size(126, 30)
        Me.lblValues2.Text = "Total angle of bend(degrees)"

        '
        'lblValues1
        '
        Me.lblValues1.Location = New System.Drawing.Point(2, 38)
        Me.lblValues1.Size = New System.Drawing.Size(126, 30)
        Me.lblValues1.Text = "Tension at feeding end straight section"

        '
        ' TabPage2
        '
        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(304, 242)
        Me.TabPage2.Text = "Output"
        '
        'VScrollBar2
        '
        Me.VScrollBar2.Location = New System.Drawing.Point(227, 29)
        ' The Output page reuses the Input page's scroll bar position, size and Maximum, so the
        ' two tabs line up when the user switches between them.
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 217)

        '
        '  Paneloput
        '
        Me.Paneloput.Controls.Add(Me.lblTitle)
        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New System.Drawing.Size(240, 34)

        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        ' lblTitle is configured the same way as Label1 on the Input page, including the
        ' 30-character cap on typed input.
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(240, 30)
        Me.lblTitle.Text = ""
        '
        'Panelscroll2
        '
        Me.Panelscroll2.Controls.Add(Me.txtValOP2)
        Me.Panelscroll2.Controls.Add(Me.txtValOP1)
        Me.Panelscroll2.Controls.Add(Me.txtValOP0)
        Me.Panelscroll2.Controls.Add(Me.lblValO3)
        Me.Panelscroll2.Controls.Add(Me.lblValO2)
        Me.Panelscroll2.Controls.Add(Me.lblValO1)
        ' Panelsave is added last, after the output rows; its area from y = 80 to 80 + 122 = 202
        ' covers the txtValOP1 and txtValOP2 rows, so the Add order decides which is drawn above.
        Me.Panelscroll2.Controls.Add(Me.Panelsave)
        Me.Panelscroll2.Size = New System.Drawing.Size(230, 240)

        '
        'txtValOP2
        '
        Me.txtValOP2.Location = New System.Drawing.Point(130, 108)
        ' The same pairing rule as the Input page holds here: txtValOP0 sits with lblValO1 at y =
        ' 40, txtValOP1 with lblValO2 at 74, and txtValOP2 with lblValO3 at 108.
        Me.txtValOP2.Size = New System.Drawing.Size(96, 22)

        '
        'txtValOP1
        '
        Me.txtValOP1.Location = New System.Drawing.Point(130, 74)
        Me.txtValOP1.Size = New System.Drawing.Size(96, 22)

        '
        'txtValOP0
        '
        Me.txtValOP0.Location = New System.Drawing.Point(130, 40)
        Me.txtValOP0.Size = New System.Drawing.Size(96, 22)

        '
        'lblValO3
        '
        Me.lblValO3.Location = New System.Drawing.Point(2, 108)
        Me.lblValO3.Size = New System.Drawing.Size(128, 30)
        Me.lblValO3.Text = "Max. allowed Sidewall Pressure (Lb)"
        '
        'lblValO2	
        '
        Me.lblValO2.Location = New System.Drawing.Point(2, 74)
        Me.lblValO2.Size = New System.Drawing.Size(128, 22)
        Me.lblValO2.Text = "Sidewall Pressure (Lb)"
        '
        ' lblValO1
        '
        Me.lblValO1.Location = New System.Drawing.Point(2, 40)
        Me.lblValO1.Size = New System.Drawing.Size(128, 22)
        Me.lblValO1.Text = "Total Tension (Lb)"


        ' Panelsave
        '
        Me.Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Panel6)
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        Me.Panelsave.Location = New System.Drawing.Point(9, 80)
        Me.Panelsave.Size = New System.Drawing.Size(216, 122)
        ' The save prompt starts hidden, and nothing in this Sub makes it visible, so it stays out
        ' of view until its Visible property is set to True.
        Me.Panelsave.Visible = False
        ' 
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Black
        Me.Panel6.Location = New System.Drawing.Point(258, 0)
        Me.Panel6.Size = New System.Drawing.Size(2, 112)
        ' 
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.Black
        ' A black panel 1 px wide and 102 px tall at the left edge draws a vertical line inside
        ' the white save panel.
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
        Me.TextBox3.Size = New System.Drawing.Size(200, 22)
        Me.TextBox3.Text = ""

        '
        'Buttonsave
        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        ' Save and Cancel sit side by side on one row, each 70 px wide, with a 10 px gap between
        ' them (32 + 70 = 102, and Cancel starts at 112).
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

        ' The tab control joins the form only after its pages and all their children are
        ' configured, and the main menu is attached after that.
        Me.Controls.Add(TabControl1)
        Me.Menu = Me.MainMenu1
        ' Setting MinimizeBox to False removes the minimize button from the form's title bar.
        MinimizeBox = False

    End Sub
#Region " Windows Form Designer generated code "

#End Region

End Class

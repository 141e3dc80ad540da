Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the two-tab layout for this form by placing each control in its container and setting
    ''' positions, sizes and captions. The Input tab holds a header box and a column of label and
    ''' value rows, and the Output tab holds a header box, one result row and a hidden file-name
    ''' panel. It calls Add_menu_items partway through and frm4CTRolEstimfill last, so the fill step
    ''' runs only after every control here has been parented, sized and added to the form.
    ''' </summary>
    Sub frm4CTRolEstimSQR_Design()
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        ' Index 0 is valid only once both pages are in the collection; it makes Input the tab
        ' shown on open.
        Me.TabControl1.SelectedIndex = 0

        Me.TabControl1.Size = New System.Drawing.Size(234, 188)

        ' The scroll bar, header panel and value panel are siblings on the page, so the scroll bar
        ' is not inside the panel it sits beside.
        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        Me.TabPage1.Controls.Add(Me.Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(484, 162)
        Me.TabPage1.Text = "Input"

        Me.VScrollBar1.Location = New System.Drawing.Point(227, 29)
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 135)

        Me.Paneliput.Controls.Add(Me.Label1)
        ' The panel starts 4 px above the page and Label1 sits at y 4 inside it, so the box's top
        ' lands at y 0 on the page; 4 plus 30 fills the 34 px panel height.
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(240, 34)

        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        ' Label1 is set up as a multiline box with a vertical scroll bar, limited to 30 characters
        ' of input.
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(240, 30)
        Me.Label1.Text = ""

        Me.Panelscroll1.Controls.Add(Me.lblValues2)
        Me.Panelscroll1.Controls.Add(Me.lblValues1)
        Me.Panelscroll1.Controls.Add(Me.cboval2)
        Me.Panelscroll1.Controls.Add(Me.lblValues4)
        Me.Panelscroll1.Controls.Add(Me.txtValues0)
        Me.Panelscroll1.Controls.Add(Me.cboval4)
        Me.Panelscroll1.Controls.Add(Me.lblValues7)
        Me.Panelscroll1.Controls.Add(Me.ComboBox4)
        Me.Panelscroll1.Controls.Add(Me.ComboBox3)
        Me.Panelscroll1.Controls.Add(Me.ComboBox1)
        Me.Panelscroll1.Controls.Add(Me.txtValues1)
        Me.Panelscroll1.Controls.Add(Me.lblValues5)
        Me.Panelscroll1.Controls.Add(Me.lblValues3)
        Me.Panelscroll1.Controls.Add(Me.lblValues6)
        Me.Panelscroll1.Controls.Add(Me.cboval1)
        Me.Panelscroll1.Controls.Add(Me.cboval0)
        Me.Panelscroll1.Controls.Add(Me.cboval3)
        Me.Panelscroll1.Controls.Add(Me.ComboBox2)
        ' At 240 px the panel is taller than the 162 px tab page, so rows below y 162 fall outside
        ' the page's visible area.
        Me.Panelscroll1.Size = New System.Drawing.Size(230, 240)

        ' Rows are 24 px apart from y 36 to y 180. Labels sit at x 2 and are 128 px wide, and
        ' inputs sit at x 130 and are 96 px wide, ending at 226 inside the 230 px panel. The
        ' numbering is offset: the label lblValuesN shares a row with cboval(N-1). For example,
        ' "Size" at y 60 pairs with cboval1, and lblValues6 and lblValues7 pair with txtValues0
        ' and txtValues1.
        Me.lblValues2.Location = New System.Drawing.Point(2, 60)
        Me.lblValues2.Size = New System.Drawing.Size(128, 20)
        Me.lblValues2.Text = "Size"

        Me.lblValues1.Location = New System.Drawing.Point(2, 36)
        Me.lblValues1.Size = New System.Drawing.Size(128, 20)
        Me.lblValues1.Text = "Material"

        Me.cboval2.Location = New System.Drawing.Point(130, 84)
        Me.cboval2.Size = New System.Drawing.Size(96, 22)

        Me.lblValues4.Location = New System.Drawing.Point(2, 108)
        Me.lblValues4.Size = New System.Drawing.Size(128, 20)
        Me.lblValues4.Text = "Number of Conductors "

        Me.txtValues0.Location = New System.Drawing.Point(130, 156)
        Me.txtValues0.Size = New System.Drawing.Size(96, 22)
        Me.txtValues0.Text = ""

        Me.cboval4.Location = New System.Drawing.Point(130, 132)
        Me.cboval4.Size = New System.Drawing.Size(96, 22)

        Me.lblValues7.Location = New System.Drawing.Point(2, 180)
        ' This label is 30 px tall to fit its longer caption. It starts at y 180, while txtValues1
        ' starts at y 182.
        Me.lblValues7.Size = New System.Drawing.Size(128, 30)
        Me.lblValues7.Text = "Tension for roller section"

        Me.ComboBox4.Location = New System.Drawing.Point(6, 212)
        Me.ComboBox4.Size = New System.Drawing.Size(98, 22)
        ' ComboBox1 to ComboBox4 share y 212 and overlap at x 6, 24, 42 and 58. They are hidden,
        ' so none of them shows on the page.
        Me.ComboBox4.Visible = False

        Me.ComboBox3.Location = New System.Drawing.Point(24, 212)
        Me.ComboBox3.Size = New System.Drawing.Size(98, 22)
        Me.ComboBox3.Visible = False

        Me.ComboBox1.Location = New System.Drawing.Point(42, 212)
        Me.ComboBox1.Size = New System.Drawing.Size(98, 22)
        Me.ComboBox1.Visible = False

        Me.txtValues1.Location = New System.Drawing.Point(130, 182)
        Me.txtValues1.Size = New System.Drawing.Size(96, 22)
        Me.txtValues1.Text = ""

        Me.lblValues5.Location = New System.Drawing.Point(2, 132)
        Me.lblValues5.Size = New System.Drawing.Size(128, 20)
        Me.lblValues5.Text = "Add-Sub Weight "

        Me.lblValues3.Location = New System.Drawing.Point(2, 84)
        Me.lblValues3.Size = New System.Drawing.Size(128, 20)
        Me.lblValues3.Text = "Weight Multiplier"

        Me.lblValues6.Location = New System.Drawing.Point(2, 156)
        Me.lblValues6.Size = New System.Drawing.Size(128, 20)
        Me.lblValues6.Text = "Height to roller (ft)"

        Me.cboval1.Location = New System.Drawing.Point(130, 60)
        Me.cboval1.Size = New System.Drawing.Size(96, 22)

        Me.cboval0.Location = New System.Drawing.Point(130, 36)
        Me.cboval0.Size = New System.Drawing.Size(96, 22)

        Me.cboval3.Location = New System.Drawing.Point(130, 108)
        Me.cboval3.Size = New System.Drawing.Size(96, 22)

        Me.ComboBox2.Location = New System.Drawing.Point(58, 212)
        Me.ComboBox2.Size = New System.Drawing.Size(98, 22)
        Me.ComboBox2.Visible = False

        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        ' Unlike TabPage1, this page's width is set to 226.
        Me.TabPage2.Size = New System.Drawing.Size(226, 162)
        Me.TabPage2.Text = "Output"

        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(240, 30)
        Me.lblTitle.Text = ""

        Me.txtValOP0.Location = New System.Drawing.Point(130, 40)
        Me.txtValOP0.Size = New System.Drawing.Size(96, 22)
        Me.txtValOP0.Text = ""

        Me.lblValO1.Location = New System.Drawing.Point(2, 42)
        Me.lblValO1.Size = New System.Drawing.Size(126, 20)
        Me.lblValO1.Text = "Dist. bet. rollers (ft)"
        ' The call comes after the output label's text is set and before the output controls below
        ' are added to Panelscroll2. When it runs, Panelscroll2 does not yet hold txtValOP0,
        ' lblValO1 or Panelsave from this method.
        Call Add_menu_items()
        Me.Panelscroll2.Controls.Add(Me.txtValOP0)
        Me.Panelscroll2.Controls.Add(Me.lblValO1)
        Me.Panelscroll2.Controls.Add(Me.Panelsave)
        ' The panel is 160 px tall. The save panel's 58 plus 86 px reaches y 144, so it fits
        ' inside.
        Me.Panelscroll2.Size = New System.Drawing.Size(228, 160)

        Me.Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        Me.Panelsave.Location = New System.Drawing.Point(11, 58)
        Me.Panelsave.Size = New System.Drawing.Size(202, 86)
        ' The file-name panel, with its Save and Cancel buttons, starts hidden. Only code
        ' elsewhere can make it appear.
        Me.Panelsave.Visible = False

        Me.Panel18.BackColor = System.Drawing.Color.Black
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        ' This 1 px wide black strip draws a line down the left edge. Its 102 px height runs past
        ' the 86 px save panel, so the panel clips it to the 84 px below y 2.
        Me.Panel18.Size = New System.Drawing.Size(1, 102)

        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 6)
        Me.Label2.Size = New System.Drawing.Size(186, 22)
        Me.Label2.Text = "File Name :"

        Me.TextBox3.Location = New System.Drawing.Point(6, 32)
        Me.TextBox3.Size = New System.Drawing.Size(188, 22)
        Me.TextBox3.Text = ""

        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttonsave.Location = New System.Drawing.Point(24, 60)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"

        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(104, 60)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"

        ' lblTitle gets the same settings as Label1, and this panel mirrors Paneliput at y -4.
        Me.Paneloput.Controls.Add(Me.lblTitle)
        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New System.Drawing.Size(240, 34)

        Me.VScrollBar2.Location = New System.Drawing.Point(227, 29)
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 135)

        ' The tab control is 234 px wide, matching the client width, and its 188 px height leaves
        ' 4 px of the 192 px client area below it.
        Me.ClientSize = New System.Drawing.Size(234, 192)
        Me.Controls.Add(Me.TabControl1)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False

        ' The fill routine runs last, after the tab control has been added to the form and the
        ' menu has been assigned.
        Call frm4CTRolEstimfill()
    End Sub

#Region " Windows Form Designer generated code "

#End Region

End Class

' Builds the cable-tension input and output screens at run time by adding controls to their
' containers and setting each one's position, size and text. The tab control gets an Input page
' and an Output page. Each page has a gray header box at the top, a vertical scroll bar on the
' right, and a panel that is taller than the page and holds label and field rows. The Output page
' also holds a hidden file-name panel with Save and Cancel buttons. Every control used here must
' already exist as a field of the form before this method runs, because the method only adds and
' configures them.
Partial Public Class CommonFormELECT
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Sub frm4CableTensionLAND_DesignLR()

        'TabPage1
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
        ' Index 0 is TabPage1, the first page added, so the form opens on the Input page.
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(314, 187)

        ' Each row's label sits at x=2 and is 182 wide. Its field sits at x=186 and is 118 wide,
        ' so it ends at x=304, just inside the page's 306-pixel width.
        TabPage1.Controls.Add(VScrollBar1)
        ' The header panel starts at y=-4 and Label1 sits 4 pixels down inside it. Label1
        ' therefore shows from the page's top edge to y=30, and the scroll bar at y=29 begins
        ' directly beneath it.
        TabPage1.Controls.Add(Paneliput)
        TabPage1.Controls.Add(Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(306, 161)
        Me.TabPage1.Text = "Input"

        Me.VScrollBar1.Location = New System.Drawing.Point(307, 29)
        ' The bar's position does nothing on its own here. Moving Panelscroll1 to match it has to
        ' happen in scroll-handling code.
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 136)

        Paneliput.Controls.Add(Label1)
        Paneliput.Location = New System.Drawing.Point(0, -4)
        Paneliput.Size = New System.Drawing.Size(320, 34)

        Label1.BackColor = System.Drawing.Color.Gainsboro
        Label1.Location = New System.Drawing.Point(0, 4)
        Label1.MaxLength = 30
        Label1.Multiline = True
        Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Label1.Size = New System.Drawing.Size(320, 30)
        Label1.Text = ""

        Panelscroll1.Controls.Add(lblValues5)
        Panelscroll1.Controls.Add(cboval4)
        Panelscroll1.Controls.Add(lblValues2)
        Panelscroll1.Controls.Add(lblValues1)
        Panelscroll1.Controls.Add(lblValues3)
        Panelscroll1.Controls.Add(lblValues4)
        Panelscroll1.Controls.Add(lblValues7)
        Panelscroll1.Controls.Add(cboval3)
        Panelscroll1.Controls.Add(lblValues9)
        Panelscroll1.Controls.Add(cboval2)
        Panelscroll1.Controls.Add(cboval1)
        Panelscroll1.Controls.Add(cboval0)
        Panelscroll1.Controls.Add(cboval7)
        Panelscroll1.Controls.Add(cboval6)
        Panelscroll1.Controls.Add(lblValues6)
        Panelscroll1.Controls.Add(lblValues8)
        Panelscroll1.Controls.Add(cboval5)
        Panelscroll1.Controls.Add(txtValues0)
        ' The panel is 260 tall but the page is only 161, so only part of the rows can be seen at
        ' once, which is why VScrollBar1 is placed beside it.
        Panelscroll1.Size = New System.Drawing.Size(310, 260)

        ' Input rows are spaced 24 pixels apart from y=34 to y=228. Labels sit 2 pixels lower than
        ' their field (for example 132 against 130) so the text lines up with the field.
        lblValues5.Location = New System.Drawing.Point(2, 132)
        lblValues5.Size = New System.Drawing.Size(182, 20)
        lblValues5.Text = "Number of Conductors "
        cboval4.Location = New System.Drawing.Point(186, 130)
        cboval4.Size = New System.Drawing.Size(118, 22)

        lblValues2.Location = New System.Drawing.Point(2, 60)
        lblValues2.Size = New System.Drawing.Size(182, 20)
        lblValues2.Text = "Size"

        lblValues1.Location = New System.Drawing.Point(2, 36)
        lblValues1.Size = New System.Drawing.Size(182, 20)
        lblValues1.Text = "Material"

        lblValues3.Location = New System.Drawing.Point(2, 84)
        lblValues3.Size = New System.Drawing.Size(182, 20)
        lblValues3.Text = "Coefficient of Friction "
        lblValues4.Location = New System.Drawing.Point(2, 108)
        lblValues4.Size = New System.Drawing.Size(182, 20)
        lblValues4.Text = "Weight Multiplier"
        lblValues7.Location = New System.Drawing.Point(2, 180)
        lblValues7.Size = New System.Drawing.Size(182, 20)
        lblValues7.Text = "Add-Sub Weight "
        cboval3.Location = New System.Drawing.Point(186, 106)
        cboval3.Size = New System.Drawing.Size(118, 22)
        lblValues9.Location = New System.Drawing.Point(2, 228)
        lblValues9.Size = New System.Drawing.Size(182, 20)
        lblValues9.Text = "Incline up-down "
        cboval2.Location = New System.Drawing.Point(186, 82)
        cboval2.Size = New System.Drawing.Size(118, 22)
        ' Fields pair with labels by y position, not by number. cboval0 at y=34 goes with
        ' Material, cboval1 with Size, cboval2 with friction, cboval3 with weight multiplier and
        ' cboval4 with conductors.
        cboval1.Location = New System.Drawing.Point(186, 58)
        cboval1.Size = New System.Drawing.Size(118, 22)
        cboval0.Location = New System.Drawing.Point(186, 34)
        cboval0.Size = New System.Drawing.Size(118, 22)
        cboval7.Location = New System.Drawing.Point(186, 228)
        cboval7.Size = New System.Drawing.Size(118, 22)
        cboval6.Location = New System.Drawing.Point(186, 204)
        cboval6.Size = New System.Drawing.Size(118, 22)

        lblValues6.Location = New System.Drawing.Point(2, 156)
        lblValues6.Size = New System.Drawing.Size(182, 20)
        lblValues6.Text = "Length (ft)"
        lblValues8.Location = New System.Drawing.Point(2, 204)
        lblValues8.Size = New System.Drawing.Size(182, 20)
        lblValues8.Text = "Degrees of incline"
        ' After the Length row, the numbering shifts. txtValues0 at y=154 pairs with lblValues6,
        ' cboval5 at y=180 with lblValues7, cboval6 with lblValues8 and cboval7 with lblValues9.
        cboval5.Location = New System.Drawing.Point(186, 180)
        cboval5.Size = New System.Drawing.Size(118, 22)
        txtValues0.Location = New System.Drawing.Point(186, 154)
        txtValues0.Size = New System.Drawing.Size(118, 22)

        'TabPage2
        TabPage2.Controls.Add(VScrollBar2)
        TabPage2.Controls.Add(Paneloput)
        TabPage2.Controls.Add(Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(306, 161)
        Me.TabPage2.Text = "Output"

        ' This copies the Input page's scroll bar settings, so both pages scroll in the same
        ' range.
        VScrollBar2.Location = New System.Drawing.Point(307, 29)
        VScrollBar2.Maximum = 91
        VScrollBar2.Size = New System.Drawing.Size(13, 136)

        Paneloput.Controls.Add(lblTitle)
        Paneloput.Location = New System.Drawing.Point(0, -4)
        Paneloput.Size = New System.Drawing.Size(320, 34)

        lblTitle.BackColor = System.Drawing.Color.Gainsboro
        lblTitle.Location = New System.Drawing.Point(0, 4)
        lblTitle.MaxLength = 30
        lblTitle.Multiline = True
        lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        lblTitle.Size = New System.Drawing.Size(320, 30)
        lblTitle.Text = ""

        ' Output fields line up with their labels by y and run one number behind them. txtValOP0
        ' goes with lblValO1 (circular mil area) and txtValOP5 goes with lblValO6 (pulling
        ' tension).
        Panelscroll2.Controls.Add(lblValO4)
        Panelscroll2.Controls.Add(txtValOP2)
        Panelscroll2.Controls.Add(txtValOP5)
        Panelscroll2.Controls.Add(lblValO5)
        Panelscroll2.Controls.Add(txtValOP4)
        Panelscroll2.Controls.Add(txtValOP3)
        Panelscroll2.Controls.Add(txtValOP1)
        Panelscroll2.Controls.Add(txtValOP0)
        Panelscroll2.Controls.Add(lblValO6)
        Panelscroll2.Controls.Add(lblValO3)
        Panelscroll2.Controls.Add(lblValO2)
        Panelscroll2.Controls.Add(lblValO1)
        Panelscroll2.Controls.Add(Panelsave)
        Panelscroll2.Size = New System.Drawing.Size(310, 260)

        ' The save panel starts hidden and, when shown, covers the output rows between y=36 and
        ' y=146 of Panelscroll2. Showing and hiding it is left to other code.
        Panelsave.BackColor = System.Drawing.Color.White
        Panelsave.Controls.Add(Panel18)
        Panelsave.Controls.Add(Label2)
        Panelsave.Controls.Add(TextBox3)
        Panelsave.Controls.Add(Buttonsave)
        Panelsave.Controls.Add(Buttoncancel)
        Panelsave.Location = New System.Drawing.Point(24, 36)
        Panelsave.Size = New System.Drawing.Size(260, 110)
        Panelsave.Visible = False

        ' This is a 1-pixel-wide black strip down the panel's left edge, which draws a border line
        ' against the white background.
        Panel18.BackColor = System.Drawing.Color.Black
        Panel18.Location = New System.Drawing.Point(0, 2)
        Panel18.Size = New System.Drawing.Size(1, 102)
        Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Label2.ForeColor = System.Drawing.Color.Black
        Label2.Location = New System.Drawing.Point(6, 6)
        Label2.Size = New System.Drawing.Size(250, 22)
        Label2.Text = "File Name :"
        TextBox3.Location = New System.Drawing.Point(4, 36)
        TextBox3.Size = New System.Drawing.Size(252, 22)
        TextBox3.Text = ""
        Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttonsave.Location = New System.Drawing.Point(22, 78)
        Buttonsave.Size = New System.Drawing.Size(70, 20)
        Buttonsave.Text = "Save"

        Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttoncancel.Location = New System.Drawing.Point(154, 78)
        Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Buttoncancel.Text = "Cancel"

        lblValO4.Location = New System.Drawing.Point(2, 122)
        lblValO4.Size = New System.Drawing.Size(182, 22)
        lblValO4.Text = "Maximum Pulling Length (ft)"

        ' Output rows are about 28 pixels apart, wider than the input spacing, to leave room for
        ' the two-line weight label, which is 28 tall.
        txtValOP2.Location = New System.Drawing.Point(186, 94)
        txtValOP2.Size = New System.Drawing.Size(118, 22)
        txtValOP5.Location = New System.Drawing.Point(186, 178)
        txtValOP5.Size = New System.Drawing.Size(118, 22)

        lblValO5.Location = New System.Drawing.Point(2, 150)
        lblValO5.Size = New System.Drawing.Size(182, 22)
        lblValO5.Text = "Reel Tension (lb)"
        txtValOP4.Location = New System.Drawing.Point(186, 150)
        txtValOP4.Size = New System.Drawing.Size(118, 22)
        txtValOP3.Location = New System.Drawing.Point(186, 122)
        txtValOP3.Size = New System.Drawing.Size(118, 22)
        txtValOP1.Location = New System.Drawing.Point(186, 66)
        txtValOP1.Size = New System.Drawing.Size(118, 22)
        txtValOP0.Location = New System.Drawing.Point(186, 38)
        txtValOP0.Size = New System.Drawing.Size(118, 22)

        lblValO6.Location = New System.Drawing.Point(2, 178)
        lblValO6.Size = New System.Drawing.Size(182, 22)
        lblValO6.Text = "Pulling Tension (lb)"

        lblValO3.Location = New System.Drawing.Point(2, 96)
        lblValO3.Size = New System.Drawing.Size(182, 22)
        lblValO3.Text = "Maximum Pulling Tension (lb)"

        lblValO2.Location = New System.Drawing.Point(2, 66)
        lblValO2.Size = New System.Drawing.Size(182, 28)
        lblValO2.Text = "Total Weight of one foot of wire(s)"
        lblValO1.Location = New System.Drawing.Point(2, 38)
        lblValO1.Size = New System.Drawing.Size(182, 22)
        lblValO1.Text = "Circular mil area "

        ' The client area is 166 high, while the tab control set above is 187, so the control
        ' extends past the visible client area.
        Me.ClientSize = New System.Drawing.Size(314, 166)
        Me.Controls.Add(TabControl1)
        ' The form takes MainMenu1 as its menu, and with MinimizeBox turned off the window offers
        ' no minimize button.
        Me.Menu = MainMenu1
        Me.MinimizeBox = False
    End Sub

#End Region

End Class

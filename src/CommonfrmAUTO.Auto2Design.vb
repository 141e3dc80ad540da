' Builds the layout of a two-tab scale calculator form in code. The Input tab holds a header text
' box and three labelled entry rows; the Output tab holds a header text box, two labelled result
' rows and a hidden file-name save panel. Each page is filled from the outside in: the page gets
' its children, then each panel gets its own children and geometry. The menu, form properties and
' the auto2_fill call come only after both pages are fully built.
Option Strict Off
Option Explicit On

Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public Sub Auto2_design()
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
        ' Selecting index 0 makes the Input page the one shown when the form opens.
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New System.Drawing.Size(240, 268)

        ' Controls added earlier sit higher in the z-order, so the scroll bar and header panel
        ' draw over Panelscroll1, which keeps its default location at 0,0 and overlaps them.
        TabPage1.Controls.Add(VScrollBar1)
        TabPage1.Controls.Add(Paneliput)
        TabPage1.Controls.Add(Panelscroll1)
        TabPage1.Location = New System.Drawing.Point(4, 4)
        TabPage1.Size = New System.Drawing.Size(232, 242)
        TabPage1.Text = "Input"
        VScrollBar1.Location = New System.Drawing.Point(227, 29)
        ' With the default LargeChange of 10, the highest value a user can scroll to is 91 - 10 +
        ' 1 = 82, not 91.
        VScrollBar1.Maximum = 91
        VScrollBar1.Size = New System.Drawing.Size(13, 217)
        Paneliput.Controls.Add(Label1)
        ' The header panel starts 4 pixels above the page and its text box sits 4 pixels into the
        ' panel, so the box's top edge lands at page y = 0. It reaches y = 30, just below the
        ' scroll bar's top at 29.
        Paneliput.Location = New System.Drawing.Point(0, -4)
        Paneliput.Size = New System.Drawing.Size(240, 34)
        Label1.BackColor = System.Drawing.Color.Gainsboro
        Label1.Location = New System.Drawing.Point(0, 4)
        ' Although named as a label, it is configured as a multiline, vertically scrolling text
        ' box capped at 30 characters.
        Label1.MaxLength = 30
        Label1.Multiline = True
        Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Label1.Size = New System.Drawing.Size(240, 30)
        Label1.Text = ""
        Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Panelscroll1.Controls.Add(txtValues1)
        Panelscroll1.Controls.Add(txtValues0)
        Panelscroll1.Controls.Add(cboval0)
        Panelscroll1.Controls.Add(lblValues3)
        Panelscroll1.Controls.Add(lblValues2)
        Panelscroll1.Controls.Add(lblValues1)
        Panelscroll1.Size = New System.Drawing.Size(228, 238)
        ' Entry rows are spaced 36 pixels apart (y = 48, 84, 120), with captions at x = 2 and
        ' fields at x = 128. A 96-pixel field therefore ends at x = 224, left of the scroll bar at
        ' 227.
        txtValues1.Location = New System.Drawing.Point(128, 120)
        txtValues1.Size = New System.Drawing.Size(96, 22)
        txtValues1.Text = ""
        txtValues0.Location = New System.Drawing.Point(128, 84)
        txtValues0.Size = New System.Drawing.Size(96, 22)
        txtValues0.Text = ""
        cboval0.Location = New System.Drawing.Point(128, 48)
        cboval0.Size = New System.Drawing.Size(96, 22)
        lblValues3.Location = New System.Drawing.Point(2, 120)
        lblValues3.Size = New System.Drawing.Size(124, 32)
        lblValues3.Text = "Life Size Feet (to be scaled) "
        lblValues2.Location = New System.Drawing.Point(2, 84)
        lblValues2.Size = New System.Drawing.Size(124, 22)
        lblValues2.Text = "Model Scale Fraction "
        lblValues1.Location = New System.Drawing.Point(2, 48)
        lblValues1.Size = New System.Drawing.Size(124, 22)
        lblValues1.Text = "Current Model Scale "
        TabPage2.Controls.Add(VScrollBar2)
        TabPage2.Controls.Add(Paneloput)
        TabPage2.Controls.Add(Panelscroll2)
        TabPage2.Location = New System.Drawing.Point(4, 4)
        TabPage2.Size = New System.Drawing.Size(232, 242)
        TabPage2.Text = "Output"
        ' The Output page repeats the Input page's geometry, so both tabs look alike when
        ' switched.
        VScrollBar2.Location = New System.Drawing.Point(227, 29)
        VScrollBar2.Maximum = 91
        VScrollBar2.Size = New System.Drawing.Size(13, 217)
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
        Panelscroll2.Controls.Add(txtValOP1)
        Panelscroll2.Controls.Add(txtValOP0)
        Panelscroll2.Controls.Add(lblValO2)
        Panelscroll2.Controls.Add(lblValO1)
        Panelscroll2.Controls.Add(Panelsave)
        Panelscroll2.Size = New System.Drawing.Size(228, 238)
        ' Output rows sit 38 pixels apart (y = 48 and 86) rather than the Input page's 36.
        txtValOP1.Location = New System.Drawing.Point(128, 86)
        txtValOP1.Size = New System.Drawing.Size(96, 22)
        txtValOP1.Text = ""
        txtValOP0.Location = New System.Drawing.Point(128, 48)
        txtValOP0.Size = New System.Drawing.Size(96, 22)
        txtValOP0.Text = ""
        lblValO2.Location = New System.Drawing.Point(2, 86)
        lblValO2.Size = New System.Drawing.Size(124, 22)
        lblValO2.Text = "Inches (scale size) "
        lblValO1.Location = New System.Drawing.Point(2, 48)
        lblValO1.Size = New System.Drawing.Size(124, 22)
        lblValO1.Text = "Inches = 1 foot "
        Panelsave.BackColor = System.Drawing.Color.White
        Panelsave.Controls.Add(Panel6)
        Panelsave.Controls.Add(Panel18)
        Panelsave.Controls.Add(Label2)
        Panelsave.Controls.Add(TextBox3)
        Panelsave.Controls.Add(Buttonsave)
        Panelsave.Controls.Add(Buttoncancel)
        ' The save panel sits at y = 80 inside the output scroll area, over the rows' region. It
        ' starts hidden, so the result rows are visible until something sets Visible to True.
        Panelsave.Location = New System.Drawing.Point(9, 80)
        Panelsave.Size = New System.Drawing.Size(216, 122)
        Panelsave.Visible = False
        Panel6.BackColor = System.Drawing.Color.Black
        Panel6.Location = New System.Drawing.Point(258, 0)
        Panel6.Size = New System.Drawing.Size(2, 112)
        Panel18.BackColor = System.Drawing.Color.Black
        ' This 1-pixel-wide black strip, 102 pixels tall, forms a left border line on the white
        ' save panel.
        Panel18.Location = New System.Drawing.Point(0, 2)
        Panel18.Size = New System.Drawing.Size(1, 102)
        Label2.Font = New System.Drawing.Font("Tahoma", 12, System.Drawing.FontStyle.Regular)
        Label2.ForeColor = System.Drawing.Color.Black
        Label2.Location = New System.Drawing.Point(8, 6)
        Label2.Size = New System.Drawing.Size(200, 22)
        Label2.Text = "File Name :"
        TextBox3.Location = New System.Drawing.Point(8, 36)
        TextBox3.Size = New System.Drawing.Size(200, 22)
        TextBox3.Text = ""
        Buttonsave.Font = New System.Drawing.Font("Tahoma", 9, System.Drawing.FontStyle.Bold)
        ' The two 70-pixel buttons sit at x = 32 and x = 112, leaving a 10-pixel gap and margins
        ' of 32 and 34 pixels inside the 216-pixel panel.
        Buttonsave.Location = New System.Drawing.Point(32, 78)
        Buttonsave.Size = New System.Drawing.Size(70, 20)
        Buttonsave.Text = "Save"
        Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9, System.Drawing.FontStyle.Bold)
        Buttoncancel.Location = New System.Drawing.Point(112, 78)
        Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Buttoncancel.Text = "Cancel"
        ' Menu items are added before MainMenu1 is assigned to the form.
        Add_menu_items()
        Me.Controls.Add(TabControl1)
        Me.Menu = MainMenu1
        MinimizeBox = False
        Text = "Model Car Life Size Scale  - EngCalc"
        ' auto2_fill runs last, after every control is sized, placed and attached to the form.
        auto2_fill()
	End Sub
#End Region
End Class

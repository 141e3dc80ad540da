' Builds the layout of a two-tab form for estimating a year's gas cost. The Input tab pairs labels
' with combo boxes and text boxes for vehicle, miles per gallon, annual miles and gas price. The
' Output tab shows one result box and a hidden file-name prompt with Save and Cancel buttons. The
' method only sets properties and parents controls that already exist. Then it attaches the tab
' control and menu, sets the title, and finally calls auto3_fill.
Option Strict Off
Option Explicit On

Partial Public Class CommonfrmAUTO
	Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
#End Region
''' <summary>
''' Every control named here must already be constructed before this runs, because a Nothing field
''' would throw on its first property access. Steps run in a fixed order: each tab's contents, then
''' the form-level menu and title, and auto3_fill last.
''' </summary>
Public Sub Auto3_design()
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
        ' Index 0 is TabPage1, so the form opens on the Input tab.
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New System.Drawing.Size(240, 268)
        '
        'TabPage1
        '
        TabPage1.Controls.Add(VScrollBar1)
        ' In WinForms, earlier-added children sit higher in the z-order, so VScrollBar1 draws in
        ' front of both panels and Paneliput in front of Panelscroll1 where they overlap.
        TabPage1.Controls.Add(Paneliput)
        TabPage1.Controls.Add(Panelscroll1)
        TabPage1.Location = New System.Drawing.Point(4, 4)
        TabPage1.Size = New System.Drawing.Size(232, 242)
        TabPage1.Text = "Input"
        '
        'VScrollBar1
        '
        VScrollBar1.Location = New System.Drawing.Point(227, 29)
        ' With the default LargeChange of 10, the highest Value a user can reach by scrolling is
        ' 91 - 10 + 1 = 82.
        VScrollBar1.Maximum = 91
        VScrollBar1.Size = New System.Drawing.Size(13, 217)
        '
        'Paneliput
        '
        Paneliput.Controls.Add(Label1)
        ' The panel starts at y -4 and its child at y 4, so the header box's top lands at y 0 on
        ' the tab page.
        Paneliput.Location = New System.Drawing.Point(0, -4)
        Paneliput.Size = New System.Drawing.Size(240, 34)
        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.Gainsboro
        Label1.Location = New System.Drawing.Point(0, 4)
        ' Despite its name, Label1 is used as a multiline text box, capped at 30 characters and
        ' starting empty, which serves as the gray header strip.
        Label1.MaxLength = 30
        Label1.Multiline = True
        Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Label1.Size = New System.Drawing.Size(240, 30)
        Label1.Text = ""
        Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panelscroll1
        '
        Panelscroll1.Controls.Add(lblValues4)
        Panelscroll1.Controls.Add(lblValues3)
        Panelscroll1.Controls.Add(lblValues2)
        Panelscroll1.Controls.Add(lblValues1)
        Panelscroll1.Controls.Add(ComboBox2)
        Panelscroll1.Controls.Add(ComboBox1)
        Panelscroll1.Controls.Add(cboval1)
        Panelscroll1.Controls.Add(lblValues5)
        Panelscroll1.Controls.Add(txtValues2)
        Panelscroll1.Controls.Add(txtValues1)
        Panelscroll1.Controls.Add(txtValues0)
        Panelscroll1.Controls.Add(cboval0)
        Panelscroll1.Size = New System.Drawing.Size(228, 238)
        '
        'lblValues4
        '
        lblValues4.Location = New System.Drawing.Point(2, 136)
        lblValues4.Size = New System.Drawing.Size(126, 32)
        lblValues4.Text = "Annual Miles(To The Nearest 1000 ) "
        '
        'lblValues3
        '
        lblValues3.Location = New System.Drawing.Point(2, 102)
        lblValues3.Size = New System.Drawing.Size(126, 30)
        lblValues3.Text = "Average miles per gallon "
        '
        'lblValues2
        '
        lblValues2.Location = New System.Drawing.Point(2, 70)
        lblValues2.Size = New System.Drawing.Size(126, 22)
        lblValues2.Text = "Vehicle(Other)"
        '
        'lblValues1
        '
        lblValues1.Location = New System.Drawing.Point(2, 38)
        lblValues1.Size = New System.Drawing.Size(126, 22)
        lblValues1.Text = "Vehicle(American)"
        '
        'ComboBox2
        '
        ComboBox2.Location = New System.Drawing.Point(16, 206)
        ComboBox2.Size = New System.Drawing.Size(98, 22)
        ComboBox2.Visible = False
        '
        'ComboBox1
        '
        ComboBox1.Location = New System.Drawing.Point(118, 206)
        ComboBox1.Size = New System.Drawing.Size(98, 22)
        ComboBox1.Visible = False
        '
        'cboval1
        '
        cboval1.Location = New System.Drawing.Point(128, 70)
        cboval1.Size = New System.Drawing.Size(96, 22)
        '
        'lblValues5
        '
        lblValues5.Location = New System.Drawing.Point(2, 170)
        lblValues5.Size = New System.Drawing.Size(126, 28)
        lblValues5.Text = "Price Per Gallon Of Gas "
        '
        'txtValues2
        '
        txtValues2.Location = New System.Drawing.Point(128, 170)
        txtValues2.Size = New System.Drawing.Size(96, 22)
        txtValues2.Text = ""
        '
        'txtValues1
        '
        txtValues1.Location = New System.Drawing.Point(128, 136)
        txtValues1.Size = New System.Drawing.Size(96, 22)
        txtValues1.Text = ""
        '
        'txtValues0
        '
        txtValues0.Location = New System.Drawing.Point(128, 102)
        txtValues0.Size = New System.Drawing.Size(96, 22)
        txtValues0.Text = ""
        '
        'cboval0
        '
        cboval0.Location = New System.Drawing.Point(128, 38)
        cboval0.Size = New System.Drawing.Size(96, 22)
        '
        'TabPage2
        '
        TabPage2.Controls.Add(VScrollBar2)
        ' The Output tab copies the Input tab's structure: a front scroll bar, a header panel and
        ' a scroll panel with the same sizes and positions.
        TabPage2.Controls.Add(Paneloput)
        TabPage2.Controls.Add(Panelscroll2)
        TabPage2.Location = New System.Drawing.Point(4, 4)
        TabPage2.Size = New System.Drawing.Size(232, 242)
        TabPage2.Text = "Output"
        '
        'VScrollBar2
        '
        VScrollBar2.Location = New System.Drawing.Point(227, 29)
        VScrollBar2.Maximum = 91
        VScrollBar2.Size = New System.Drawing.Size(13, 217)
        '
        'Paneloput
        '
        Paneloput.Controls.Add(lblTitle)
        Paneloput.Location = New System.Drawing.Point(0, -4)
        Paneloput.Size = New System.Drawing.Size(240, 34)
        '
        'lblTitle
        '
        lblTitle.BackColor = System.Drawing.Color.Gainsboro
        lblTitle.Location = New System.Drawing.Point(0, 4)
        lblTitle.MaxLength = 30
        lblTitle.Multiline = True
        lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        lblTitle.Size = New System.Drawing.Size(240, 30)
        lblTitle.Text = ""
        lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panelscroll2
        '
        Panelscroll2.Controls.Add(txtValOP0)
        Panelscroll2.Controls.Add(lblValO1)
        ' Panelsave is added last, so it draws behind txtValOP0 and lblValO1. It starts at y 80,
        ' below the result row that ends at 44+32=76.
        Panelscroll2.Controls.Add(Panelsave)
        Panelscroll2.Size = New System.Drawing.Size(228, 238)
        '
        'txtValOP0
        '
        txtValOP0.Location = New System.Drawing.Point(128, 44)
        txtValOP0.Size = New System.Drawing.Size(96, 22)
        txtValOP0.Text = ""
        '
        'lblValO1
        '
        lblValO1.Location = New System.Drawing.Point(2, 44)
        lblValO1.Size = New System.Drawing.Size(126, 32)
        lblValO1.Text = "Expense For One Years's Gas "
        '
        'Panelsave
        '
        Panelsave.BackColor = System.Drawing.Color.White
        Panelsave.Controls.Add(Panel6)
        Panelsave.Controls.Add(Panel18)
        Panelsave.Controls.Add(Label2)
        Panelsave.Controls.Add(TextBox3)
        Panelsave.Controls.Add(Buttonsave)
        Panelsave.Controls.Add(Buttoncancel)
        Panelsave.Location = New System.Drawing.Point(9, 80)
        Panelsave.Size = New System.Drawing.Size(216, 122)
        ' The save prompt starts hidden, so the Output tab first shows only the result.
        Panelsave.Visible = False
        '
        'Panel6
        '
        Panel6.BackColor = System.Drawing.Color.Black
        Panel6.Location = New System.Drawing.Point(258, 0)
        Panel6.Size = New System.Drawing.Size(2, 112)
        '
        'Panel18
        '
        Panel18.BackColor = System.Drawing.Color.Black
        ' A black strip 1 px wide and 102 px tall that draws a line down Panelsave's left edge.
        Panel18.Location = New System.Drawing.Point(0, 2)
        Panel18.Size = New System.Drawing.Size(1, 102)
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 12, System.Drawing.FontStyle.Regular)
        Label2.ForeColor = System.Drawing.Color.Black
        Label2.Location = New System.Drawing.Point(8, 6)
        Label2.Size = New System.Drawing.Size(200, 22)
        Label2.Text = "File Name :"
        '
        'TextBox3
        '
        TextBox3.Location = New System.Drawing.Point(8, 36)
        TextBox3.Size = New System.Drawing.Size(200, 22)
        TextBox3.Text = ""
        '
        'Buttonsave
        '
        Buttonsave.Font = New System.Drawing.Font("Tahoma", 9, System.Drawing.FontStyle.Bold)
        ' Both buttons share y 78 and width 70. Save spans x 32 to 102 and Cancel starts at 112,
        ' leaving a 10 px gap.
        Buttonsave.Location = New System.Drawing.Point(32, 78)
        Buttonsave.Size = New System.Drawing.Size(70, 20)
        Buttonsave.Text = "Save"
        '
        'Buttoncancel
        '
        Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9, System.Drawing.FontStyle.Bold)
        Buttoncancel.Location = New System.Drawing.Point(112, 78)
        Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Buttoncancel.Text = "Cancel"
        '
        'CommonfrmAUTO
        '
        Add_menu_items()
        ' The tab control joins the form only after both pages are filled, so the whole tree is
        ' parented in one step.
        Me.Controls.Add(TabControl1)
        Menu = MainMenu1
        MinimizeBox = False
        Text = "Annual Gas Cost Approximation  - EngCalc"

        ' Called last, after every control is placed and the menu is attached, so it runs against
        ' the finished layout.
        auto3_fill()

    End Sub

End Class

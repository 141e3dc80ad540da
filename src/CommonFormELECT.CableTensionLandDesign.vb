' Builds the cable-tension land design screen in code on the shared partial form. The screen has
' an Input tab of labelled selectors and an Output tab of result boxes with a hidden file-name
' panel. Each tab stacks a header box above a panel of rows, with a vertical scroll bar placed
' beside them. The rows use one grid: labels at x=2 and 182 wide, fields at x=186 and 118 wide,
' ending at 304 inside the 306-wide page. Menu setup and the fill routine run only after every
' control is parented and placed.
Option Strict Off
Option Explicit On 
Partial Public Class CommonFormELECT
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the Input and Output tabs, then attaches the menu and calls frm4CableTensionfill.
    ''' </summary>
    Public Sub frm4CableTensionLAND_Design()


        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
        ' Index 0 is the Input tab, so the form opens on the input rows.
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New Size(314, 187)

        TabPage1.Controls.Add(VScrollBar1)
        TabPage1.Controls.Add(Paneliput)
        TabPage1.Controls.Add(Panelscroll1)

        TabPage1.Location = New Point(4, 4)
        TabPage1.Size = New Size(306, 161)
        TabPage1.Text = "Input"
        'VScrollBar1

        VScrollBar1.Location = New Point(307, 29)
        ' The same Maximum of 91 is set on VScrollBar2 for the Output tab.
        VScrollBar1.Maximum = 91
        VScrollBar1.Size = New Size(13, 136)


        Paneliput.Controls.Add(Label1)
        ' The panel starts at y=-4 and Label1 sits at y=4 inside it, so the header box shows at
        ' y=0 on the page.
        Paneliput.Location = New Point(0, -4)

        Paneliput.Size = New Size(320, 34)

        Label1.BackColor = Color.Gainsboro
        Label1.Location = New Point(0, 4)
        ' Label1 is set up as an editable box: it takes at most 30 characters, wraps over lines
        ' and scrolls vertically.
        Label1.MaxLength = 30
        Label1.Multiline = True
        Label1.ScrollBars = ScrollBars.Vertical
        Label1.Size = New Size(320, 30)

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
        ' At 260 pixels the row panel is taller than the 161-pixel page, so rows below y=161
        ' (Add-Sub Weight, Degrees of incline, Incline up-down) fall past the page's bottom edge.
        Panelscroll1.Size = New Size(310, 260)

        ' Rows step by 24 pixels from y=36: Material 36, Size 60, Friction 84, Weight Multiplier
        ' 108, Conductors 132, Length 156, and so on down to Incline 228. Each selector is 2
        ' pixels above its label.
        lblValues5.Location = New Point(2, 132)
        lblValues5.Size = New Size(182, 20)
        lblValues5.Text = "Number of Conductors "
        cboval4.Location = New Point(186, 130)
        cboval4.Size = New Size(118, 22)


        lblValues2.Location = New Point(2, 60)
        lblValues2.Size = New Size(182, 20)
        lblValues2.Text = "Size"

        lblValues1.Location = New Point(2, 36)
        lblValues1.Size = New Size(182, 20)
        lblValues1.Text = "Material"
        lblValues3.Location = New Point(2, 84)
        lblValues3.Size = New Size(182, 20)
        lblValues3.Text = "Coefficient of Friction "

        lblValues4.Location = New Point(2, 108)
        lblValues4.Size = New Size(182, 20)
        lblValues4.Text = "Weight Multiplier"

        lblValues7.Location = New Point(2, 180)
        lblValues7.Size = New Size(182, 20)
        lblValues7.Text = "Add-Sub Weight "

        cboval3.Location = New Point(186, 106)
        cboval3.Size = New Size(118, 22)

        lblValues9.Location = New Point(2, 228)
        lblValues9.Size = New Size(182, 20)
        lblValues9.Text = "Incline up-down "

        cboval2.Location = New Point(186, 82)
        cboval2.Size = New Size(118, 22)
        cboval1.Location = New Point(186, 58)
        cboval1.Size = New Size(118, 22)
        cboval0.Location = New Point(186, 34)
        cboval0.Size = New Size(118, 22)
        cboval7.Location = New Point(186, 228)
        cboval7.Size = New Size(118, 22)
        cboval6.Location = New Point(186, 204)
        cboval6.Size = New Size(118, 22)

        lblValues6.Location = New Point(2, 156)
        lblValues6.Size = New Size(182, 20)
        lblValues6.Text = "Length (ft)"

        lblValues8.Location = New Point(2, 204)
        lblValues8.Size = New Size(182, 20)
        lblValues8.Text = "Degrees of incline"
        cboval5.Location = New Point(186, 180)
        cboval5.Size = New Size(118, 22)

        ' Length is the only input taken in a text box rather than a selector, placed in the 156
        ' row.
        txtValues0.Location = New Point(186, 154)
        txtValues0.Size = New Size(118, 22)
        txtValues0.Text = ""

        'output cntrls
        TabPage2.Controls.Add(VScrollBar2)
        TabPage2.Controls.Add(Paneloput)
        TabPage2.Controls.Add(Panelscroll2)
        TabPage2.Location = New Point(4, 4)
        TabPage2.Size = New Size(306, 161)
        TabPage2.Text = "Output"
        'VScrollBar2

        VScrollBar2.Location = New Point(307, 29)
        ' The Output tab mirrors the Input tab's header, scroll bar and panel sizes, so both tabs
        ' share the same frame.
        VScrollBar2.Maximum = 91
        VScrollBar2.Size = New Size(13, 136)


        Paneloput.Controls.Add(lblTitle)
        Paneloput.Location = New Point(0, -4)

        Paneloput.Size = New Size(320, 34)

        lblTitle.BackColor = Color.Gainsboro
        lblTitle.Location = New Point(0, 4)
        lblTitle.MaxLength = 30
        lblTitle.Multiline = True
        lblTitle.ScrollBars = ScrollBars.Vertical
        lblTitle.Size = New Size(320, 30)

        lblTitle.Text = ""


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

        Panelscroll2.Size = New Size(310, 260)

        ' The save panel lies over the output rows and starts hidden; it holds a file-name box
        ' with Save and Cancel buttons.
        Panelsave.BackColor = Color.White
        Panelsave.Controls.Add(Panel18)
        Panelsave.Controls.Add(Label2)
        Panelsave.Controls.Add(TextBox3)
        Panelsave.Controls.Add(Buttonsave)
        Panelsave.Controls.Add(Buttoncancel)
        Panelsave.Location = New Point(24, 36)
        Panelsave.Size = New Size(260, 110)
        Panelsave.Visible = False

        ' This 1-pixel-wide, 102-high black panel draws a vertical rule down the save panel's left
        ' edge.
        Panel18.BackColor = Color.Black
        Panel18.Location = New Point(0, 2)
        Panel18.Size = New Size(1, 102)

        ' The trailing ! makes 12.0 a Single literal, the type the Font constructor takes for its
        ' size.
        Label2.Font = New Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Label2.ForeColor = Color.Black
        Label2.Location = New Point(6, 6)
        Label2.Size = New Size(250, 22)
        Label2.Text = "File Name :"

        TextBox3.Location = New Point(4, 36)
        TextBox3.Size = New Size(252, 22)
        TextBox3.Text = ""

        Buttonsave.Font = New Font("Tahoma", 9.0!, FontStyle.Bold)
        Buttonsave.Location = New Point(22, 78)
        Buttonsave.Size = New Size(70, 20)
        Buttonsave.Text = "Save"


        Buttoncancel.Font = New Font("Tahoma", 9.0!, FontStyle.Bold)
        Buttoncancel.Location = New Point(154, 78)
        Buttoncancel.Size = New Size(70, 20)
        Buttoncancel.Text = "Cancel"

        ' Output rows step by about 28 pixels: circular mil 38, weight 66, maximum tension 94,
        ' maximum length 122, reel tension 150 and pulling tension 178.
        lblValO4.Location = New Point(2, 122)
        lblValO4.Size = New Size(182, 22)
        lblValO4.Text = "Maximum Pulling Length (ft)"

        txtValOP2.Location = New Point(186, 94)
        txtValOP2.Size = New Size(118, 22)
        txtValOP2.Text = ""
        txtValOP5.Location = New Point(186, 178)
        txtValOP5.Size = New Size(118, 22)
        txtValOP5.Text = ""

        lblValO5.Location = New Point(2, 150)
        lblValO5.Size = New Size(182, 22)
        lblValO5.Text = "Reel Tension (lb)"
        txtValOP4.Location = New Point(186, 150)
        txtValOP4.Size = New Size(118, 22)
        txtValOP4.Text = ""


        txtValOP3.Location = New Point(186, 122)
        txtValOP3.Size = New Size(118, 22)
        txtValOP3.Text = ""

        txtValOP1.Location = New Point(186, 66)
        txtValOP1.Size = New Size(118, 22)
        txtValOP1.Text = ""
        txtValOP0.Location = New Point(186, 38)
        txtValOP0.Size = New Size(118, 22)
        txtValOP0.Text = ""
        lblValO6.Location = New Point(2, 178)
        lblValO6.Size = New Size(182, 22)
        lblValO6.Text = "Pulling Tension (lb)"


        lblValO3.Location = New Point(2, 96)
        lblValO3.Size = New Size(182, 22)
        lblValO3.Text = "Maximum Pulling Tension (lb)"

        lblValO2.Location = New Point(2, 66)
        ' This label is 28 pixels tall, not 22, so its longer caption can wrap onto a second line.
        lblValO2.Size = New Size(182, 28)
        lblValO2.Text = "Total Weight of one foot of wire(s)"
        lblValO1.Location = New Point(2, 38)
        lblValO1.Size = New Size(182, 22)
        lblValO1.Text = "Circular mil area "

        ' Add_menu_items runs before MainMenu1 is assigned to the form's Menu, so the menu is
        ' attached in its final state.
        Add_menu_items()


        ClientSize = New System.Drawing.Size(314, 166)
        ' The tab control is added to the form only after both tabs are fully built.
        Controls.Add(TabControl1)
        Menu = MainMenu1

        MinimizeBox = False


        ' frm4CableTensionfill runs last, once every selector and box already sits in its panel.
        frm4CableTensionfill()
    End Sub

End Class

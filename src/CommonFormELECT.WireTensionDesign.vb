' Builds the wire tension screen in code. It has two tabs. The Input tab holds labelled combo
' boxes and a text box, and the Output tab holds labelled result boxes plus a hidden file-name
' panel with Save and Cancel buttons. frm4WireTension_Design never creates a control. It only
' nests existing control fields into their containers and sets their positions, sizes and
' captions, so every field must already be instantiated when it runs. It attaches the tab control
' and the menu to the form last, then calls frm4WireTensionfill once the layout is complete.
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

    Public Sub frm4WireTension_Design()

        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
        ' TabPage1 was added first, so index 0 makes the form open on the Input tab.
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New System.Drawing.Size(240, 268)

        TabPage1.Controls.Add(VScrollBar1)
        TabPage1.Controls.Add(Paneliput)
        TabPage1.Controls.Add(Panelscroll1)
        TabPage1.Location = New System.Drawing.Point(4, 4)
        TabPage1.Size = New System.Drawing.Size(232, 242)
        TabPage1.Text = "Input"

        ' The bar starts at y 29, just below the header strip, and with height 217 it runs to y
        ' 246, about the bottom of the 242-high page. Its range is 0 to 91.
        VScrollBar1.Location = New System.Drawing.Point(227, 29)
        VScrollBar1.Maximum = 91
        VScrollBar1.Size = New System.Drawing.Size(13, 217)

        Paneliput.Controls.Add(Label1)
        ' The panel sits at y -4 while Label1 sits at y 4 inside it, so the label's top lands at
        ' page y 0 and the panel's top 4 pixels are cut off.
        Paneliput.Location = New System.Drawing.Point(0, -4)
        Paneliput.Size = New System.Drawing.Size(240, 34)

        Label1.BackColor = System.Drawing.Color.Gainsboro
        Label1.Location = New System.Drawing.Point(0, 4)
        ' Label1 is given MaxLength, Multiline and ScrollBars, which are text-box properties, so
        ' it is configured as an editable box despite its name.
        Label1.MaxLength = 30
        Label1.Multiline = True
        Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Label1.Size = New System.Drawing.Size(240, 30)
        Label1.Text = ""

        ' The rows are 26 pixels apart from y 36: 36, 62, 88, 114, 140, 166 and 192. Captions pair
        ' with inputs by y position, not by suffix. For example, lblValues1 "Material" at y 36
        ' sits beside cboval0, and lblValues7 at y 192 sits beside cboval5.
        Panelscroll1.Controls.Add(lblValues4)
        Panelscroll1.Controls.Add(lblValues3)
        Panelscroll1.Controls.Add(lblValues2)
        Panelscroll1.Controls.Add(lblValues1)
        Panelscroll1.Controls.Add(txtValues0)
        Panelscroll1.Controls.Add(cboval5)
        Panelscroll1.Controls.Add(cboval1)
        Panelscroll1.Controls.Add(cboval2)
        Panelscroll1.Controls.Add(cboval3)
        Panelscroll1.Controls.Add(cboval4)
        Panelscroll1.Controls.Add(cboval0)
        Panelscroll1.Controls.Add(lblValues7)
        Panelscroll1.Controls.Add(lblValues6)
        Panelscroll1.Controls.Add(lblValues5)
        ' No Location is set, so the panel stays at the page origin. Paneliput was added earlier,
        ' which puts it higher in z-order and lets it cover this panel's top. That is why the
        ' first row starts at y 36.
        Panelscroll1.Size = New System.Drawing.Size(228, 240)

        lblValues4.Location = New System.Drawing.Point(0, 114)
        lblValues4.Size = New System.Drawing.Size(128, 20)
        lblValues4.Text = "Weight Multiplier"
        lblValues3.Location = New System.Drawing.Point(0, 88)
        lblValues3.Size = New System.Drawing.Size(128, 20)
        lblValues3.Text = "Coefficient of Friction "
        lblValues2.Location = New System.Drawing.Point(0, 62)
        lblValues2.Size = New System.Drawing.Size(128, 20)
        lblValues2.Text = "Size"
        lblValues1.Location = New System.Drawing.Point(0, 36)
        lblValues1.Size = New System.Drawing.Size(128, 20)
        lblValues1.Text = "Material"
        txtValues0.Location = New System.Drawing.Point(128, 166)
        txtValues0.Size = New System.Drawing.Size(98, 22)
        txtValues0.Text = ""
        cboval5.Location = New System.Drawing.Point(128, 192)
        cboval5.Size = New System.Drawing.Size(98, 22)
        cboval1.Location = New System.Drawing.Point(128, 62)
        cboval1.Size = New System.Drawing.Size(98, 22)
        cboval2.Location = New System.Drawing.Point(128, 88)
        cboval2.Size = New System.Drawing.Size(98, 22)
        cboval3.Location = New System.Drawing.Point(128, 114)
        cboval3.Size = New System.Drawing.Size(98, 22)
        cboval4.Location = New System.Drawing.Point(128, 140)
        cboval4.Size = New System.Drawing.Size(98, 22)
        cboval0.Location = New System.Drawing.Point(128, 36)
        cboval0.Size = New System.Drawing.Size(98, 22)
        lblValues7.Location = New System.Drawing.Point(0, 192)
        lblValues7.Size = New System.Drawing.Size(128, 20)
        lblValues7.Text = "Adder-Subtractor "
        ' No caption is set here for this row, which sits beside txtValues0 at y 166.
        lblValues6.Location = New System.Drawing.Point(0, 166)
        lblValues6.Size = New System.Drawing.Size(128, 20)
        lblValues5.Location = New System.Drawing.Point(0, 140)
        lblValues5.Size = New System.Drawing.Size(128, 20)
        lblValues5.Text = "Number of Conductors "

        TabPage2.Controls.Add(VScrollBar2)
        TabPage2.Controls.Add(Paneloput)
        TabPage2.Controls.Add(Panelscroll2)
        TabPage2.Location = New System.Drawing.Point(4, 4)
        TabPage2.Size = New System.Drawing.Size(232, 242)
        TabPage2.Text = "Output"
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

        ' The output rows are 34 pixels apart from y 38. lblValO1 pairs with txtValOP0 at y 38,
        ' and so on up to lblValO5 with txtValOP4 at y 174. The labels are 30 pixels high, enough
        ' for two lines of caption.
        Panelscroll2.Controls.Add(txtValOP4)
        Panelscroll2.Controls.Add(txtValOP3)
        Panelscroll2.Controls.Add(txtValOP2)
        Panelscroll2.Controls.Add(txtValOP1)
        Panelscroll2.Controls.Add(txtValOP0)
        Panelscroll2.Controls.Add(lblValO5)
        Panelscroll2.Controls.Add(lblValO4)
        Panelscroll2.Controls.Add(lblValO3)
        Panelscroll2.Controls.Add(lblValO2)
        Panelscroll2.Controls.Add(lblValO1)
        Panelscroll2.Controls.Add(Panelsave)
        Panelscroll2.Size = New System.Drawing.Size(228, 240)

        txtValOP4.Location = New System.Drawing.Point(124, 174)
        txtValOP4.Size = New System.Drawing.Size(100, 22)
        txtValOP4.Text = ""
        txtValOP3.Location = New System.Drawing.Point(124, 140)
        txtValOP3.Size = New System.Drawing.Size(100, 22)
        txtValOP3.Text = ""
        txtValOP2.Location = New System.Drawing.Point(124, 106)
        txtValOP2.Size = New System.Drawing.Size(100, 22)
        txtValOP2.Text = ""
        txtValOP1.Location = New System.Drawing.Point(124, 72)
        txtValOP1.Size = New System.Drawing.Size(100, 22)
        txtValOP1.Text = ""
        txtValOP0.Location = New System.Drawing.Point(124, 38)
        txtValOP0.Size = New System.Drawing.Size(100, 22)
        txtValOP0.Text = ""

        lblValO5.Location = New System.Drawing.Point(2, 174)
        lblValO5.Size = New System.Drawing.Size(120, 30)
        lblValO4.Location = New System.Drawing.Point(2, 140)
        lblValO4.Size = New System.Drawing.Size(120, 30)
        lblValO3.Location = New System.Drawing.Point(2, 106)
        lblValO3.Size = New System.Drawing.Size(120, 30)
        lblValO2.Location = New System.Drawing.Point(2, 72)
        lblValO2.Size = New System.Drawing.Size(120, 30)
        lblValO1.Location = New System.Drawing.Point(2, 38)
        lblValO1.Size = New System.Drawing.Size(120, 30)
        ' The save panel starts hidden. Once shown, it spans x 9 to 225 and y 80 to 202 of
        ' Panelscroll2, overlapping the output rows at y 106, 140 and 174 and the lower part of
        ' the row at y 72.
        Panelsave.BackColor = System.Drawing.Color.White
        Panelsave.Controls.Add(Panel6)
        Panelsave.Controls.Add(Panel18)
        Panelsave.Controls.Add(Label2)
        Panelsave.Controls.Add(TextBox3)
        Panelsave.Controls.Add(Buttonsave)
        Panelsave.Controls.Add(Buttoncancel)
        Panelsave.Location = New System.Drawing.Point(9, 80)
        Panelsave.Size = New System.Drawing.Size(216, 122)
        Panelsave.Visible = False
        Panel6.BackColor = System.Drawing.Color.Black
        Panel6.Location = New System.Drawing.Point(258, 0)
        Panel6.Size = New System.Drawing.Size(2, 112)
        ' Panel18 draws a 1-pixel black line down the panel's left edge, from y 2 to y 104.
        Panel18.BackColor = System.Drawing.Color.Black
        Panel18.Location = New System.Drawing.Point(0, 2)
        Panel18.Size = New System.Drawing.Size(1, 102)
        Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Label2.ForeColor = System.Drawing.Color.Black
        Label2.Location = New System.Drawing.Point(8, 6)
        Label2.Size = New System.Drawing.Size(200, 22)
        Label2.Text = "File Name :"
        TextBox3.Location = New System.Drawing.Point(8, 36)
        TextBox3.Size = New System.Drawing.Size(200, 22)
        TextBox3.Text = ""
        Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        ' The two 70-pixel buttons sit at x 32 and x 112, leaving a 10-pixel gap. That puts their
        ' outer edges 32 and 34 pixels from the sides of the 216-wide panel.
        Buttonsave.Location = New System.Drawing.Point(32, 78)
        Buttonsave.Size = New System.Drawing.Size(70, 20)
        Buttonsave.Text = "Save"
        Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttoncancel.Location = New System.Drawing.Point(112, 78)
        Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Buttoncancel.Text = "Cancel"

        ' This runs before MainMenu1 is assigned to the form two steps below.
        Me.Add_menu_items()


        ' The tab control joins the form only after every nested control has been placed. With no
        ' Location set, it sits at the form's origin.
        Me.Controls.Add(TabControl1)

        Me.Menu = MainMenu1
        ' This removes the form's minimize button.
        Me.MinimizeBox = False

        ' This is called last, so it runs against the finished layout with every control already
        ' inside its container.
        frm4WireTensionfill()



    End Sub

End Class

' Builds the two-tab layout of a form: an Input tab with five labelled dropdowns and two text
' entries, and an Output tab with one result field and a hidden file-name panel with Save and
' Cancel buttons. The single method first sets each control's geometry and text, then attaches the
' controls to their scrolling panels, fixed header panels and scroll bars. After that it puts the
' tab control on the form, assigns the main menu and calls frm4CTRolEstimfill as its last step.
' The header panels are added before the scrolling panels, so each header is drawn above its tab's
' rows.
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
#End Region

    Sub frm4CTRolEstim_Design()

        ' The order of adding sets the tab order, so Input is the first tab and Output the second.
        ' Both pages must be added before SelectedIndex is set, because index 0 has to exist.
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
        TabControl1.SelectedIndex = 0

        TabControl1.Size = New System.Drawing.Size(240, 268)

        TabPage1.Controls.Add(VScrollBar1)
        TabPage1.Controls.Add(Paneliput)
        TabPage1.Controls.Add(Panelscroll1)
        TabPage1.Location = New System.Drawing.Point(4, 4)
        TabPage1.Size = New System.Drawing.Size(232, 242)
        TabPage1.Text = "Input"

        ' The four plain combo boxes share the row at y=212 and are offset from each other by 20
        ' px (4, 24, 44, 64). They would overlap if shown, and they all start hidden.
        ComboBox4.Location = New System.Drawing.Point(4, 212)
        ComboBox4.Size = New System.Drawing.Size(100, 22)
        ComboBox4.Visible = False

        ComboBox3.Location = New System.Drawing.Point(24, 212)
        ComboBox3.Size = New System.Drawing.Size(100, 22)
        ComboBox3.Visible = False

        ComboBox2.Location = New System.Drawing.Point(44, 212)
        ComboBox2.Size = New System.Drawing.Size(100, 22)
        ComboBox2.Visible = False

        ComboBox1.Location = New System.Drawing.Point(64, 212)
        ComboBox1.Size = New System.Drawing.Size(100, 22)
        ComboBox1.Visible = False

        ' The entry column starts at x=130. Each label is 128 wide from x=2 and so ends at x=130,
        ' which lines every label up with its input on the same row.
        txtValues1.Location = New System.Drawing.Point(130, 180)
        txtValues1.Size = New System.Drawing.Size(96, 22)
        txtValues1.Text = ""

        txtValues0.Location = New System.Drawing.Point(130, 154)
        txtValues0.Size = New System.Drawing.Size(96, 22)
        txtValues0.Text = ""

        ' lblValues7 is 30 tall instead of 20, so txtValues1 sits at y=180 rather than the usual
        ' 24 px step after 154. No text is set on these two labels here.
        lblValues7.Location = New System.Drawing.Point(2, 178)
        lblValues7.Size = New System.Drawing.Size(128, 30)

        lblValues6.Location = New System.Drawing.Point(2, 154)
        lblValues6.Size = New System.Drawing.Size(128, 20)

        ' This header box is a multiline text control, not a Label. It goes into Paneliput rather
        ' than into the scrolling panel, so it stays fixed at the top of the Input tab.
        Label1.BackColor = Color.Gainsboro
        Label1.Location = New System.Drawing.Point(0, 4)
        Label1.MaxLength = 30
        Label1.Multiline = True
        Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Label1.Size = New System.Drawing.Size(240, 30)
        Label1.Text = ""

        ' The dropdown rows step by 24 px: 34, 58, 82, 106, 130. The first row starts at 34, just
        ' below the 30 px header strip.
        cboval4.Location = New System.Drawing.Point(130, 130)
        cboval4.Size = New System.Drawing.Size(96, 22)

        cboval3.Location = New System.Drawing.Point(130, 106)
        cboval3.Size = New System.Drawing.Size(96, 22)

        cboval2.Location = New System.Drawing.Point(130, 82)
        cboval2.Size = New System.Drawing.Size(96, 22)

        cboval1.Location = New System.Drawing.Point(130, 58)
        cboval1.Size = New System.Drawing.Size(96, 22)

        cboval0.Location = New System.Drawing.Point(130, 34)
        cboval0.Size = New System.Drawing.Size(96, 22)

        lblValues5.Location = New System.Drawing.Point(2, 130)
        lblValues5.Size = New System.Drawing.Size(128, 20)
        lblValues5.Text = "Add-Sub Weight "

        lblValues4.Location = New System.Drawing.Point(2, 106)
        lblValues4.Size = New System.Drawing.Size(128, 20)
        lblValues4.Text = "Number of Conductors "

        lblValues3.Location = New System.Drawing.Point(2, 82)
        lblValues3.Size = New System.Drawing.Size(128, 20)
        lblValues3.Text = "Weight Multiplier"

        lblValues2.Location = New System.Drawing.Point(2, 58)
        lblValues2.Size = New System.Drawing.Size(128, 20)
        lblValues2.Text = "Size"

        lblValues1.Location = New System.Drawing.Point(2, 34)
        lblValues1.Size = New System.Drawing.Size(128, 20)
        lblValues1.Text = "Material"

        TabPage2.Controls.Add(VScrollBar2)
        TabPage2.Controls.Add(Paneloput)
        TabPage2.Controls.Add(Panelscroll2)
        TabPage2.Location = New System.Drawing.Point(4, 4)
        TabPage2.Size = New System.Drawing.Size(390, 242)
        TabPage2.Text = "Output"

        ' This is the Output tab's fixed header. It mirrors Label1 and is placed in Paneloput.
        lblTitle.BackColor = Color.Gainsboro
        lblTitle.Location = New System.Drawing.Point(0, 4)
        lblTitle.MaxLength = 30
        lblTitle.Multiline = True
        lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        lblTitle.Size = New System.Drawing.Size(240, 30)
        lblTitle.Text = ""

        txtValOP0.Location = New System.Drawing.Point(124, 40)
        txtValOP0.Size = New System.Drawing.Size(98, 22)
        txtValOP0.Text = ""

        lblValO1.Location = New System.Drawing.Point(2, 40)
        lblValO1.Size = New System.Drawing.Size(114, 22)

        ' The save panel starts hidden and sits inside Panelscroll2 at y=80, below the result row
        ' at y=40.
        Panelsave.BackColor = Color.White
        Panelsave.Controls.Add(Panel6)
        Panelsave.Controls.Add(Panel18)
        Panelsave.Controls.Add(Label2)
        Panelsave.Controls.Add(TextBox3)
        Panelsave.Controls.Add(Buttonsave)
        Panelsave.Controls.Add(Buttoncancel)
        Panelsave.Location = New System.Drawing.Point(9, 80)
        Panelsave.Size = New System.Drawing.Size(216, 122)
        Panelsave.Visible = False

        Panel6.BackColor = Color.Black
        Panel6.Location = New System.Drawing.Point(258, 0)
        Panel6.Size = New System.Drawing.Size(2, 112)

        Panel18.BackColor = Color.Black
        ' This 1 px black strip down the left edge of the save panel acts as a border line.
        Panel18.Location = New System.Drawing.Point(0, 2)
        Panel18.Size = New System.Drawing.Size(1, 102)

        Label2.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Regular)
        Label2.ForeColor = Color.Black
        Label2.Location = New System.Drawing.Point(8, 6)
        Label2.Size = New System.Drawing.Size(200, 22)
        Label2.Text = "File Name :"

        TextBox3.Location = New System.Drawing.Point(8, 36)
        TextBox3.Size = New System.Drawing.Size(200, 22)
        TextBox3.Text = ""

        Buttonsave.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold)
        Buttonsave.Location = New System.Drawing.Point(32, 78)
        Buttonsave.Size = New System.Drawing.Size(70, 20)
        Buttonsave.Text = "Save"

        Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold)
        Buttoncancel.Location = New System.Drawing.Point(112, 78)
        Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Buttoncancel.Text = "Cancel"

        ' Add_menu_items runs before the scroll panels are filled and before MainMenu1 is assigned
        ' to Menu.
        Add_menu_items()

        ' Child locations were set above relative to this panel. They take effect once the
        ' children are added here.
        Panelscroll1.Controls.Add(ComboBox4)
        Panelscroll1.Controls.Add(ComboBox3)
        Panelscroll1.Controls.Add(ComboBox2)
        Panelscroll1.Controls.Add(ComboBox1)
        Panelscroll1.Controls.Add(txtValues1)
        Panelscroll1.Controls.Add(txtValues0)
        Panelscroll1.Controls.Add(lblValues7)
        Panelscroll1.Controls.Add(lblValues6)
        Panelscroll1.Controls.Add(cboval4)
        Panelscroll1.Controls.Add(cboval3)
        Panelscroll1.Controls.Add(cboval2)
        Panelscroll1.Controls.Add(cboval1)
        Panelscroll1.Controls.Add(cboval0)
        Panelscroll1.Controls.Add(lblValues5)
        Panelscroll1.Controls.Add(lblValues4)
        Panelscroll1.Controls.Add(lblValues3)
        Panelscroll1.Controls.Add(lblValues2)
        Panelscroll1.Controls.Add(lblValues1)
        ' No Location is set, so the panel stays at its default (0,0). It sits under Paneliput,
        ' which was added to TabPage1 earlier and is therefore drawn on top.
        Panelscroll1.Size = New System.Drawing.Size(228, 240)


        Paneliput.Controls.Add(Label1)
        ' With y=-4 and height 34, the header covers tab rows 0 to 30. Label1 at y=4 inside it
        ' therefore shows at tab y 0 to 30, clear of the first row at 34.
        Paneliput.Location = New System.Drawing.Point(0, -4)
        Paneliput.Size = New System.Drawing.Size(240, 34)

        ' The bar starts at y=29, just under the header strip, and at x=227 at the right edge of
        ' the 232 px page.
        VScrollBar1.Location = New System.Drawing.Point(227, 29)
        VScrollBar1.Maximum = 91
        VScrollBar1.Size = New System.Drawing.Size(13, 217)


        Panelscroll2.Controls.Add(txtValOP0)
        Panelscroll2.Controls.Add(lblValO1)
        Panelscroll2.Controls.Add(Panelsave)
        Panelscroll2.Size = New System.Drawing.Size(226, 240)

        Paneloput.Controls.Add(lblTitle)
        Paneloput.Location = New System.Drawing.Point(0, -4)
        Paneloput.Size = New System.Drawing.Size(240, 34)

        VScrollBar2.Location = New System.Drawing.Point(227, 29)
        VScrollBar2.Maximum = 91
        VScrollBar2.Size = New System.Drawing.Size(13, 217)

        ' The tab control goes on the form only after all of its pages and children are
        ' configured.
        Me.Controls.Add(TabControl1)

        Menu = MainMenu1
        MinimizeBox = False

        ' This call runs last, once every control exists, is placed and is attached to its parent.
        frm4CTRolEstimfill()
    End Sub

End Class

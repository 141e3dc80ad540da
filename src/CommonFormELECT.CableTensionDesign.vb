' Builds and lays out a two-tab screen for cable tension design. The Input tab holds labelled rows
' for material, size, friction, weight multiplier, conductor count, added weight and incline, and
' the Output tab holds result text boxes and a hidden file-name panel with Save and Cancel.
' frm4CableTension_Design creates the whole control tree, attaches it to the form, and only then
' calls frm4CableTensionfill. fun240N400 switches the tab control, scroll panels and scroll bars
' between a compact height and a taller one, based on the form's current size.
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
#End Region
    ''' <summary>
    ''' Placement goes from the outside in: the tab pages are added to TabControl1 first, then each
    ''' page's header, scroll bar and scroll panel, then the rows inside each scroll panel. The
    ''' sizes set here match the compact branch of fun240N400.
    ''' </summary>
    Sub frm4CableTension_Design()
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
        ' Index 0 is TabPage1, so the screen opens on the Input tab.
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New System.Drawing.Size(240, 268)

        ' Controls added earlier sit higher in the z-order. VScrollBar1 and Paneliput are added
        ' before Panelscroll1, so they draw over the scroll panel wherever they overlap it.
        TabPage1.Controls.Add(VScrollBar1)
        TabPage1.Controls.Add(Paneliput)
        TabPage1.Controls.Add(Panelscroll1)
        TabPage1.Location = New System.Drawing.Point(4, 4)
        TabPage1.Size = New System.Drawing.Size(232, 242)
        TabPage1.Text = "Input"
        ' Label1 is given MaxLength, Multiline and ScrollBars, which are text box properties. It
        ' serves as the 30-pixel grey header strip inside Paneliput.
        Label1.BackColor = System.Drawing.Color.Gainsboro
        Label1.Location = New System.Drawing.Point(0, 4)
        Label1.MaxLength = 30
        Label1.Multiline = True
        Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Label1.Size = New System.Drawing.Size(240, 30)
        Label1.Text = ""
        ' Input rows are 22 pixels apart, from cboval0 at y=34 down to cboval7 at y=212. The entry
        ' column starts at x=128, exactly where the 128-wide label column ends, and each label
        ' sits 2 pixels lower than its entry.
        cboval7.Location = New System.Drawing.Point(128, 212)
        cboval7.Size = New System.Drawing.Size(96, 22)

        cboval6.Location = New System.Drawing.Point(128, 190)
        cboval6.Size = New System.Drawing.Size(96, 22)

        lblValues9.Location = New System.Drawing.Point(0, 212)
        lblValues9.Size = New System.Drawing.Size(128, 20)
        lblValues9.Text = "Incline up-down "
        lblValues8.Location = New System.Drawing.Point(0, 190)
        lblValues8.Size = New System.Drawing.Size(128, 20)
        lblValues8.Text = "Degrees of incline"
        cboval5.Location = New System.Drawing.Point(128, 168)
        cboval5.Size = New System.Drawing.Size(96, 22)

        ' txtValues0 is the one free-typed entry in the input rows. It sits at y=144, between
        ' cboval4 (122) and cboval5 (168), and pairs with lblValues6 at y=146, which gets no text
        ' here.
        txtValues0.Location = New System.Drawing.Point(128, 144)
        txtValues0.Size = New System.Drawing.Size(96, 22)
        txtValues0.Text = ""
        cboval4.Location = New System.Drawing.Point(128, 122)
        cboval4.Size = New System.Drawing.Size(96, 22)

        cboval3.Location = New System.Drawing.Point(128, 100)
        cboval3.Size = New System.Drawing.Size(96, 22)

        cboval2.Location = New System.Drawing.Point(128, 78)
        cboval2.Size = New System.Drawing.Size(96, 22)

        cboval1.Location = New System.Drawing.Point(128, 56)
        cboval1.Size = New System.Drawing.Size(96, 22)

        cboval0.Location = New System.Drawing.Point(128, 34)
        cboval0.Size = New System.Drawing.Size(96, 22)

        lblValues7.Location = New System.Drawing.Point(0, 168)
        lblValues7.Size = New System.Drawing.Size(128, 20)
        lblValues7.Text = "Add-Sub Weight "
        lblValues6.Location = New System.Drawing.Point(0, 146)
        lblValues6.Size = New System.Drawing.Size(128, 20)

        lblValues5.Location = New System.Drawing.Point(0, 124)
        lblValues5.Size = New System.Drawing.Size(128, 20)
        lblValues5.Text = "Number of Conductors "
        lblValues4.Location = New System.Drawing.Point(0, 102)
        lblValues4.Size = New System.Drawing.Size(128, 20)
        lblValues4.Text = "Weight Multiplier"
        lblValues3.Location = New System.Drawing.Point(0, 80)
        lblValues3.Size = New System.Drawing.Size(128, 20)
        lblValues3.Text = "Coefficient of Friction "
        lblValues2.Location = New System.Drawing.Point(0, 58)
        lblValues2.Size = New System.Drawing.Size(128, 20)
        lblValues2.Text = "Size"
        lblValues1.Location = New System.Drawing.Point(0, 36)
        lblValues1.Size = New System.Drawing.Size(128, 20)
        lblValues1.Text = "Material"
        TabPage2.Controls.Add(VScrollBar2)
        TabPage2.Controls.Add(Paneloput)
        TabPage2.Controls.Add(Panelscroll2)
        TabPage2.Location = New System.Drawing.Point(4, 4)
        TabPage2.Size = New System.Drawing.Size(232, 242)
        TabPage2.Text = "Output"
        ' lblTitle repeats Label1's header settings on the Output tab.
        lblTitle.BackColor = System.Drawing.Color.Gainsboro
        lblTitle.Location = New System.Drawing.Point(0, 4)
        lblTitle.MaxLength = 30
        lblTitle.Multiline = True
        lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        lblTitle.Size = New System.Drawing.Size(240, 30)
        lblTitle.Text = ""
        ' Output rows are 32 pixels apart, from y=36 to y=196, with 30-pixel-tall labels. Label
        ' numbers run one ahead of the boxes: lblValO1 sits beside txtValOP0 at y=36, and lblValO6
        ' sits beside txtValOP5 at y=196. No label text is assigned here.
        txtValOP5.Location = New System.Drawing.Point(126, 196)
        txtValOP5.Size = New System.Drawing.Size(100, 22)
        txtValOP5.Text = ""
        lblValO5.Location = New System.Drawing.Point(0, 164)
        lblValO5.Size = New System.Drawing.Size(126, 30)

        txtValOP4.Location = New System.Drawing.Point(126, 164)
        txtValOP4.Size = New System.Drawing.Size(100, 22)
        txtValOP4.Text = ""
        txtValOP3.Location = New System.Drawing.Point(126, 132)
        txtValOP3.Size = New System.Drawing.Size(100, 22)
        txtValOP3.Text = ""
        txtValOP2.Location = New System.Drawing.Point(126, 100)
        txtValOP2.Size = New System.Drawing.Size(100, 22)
        txtValOP2.Text = ""
        txtValOP1.Location = New System.Drawing.Point(126, 68)
        txtValOP1.Size = New System.Drawing.Size(100, 22)
        txtValOP1.Text = ""
        txtValOP0.Location = New System.Drawing.Point(126, 36)
        txtValOP0.Size = New System.Drawing.Size(100, 22)
        txtValOP0.Text = ""
        lblValO6.Location = New System.Drawing.Point(0, 196)
        lblValO6.Size = New System.Drawing.Size(126, 30)

        lblValO4.Location = New System.Drawing.Point(0, 132)
        lblValO4.Size = New System.Drawing.Size(126, 30)

        lblValO3.Location = New System.Drawing.Point(0, 100)
        lblValO3.Size = New System.Drawing.Size(126, 30)

        lblValO2.Location = New System.Drawing.Point(0, 68)
        lblValO2.Size = New System.Drawing.Size(126, 30)

        lblValO1.Location = New System.Drawing.Point(0, 36)
        lblValO1.Size = New System.Drawing.Size(126, 30)

        ' Panelsave starts hidden. It is a file-name prompt placed at (9,80) inside Panelscroll2,
        ' over the middle output rows, and its children are added before the panel itself is
        ' placed.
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


        ' Panel18 is a 1-pixel black strip down the left edge of the save panel.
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
        Buttonsave.Location = New System.Drawing.Point(32, 78)
        Buttonsave.Size = New System.Drawing.Size(70, 20)
        Buttonsave.Text = "Save"
        Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttoncancel.Location = New System.Drawing.Point(112, 78)
        Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Buttoncancel.Text = "Cancel"
        ' Add_menu_items runs after the tab contents are configured but before the scroll panels
        ' receive their rows.
        Add_menu_items()
        ' Panelscroll1 has no Location set, so it stays at the top-left of TabPage1. Its first row
        ' is at y=34, which keeps it below the header strip, since that strip covers the page from
        ' 0 to 30.
        Panelscroll1.Controls.Add(cboval2)
        Panelscroll1.Controls.Add(lblValues9)
        Panelscroll1.Controls.Add(lblValues6)
        Panelscroll1.Controls.Add(lblValues5)
        Panelscroll1.Controls.Add(lblValues4)
        Panelscroll1.Controls.Add(cboval4)
        Panelscroll1.Controls.Add(lblValues7)
        Panelscroll1.Controls.Add(lblValues3)
        Panelscroll1.Controls.Add(cboval7)
        Panelscroll1.Controls.Add(lblValues8)
        Panelscroll1.Controls.Add(lblValues2)
        Panelscroll1.Controls.Add(cboval1)
        Panelscroll1.Controls.Add(lblValues1)
        Panelscroll1.Controls.Add(cboval6)
        Panelscroll1.Controls.Add(cboval0)
        Panelscroll1.Controls.Add(cboval5)
        Panelscroll1.Controls.Add(cboval3)
        Panelscroll1.Controls.Add(txtValues0)
        Panelscroll1.Size = New System.Drawing.Size(226, 240)

        Paneliput.Controls.Add(Label1)
        ' With a top of -4 and a height of 34, Paneliput spans y=-4 to 30 on the page. Label1 sits
        ' at y=4 inside it, which lines up with the page's top edge at 0.
        Paneliput.Location = New System.Drawing.Point(0, -4)
        Paneliput.Size = New System.Drawing.Size(240, 34)
        ' The bar starts at y=29, just under the header, and at x=227, just past the 226-wide
        ' scroll panel. Its height is 217 in the compact layout and 292 in the tall one.
        VScrollBar1.Location = New System.Drawing.Point(227, 29)
        VScrollBar1.Maximum = 91
        VScrollBar1.Size = New System.Drawing.Size(13, 217)

        ' Panelscroll2 mirrors Panelscroll1. At 228 wide, its right edge runs under VScrollBar2,
        ' which was added earlier and therefore draws on top.
        Panelscroll2.Controls.Add(txtValOP3)
        Panelscroll2.Controls.Add(lblValO5)
        Panelscroll2.Controls.Add(txtValOP2)
        Panelscroll2.Controls.Add(txtValOP5)
        Panelscroll2.Controls.Add(txtValOP1)
        Panelscroll2.Controls.Add(txtValOP0)
        Panelscroll2.Controls.Add(lblValO2)
        Panelscroll2.Controls.Add(lblValO1)
        Panelscroll2.Controls.Add(lblValO6)
        Panelscroll2.Controls.Add(txtValOP4)
        Panelscroll2.Controls.Add(lblValO4)
        Panelscroll2.Controls.Add(lblValO3)
        Panelscroll2.Controls.Add(Panelsave)
        Panelscroll2.Size = New System.Drawing.Size(228, 240)

        Paneloput.Controls.Add(lblTitle)
        Paneloput.Location = New System.Drawing.Point(0, -4)
        Paneloput.Size = New System.Drawing.Size(240, 34)
        VScrollBar2.Location = New System.Drawing.Point(227, 29)
        VScrollBar2.Maximum = 91
        VScrollBar2.Size = New System.Drawing.Size(13, 217)

        ' The finished tree is attached to the form and the menu is set before
        ' frm4CableTensionfill runs, so the fill sees every control already in place.
        Me.Controls.Add(TabControl1)
        Me.Menu = MainMenu1
        Me.MinimizeBox = False
        frm4CableTensionfill()

    End Sub
    ''' <summary>
    ''' Adjusts the layout height only. Widths and positions stay the same, and each call sets every
    ''' size again from fixed values, so calling it twice gives the same result.
    ''' </summary>
    Sub fun240N400()
        ' And binds tighter than Or, so this reads as (374 and 240) or (348 and 240). For example,
        ' a 240-wide, 348-high form gets the tall layout, while a 320-wide, 374-high form falls to
        ' the compact one.
        If Me.Height = 374 And Me.Width = 240 Or Me.Height = 348 And Me.Width = 240 Then
            ' The tall layout adds 75 pixels to the pages, scroll bars and scroll panels (242 to
            ' 317, 217 to 292, 240 to 315), and 77 to the tab control (268 to 345).
            TabControl1.Size = New System.Drawing.Size(240, 345)
            TabPage1.Size = New System.Drawing.Size(232, 317)
            TabPage2.Size = New System.Drawing.Size(232, 317)
            Label1.Size = New System.Drawing.Size(240, 30)
            Paneliput.Size = New System.Drawing.Size(240, 34)
            lblTitle.Size = New System.Drawing.Size(240, 30)
            Paneloput.Size = New System.Drawing.Size(240, 34)
            VScrollBar1.Location = New System.Drawing.Point(227, 29)
            VScrollBar1.Size = New System.Drawing.Size(13, 292)
            VScrollBar2.Location = New System.Drawing.Point(227, 29)
            VScrollBar2.Size = New System.Drawing.Size(13, 292)
            Panelscroll1.Size = New System.Drawing.Size(226, 315)
            Panelscroll2.Size = New System.Drawing.Size(228, 315)
        Else
            ' These values are the same ones frm4CableTension_Design sets, so any size not matched
            ' above restores the initial compact layout.
            TabControl1.Size = New System.Drawing.Size(240, 268)
            TabPage1.Size = New System.Drawing.Size(232, 242)
            TabPage2.Size = New System.Drawing.Size(232, 242)
            Label1.Size = New System.Drawing.Size(240, 30)
            Paneliput.Size = New System.Drawing.Size(240, 34)
            lblTitle.Size = New System.Drawing.Size(240, 30)
            Paneloput.Size = New System.Drawing.Size(240, 34)
            VScrollBar1.Location = New System.Drawing.Point(227, 29)
            VScrollBar1.Size = New System.Drawing.Size(13, 217)
            VScrollBar2.Location = New System.Drawing.Point(227, 29)
            VScrollBar2.Size = New System.Drawing.Size(13, 217)
            Panelscroll1.Size = New System.Drawing.Size(226, 240)
            Panelscroll2.Size = New System.Drawing.Size(228, 240)
        End If

    End Sub
End Class

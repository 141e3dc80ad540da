' Builds the two-tab layout of a form that computes total dynamic head: an Input tab with a
' pipe-material picker and entry boxes for flow rate, pipe diameter, pipe length and differential
' elevation, and an Output tab with the head result and a hidden file-name panel with Save and
' Cancel. Each tab has the same structure: a grey header band at the top, a vertical scroll bar on
' the right, and a scroll panel that holds the rows. The controls are only parented, placed and
' labelled here, so they must already exist. Add_menu_items runs partway through, and auto4_fill
' runs once the form holds the whole tree.
Partial Public Class CommonfrmAUTO

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every control used here is an existing field, so calling this before those fields are
    ''' created throws a NullReferenceException on the first member access.
    ''' </summary>
    Public Sub Auto4_design()


        'TabPage1
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
        ' Index 0 is TabPage1, the Input tab, because it was added first.
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New System.Drawing.Size(240, 268)

        ' WinForms stacks controls added earlier above those added later, so the scroll bar and
        ' the header panel draw over the scroll panel they overlap.
        TabPage1.Controls.Add(VScrollBar1)
        TabPage1.Controls.Add(Paneliput)
        TabPage1.Controls.Add(Panelscroll1)

        TabPage1.Location = New System.Drawing.Point(4, 4)
        TabPage1.Size = New System.Drawing.Size(232, 242)
        TabPage1.Text = "Input"

        ' This combo box is placed below the last row but starts hidden, so it takes no visible
        ' space until something shows it.
        ComboBox1.Location = New System.Drawing.Point(24, 208)
        ComboBox1.Size = New System.Drawing.Size(98, 22)
        ComboBox1.Visible = False
        ' Each row pairs a label at x 2 (126 wide) with an entry box at x 128 (96 wide), so the
        ' box ends at x 224, inside the 228-wide scroll panel. The rows step down by about 34
        ' pixels, from y 38 to y 172.
        txtValues3.Location = New System.Drawing.Point(128, 172)
        txtValues3.Size = New System.Drawing.Size(96, 22)
        txtValues3.Text = ""

        lblValues5.Location = New System.Drawing.Point(2, 172)
        lblValues5.Size = New System.Drawing.Size(126, 28)
        lblValues5.Text = "Differential Elevation(feet)"

        txtValues2.Location = New System.Drawing.Point(128, 138)
        txtValues2.Size = New System.Drawing.Size(96, 22)
        txtValues2.Text = ""

        txtValues1.Location = New System.Drawing.Point(128, 104)
        txtValues1.Size = New System.Drawing.Size(96, 22)
        txtValues1.Text = ""

        txtValues0.Location = New System.Drawing.Point(128, 70)
        txtValues0.Size = New System.Drawing.Size(96, 22)
        txtValues0.Text = ""

        ' Despite its name, this is set up with text-box properties (MaxLength, Multiline,
        ' ScrollBars) and serves as the grey, centred header band.
        Label1.BackColor = System.Drawing.Color.Gainsboro
        Label1.Location = New System.Drawing.Point(0, 4)
        Label1.MaxLength = 30
        Label1.Multiline = True
        Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Label1.Size = New System.Drawing.Size(240, 30)
        Label1.Text = ""
        Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        ' This entry sits in the first row, at y 38, beside the "Pipe Material" label.
        cboval0.Location = New System.Drawing.Point(128, 38)
        cboval0.Size = New System.Drawing.Size(96, 22)

        lblValues4.Location = New System.Drawing.Point(2, 136)
        lblValues4.Size = New System.Drawing.Size(126, 32)
        lblValues4.Text = "Pipe Length (feet)"

        lblValues3.Location = New System.Drawing.Point(2, 102)
        lblValues3.Size = New System.Drawing.Size(126, 30)
        lblValues3.Text = "Pipe Diameter(Inches)"

        lblValues2.Location = New System.Drawing.Point(2, 70)
        lblValues2.Size = New System.Drawing.Size(126, 28)
        lblValues2.Text = "Pump Flow Rate (US GPM) "

        lblValues1.Location = New System.Drawing.Point(2, 38)
        lblValues1.Size = New System.Drawing.Size(126, 22)
        lblValues1.Text = "Pipe Material "

        'TabPage2
        TabPage2.Controls.Add(VScrollBar2)

        TabPage2.Controls.Add(Paneloput)
        TabPage2.Controls.Add(Panelscroll2)
        TabPage2.Location = New System.Drawing.Point(4, 4)
        TabPage2.Size = New System.Drawing.Size(232, 242)
        TabPage2.Text = "Output"


        lblTitle.BackColor = System.Drawing.Color.Gainsboro
        lblTitle.Location = New System.Drawing.Point(0, 4)
        lblTitle.MaxLength = 30
        lblTitle.Multiline = True
        lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        lblTitle.Size = New System.Drawing.Size(240, 30)
        lblTitle.Text = ""
        lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        ' The result row uses the same x columns as the input rows, so both tabs line up.
        txtValOP0.Location = New System.Drawing.Point(128, 40)
        txtValOP0.Size = New System.Drawing.Size(96, 22)
        txtValOP0.Text = ""

        lblValO1.Location = New System.Drawing.Point(2, 40)
        lblValO1.Size = New System.Drawing.Size(126, 30)
        lblValO1.Text = "Total Dynamic Head TDH (feet)"


        ' The save panel starts hidden at y 80, below the result row, which ends at y 70, so
        ' showing it leaves the result visible.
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
        ' This call runs before MainMenu1 is assigned to the form near the end of the method.
        Add_menu_items()

        'Panelscroll1
        Panelscroll1.Controls.Add(lblValues2)
        Panelscroll1.Controls.Add(lblValues1)
        Panelscroll1.Controls.Add(txtValues3)
        Panelscroll1.Controls.Add(txtValues1)
        Panelscroll1.Controls.Add(ComboBox1)
        Panelscroll1.Controls.Add(txtValues0)
        Panelscroll1.Controls.Add(txtValues2)
        Panelscroll1.Controls.Add(lblValues5)
        Panelscroll1.Controls.Add(cboval0)
        Panelscroll1.Controls.Add(lblValues4)
        Panelscroll1.Controls.Add(lblValues3)
        Panelscroll1.Size = New System.Drawing.Size(228, 238)


        'Paneliput
        Paneliput.Controls.Add(Label1)
        ' At y -4, the header box at y 4 inside this panel lands at y 0 on the tab, and the
        ' panel's bottom edge is at y 30.
        Paneliput.Location = New System.Drawing.Point(0, -4)
        Paneliput.Size = New System.Drawing.Size(240, 34)

        'VScrollBar1
        VScrollBar1.Location = New System.Drawing.Point(227, 29)
        VScrollBar1.Maximum = 91
        VScrollBar1.Size = New System.Drawing.Size(13, 217)


        'Panelscroll2
        Panelscroll2.Controls.Add(txtValOP0)
        Panelscroll2.Controls.Add(lblValO1)
        ' Because the save panel is a child of the scroll panel, it moves together with the result
        ' row.
        Panelscroll2.Controls.Add(Panelsave)
        Panelscroll2.Size = New System.Drawing.Size(228, 238)

        'Paneloput
        Paneloput.Controls.Add(lblTitle)
        Paneloput.Location = New System.Drawing.Point(0, -4)
        Paneloput.Size = New System.Drawing.Size(240, 34)

        'VScrollBar2
        VScrollBar2.Location = New System.Drawing.Point(227, 29)
        VScrollBar2.Maximum = 91
        VScrollBar2.Size = New System.Drawing.Size(13, 217)


        ' The tab control joins the form only after its whole subtree has been built.
        Me.Controls.Add(TabControl1)
        Me.Menu = MainMenu1

        Me.MinimizeBox = False
        Me.Text = "Total Dynamic Head  - EngCalc"
        ' auto4_fill runs last, so whatever it sets acts on the fully parented layout.
        auto4_fill()
    End Sub

End Class

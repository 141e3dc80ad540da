' Lays out a two-tab Input/Output form for computing tension and sidewall pressure through a cable
' sheave, then fills its drop-down lists. frm4CableTension2SQR_Design puts the controls into
' TabControl1, each tab having a header panel, a scroll bar and a scrolling panel of label/value
' rows. It also attaches MainMenu1 and ends by calling frm4CableTension2fill. The controls are
' fields shared with the rest of the partial class, and Items.Add appends, so running the design
' routine twice lists every combo entry twice.
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

    ''This routine contains the *Design* code for frmCableTension2.


    Public Sub frm4CableTension2SQR_Design()
        ' Input is added first and so becomes index 0, which the next line selects so that Input
        ' shows on opening.
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(234, 188)

        Me.TabPage1.Controls.Add(VScrollBar1)
        Me.TabPage1.Controls.Add(Paneliput)
        Me.TabPage1.Controls.Add(Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(646, 162)
        TabPage1.Text = "Input"

        ' Label1 takes MaxLength, Multiline and ScrollBars, so it is a text box serving as the
        ' Input header, limited to 30 characters and blank here.
        Label1.BackColor = Color.Gainsboro

        Label1.Location = New System.Drawing.Point(0, 4)

        Label1.MaxLength = 30
        Label1.Multiline = True
        Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Label1.Size = New System.Drawing.Size(240, 30)
        Label1.Text = ""


        'init settings for 4 values and 4 labels in input form
        ' '1st value
        Me.txtValues0.Location = New System.Drawing.Point(126, 34)
        ' Input rows sit 32 pixels apart at y = 34, 66, 98 and 130, with values at x = 126, just
        ' past the 122-wide labels that start at x = 2.
        Me.txtValues0.Size = New System.Drawing.Size(98, 22)
        txtValues0.Text = ""

        ' '4th value
        Me.cboval2.Location = New System.Drawing.Point(126, 130)
        ' The value indices are offset by one from the value order: txtValues0 holds the 1st value
        ' and cboval0, cboval1 and cboval2 hold the 2nd to 4th. The labels lblValues2 to
        ' lblValues4 in those rows follow the value order.
        Me.cboval2.Size = New System.Drawing.Size(98, 22)

        ' '3rd value
        Me.cboval1.Location = New System.Drawing.Point(126, 98)
        Me.cboval1.Size = New System.Drawing.Size(98, 22)

        ' '2nd value
        Me.cboval0.Location = New System.Drawing.Point(126, 66)
        Me.cboval0.Size = New System.Drawing.Size(98, 22)

        'Label for 4th value
        Me.lblValues4.Location = New System.Drawing.Point(2, 130)
        Me.lblValues4.Size = New System.Drawing.Size(122, 30)
        Me.lblValues4.Text = "Sidewall pressure multiplier"
        ''Label for 3rd value
        Me.lblValues3.Location = New System.Drawing.Point(2, 98)
        Me.lblValues3.Size = New System.Drawing.Size(122, 30)
        Me.lblValues3.Text = "Diameter of sheave (in)"
        ''Label for 2nd value
        Me.lblValues2.Location = New System.Drawing.Point(2, 66)
        Me.lblValues2.Size = New System.Drawing.Size(122, 30)
        Me.lblValues2.Text = "Sheave Lb Adder "
        ''Label for 1st value
        Me.lblValues1.Location = New System.Drawing.Point(2, 34)
        Me.lblValues1.Size = New System.Drawing.Size(122, 30)
        Me.lblValues1.Text = "Tension into sheave "

        'init settings for TabPage2 in output form
        Me.TabPage2.Controls.Add(VScrollBar2)
        Me.TabPage2.Controls.Add(Paneloput)
        Me.TabPage2.Controls.Add(Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(226, 162)
        TabPage2.Text = "Output"

        'init settings for 3 values and 3 labels in output form
        ' '3rd value
        Me.txtValOP2.Location = New System.Drawing.Point(126, 114)
        ' Output rows are 38 pixels apart at y = 38, 76 and 114, so each 30-high label leaves an
        ' 8-pixel gap.
        Me.txtValOP2.Size = New System.Drawing.Size(98, 22)
        txtValOP2.Text = ""

        ' '2nd value
        Me.txtValOP1.Location = New System.Drawing.Point(126, 76)
        Me.txtValOP1.Size = New System.Drawing.Size(98, 22)
        txtValOP1.Text = ""

        ' '1st value
        Me.txtValOP0.Location = New System.Drawing.Point(126, 38)
        Me.txtValOP0.Size = New System.Drawing.Size(98, 22)
        txtValOP0.Text = ""

        ''Labels for 3rd , 2nd and 1st value
        Me.lblValO3.Location = New System.Drawing.Point(2, 114)
        ' Labels are numbered one higher than the boxes in their rows: lblValO3 pairs with
        ' txtValOP2, lblValO2 with txtValOP1, and lblValO1 with txtValOP0.
        Me.lblValO3.Size = New System.Drawing.Size(122, 30)
        Me.lblValO3.Text = "Max. allowed Sidewall Pressure (lb)"
        Me.lblValO2.Location = New System.Drawing.Point(2, 76)
        Me.lblValO2.Size = New System.Drawing.Size(122, 30)
        Me.lblValO2.Text = "Sidewall Pressure (lb)"
        Me.lblValO1.Location = New System.Drawing.Point(2, 38)
        Me.lblValO1.Size = New System.Drawing.Size(122, 30)
        Me.lblValO1.Text = "Tension out of sheave "

        ' lblTitle is the Output header and is set up the same way as Label1 on the Input page.
        lblTitle.BackColor = Color.Gainsboro
        lblTitle.Location = New System.Drawing.Point(0, 4)
        lblTitle.MaxLength = 30
        lblTitle.Multiline = True
        lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        lblTitle.Size = New System.Drawing.Size(240, 30)
        lblTitle.Text = ""


        Add_menu_items()


        ' The Locations set above are relative to this panel, not to the tab page, because the
        ' value and label controls are placed here.
        Me.Panelscroll1.Controls.Add(cboval2)
        Me.Panelscroll1.Controls.Add(cboval1)
        Me.Panelscroll1.Controls.Add(cboval0)
        Me.Panelscroll1.Controls.Add(lblValues4)
        Me.Panelscroll1.Controls.Add(lblValues3)
        Me.Panelscroll1.Controls.Add(lblValues2)
        Me.Panelscroll1.Controls.Add(lblValues1)
        Me.Panelscroll1.Controls.Add(txtValues0)
        Me.Panelscroll1.Size = New System.Drawing.Size(228, 178)

        ' The header panel starts at y = -4, so Label1 at y = 4 inside it appears at y = 0 on the
        ' page, and the 34-high panel ends at y = 30.
        Me.Paneliput.Controls.Add(Label1)
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(240, 34)

        VScrollBar1.Location = New System.Drawing.Point(227, 29)
        VScrollBar1.Maximum = 91
        VScrollBar1.Size = New System.Drawing.Size(13, 135)

        Me.Panelscroll2.Controls.Add(txtValOP2)
        Me.Panelscroll2.Controls.Add(txtValOP1)
        Me.Panelscroll2.Controls.Add(txtValOP0)
        Me.Panelscroll2.Controls.Add(lblValO3)
        Me.Panelscroll2.Controls.Add(lblValO2)
        Me.Panelscroll2.Controls.Add(lblValO1)
        Me.Panelscroll2.Controls.Add(Panelsave)
        Me.Panelscroll2.Size = New System.Drawing.Size(228, 180)

        Me.Panelsave.BackColor = Color.White
        Me.Panelsave.Controls.Add(Panel18)
        Me.Panelsave.Controls.Add(Label2)
        Me.Panelsave.Controls.Add(TextBox3)
        Me.Panelsave.Controls.Add(Buttonsave)
        Me.Panelsave.Controls.Add(Buttoncancel)
        ' At (11, 58) and 202 by 86, the save box covers y = 58 to 144 and so sits over the 2nd
        ' and 3rd output rows when it is visible.
        Me.Panelsave.Location = New System.Drawing.Point(11, 58)
        Me.Panelsave.Size = New System.Drawing.Size(202, 86)
        Me.Panelsave.Visible = False

        Me.Panel18.BackColor = Color.Black
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        ' Panel18 is a 1-pixel black line at the save box's left edge. It is 102 high inside an
        ' 86-high parent, so its lower part is clipped.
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

        Me.Paneloput.Controls.Add(lblTitle)
        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New System.Drawing.Size(240, 34)

        VScrollBar2.Location = New System.Drawing.Point(227, 29)
        VScrollBar2.Maximum = 91
        VScrollBar2.Size = New System.Drawing.Size(13, 135)

        ' The 234 by 192 client area holds the 234 by 188 TabControl.
        Me.ClientSize = New System.Drawing.Size(234, 192)
        Me.Controls.Add(TabControl1)
        Me.Menu = MainMenu1
        Me.MinimizeBox = False

        ' The lists are filled only after the layout is done, as the last step.
        Call frm4CableTension2fill()
    End Sub

    ''' <summary>
    ''' Fills the three combo boxes with their choices as strings, so the user can pick values
    ''' instead of typing them.
    ''' </summary>
    Public Sub frm4CableTension2fill()

        ''50 to 300
        ''for the first value ---------- 11 items -> 50,75,100.....300
        For i As Integer = 50 To 300 Step 25
            cboval0.Items.Add(CStr(i))

        Next

        ''for the second value ---------- 100 items -> 1 - 100
        For i As Integer = 1 To 100
            ' cboval1 (sheave diameter in inches) gets the 100 whole numbers from 1 to 100.
            cboval1.Items.Add(CStr(i))

        Next
        ' cboval2 (sidewall pressure multiplier) offers just these three fixed choices.
        cboval2.Items.Add("300")
        cboval2.Items.Add("500")
        cboval2.Items.Add("1000")

    End Sub


End Class

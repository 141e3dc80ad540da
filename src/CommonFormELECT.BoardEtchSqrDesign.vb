' Lays out a two-tab form for a board etch calculation and fills its copper-weight choices. The
' layout method only positions, sizes, captions and parents controls that already exist as fields,
' so they must be instantiated before it runs or the first property access throws a
' NullReferenceException. The Input tab holds a header box plus a scroll panel with one combo box
' and three text boxes, each beside a caption. The Output tab holds a header box, four result
' boxes with captions, and a hidden file-name panel with Save and Cancel buttons. The layout
' method ends by calling the fill method, so the combo box gets its items only after the layout is
' finished.
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

    Sub frm4BoardEtchSQR_Design()


        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        ' The pages are added first because SelectedIndex refers to pages already in the tab
        ' control; 0 opens the form on the Input tab.
        Me.TabControl1.SelectedIndex = 0


        ' The height of 188 fits inside the client height of 192 set near the end, leaving 4 px.
        Me.TabControl1.Size = New System.Drawing.Size(234, 188)

        ' tab 1
        ' main
        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        ' VScrollBar1 is added first, which puts it in front of the panels. At x 227 it overlaps
        ' the last pixel column of the 228-wide Panelscroll1 and stays visible.
        Me.TabPage1.Controls.Add(Me.Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(482, 162)
        Me.TabPage1.Text = "Input"

        'scroll1

        Me.txtValues2.Location = New System.Drawing.Point(128, 122)
        Me.txtValues2.Size = New System.Drawing.Size(98, 22)


        Me.txtValues2.Text = ""


        ' Caption and box numbers are offset by one: lblValues2, 3 and 4 pair with txtValues0, 1
        ' and 2 at the same y, and lblValues1 pairs with cboval0.
        Me.txtValues1.Location = New System.Drawing.Point(128, 94)
        Me.txtValues1.Size = New System.Drawing.Size(98, 22)


        Me.txtValues1.Text = ""

        Me.txtValues0.Location = New System.Drawing.Point(128, 66)
        Me.txtValues0.Size = New System.Drawing.Size(98, 22)


        Me.txtValues0.Text = ""




        ' Label1
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        ' Label1 is a text box used as a header. It sits at y 4 inside Paneliput, which is placed
        ' at y −4, so it lands at page y 0.
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(240, 30)
        Me.Label1.Text = ""
        Me.Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        ' cboval0
        Me.cboval0.Location = New System.Drawing.Point(128, 38)
        Me.cboval0.Size = New System.Drawing.Size(98, 22)

        ' lblValues4
        Me.lblValues4.Location = New System.Drawing.Point(2, 122)
        Me.lblValues4.Size = New System.Drawing.Size(126, 22)
        Me.lblValues4.Text = "Substrate Height (mil)"
        ' lblValues3
        Me.lblValues3.Location = New System.Drawing.Point(2, 94)
        Me.lblValues3.Size = New System.Drawing.Size(126, 22)
        Me.lblValues3.Text = "Trace Run Width (mil)"
        ' lblValues2
        Me.lblValues2.Location = New System.Drawing.Point(2, 66)
        Me.lblValues2.Size = New System.Drawing.Size(126, 22)
        Me.lblValues2.Text = "Dielectric Constant "
        ' lblValues1
        Me.lblValues1.Location = New System.Drawing.Point(2, 38)
        Me.lblValues1.Size = New System.Drawing.Size(126, 22)
        Me.lblValues1.Text = "Copper Ounce"

        ' tab 2
        ' main
        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(226, 162)
        Me.TabPage2.Text = "Output"

        ' lblTitle
        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(240, 30)
        Me.lblTitle.Text = ""
        Me.lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        ' txtValOP3
        Me.txtValOP3.Location = New System.Drawing.Point(124, 130)

        Me.txtValOP3.Text = ""
        ' txtValOP2
        Me.txtValOP2.Location = New System.Drawing.Point(124, 98)

        Me.txtValOP2.Text = ""
        ' txtValOP1
        Me.txtValOP1.Location = New System.Drawing.Point(124, 66)

        Me.txtValOP1.Text = ""
        ' txtValOP0
        Me.txtValOP0.Location = New System.Drawing.Point(124, 34)

        Me.txtValOP0.Text = ""
        ' lblValO4
        Me.lblValO4.Location = New System.Drawing.Point(0, 130)
        ' The 30 px height lets the longer captions, such as "Effective Substrate Height (mil)",
        ' wrap onto two lines.
        Me.lblValO4.Size = New System.Drawing.Size(122, 30)
        Me.lblValO4.Text = "Impedance (ohm)"
        ' lblValO3
        Me.lblValO3.Location = New System.Drawing.Point(0, 98)
        Me.lblValO3.Size = New System.Drawing.Size(122, 30)
        Me.lblValO3.Text = "Effective Substrate Height (mil)"
        ' lblValO2
        Me.lblValO2.Location = New System.Drawing.Point(0, 66)
        Me.lblValO2.Size = New System.Drawing.Size(122, 30)
        Me.lblValO2.Text = "Effective Trace Run Width (mil)"
        ' lblValO1
        Me.lblValO1.Location = New System.Drawing.Point(0, 34)
        Me.lblValO1.Size = New System.Drawing.Size(122, 30)
        Me.lblValO1.Text = "Effective Dielectric Constant"

        Call Add_menu_items()

        Me.Panelscroll2.Controls.Add(Me.lblValO4)
        Me.Panelscroll2.Controls.Add(Me.lblValO3)
        Me.Panelscroll2.Controls.Add(Me.lblValO2)
        Me.Panelscroll2.Controls.Add(Me.lblValO1)
        Me.Panelscroll2.Controls.Add(Me.txtValOP3)
        Me.Panelscroll2.Controls.Add(Me.txtValOP2)
        Me.Panelscroll2.Controls.Add(Me.txtValOP1)
        Me.Panelscroll2.Controls.Add(Me.txtValOP0)
        Me.Panelscroll2.Controls.Add(Me.Panelsave)
        Me.Panelscroll2.Size = New System.Drawing.Size(228, 172)
        Me.Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        Me.Panelsave.Location = New System.Drawing.Point(11, 58)
        Me.Panelsave.Size = New System.Drawing.Size(202, 86)
        ' The save panel covers the middle of the output rows, from x 11–213 and y 58–144. It
        ' starts hidden, and nothing here makes it visible.
        Me.Panelsave.Visible = False
        ' Panel18
        Me.Panel18.BackColor = System.Drawing.Color.Black
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        ' Panel18 is a 1 px black strip that draws a left border. Its 102 px height is clipped to
        ' the 86 px panel.
        Me.Panel18.Size = New System.Drawing.Size(1, 102)
        ' Label2
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 6)
        Me.Label2.Size = New System.Drawing.Size(186, 22)
        Me.Label2.Text = "File Name :"
        ' TextBox3
        Me.TextBox3.Location = New System.Drawing.Point(6, 32)
        Me.TextBox3.Size = New System.Drawing.Size(188, 22)
        Me.TextBox3.Text = ""
        ' Buttonsave
        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttonsave.Location = New System.Drawing.Point(24, 60)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"
        ' Buttoncancel
        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(104, 60)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"
        ' Paneloput
        Me.Paneloput.Controls.Add(Me.lblTitle)
        ' Placed at y −4 for the same reason as Paneliput, so lblTitle starts at page y 0.
        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New System.Drawing.Size(240, 34)
        ' VScrollBar2
        Me.VScrollBar2.Location = New System.Drawing.Point(227, 29)
        Me.VScrollBar2.Maximum = 91
        ' The bar runs from y 29 to 164 with Maximum 91. This method does not connect it to any
        ' panel.
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 135)
        ' Panelscroll1

        Me.Panelscroll1.Controls.Add(Me.txtValues2)
        Me.Panelscroll1.Controls.Add(Me.txtValues1)
        Me.Panelscroll1.Controls.Add(Me.txtValues0)
        Me.Panelscroll1.Controls.Add(Me.cboval0)

        Me.Panelscroll1.Controls.Add(Me.lblValues4)
        Me.Panelscroll1.Controls.Add(Me.lblValues3)
        Me.Panelscroll1.Controls.Add(Me.lblValues2)
        Me.Panelscroll1.Controls.Add(Me.lblValues1)
        ' At 176 px, this panel is taller than the 162 px page, so its bottom edge is cut off. Its
        ' location is not set here.
        Me.Panelscroll1.Size = New System.Drawing.Size(228, 176)
        ' Paneliput
        Me.Paneliput.Controls.Add(Me.Label1)
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(240, 34)

        ' VScrollBar1
        Me.VScrollBar1.Location = New System.Drawing.Point(227, 29)
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 135)
        ' CommonFormELECT
        Me.ClientSize = New System.Drawing.Size(234, 192)
        Me.Controls.Add(Me.TabControl1)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False

        ' The combo box is filled last, after all controls are placed.
        Call frm4BoardEtchfill()
    End Sub

    ''' <summary>
    ''' Adds items 0–3 in ascending weight: 1/4, 1/2, 1 and 2 ounce. It does not clear the list
    ''' first, so each further call appends duplicates. It sets no selection.
    ''' </summary>
    Sub frm4BoardEtchfill()
        Me.cboval0.Items.Add("1/4 Ounce")
        Me.cboval0.Items.Add("1/2 Ounce")
        Me.cboval0.Items.Add("1 Ounce")
        Me.cboval0.Items.Add("2 Ounce")

    End Sub

End Class

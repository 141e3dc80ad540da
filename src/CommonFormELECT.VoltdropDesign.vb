' Lays out the two pages of the voltdrop screen at run time, an Input page and an Output page,
' from controls held as fields of the partial form class. The method creates no controls itself,
' only fonts, so each control it touches must already exist. Each page stacks a header panel with
' a centred text box, a vertical scroll bar and a scroll panel of label and value rows. The Output
' page also holds a hidden save panel with a file name box and two buttons. Menu items are then
' added, the tab control is attached and the menu is set before frm4Voltdropfill runs.
Option Strict Off
Option Explicit On
Imports System.Drawing
Partial Public Class CommonFormELECT
	Inherits System.Windows.Forms.Form

#Region "Voltdrop Activated when 'ELECTRICAL' was Entered(In ENGINEERING CALCULATION)"

	Sub frm4Voltdrop_Design()
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
		' Index 0 is TabPage1, the first page added, so the form opens on the Input page.
		TabControl1.SelectedIndex = 0
        TabControl1.Size = New Size(240, 268)

        'TabPage1
        TabPage1.Controls.Add(VScrollBar1)
        TabPage1.Controls.Add(Paneliput)
        TabPage1.Controls.Add(Panelscroll1)

        TabPage1.Location = New Point(4, 4)
        TabPage1.Size = New Size(232, 242)
        TabPage1.Text = "Input"

        ' The bar sits at x 227, just past the 226-pixel-wide Panelscroll1, and starts at y 29,
        ' where the header panel ends (-4 + 34 = 30).
        VScrollBar1.Location = New Point(227, 29)
        VScrollBar1.Maximum = 91
        VScrollBar1.Size = New Size(13, 217)

        Paneliput.Controls.Add(Label1)
        ' The panel is shifted up 4 pixels and its text box placed 4 pixels down, so the text box
        ' top lands at page y 0 (-4 + 4).
        Paneliput.Location = New Point(0, -4)
        Paneliput.Size = New Size(240, 34)

        Label1.BackColor = Color.Gainsboro
        Label1.Location = New Point(0, 4)
        ' Label1 is a text box, since it takes MaxLength, Multiline and ScrollBars, so typing is
        ' capped at 30 characters.
        Label1.MaxLength = 30
        Label1.Multiline = True
        Label1.ScrollBars = ScrollBars.Vertical
        Label1.Size = New Size(240, 30)
        Label1.Text = ""
        Label1.TextAlign = HorizontalAlignment.Center

        Panelscroll1.Controls.Add(cboval2)
        Panelscroll1.Controls.Add(cboval1)
        Panelscroll1.Controls.Add(cboval0)
        Panelscroll1.Controls.Add(txtValues0)
        Panelscroll1.Controls.Add(lblValues4)
        Panelscroll1.Controls.Add(lblValues3)
        Panelscroll1.Controls.Add(lblValues2)
        Panelscroll1.Controls.Add(lblValues1)
        Panelscroll1.Controls.Add(txtValues1)
        Panelscroll1.Controls.Add(lblValues5)

        Panelscroll1.Size = New Size(226, 238)

        ' Rows step 26 pixels (42, 68, 94, 120). Labels fill x 2 to 116 and values fill x 124 to
        ' 224, inside the 226-pixel panel.
        cboval2.Location = New Point(124, 94)
        cboval2.Size = New Size(100, 22)

        cboval1.Location = New Point(124, 68)
        cboval1.Size = New Size(100, 22)

        cboval0.Location = New Point(124, 42)
        cboval0.Size = New Size(100, 22)


        txtValues0.Location = New Point(124, 120)
        txtValues0.Size = New Size(100, 22)
        txtValues0.Text = ""

        ' lblValues4 is 30 pixels tall instead of 20, so the next row moves down to y 154/156
        ' rather than 146.
        lblValues4.Location = New Point(2, 120)
        lblValues4.Size = New Size(114, 30)

        lblValues3.Location = New Point(2, 94)
        lblValues3.Size = New Size(114, 20)
        lblValues3.Text = "Voltage and Phase"

        lblValues2.Location = New Point(2, 68)
        lblValues2.Size = New Size(114, 20)
        lblValues2.Text = "Size"

        lblValues1.Location = New Point(2, 42)
        lblValues1.Size = New Size(114, 20)
        lblValues1.Text = "Material "

        txtValues1.Location = New Point(124, 154)
        txtValues1.Size = New Size(100, 22)
        txtValues1.Text = ""

        lblValues5.Location = New Point(2, 156)
        lblValues5.Size = New Size(114, 20)


        'TabPage2
        TabPage2.Controls.Add(VScrollBar2)
        TabPage2.Controls.Add(Paneloput)
        TabPage2.Controls.Add(Panelscroll2)

        TabPage2.Location = New Point(4, 4)
        TabPage2.Size = New Size(232, 242)
        TabPage2.Text = "Output"

        VScrollBar2.Location = New Point(227, 29)
        VScrollBar2.Maximum = 91
        VScrollBar2.Size = New Size(13, 217)

        Paneloput.Controls.Add(lblTitle)
        Paneloput.Location = New Point(0, -4)
        Paneloput.Size = New Size(240, 34)

        lblTitle.BackColor = Color.Gainsboro
        lblTitle.Location = New Point(0, 4)
        lblTitle.MaxLength = 30
        lblTitle.Multiline = True
        lblTitle.ScrollBars = ScrollBars.Vertical
        lblTitle.Size = New Size(240, 30)
        lblTitle.Text = ""
        lblTitle.TextAlign = HorizontalAlignment.Center

        Panelscroll2.Controls.Add(txtValOP2)
        Panelscroll2.Controls.Add(txtValOP1)
        Panelscroll2.Controls.Add(txtValOP3)
        Panelscroll2.Controls.Add(txtValOP0)
        Panelscroll2.Controls.Add(lblValO4)
        Panelscroll2.Controls.Add(lblValO3)
        Panelscroll2.Controls.Add(lblValO2)
        Panelscroll2.Controls.Add(lblValO1)
        Panelscroll2.Controls.Add(Panelsave)
        Panelscroll2.Size = New Size(228, 238)

        ' Output rows sit at y 44, 70, 104 and 130. The 30-pixel-tall lblValO2 pushes the third
        ' row to 104.
        txtValOP2.Location = New Point(126, 104)
        txtValOP2.Size = New Size(100, 22)
        txtValOP2.Text = ""

        txtValOP1.Location = New Point(126, 70)
        txtValOP1.Size = New Size(100, 22)
        txtValOP1.Text = ""

        txtValOP3.Location = New Point(126, 130)
        txtValOP3.Size = New Size(100, 22)
        txtValOP3.Text = ""

        txtValOP0.Location = New Point(126, 44)
        txtValOP0.Size = New Size(100, 22)
        txtValOP0.Text = ""

        lblValO4.Location = New Point(2, 132)
        lblValO4.Size = New Size(120, 20)

        lblValO3.Location = New Point(2, 106)
        lblValO3.Size = New Size(120, 20)

        lblValO2.Location = New Point(2, 70)
        lblValO2.Size = New Size(120, 30)

        lblValO1.Location = New Point(2, 44)
        lblValO1.Size = New Size(120, 20)

        Panelsave.BackColor = Color.White
        Panelsave.Controls.Add(Panel6)
        Panelsave.Controls.Add(Panel18)
        Panelsave.Controls.Add(Label2)
        Panelsave.Controls.Add(TextBox3)
        Panelsave.Controls.Add(Buttonsave)
        Panelsave.Controls.Add(Buttoncancel)
        ' The save panel spans y 80 to 202 inside Panelscroll2, so when shown it covers the output
        ' rows below y 80.
        Panelsave.Location = New Point(9, 80)
        Panelsave.Size = New Size(216, 122)
        ' The panel starts hidden, so the Output page first shows only the result rows.
        Panelsave.Visible = False

        Panel6.BackColor = Color.Black
        Panel6.Location = New Point(258, 0)
        Panel6.Size = New Size(2, 112)

        Panel18.BackColor = Color.Black
        ' A 1-pixel black strip down the left side of the white save panel, 102 pixels tall.
        Panel18.Location = New Point(0, 2)
        Panel18.Size = New Size(1, 102)

        Label2.Font = New Font("Tahoma", 12.0!, FontStyle.Regular)
        Label2.ForeColor = Color.Black
        Label2.Location = New Point(8, 6)
        Label2.Size = New Size(200, 22)
        Label2.Text = "File Name :"

        TextBox3.Location = New Point(8, 36)
        TextBox3.Size = New Size(200, 22)
        TextBox3.Text = ""

        ' Save and Cancel share one row at y 78, 10 pixels apart (32 + 70 = 102, next at 112).
        Buttonsave.Font = New Font("Tahoma", 9.0!, FontStyle.Bold)
        Buttonsave.Location = New Point(32, 78)
        Buttonsave.Size = New Size(70, 20)
        Buttonsave.Text = "Save"

        Buttoncancel.Font = New Font("Tahoma", 9.0!, FontStyle.Bold)
        Buttoncancel.Location = New Point(112, 78)
        Buttoncancel.Size = New Size(70, 20)
        Buttoncancel.Text = "Cancel"

        ' Items are added before MainMenu1 is given to the form, and the tab control is added to
        ' the form only after every page is filled.
        Add_menu_items()
        Me.Controls.Add(TabControl1)
		Me.Menu = MainMenu1
		Me.MinimizeBox = False

		'************************** calling procedure frm4Voltdropfill ****************************
		Call frm4Voltdropfill()
		'***************************************************************************************

	End Sub

#End Region

End Class

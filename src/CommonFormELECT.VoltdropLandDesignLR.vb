' Lays out a two-tab voltage-drop form in code. The Input tab's rows take material, size, voltage
' and phase, one-way circuit length and load. The Output tab's rows show voltage drop in volts and
' percent, load-end voltage and conductor cma. Each tab has a header panel holding a centred title
' box, a panel of label-and-field rows under it, and a vertical scroll bar at its right edge. The
' Output rows also hold a hidden file-name panel with Save and Cancel buttons. The method only
' positions, sizes, captions and parents controls, so every control field it uses must already
' exist before it runs.
Partial Public Class CommonFormELECT
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

	''' <summary>
	''' Fills in each tab page and its children first and adds TabControl1 to the form near the end.
	''' If any field it reads is Nothing, a NullReferenceException is raised at the first use of
	''' that field.
	''' </summary>
	Public Sub frm4VoltdropLAND_DesignLR()
		Me.TabControl1.Controls.Add(Me.TabPage1)
		Me.TabControl1.Controls.Add(Me.TabPage2)
		' Index 0 is TabPage1, the Input page, because it is the first page added above.
		Me.TabControl1.SelectedIndex = 0
		Me.TabControl1.Size = New System.Drawing.Size(314, 187)

		' Add order sets z-order: VScrollBar1, added first, is frontmost, and Paneliput is drawn
		' over Panelscroll1, so the header covers the top strip of the rows panel.
		Me.TabPage1.Controls.Add(Me.VScrollBar1)
		Me.TabPage1.Controls.Add(Me.Paneliput)
		Me.TabPage1.Controls.Add(Me.Panelscroll1)
		Me.TabPage1.Location = New System.Drawing.Point(4, 4)
		Me.TabPage1.Size = New System.Drawing.Size(306, 161)
		Me.TabPage1.Text = "Input"
		' Input rows are 24 px apart, at y = 36, 60, 84, 108 and 132. Fields sit at x = 180 and
		' are 122 wide, so they end at 302, inside the 306-px page.
		Me.txtValues1.Location = New System.Drawing.Point(180, 132)
		Me.txtValues1.Size = New System.Drawing.Size(122, 22)
		Me.txtValues0.Location = New System.Drawing.Point(180, 108)
		Me.txtValues0.Size = New System.Drawing.Size(122, 22)
		Me.cboval2.Location = New System.Drawing.Point(180, 84)
		Me.cboval2.Size = New System.Drawing.Size(122, 22)
		Me.cboval1.Location = New System.Drawing.Point(180, 60)
		Me.cboval1.Size = New System.Drawing.Size(122, 22)
		Me.cboval0.Location = New System.Drawing.Point(180, 36)
		Me.cboval0.Size = New System.Drawing.Size(122, 22)
		' Label1 is given text-box settings (MaxLength, Multiline, ScrollBars, TextAlign) and
		' serves as the Input title box, starting empty.
		Me.Label1.BackColor = System.Drawing.Color.Gainsboro
		Me.Label1.Location = New System.Drawing.Point(0, 4)
		Me.Label1.MaxLength = 30
		Me.Label1.Multiline = True
		Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.Label1.Size = New System.Drawing.Size(320, 30)
		Me.Label1.Text = ""
		Me.Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		' Captions pair with fields by y, not by number: cboval0 sits beside "Material", cboval1
		' beside "Size", cboval2 beside "Voltage and Phase", txtValues0 beside the length and
		' txtValues1 beside the load.
		Me.lblValues5.Location = New System.Drawing.Point(2, 132)
		Me.lblValues5.Size = New System.Drawing.Size(156, 20)
		Me.lblValues5.Text = "Enter Load (amp) "
		Me.lblValues4.Location = New System.Drawing.Point(2, 108)
		Me.lblValues4.Size = New System.Drawing.Size(156, 20)
		Me.lblValues4.Text = "1-way circuit length (ft) "
		Me.lblValues3.Location = New System.Drawing.Point(2, 84)
		Me.lblValues3.Size = New System.Drawing.Size(156, 20)
		Me.lblValues3.Text = "Voltage and Phase"
		Me.lblValues2.Location = New System.Drawing.Point(2, 60)
		Me.lblValues2.Size = New System.Drawing.Size(156, 20)
		Me.lblValues2.Text = "Size"
		Me.lblValues1.Location = New System.Drawing.Point(2, 36)
		Me.lblValues1.Size = New System.Drawing.Size(156, 20)
		Me.lblValues1.Text = "Material "

		Me.TabPage2.Controls.Add(Me.VScrollBar2)
		Me.TabPage2.Controls.Add(Me.Paneloput)
		Me.TabPage2.Controls.Add(Me.Panelscroll2)
		Me.TabPage2.Location = New System.Drawing.Point(4, 4)
		Me.TabPage2.Size = New System.Drawing.Size(306, 161)
		Me.TabPage2.Text = "Output"

		' Output rows are 26 px apart, at y = 38, 64, 90 and 116. Each txtValOP n shares its y
		' with lblValO n+1, so txtValOP0 holds the drop in volts and txtValOP3 the drop in
		' percent.
		Me.txtValOP3.Location = New System.Drawing.Point(180, 116)
		Me.txtValOP3.Size = New System.Drawing.Size(122, 22)
		Me.txtValOP2.Location = New System.Drawing.Point(180, 90)
		Me.txtValOP2.Size = New System.Drawing.Size(122, 22)
		Me.txtValOP1.Location = New System.Drawing.Point(180, 64)
		Me.txtValOP1.Size = New System.Drawing.Size(122, 22)
		Me.txtValOP0.Location = New System.Drawing.Point(180, 38)
		Me.txtValOP0.Size = New System.Drawing.Size(122, 22)

		Me.lblValO4.Location = New System.Drawing.Point(2, 116)
		Me.lblValO4.Size = New System.Drawing.Size(162, 20)
		Me.lblValO4.Text = "Voltage drop (%) "
		Me.lblValO3.Location = New System.Drawing.Point(2, 90)
		Me.lblValO3.Size = New System.Drawing.Size(162, 20)
		Me.lblValO3.Text = "cma of conductor"
		Me.lblValO2.Location = New System.Drawing.Point(2, 64)
		Me.lblValO2.Size = New System.Drawing.Size(162, 20)
		Me.lblValO2.Text = "Circuit  load end Voltage "
		Me.lblValO1.Location = New System.Drawing.Point(2, 38)
		Me.lblValO1.Size = New System.Drawing.Size(162, 20)
		Me.lblValO1.Text = "Voltage drop (volt)"


		Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
		Me.lblTitle.Location = New System.Drawing.Point(0, 4)
		Me.lblTitle.MaxLength = 30
		Me.lblTitle.Multiline = True
		Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.lblTitle.Size = New System.Drawing.Size(320, 30)
		Me.lblTitle.Text = ""
		Me.lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.Panelscroll1.Controls.Add(Me.lblValues2)
		Me.Panelscroll1.Controls.Add(Me.txtValues1)
		Me.Panelscroll1.Controls.Add(Me.lblValues1)
		Me.Panelscroll1.Controls.Add(Me.txtValues0)
		Me.Panelscroll1.Controls.Add(Me.cboval2)
		Me.Panelscroll1.Controls.Add(Me.cboval1)
		Me.Panelscroll1.Controls.Add(Me.cboval0)
		Me.Panelscroll1.Controls.Add(Me.lblValues5)
		Me.Panelscroll1.Controls.Add(Me.lblValues4)
		Me.Panelscroll1.Controls.Add(Me.lblValues3)
		Me.Panelscroll1.Size = New System.Drawing.Size(306, 160)

		Me.Paneliput.Controls.Add(Me.Label1)
		' Paneliput sits at y = -4 and is 34 tall, so Label1, at y = 4 inside it, lands at page y
		' 0 to 30, just above the first row at 36.
		Me.Paneliput.Location = New System.Drawing.Point(0, -4)
		Me.Paneliput.Size = New System.Drawing.Size(320, 34)
		' The bar starts at y = 29, under the header, and at x = 307, just past the 306-wide rows
		' panel.
		Me.VScrollBar1.Location = New System.Drawing.Point(307, 29)
		Me.VScrollBar1.Maximum = 91
		Me.VScrollBar1.Size = New System.Drawing.Size(13, 136)


		Me.Panelscroll2.Controls.Add(Me.txtValOP3)
		Me.Panelscroll2.Controls.Add(Me.txtValOP2)
		Me.Panelscroll2.Controls.Add(Me.txtValOP1)
		Me.Panelscroll2.Controls.Add(Me.txtValOP0)
		Me.Panelscroll2.Controls.Add(Me.lblValO4)
		Me.Panelscroll2.Controls.Add(Me.lblValO3)
		Me.Panelscroll2.Controls.Add(Me.lblValO2)
		Me.Panelscroll2.Controls.Add(Me.lblValO1)
		Me.Panelscroll2.Controls.Add(Me.Panelsave)
		Me.Panelscroll2.Size = New System.Drawing.Size(306, 160)

		' Panelsave, at x = 24 and 260 wide, fits inside the 306-wide rows panel. It starts hidden
		' and covers y = 36 to 146 over the output rows when shown.
		Me.Panelsave.BackColor = System.Drawing.Color.White
		Me.Panelsave.Controls.Add(Me.Panel18)
		Me.Panelsave.Controls.Add(Me.Label2)
		Me.Panelsave.Controls.Add(Me.TextBox3)
		Me.Panelsave.Controls.Add(Me.Buttonsave)
		Me.Panelsave.Controls.Add(Me.Buttoncancel)
		Me.Panelsave.Location = New System.Drawing.Point(24, 36)
		Me.Panelsave.Size = New System.Drawing.Size(260, 110)
		Me.Panelsave.Visible = False

		' A 1 px wide, 102 px tall black strip down Panelsave's left edge draws a border line.
		Me.Panel18.BackColor = System.Drawing.Color.Black
		Me.Panel18.Location = New System.Drawing.Point(0, 2)
		Me.Panel18.Size = New System.Drawing.Size(1, 102)

		Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
		Me.Label2.ForeColor = System.Drawing.Color.Black
		Me.Label2.Location = New System.Drawing.Point(6, 6)
		Me.Label2.Size = New System.Drawing.Size(250, 22)
		Me.Label2.Text = "File Name :"
		Me.TextBox3.Location = New System.Drawing.Point(4, 36)
		Me.TextBox3.Size = New System.Drawing.Size(252, 22)
		Me.TextBox3.Text = ""

		Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
		Me.Buttonsave.Location = New System.Drawing.Point(22, 78)
		Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
		Me.Buttonsave.Text = "Save"
		Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
		Me.Buttoncancel.Location = New System.Drawing.Point(154, 78)
		Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
		Me.Buttoncancel.Text = "Cancel"

		Me.Paneloput.Controls.Add(Me.lblTitle)
		Me.Paneloput.Location = New System.Drawing.Point(0, -4)
		Me.Paneloput.Size = New System.Drawing.Size(320, 34)
		Me.VScrollBar2.Location = New System.Drawing.Point(307, 29)
		Me.VScrollBar2.Maximum = 91
		Me.VScrollBar2.Size = New System.Drawing.Size(13, 136)

		Me.ClientSize = New System.Drawing.Size(314, 166)
		Me.Controls.Add(Me.TabControl1)

		' Attaches MainMenu1 as the form menu, and MinimizeBox = False removes the minimise
		' button.
		Me.Menu = Me.MainMenu1
		Me.MinimizeBox = False

	End Sub

#End Region
#Region " Windows Form Designer generated code "

#End Region

End Class

' Builds one of two tabbed Input/Output layouts on the form, using control fields that the class
' already holds. Each method places those controls into their containers, then sets their
' position, size and text, and ends by adding TabControl1 to the form. Neither method creates any
' control, so every field must already hold an instance, or the first member access throws
' NullReferenceException. Both methods configure the same header panels, scroll panels and hidden
' save panel, so whichever method runs last decides where the shared controls sit and what the
' captions say.
Option Strict Off
Option Explicit On
Imports System
Imports System.Math
Partial Public Class CommonfrmAUTO
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	''' <summary>
	''' Lays out the crosswind screen: three input text boxes with captions on the Input tab, and
	''' four output text boxes on the Output tab, two of which have captions.
	''' </summary>
	Public Sub Auto1_designLR()

		' Adding the Input page first makes it index 0, so SelectedIndex 0 opens the form on
		' Input.
		TabControl1.Controls.Add(TabPage1)
		TabControl1.Controls.Add(TabPage2)
		TabControl1.SelectedIndex = 0
		TabControl1.Size = New System.Drawing.Size(314, 187)

		' In WinForms, controls added earlier sit in front in the z-order, so the scroll bar and
		' the header panel draw over Panelscroll1; this method gives Panelscroll1 no Location.
		TabPage1.Controls.Add(VScrollBar1)
		TabPage1.Controls.Add(Paneliput)
		TabPage1.Controls.Add(Panelscroll1)
		TabPage1.Location = New System.Drawing.Point(4, 4)
		TabPage1.Size = New System.Drawing.Size(306, 161)
		TabPage1.Text = "Input"
		' A top edge at 29 places the scroll bar just under the header panel, which spans y -4 to
		' 30, and Maximum 91 caps its value at 91.
		VScrollBar1.Location = New System.Drawing.Point(307, 29)
		VScrollBar1.Maximum = 91
		VScrollBar1.Size = New System.Drawing.Size(13, 136)
		Paneliput.Controls.Add(Label1)
		' The panel starts 4 px above the page and the header starts 4 px into the panel, so the
		' header's top lines up with page y 0.
		Paneliput.Location = New System.Drawing.Point(0, -4)
		Paneliput.Size = New System.Drawing.Size(320, 34)
		' Label1 is given text-box properties: MaxLength 30 limits typed text to 30 characters,
		' and Multiline with a vertical scroll bar lets longer text wrap inside the 30 px height.
		Label1.BackColor = System.Drawing.Color.Gainsboro
		Label1.Location = New System.Drawing.Point(0, 4)
		Label1.MaxLength = 30
		Label1.Multiline = True
		Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Label1.Size = New System.Drawing.Size(320, 30)
		Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		' At 204 px high, Panelscroll1 is 43 px taller than the 161 px page, so its lower part
		' extends past the page edge.
		Panelscroll1.Controls.Add(txtValues2)
		Panelscroll1.Controls.Add(lblValues3)
		Panelscroll1.Controls.Add(lblValues2)
		Panelscroll1.Controls.Add(lblValues1)
		Panelscroll1.Controls.Add(txtValues1)
		Panelscroll1.Controls.Add(txtValues0)
		Panelscroll1.Size = New System.Drawing.Size(308, 204)
		' Rows are spaced 36 px apart. Captions sit at y 36, 72 and 108, and each box sits 2 px
		' lower (38, 74, 110), so a 22 px box falls inside its 30 px caption band.
		txtValues2.Location = New System.Drawing.Point(182, 110)
		txtValues2.Size = New System.Drawing.Size(122, 22)
		lblValues3.Location = New System.Drawing.Point(2, 108)
		lblValues3.Size = New System.Drawing.Size(172, 30)
		lblValues3.Text = "Wind Speed ( MPH )"
		lblValues2.Location = New System.Drawing.Point(2, 72)
		lblValues2.Size = New System.Drawing.Size(172, 30)
		lblValues2.Text = "Wind (From) Compass Direction "
		lblValues1.Location = New System.Drawing.Point(2, 36)
		lblValues1.Size = New System.Drawing.Size(172, 30)
		lblValues1.Text = "Highway Direction Compass Heading"
		txtValues1.Location = New System.Drawing.Point(182, 74)
		txtValues1.Size = New System.Drawing.Size(122, 22)
		txtValues0.Location = New System.Drawing.Point(182, 38)
		txtValues0.Size = New System.Drawing.Size(122, 22)
		' The Output page repeats the Input page's structure, with its own scroll bar, header
		' panel and scroll panel.
		TabPage2.Controls.Add(VScrollBar2)
		TabPage2.Controls.Add(Paneloput)
		TabPage2.Controls.Add(Panelscroll2)
		TabPage2.Location = New System.Drawing.Point(4, 4)
		TabPage2.Size = New System.Drawing.Size(306, 161)
		TabPage2.Text = "Output"
		VScrollBar2.Location = New System.Drawing.Point(307, 29)
		VScrollBar2.Maximum = 91
		VScrollBar2.Size = New System.Drawing.Size(13, 136)
		Paneloput.Controls.Add(lblTitle)
		Paneloput.Location = New System.Drawing.Point(0, -4)
		Paneloput.Size = New System.Drawing.Size(320, 34)
		lblTitle.BackColor = System.Drawing.Color.Gainsboro
		lblTitle.Location = New System.Drawing.Point(0, 4)
		lblTitle.MaxLength = 30
		lblTitle.Multiline = True
		lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		lblTitle.Size = New System.Drawing.Size(320, 30)
		lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		' Panelsave is added to the output scroll panel, so the file-name prompt sits inside the
		' same area as the results.
		Panelscroll2.Controls.Add(txtValOP2)
		Panelscroll2.Controls.Add(txtValOP1)
		Panelscroll2.Controls.Add(lblValO2)
		Panelscroll2.Controls.Add(txtValOP3)
		Panelscroll2.Controls.Add(txtValOP0)
		Panelscroll2.Controls.Add(lblValO1)
		Panelscroll2.Controls.Add(Panelsave)
		Panelscroll2.Size = New System.Drawing.Size(308, 204)
		' The four output boxes sit at y 40, 66, 102 and 128; captions exist only for the rows at
		' 40 and 102.
		txtValOP2.Location = New System.Drawing.Point(182, 102)
		txtValOP2.Size = New System.Drawing.Size(122, 22)
		txtValOP1.Location = New System.Drawing.Point(182, 66)
		txtValOP1.Size = New System.Drawing.Size(122, 22)
		lblValO2.Location = New System.Drawing.Point(2, 102)
		lblValO2.Size = New System.Drawing.Size(172, 30)
		lblValO2.Text = "Highway Forward Speed ( MPH )"
		txtValOP3.Location = New System.Drawing.Point(182, 128)
		txtValOP3.Size = New System.Drawing.Size(122, 22)
		txtValOP0.Location = New System.Drawing.Point(182, 40)
		txtValOP0.Size = New System.Drawing.Size(122, 22)
		lblValO1.Location = New System.Drawing.Point(2, 40)
		lblValO1.Size = New System.Drawing.Size(172, 30)
		lblValO1.Text = "Crosswind Factor ( MPH )"
		' The save prompt is a 260 x 110 box at (24, 36) that starts hidden, so it shows only once
		' its Visible is set to True. The 1 px black Panel18 draws a vertical line down its left
		' edge from y 2 to 104.
		Panelsave.BackColor = System.Drawing.Color.White
		Panelsave.Controls.Add(Panel18)
		Panelsave.Controls.Add(Label2)
		Panelsave.Controls.Add(TextBox3)
		Panelsave.Controls.Add(Buttonsave)
		Panelsave.Controls.Add(Buttoncancel)
		Panelsave.Location = New System.Drawing.Point(24, 36)
		Panelsave.Size = New System.Drawing.Size(260, 110)
		Panelsave.Visible = False
		Panel18.BackColor = System.Drawing.Color.Black
		Panel18.Location = New System.Drawing.Point(0, 2)
		Panel18.Size = New System.Drawing.Size(1, 102)
		Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
		Label2.ForeColor = System.Drawing.Color.Black
		Label2.Location = New System.Drawing.Point(6, 6)
		Label2.Size = New System.Drawing.Size(250, 22)
		Label2.Text = "File Name :"
		' Clearing TextBox3 means each layout call starts with an empty file name.
		TextBox3.Location = New System.Drawing.Point(4, 36)
		TextBox3.Size = New System.Drawing.Size(252, 22)
		TextBox3.Text = ""
		Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
		Buttonsave.Location = New System.Drawing.Point(22, 78)
		Buttonsave.Size = New System.Drawing.Size(70, 20)
		Buttonsave.Text = "Save"
		Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
		Buttoncancel.Location = New System.Drawing.Point(154, 78)
		Buttoncancel.Size = New System.Drawing.Size(70, 20)
		Buttoncancel.Text = "Cancel"
		' TabControl1 is attached to the form only here, after all its pages are filled. The form
		' also takes MainMenu1 as its menu and loses its minimize button.
		Me.ClientSize = New System.Drawing.Size(314, 166)
		Me.Controls.Add(TabControl1)
		Me.Menu = MainMenu1
		Me.MinimizeBox = False
		Me.Text = "Highway Crosswind - EngCalc"

	End Sub

	''' <summary>
	''' Lays out the model-scale screen in the same tabbed shell. The first input row is the combo
	''' box cboval0. This method does not add txtValues2, txtValOP2 or txtValOP3 to any container.
	''' </summary>
	Public Sub Auto2_designLR()

		TabControl1.Controls.Add(TabPage1)
		TabControl1.Controls.Add(TabPage2)
		TabControl1.SelectedIndex = 0
		TabControl1.Size = New System.Drawing.Size(314, 187)

		TabPage1.Controls.Add(VScrollBar1)
		TabPage1.Controls.Add(Paneliput)
		TabPage1.Controls.Add(Panelscroll1)
		TabPage1.Location = New System.Drawing.Point(4, 4)
		TabPage1.Size = New System.Drawing.Size(384, 161)
		TabPage1.Text = "Input"
		VScrollBar1.Location = New System.Drawing.Point(307, 29)
		VScrollBar1.Maximum = 91
		VScrollBar1.Size = New System.Drawing.Size(13, 136)
		Paneliput.Controls.Add(Label1)
		Paneliput.Location = New System.Drawing.Point(0, -4)
		Paneliput.Size = New System.Drawing.Size(320, 34)
		Label1.BackColor = System.Drawing.Color.Gainsboro
		Label1.Location = New System.Drawing.Point(0, 4)
		Label1.MaxLength = 30
		Label1.Multiline = True
		Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Label1.Size = New System.Drawing.Size(320, 30)
		Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		' Input rows step 36 px: the combo box is at y 40 and the text boxes are at 76 and 112,
		' each level with its caption at x 4.
		Panelscroll1.Controls.Add(txtValues1)
		Panelscroll1.Controls.Add(txtValues0)
		Panelscroll1.Controls.Add(cboval0)
		Panelscroll1.Controls.Add(lblValues3)
		Panelscroll1.Controls.Add(lblValues2)
		Panelscroll1.Controls.Add(lblValues1)
		Panelscroll1.Size = New System.Drawing.Size(308, 204)
		txtValues1.Location = New System.Drawing.Point(182, 112)
		txtValues1.Size = New System.Drawing.Size(122, 22)
		txtValues0.Location = New System.Drawing.Point(182, 76)
		txtValues0.Size = New System.Drawing.Size(122, 22)
		cboval0.Location = New System.Drawing.Point(182, 40)
		cboval0.Size = New System.Drawing.Size(122, 22)
		' lblValues3 is 32 px high instead of 22, which leaves room for its longer caption to
		' wrap.
		lblValues3.Location = New System.Drawing.Point(4, 112)
		lblValues3.Size = New System.Drawing.Size(164, 32)
		lblValues3.Text = "Life Size Feet (to be scaled) "
		lblValues2.Location = New System.Drawing.Point(4, 76)
		lblValues2.Size = New System.Drawing.Size(164, 22)
		lblValues2.Text = "Model Scale Fraction "
		lblValues1.Location = New System.Drawing.Point(4, 40)
		lblValues1.Size = New System.Drawing.Size(164, 22)
		lblValues1.Text = "Current Model Scale "
		' The Output page uses the same scroll bar and header setup as in Auto1_designLR.
		TabPage2.Controls.Add(VScrollBar2)
		TabPage2.Controls.Add(Paneloput)
		TabPage2.Controls.Add(Panelscroll2)
		TabPage2.Location = New System.Drawing.Point(4, 4)
		TabPage2.Size = New System.Drawing.Size(306, 161)
		TabPage2.Text = "Output"
		VScrollBar2.Location = New System.Drawing.Point(307, 29)
		VScrollBar2.Maximum = 91
		VScrollBar2.Size = New System.Drawing.Size(13, 136)
		Paneloput.Controls.Add(lblTitle)
		Paneloput.Location = New System.Drawing.Point(0, -4)
		Paneloput.Size = New System.Drawing.Size(320, 34)
		lblTitle.BackColor = System.Drawing.Color.Gainsboro
		lblTitle.Location = New System.Drawing.Point(0, 4)
		lblTitle.MaxLength = 30
		lblTitle.Multiline = True
		lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		lblTitle.Size = New System.Drawing.Size(320, 30)
		lblTitle.TextAlign = HorizontalAlignment.Center
		Panelscroll2.Controls.Add(txtValOP1)
		Panelscroll2.Controls.Add(txtValOP0)
		Panelscroll2.Controls.Add(lblValO2)
		Panelscroll2.Controls.Add(lblValO1)
		Panelscroll2.Controls.Add(Panelsave)
		Panelscroll2.Size = New System.Drawing.Size(308, 204)
		' Only two output rows are placed, at y 44 and 84. The caption lblValO1 sits 2 px below
		' its box, while lblValO2 lines up with its box at 84.
		txtValOP1.Location = New System.Drawing.Point(182, 84)
		txtValOP1.Size = New System.Drawing.Size(122, 22)
		txtValOP0.Location = New System.Drawing.Point(182, 44)
		txtValOP0.Size = New System.Drawing.Size(122, 22)
		lblValO2.Location = New System.Drawing.Point(2, 84)
		lblValO2.Size = New System.Drawing.Size(164, 22)
		lblValO2.Text = "Inches (scale size) "
		lblValO1.Location = New System.Drawing.Point(2, 46)
		lblValO1.Size = New System.Drawing.Size(164, 22)
		lblValO1.Text = "Inches = 1 foot "
		' The hidden save prompt is configured exactly as in Auto1_designLR, so both layouts offer
		' the same file-name box and buttons.
		Panelsave.BackColor = System.Drawing.Color.White
		Panelsave.Controls.Add(Panel18)
		Panelsave.Controls.Add(Label2)
		Panelsave.Controls.Add(TextBox3)
		Panelsave.Controls.Add(Buttonsave)
		Panelsave.Controls.Add(Buttoncancel)
		Panelsave.Location = New System.Drawing.Point(24, 36)
		Panelsave.Size = New System.Drawing.Size(260, 110)
		Panelsave.Visible = False
		Panel18.BackColor = System.Drawing.Color.Black
		Panel18.Location = New System.Drawing.Point(0, 2)
		Panel18.Size = New System.Drawing.Size(1, 102)
		Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
		Label2.ForeColor = System.Drawing.Color.Black
		Label2.Location = New System.Drawing.Point(6, 6)
		Label2.Size = New System.Drawing.Size(250, 22)
		Label2.Text = "File Name :"
		TextBox3.Location = New System.Drawing.Point(4, 36)
		TextBox3.Size = New System.Drawing.Size(252, 22)
		TextBox3.Text = ""
		Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
		Buttonsave.Location = New System.Drawing.Point(22, 78)
		Buttonsave.Size = New System.Drawing.Size(70, 20)
		Buttonsave.Text = "Save"
		Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
		Buttoncancel.Location = New System.Drawing.Point(154, 78)
		Buttoncancel.Size = New System.Drawing.Size(70, 20)
		Buttoncancel.Text = "Cancel"
		' The closing steps match Auto1_designLR; only the title bar caption differs.
		Me.ClientSize = New System.Drawing.Size(314, 166)
		Me.Controls.Add(TabControl1)
		Me.Menu = MainMenu1
		Me.MinimizeBox = False
		Me.Text = "Model Car Life Size Scale  - EngCalc"

	End Sub

#End Region
End Class

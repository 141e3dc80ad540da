' Lays out a two-tab sheave tension form from controls that are already fields of the form,
' setting where each sits, its size, its text and which container holds it. The Input tab pairs
' four labels with one text box and three combo boxes. The Output tab pairs three labels with
' three text boxes and holds a hidden file-name panel with Save and Cancel buttons. No control is
' created here, so every control field must already hold an instance before
' frm4CableTension2LAND_DesignLR is called, or the first member access throws.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Drawing
Imports System.Windows.Forms

Partial Public Class CommonFormELECT
	Inherits System.Windows.Forms.Form
	
#Region "Windows Form Designer generated code "
	Public Sub frm4CableTension2LAND_DesignLR()
		
		' The pages are added before SelectedIndex is set to 0, so the form opens on the Input
		' tab.
		TabControl1.Controls.Add(TabPage1)
		TabControl1.Controls.Add(TabPage2)
		TabControl1.SelectedIndex = 0
		TabControl1.Size = New System.Drawing.Size(314, 187)
		
		'TabPage1
		TabPage1.Controls.Add(VScrollBar1)
		TabPage1.Controls.Add(Paneliput)
		TabPage1.Controls.Add(Panelscroll1)
		TabPage1.Location = New System.Drawing.Point(4, 4)
		TabPage1.Size = New System.Drawing.Size(306, 161)
		TabPage1.Text = "Input"
		
		VScrollBar1.Location = New System.Drawing.Point(307, 29)
		VScrollBar1.Maximum = 91
		VScrollBar1.Size = New System.Drawing.Size(13, 136)
		
		Paneliput.Controls.Add(Label1)
		' The header panel sits at y -4 and its box at y 4 inside it, so the box's top edge lands
		' at y 0 on the tab page.
		Paneliput.Location = New System.Drawing.Point(0, -4)
		Paneliput.Size = New System.Drawing.Size(320, 34)
		
		' Label1 takes text-box settings: it is multiline, scrolls vertically and holds at most 30
		' characters.
		Label1.BackColor = System.Drawing.Color.Gainsboro
		Label1.Location = New System.Drawing.Point(0, 4)
		Label1.MaxLength = 30
		Label1.Multiline = True
		Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Label1.Size = New System.Drawing.Size(320, 30)
		Label1.Text = ""
		
		' Panelscroll1's Location is not set here, so it keeps whatever position it already has.
		' At 186 pixels tall it is 25 pixels taller than the 161-pixel page.
		Panelscroll1.Controls.Add(txtValues0)
		Panelscroll1.Controls.Add(cboval2)
		Panelscroll1.Controls.Add(cboval1)
		Panelscroll1.Controls.Add(cboval0)
		Panelscroll1.Controls.Add(lblValues4)
		Panelscroll1.Controls.Add(lblValues3)
		Panelscroll1.Controls.Add(lblValues2)
		Panelscroll1.Controls.Add(lblValues1)
		Panelscroll1.Size = New System.Drawing.Size(308, 186)
		
		' Input rows are 32 pixels apart at y 38, 70, 102 and 134. Each field at x 188 shares its
		' y with the label at x 2 that names it, so moving one needs the same change to its
		' partner.
		txtValues0.Location = New System.Drawing.Point(188, 38)
		txtValues0.Size = New System.Drawing.Size(112, 22)
		txtValues0.Text = ""
		
		cboval2.Location = New System.Drawing.Point(188, 134)
		cboval2.Size = New System.Drawing.Size(112, 22)
		cboval1.Location = New System.Drawing.Point(188, 102)
		cboval1.Size = New System.Drawing.Size(112, 22)
		cboval0.Location = New System.Drawing.Point(188, 70)
		cboval0.Size = New System.Drawing.Size(112, 22)
		
		lblValues4.Location = New System.Drawing.Point(2, 134)
		lblValues4.Size = New System.Drawing.Size(166, 22)
		lblValues4.Text = "Sidewall pressure multiplier"
		lblValues3.Location = New System.Drawing.Point(2, 102)
		lblValues3.Size = New System.Drawing.Size(166, 22)
		lblValues3.Text = "Diameter of sheave (in)"
		lblValues2.Location = New System.Drawing.Point(2, 70)
		lblValues2.Size = New System.Drawing.Size(166, 22)
		lblValues2.Text = "Sheave Lb Adder "
		lblValues1.Location = New System.Drawing.Point(2, 38)
		lblValues1.Size = New System.Drawing.Size(166, 22)
		lblValues1.Text = "Tension into sheave "
		
		
		'TabPage2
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
		
		' lblTitle is configured exactly like Label1, giving the Output tab the same 30-character
		' header box.
		lblTitle.BackColor = System.Drawing.Color.Gainsboro
		lblTitle.Location = New System.Drawing.Point(0, 4)
		lblTitle.MaxLength = 30
		lblTitle.Multiline = True
		lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		lblTitle.Size = New System.Drawing.Size(320, 30)
		lblTitle.Text = ""
		
		Panelscroll2.Controls.Add(txtValOP2)
		Panelscroll2.Controls.Add(txtValOP1)
		Panelscroll2.Controls.Add(txtValOP0)
		Panelscroll2.Controls.Add(lblValO3)
		Panelscroll2.Controls.Add(lblValO2)
		Panelscroll2.Controls.Add(lblValO1)
		' Panelsave is added after the output rows, so it is the last child of Panelscroll2.
		Panelscroll2.Controls.Add(Panelsave)
		Panelscroll2.Size = New System.Drawing.Size(308, 178)
		
		Panelsave.BackColor = System.Drawing.Color.White
		Panelsave.Controls.Add(Panel18)
		Panelsave.Controls.Add(Label2)
		Panelsave.Controls.Add(TextBox3)
		Panelsave.Controls.Add(Buttonsave)
		Panelsave.Controls.Add(Buttoncancel)
		' The save panel spans y 36 to 146, which covers all three output rows at y 38, 70 and
		' 102.
		Panelsave.Location = New System.Drawing.Point(24, 36)
		Panelsave.Size = New System.Drawing.Size(260, 110)
		' The panel starts hidden, so the file-name box and both buttons stay out of view until
		' something sets Visible to True.
		Panelsave.Visible = False

		' This 1-pixel-wide, 102-pixel-tall black panel draws a vertical line down the left edge
		' of the save panel.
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
		
		txtValOP2.Location = New System.Drawing.Point(190, 102)
		txtValOP2.Size = New System.Drawing.Size(112, 22)
		txtValOP2.Text = ""
		txtValOP1.Location = New System.Drawing.Point(190, 70)
		txtValOP1.Size = New System.Drawing.Size(112, 22)
		txtValOP1.Text = ""
		txtValOP0.Location = New System.Drawing.Point(190, 38)
		txtValOP0.Size = New System.Drawing.Size(112, 22)
		txtValOP0.Text = ""
		
		lblValO3.Location = New System.Drawing.Point(2, 102)
		' This label is 30 pixels tall instead of 22, leaving room for its longer caption to wrap
		' onto a second line.
		lblValO3.Size = New System.Drawing.Size(182, 30)
		lblValO3.Text = "Max. allowed Sidewall Pressure (lb)"
		lblValO2.Location = New System.Drawing.Point(2, 70)
		lblValO2.Size = New System.Drawing.Size(182, 22)
		lblValO2.Text = "Sidewall Pressure (lb)"
		lblValO1.Location = New System.Drawing.Point(2, 38)
		lblValO1.Size = New System.Drawing.Size(182, 22)
		lblValO1.Text = "Tension out of sheave "
		
		' The form's client area is 314 by 166 pixels. The tab control it holds is 314 by 187, so
		' it is 21 pixels taller.
		Me.ClientSize = New System.Drawing.Size(314, 166)
		Me.Controls.Add(TabControl1)
		' The form takes MainMenu1 as its menu and turns off the minimize button.
		Me.Menu = MainMenu1
		Me.MinimizeBox = False
		
	End Sub
#End Region
End Class

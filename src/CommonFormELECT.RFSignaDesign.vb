' Lays out a radio-frequency antenna wavelength screen on controls that must already exist,
' setting only positions, sizes, captions and parent containers, with no event wiring.
' frm4RFSigna_Design builds a two-tab form. The Input tab holds a frequency entry box and five
' wave-fraction buttons in a scrolling panel under a grey title strip. The Output tab holds band
' and wavelength result boxes, a divider, and a hidden file-name save panel, and the main menu is
' attached at the end. The method must run after every referenced control has been created, or the
' first property access on a missing one throws a NullReferenceException.
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region

#Region " This Form Changes "
#End Region

#Region " This Form Changes "
#End Region

#Region " This Form Changes "
#End Region

#Region " This form is used to design the screen before publishing the file during compilation. "
    Public Sub frm4RFSigna_Design()

        ' Tab Control & Tab Pages
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        ' Set after both pages are added, so index 0 refers to the Input page.
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(240, 268)
        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        Me.TabPage1.Controls.Add(Me.Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(420, 242)
        Me.TabPage1.Text = "Input"

        ' RF Antenna Cord
        Me.cmd14.Location = New System.Drawing.Point(84, 136)
        Me.cmd14.Size = New System.Drawing.Size(72, 20)
        Me.cmd14.Text = "1/4 Wave"
        Me.cmd12.Location = New System.Drawing.Point(134, 108)
        Me.cmd12.Size = New System.Drawing.Size(72, 20)
        Me.cmd12.Text = "1/2 Wave"
        Me.cmd58.Location = New System.Drawing.Point(30, 106)
        Me.cmd58.Size = New System.Drawing.Size(72, 20)
        Me.cmd58.Text = "5/8Wave"
        Me.cmd34.Location = New System.Drawing.Point(134, 78)
        Me.cmd34.Size = New System.Drawing.Size(72, 20)
        Me.cmd34.Text = "3/4 Wave"
        Me.cmdfull.Location = New System.Drawing.Point(30, 78)
        Me.cmdfull.Size = New System.Drawing.Size(72, 20)
        Me.cmdfull.Text = "Full Wave"

        ' Label & Text
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        ' Label1 is configured as a multiline, scrollable text field capped at 30 characters and
        ' used as the Input tab's grey title strip. Its parent Paneliput sits at y=-4, so this y=4
        ' offset puts the strip at y=0 on the page.
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(240, 30)
        Me.Label1.Text = ""
        ' The box starts at x=128, exactly where lblValues1 ends (2 + 126), so the caption and
        ' entry field abut on the row at y=38.
        Me.txtValues0.Location = New System.Drawing.Point(128, 38)
        Me.txtValues0.Size = New System.Drawing.Size(98, 22)
        Me.txtValues0.Text = ""
        Me.lblValues1.Location = New System.Drawing.Point(2, 38)
        Me.lblValues1.Size = New System.Drawing.Size(126, 22)
        Me.lblValues1.Text = "Frequency (MHz)"

        ' Tab Page Tow
        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(232, 242)
        Me.TabPage2.Text = "Output"

        ' Label & Text
        Me.lblValO6.Location = New System.Drawing.Point(4, 182)
        Me.lblValO6.Size = New System.Drawing.Size(134, 30)
        Me.lblValO6.Text = "Frequency Wavelength (m)"
        Me.txtValOP5.Location = New System.Drawing.Point(144, 182)
        Me.txtValOP5.Size = New System.Drawing.Size(78, 22)
        Me.txtValOP5.Text = ""
        Me.lblValO5.Location = New System.Drawing.Point(52, 156)
        Me.lblValO5.Size = New System.Drawing.Size(124, 20)
        Me.lblValO5.Text = "Meter Band At About"
        Me.txtValOP4.Location = New System.Drawing.Point(178, 154)
        Me.txtValOP4.Size = New System.Drawing.Size(45, 22)
        Me.txtValOP4.Text = ""
        Me.txtValOP3.Location = New System.Drawing.Point(2, 154)
        Me.txtValOP3.Size = New System.Drawing.Size(45, 22)
        Me.txtValOP3.Text = ""
        Me.lblValO4.Location = New System.Drawing.Point(4, 130)
        Me.lblValO4.Size = New System.Drawing.Size(218, 20)
        Me.lblValO4.Text = "Frequency Wavelength Is Within The "
        Me.lblValO3.Location = New System.Drawing.Point(4, 88)
        Me.lblValO3.Size = New System.Drawing.Size(134, 30)
        Me.lblValO3.Text = "Frequency Designated (MHz)"
        ' lblTitle mirrors Label1 on the Output tab, with the same colour, size, length cap and
        ' y=4 offset inside its panel at y=-4.
        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(240, 30)
        Me.lblTitle.Text = ""
        Me.txtValOP2.Location = New System.Drawing.Point(144, 88)
        Me.txtValOP2.Size = New System.Drawing.Size(78, 22)
        Me.txtValOP2.Text = ""
        ' txtValOP1 ends at x=223 (178 + 45), and all other right-hand output boxes end at 222 or
        ' 223. That keeps them clear of VScrollBar2, which starts at x=227.
        Me.txtValOP1.Location = New System.Drawing.Point(178, 62)
        Me.txtValOP1.Size = New System.Drawing.Size(45, 22)
        Me.txtValOP1.Text = ""
        Me.txtValOP0.Location = New System.Drawing.Point(2, 62)
        Me.txtValOP0.Size = New System.Drawing.Size(45, 22)
        Me.txtValOP0.Text = ""
        Me.lblValO2.Location = New System.Drawing.Point(50, 64)
        Me.lblValO2.Size = New System.Drawing.Size(124, 20)
        Me.lblValO2.Text = "Meter Band At About"
        Me.lblValO1.Location = New System.Drawing.Point(4, 38)
        Me.lblValO1.Size = New System.Drawing.Size(218, 20)
        Me.lblValO1.Text = "Frequency Designation Is Within The "

        ' The save panel starts hidden and is added last into Panelscroll2. It covers roughly y=80
        ' to 202 of that panel, overlapping the output fields while shown. Its Save and Cancel
        ' buttons sit side by side at x=32 and x=112, each 70 wide.
        Me.Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Panel6)
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        Me.Panelsave.Location = New System.Drawing.Point(9, 80)
        Me.Panelsave.Size = New System.Drawing.Size(216, 122)
        Me.Panelsave.Visible = False
        Me.Panel6.BackColor = System.Drawing.Color.Black
        Me.Panel6.Location = New System.Drawing.Point(258, 0)
        Me.Panel6.Size = New System.Drawing.Size(2, 112)
        ' A 1-pixel black strip down the panel's left edge, drawn in the white panel as a border
        ' line.
        Me.Panel18.BackColor = System.Drawing.Color.Black
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        Me.Panel18.Size = New System.Drawing.Size(1, 102)
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 6)
        Me.Label2.Size = New System.Drawing.Size(200, 22)
        Me.Label2.Text = "File Name :"
        Me.TextBox3.Location = New System.Drawing.Point(8, 36)
        Me.TextBox3.Size = New System.Drawing.Size(200, 22)
        Me.TextBox3.Text = ""
        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold)
        Me.Buttonsave.Location = New System.Drawing.Point(32, 78)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"
        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(112, 78)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"

        ' Main Menu
        Me.MainMenu1.MenuItems.Add(Me.MenuItem2)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem3)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem5)
        Me.MenuItem2.Text = "Save|"
        Me.MenuItem3.Text = "Clear|"
        Me.MenuItem5.Text = "Options"

        ' Scroll & Pan Bar
        Me.Panelscroll1.Controls.Add(Me.cmd14)
        Me.Panelscroll1.Controls.Add(Me.cmd12)
        Me.Panelscroll1.Controls.Add(Me.cmd58)
        Me.Panelscroll1.Controls.Add(Me.cmd34)
        Me.Panelscroll1.Controls.Add(Me.cmdfull)
        Me.Panelscroll1.Controls.Add(Me.txtValues0)
        Me.Panelscroll1.Controls.Add(Me.lblValues1)
        ' A width of 228 leaves the panel ending where VScrollBar1 begins at x=227 (one pixel of
        ' overlap). The scroll bar's 13-pixel width then reaches x=240, the width of the tab
        ' control and title panels.
        Me.Panelscroll1.Size = New System.Drawing.Size(228, 240)
        Me.Paneliput.Controls.Add(Me.Label1)
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(240, 34)
        Me.VScrollBar1.Location = New System.Drawing.Point(227, 29)
        ' Only the range is set here. Nothing in this method connects scroll bar movement to the
        ' panel's position.
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 217)
        ' Every output field, the divider and the save panel are parented to this panel. Moving
        ' Panelscroll2 therefore moves all of them together, while the title in Paneloput stays
        ' put.
        Me.Panelscroll2.Controls.Add(Me.Panel4)
        Me.Panelscroll2.Controls.Add(Me.lblValO2)
        Me.Panelscroll2.Controls.Add(Me.txtValOP4)
        Me.Panelscroll2.Controls.Add(Me.lblValO5)
        Me.Panelscroll2.Controls.Add(Me.lblValO1)
        Me.Panelscroll2.Controls.Add(Me.txtValOP1)
        Me.Panelscroll2.Controls.Add(Me.txtValOP3)
        Me.Panelscroll2.Controls.Add(Me.lblValO4)
        Me.Panelscroll2.Controls.Add(Me.txtValOP0)
        Me.Panelscroll2.Controls.Add(Me.lblValO3)
        Me.Panelscroll2.Controls.Add(Me.lblValO6)
        Me.Panelscroll2.Controls.Add(Me.txtValOP2)
        Me.Panelscroll2.Controls.Add(Me.txtValOP5)
        Me.Panelscroll2.Controls.Add(Me.Panelsave)
        Me.Panelscroll2.Size = New System.Drawing.Size(228, 240)
        Me.Paneloput.Controls.Add(Me.lblTitle)
        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New System.Drawing.Size(240, 34)
        Me.VScrollBar2.Location = New System.Drawing.Point(227, 29)
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 217)
        Me.Panel4.BackColor = System.Drawing.Color.Black
        Me.Panel4.Location = New System.Drawing.Point(0, 122)
        Me.Panel4.Size = New System.Drawing.Size(228, 2)
        ' The tab control is attached to the form only after its pages and their children are
        ' fully assembled. Form.Menu then installs MainMenu1 as the form's menu bar.
        Me.Controls.Add(Me.TabControl1)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
    End Sub
#End Region


End Class

' Lays out a small two-tab calculator screen in code, as this class's setup for the frm4RFSignaSQR
' view: an Input tab takes a frequency in MHz and offers five wavelength-fraction buttons, and an
' Output tab shows band, designated-frequency and wavelength fields. Each child control is sized
' and placed inside its panel, and each panel is added to its tab page, before the TabControl is
' added to the form and the menu is attached. The method sets only layout, text and visibility; it
' does not wire events or calculate anything, so it must run after every referenced control has
' been created.
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "


#End Region

#Region "Calculations for frm4RFSignaSQR"

    Public Sub frm4RFSignaSQR_Design()
        ' Pages are added in this order, so index 0 below selects the Input page, and the Output
        ' page is index 1.
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)

        Me.TabControl1.SelectedIndex = 0
        ' The tab control is 234 pixels wide, the same width as the ClientSize set at the end, so
        ' it fills the form horizontally.
        Me.TabControl1.Size = New System.Drawing.Size(234, 188)

        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        Me.TabPage1.Controls.Add(Me.Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(226, 162)
        Me.TabPage1.Text = "Input"

        Me.VScrollBar1.Location = New System.Drawing.Point(227, 29)
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 135)

        Me.Paneliput.Controls.Add(Me.Label1)
        ' The panel starts 4 pixels above the page and the text box inside it starts at y=4, so
        ' the box's top edge lands at page y=0 (-4 + 4).
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(240, 34)

        ' Although it is named as a label, this control is given MaxLength, Multiline and
        ' ScrollBars, so it acts as a 30-character, two-line header box with a vertical scroll
        ' bar.
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(240, 30)
        Me.Label1.Text = ""

        ' This panel holds the frequency entry row and the five wave buttons, and it is 238 pixels
        ' tall, taller than the 162-pixel page, so not all of it shows at once.
        Me.Panelscroll1.Controls.Add(Me.txtValues0)
        Me.Panelscroll1.Controls.Add(Me.cmd14)
        Me.Panelscroll1.Controls.Add(Me.cmd12)
        Me.Panelscroll1.Controls.Add(Me.cmd34)
        Me.Panelscroll1.Controls.Add(Me.cmd58)
        Me.Panelscroll1.Controls.Add(Me.cmdfull)
        Me.Panelscroll1.Controls.Add(Me.lblValues1)
        Me.Panelscroll1.Size = New System.Drawing.Size(228, 238)

        ' The frequency box sits to the right of its caption on the same row (y=36); the caption
        ' spans x=2 to 116 and the box starts at x=120.
        Me.txtValues0.Location = New System.Drawing.Point(120, 36)
        Me.txtValues0.Size = New System.Drawing.Size(104, 22)
        Me.txtValues0.Text = ""

        ' The buttons form a grid: Full and 3/4 share y=66, 5/8 and 1/2 share y=94, and 1/4 sits
        ' alone and centred at y=120. Only location and text are set, so the buttons keep their
        ' default size.
        Me.cmd14.Location = New System.Drawing.Point(76, 120)
        Me.cmd14.Text = "1/4 Wave"

        Me.cmd12.Location = New System.Drawing.Point(128, 94)
        Me.cmd12.Text = "1/2 Wave"

        Me.cmd34.Location = New System.Drawing.Point(128, 66)
        Me.cmd34.Text = "3/4 Wave"

        Me.cmd58.Location = New System.Drawing.Point(24, 94)
        Me.cmd58.Text = "5/8Wave"

        Me.cmdfull.Location = New System.Drawing.Point(24, 66)
        Me.cmdfull.Text = "Full Wave"

        Me.lblValues1.Location = New System.Drawing.Point(2, 36)
        Me.lblValues1.Size = New System.Drawing.Size(114, 22)
        Me.lblValues1.Text = "Frequency (MHz)"


        ' The Output page repeats the Input page's structure of a scroll bar, a header panel at
        ' y=-4 and a tall scrolling panel, so the two tabs line up visually.
        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(288, 162)
        Me.TabPage2.Text = "Output"

        Me.VScrollBar2.Location = New System.Drawing.Point(227, 29)
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 135)

        ' The title box mirrors Label1 on the Input page in size, colour, length limit and
        ' scrolling, so both tabs show the same header layout.
        Me.Paneloput.Controls.Add(Me.lblTitle)
        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New System.Drawing.Size(240, 34)

        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(240, 30)
        Me.lblTitle.Text = ""

        ' Controls are grouped so the text reads as sentences: lblValO1 is followed by the row
        ' txtValOP0, "Meter Band At About" and txtValOP1, with txtValOP2 beside "Frequency
        ' Designated (MHz)". The wavelength block below Panel4 repeats this pattern with
        ' txtValOP3, txtValOP4 and txtValOP5.
        Me.Panelscroll2.Controls.Add(Me.Panel4)
        Me.Panelscroll2.Controls.Add(Me.lblValO1)
        Me.Panelscroll2.Controls.Add(Me.lblValO3)
        Me.Panelscroll2.Controls.Add(Me.txtValOP2)
        Me.Panelscroll2.Controls.Add(Me.txtValOP1)
        Me.Panelscroll2.Controls.Add(Me.txtValOP0)
        Me.Panelscroll2.Controls.Add(Me.lblValO2)
        Me.Panelscroll2.Controls.Add(Me.lblValO6)
        Me.Panelscroll2.Controls.Add(Me.txtValOP5)
        Me.Panelscroll2.Controls.Add(Me.txtValOP4)
        Me.Panelscroll2.Controls.Add(Me.lblValO4)
        Me.Panelscroll2.Controls.Add(Me.txtValOP3)
        Me.Panelscroll2.Controls.Add(Me.lblValO5)
        Me.Panelscroll2.Controls.Add(Me.Panelsave)

        ' The lowest content ends at y=210 (lblValO6 at 180 plus its 30-pixel height), which is
        ' past the 162-pixel page height, so the wavelength section starts out of view.
        Me.Panelscroll2.Size = New System.Drawing.Size(228, 238)

        ' The save dialog is a white panel laid over the output fields at (11, 58). It is hidden
        ' by default, so it shows only when other code sets Visible to True.
        Me.Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        Me.Panelsave.Location = New System.Drawing.Point(11, 58)
        Me.Panelsave.Size = New System.Drawing.Size(202, 86)
        Me.Panelsave.Visible = False

        ' This 1-pixel-wide black panel draws a thin vertical line along the dialog's left edge.
        Me.Panel18.BackColor = System.Drawing.Color.Black
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        Me.Panel18.Size = New System.Drawing.Size(1, 102)

        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 6)
        Me.Label2.Size = New System.Drawing.Size(186, 22)
        Me.Label2.Text = "File Name :"

        Me.TextBox3.Location = New System.Drawing.Point(6, 32)
        Me.TextBox3.Size = New System.Drawing.Size(188, 22)
        Me.TextBox3.Text = ""

        ' The Save and Cancel buttons share the same font, width and row (y=60). Save starts at
        ' x=24 and Cancel at x=104, which leaves a 10-pixel gap after Save's 70-pixel width.
        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttonsave.Location = New System.Drawing.Point(24, 60)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"

        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(104, 60)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"

        ' This 2-pixel black bar at y=120 divides the designated-frequency group (y=34 to 116)
        ' from the wavelength group, which starts at y=128.
        Me.Panel4.BackColor = System.Drawing.Color.Black
        Me.Panel4.Location = New System.Drawing.Point(0, 120)
        Me.Panel4.Size = New System.Drawing.Size(228, 2)

        Me.lblValO1.Location = New System.Drawing.Point(2, 34)
        Me.lblValO1.Size = New System.Drawing.Size(218, 20)
        Me.lblValO1.Text = "Frequency Designation Is Within The "

        Me.lblValO3.Location = New System.Drawing.Point(2, 86)
        Me.lblValO3.Size = New System.Drawing.Size(134, 30)
        Me.lblValO3.Text = "Frequency Designated (MHz)"

        Me.txtValOP2.Location = New System.Drawing.Point(142, 86)
        Me.txtValOP2.Size = New System.Drawing.Size(78, 22)
        Me.txtValOP2.Text = ""

        Me.txtValOP1.Location = New System.Drawing.Point(176, 58)
        Me.txtValOP1.Size = New System.Drawing.Size(45, 22)
        Me.txtValOP1.Text = ""

        Me.txtValOP0.Location = New System.Drawing.Point(2, 58)
        Me.txtValOP0.Size = New System.Drawing.Size(45, 22)
        Me.txtValOP0.Text = ""

        Me.lblValO2.Location = New System.Drawing.Point(50, 60)
        Me.lblValO2.Size = New System.Drawing.Size(124, 20)
        Me.lblValO2.Text = "Meter Band At About"

        Me.lblValO6.Location = New System.Drawing.Point(2, 180)
        Me.lblValO6.Size = New System.Drawing.Size(134, 30)
        Me.lblValO6.Text = "Frequency Wavelength (m)"

        Me.txtValOP5.Location = New System.Drawing.Point(142, 180)
        Me.txtValOP5.Size = New System.Drawing.Size(78, 22)
        Me.txtValOP5.Text = ""

        Me.txtValOP4.Location = New System.Drawing.Point(176, 152)
        Me.txtValOP4.Size = New System.Drawing.Size(45, 22)
        Me.txtValOP4.Text = ""

        Me.lblValO4.Location = New System.Drawing.Point(2, 128)
        Me.lblValO4.Size = New System.Drawing.Size(218, 20)
        Me.lblValO4.Text = "Frequency Wavelength Is Within The "

        Me.txtValOP3.Location = New System.Drawing.Point(2, 152)
        Me.txtValOP3.Size = New System.Drawing.Size(45, 22)
        Me.txtValOP3.Text = ""

        Me.lblValO5.Location = New System.Drawing.Point(50, 154)
        Me.lblValO5.Size = New System.Drawing.Size(124, 20)
        Me.lblValO5.Text = "Meter Band At About"

        ' The items are added in the order Save, Clear, Options, so they appear in that order on
        ' the menu bar.
        Me.MainMenu1.MenuItems.Add(Me.MenuItem2)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem3)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem5)

        Me.MenuItem2.Text = "Save|"
        Me.MenuItem3.Text = "Clear|"
        Me.MenuItem5.Text = "Options"

        ' The client area is 4 pixels taller than the tab control (192 against 188).
        Me.ClientSize = New System.Drawing.Size(234, 192)
        ' The tab control is added to the form only after every page and panel has been filled, so
        ' the full control tree is attached in a single step.
        Me.Controls.Add(Me.TabControl1)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False


    End Sub

#End Region 'Calculations for frm4RFSignaSQR


End Class

' Lays out a two-tab screen: an Input tab with a frequency field and five wave-fraction buttons,
' and an Output tab with frequency and wavelength result fields plus a hidden panel for entering a
' file name. The method creates no controls and wires no events; it only places already-existing
' fields into containers and sets their geometry, text and colors, so every referenced field must
' be instantiated before it runs. Both tabs share one structure: a vertical scroll bar at the
' right edge, a header panel holding a gray multiline box, and a 238-pixel-tall content panel that
' extends past the 161-pixel tab page. The tab control is attached to the form last, and the menu
' is assigned after it.
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region
    Sub frm4RFSignaLAND_DesignLR()

        ' Pages are added in display order, so index 0 in the next line is the Input page and the
        ' form opens on it.
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.SelectedIndex = 0
        ' The width of 314 equals the form's client width set at the end, so the tabs span the
        ' whole form horizontally.
        Me.TabControl1.Size = New System.Drawing.Size(314, 187)

        ' TabPage1
        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        ' In WinForms the first child added is frontmost, so where they overlap the scroll bar
        ' draws above both panels, and the header panel draws above the content panel.
        Me.TabPage1.Controls.Add(Me.Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(384, 161)
        Me.TabPage1.Text = "Input"


        ' VScrollBar1
        Me.VScrollBar1.Location = New System.Drawing.Point(307, 29)
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 136)

        ' Paneliput
        Me.Paneliput.Controls.Add(Me.Label1)
        ' The y offset of -4 and Label1's y of 4 inside this panel cancel out (-4 + 4 = 0), so the
        ' gray box starts at the tab's top edge and ends at y 30, one pixel past where the scroll
        ' bar begins at y 29.
        Me.Paneliput.Location = New System.Drawing.Point(0, - 4)
        Me.Paneliput.Size = New System.Drawing.Size(320, 34)
        ' Label1
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        ' Despite its name, Label1 is set up like an editable text box: it takes at most 30
        ' characters, wraps over several lines with a vertical scroll bar, and starts empty.
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(320, 30)
        Me.Label1.Text = ""

        ' Panelscroll1
        Me.Panelscroll1.Controls.Add(Me.txtValues0)
        Me.Panelscroll1.Controls.Add(Me.cmd14)
        Me.Panelscroll1.Controls.Add(Me.cmd12)
        Me.Panelscroll1.Controls.Add(Me.cmd34)
        Me.Panelscroll1.Controls.Add(Me.cmd58)
        Me.Panelscroll1.Controls.Add(Me.cmdfull)
        Me.Panelscroll1.Controls.Add(Me.lblValues1)
        ' No location is set, so this panel keeps the default (0,0) and sits under the header
        ' panel; its first content row at y 36 starts below the header's bottom edge at 30.
        Me.Panelscroll1.Size = New System.Drawing.Size(306, 238)
        ' txtValues0
        Me.txtValues0.Location = New System.Drawing.Point(182, 36)
        Me.txtValues0.Size = New System.Drawing.Size(122, 22)
        ' cmd14
        Me.cmd14.Location = New System.Drawing.Point(108, 120)
        Me.cmd14.Size = New System.Drawing.Size(72, 20)
        Me.cmd14.Text = "1/4 Wave"
        ' cmd12
        Me.cmd12.Location = New System.Drawing.Point(160, 94)
        Me.cmd12.Size = New System.Drawing.Size(72, 20)
        Me.cmd12.Text = "1/2 Wave"
        ' cmd34
        Me.cmd34.Location = New System.Drawing.Point(160, 66)
        Me.cmd34.Size = New System.Drawing.Size(72, 20)
        Me.cmd34.Text = "3/4 Wave"
        ' cmd58
        Me.cmd58.Location = New System.Drawing.Point(56, 94)
        Me.cmd58.Size = New System.Drawing.Size(72, 20)
        Me.cmd58.Text = "5/8Wave"
        ' cmdfull
        Me.cmdfull.Location = New System.Drawing.Point(56, 66)
        Me.cmdfull.Size = New System.Drawing.Size(72, 20)
        Me.cmdfull.Text = "Full Wave"
        ' lblValues1
        Me.lblValues1.Location = New System.Drawing.Point(2, 36)
        Me.lblValues1.Size = New System.Drawing.Size(172, 22)
        Me.lblValues1.Text = "Frequency (MHz)"


        ' TabPage2
        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        ' Same layering as the Input tab: scroll bar in front, then the header panel, then the
        ' content panel.
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(306, 161)
        Me.TabPage2.Text = "Output"


        ' VScrollBar2
        Me.VScrollBar2.Location = New System.Drawing.Point(307, 29)
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 136)

        ' Paneloput
        Me.Paneloput.Controls.Add(Me.lblTitle)
        Me.Paneloput.Location = New System.Drawing.Point(0, - 4)
        Me.Paneloput.Size = New System.Drawing.Size(320, 34)
        ' lblTitle
        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(320, 30)
        Me.lblTitle.Text = ""

        ' Panelscroll2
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
        Me.Panelscroll2.Size = New System.Drawing.Size(308, 238)
        ' Panelsave
        Me.Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        Me.Panelsave.Location = New System.Drawing.Point(24, 36)
        Me.Panelsave.Size = New System.Drawing.Size(260, 110)
        ' The panel starts hidden. Its 260 by 110 area at (24,36) covers y 36 to 146, which spans
        ' the frequency block and the top of the wavelength block.
        Me.Panelsave.Visible = False
        ' Panel18
        Me.Panel18.BackColor = System.Drawing.Color.Black
        ' A 1-pixel-wide black strip down the save panel's left side acts as a border line.
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        Me.Panel18.Size = New System.Drawing.Size(1, 102)

        ' Label2
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(6, 6)
        Me.Label2.Size = New System.Drawing.Size(250, 22)
        Me.Label2.Text = "File Name :"

        ' TextBox3
        Me.TextBox3.Location = New System.Drawing.Point(4, 36)
        Me.TextBox3.Size = New System.Drawing.Size(252, 22)
        Me.TextBox3.Text = ""

        ' Buttonsave
        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttonsave.Location = New System.Drawing.Point(22, 78)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"

        ' Buttoncancel
        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(154, 78)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"

        ' Panel4
        Me.Panel4.BackColor = System.Drawing.Color.Black
        ' A 2-pixel black rule at y 110 divides the frequency results (y 34 to 106) from the
        ' wavelength results (y 118 to 190).
        Me.Panel4.Location = New System.Drawing.Point(0, 110)
        Me.Panel4.Size = New System.Drawing.Size(308, 2)

        ' lblValO1
        Me.lblValO1.Location = New System.Drawing.Point(2, 34)
        Me.lblValO1.Size = New System.Drawing.Size(302, 20)
        Me.lblValO1.Text = "Frequency Designation Is Within The "

        ' lblValO3
        Me.lblValO3.Location = New System.Drawing.Point(2, 86)
        Me.lblValO3.Size = New System.Drawing.Size(200, 20)
        Me.lblValO3.Text = "Frequency Designated (MHz)"

        ' txtValOP2
        Me.txtValOP2.Location = New System.Drawing.Point(206, 84)
        Me.txtValOP2.Size = New System.Drawing.Size(98, 22)
        ' txtValOP1
        Me.txtValOP1.Location = New System.Drawing.Point(238, 58)
        Me.txtValOP1.Size = New System.Drawing.Size(66, 22)
        ' txtValOP0
        Me.txtValOP0.Location = New System.Drawing.Point(0, 58)
        Me.txtValOP0.Size = New System.Drawing.Size(108, 22)
        ' lblValO2
        Me.lblValO2.Location = New System.Drawing.Point(112, 60)
        Me.lblValO2.Size = New System.Drawing.Size(124, 20)
        Me.lblValO2.Text = "Meter Band At About"

        ' lblValO6
        Me.lblValO6.Location = New System.Drawing.Point(2, 170)
        Me.lblValO6.Size = New System.Drawing.Size(200, 20)
        Me.lblValO6.Text = "Frequency Wavelength (m)"

        ' txtValOP5
        Me.txtValOP5.Location = New System.Drawing.Point(206, 168)
        Me.txtValOP5.Size = New System.Drawing.Size(98, 22)
        ' txtValOP4
        Me.txtValOP4.Location = New System.Drawing.Point(238, 142)
        Me.txtValOP4.Size = New System.Drawing.Size(66, 22)
        ' lblValO4
        Me.lblValO4.Location = New System.Drawing.Point(2, 118)
        Me.lblValO4.Size = New System.Drawing.Size(302, 20)
        Me.lblValO4.Text = "Frequency Wavelength Is Within The "

        ' txtValOP3
        Me.txtValOP3.Location = New System.Drawing.Point(0, 142)
        Me.txtValOP3.Size = New System.Drawing.Size(108, 22)
        ' lblValO5
        Me.lblValO5.Location = New System.Drawing.Point(112, 144)
        Me.lblValO5.Size = New System.Drawing.Size(124, 20)
        Me.lblValO5.Text = "Meter Band At About"

        ' CommonFormELECT
        Me.ClientSize = New System.Drawing.Size(314, 166)
        Me.Controls.Add(Me.TabControl1)
        Me.Menu = MainMenu1

        ' Turning off MinimizeBox removes the minimize button from the form's caption bar.
        Me.MinimizeBox = False
    End Sub

End Class

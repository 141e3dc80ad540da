Option Explicit On 
Option Strict Off

Imports Microsoft.WindowsCE.Forms
Imports System
Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lays out the two-page tabbed screen by placing and sizing controls that already exist as
    ''' fields of the form, then attaches the tab control and menu to the form and calls auto5_fill.
    ''' It creates none of these controls itself. Each assignment sets a field directly, so calling
    ''' it again moves controls back to these positions.
    ''' </summary>
    Public Sub Auto5_designLAND()
        '-------------------------- Add tabControl1 TabPage
        TabControl1.Controls.Add(TabPage1)
        ' TabPage1 is added first, so it gets index 0. The SelectedIndex assignment below picks
        ' it, and the Input page is shown when the form opens.
        TabControl1.Controls.Add(TabPage2)
        ' The tab control is 187 high but the form's client area is 166, so its lower edge lies
        ' past the visible area.
        TabControl1.SelectedIndex = 0
        ' The width of 314 matches the client width set near the end of this method, so the tab
        ' control spans the form from side to side.
        TabControl1.Size = New System.Drawing.Size(314, 187)
        '------------------------- AUTO1

        TabPage1.Controls.Add(VScrollBar1)
        ' Controls added earlier sit higher in the z-order. Adding the scroll bar and header panel
        ' before Panelscroll1 keeps them drawn over it where they overlap.
        TabPage1.Controls.Add(Paneliput)
        TabPage1.Controls.Add(Panelscroll1)

        ' The page sits 4 in from the tab control's corner. Its right edge at 4 + 306 = 310 and
        ' its bottom at 4 + 161 = 165 both stay inside the 314 by 166 client area.
        TabPage1.Location = New System.Drawing.Point(4, 4)
        TabPage1.Size = New System.Drawing.Size(306, 161)
        TabPage1.Text = "Input"

        '
        'VScrollBar1   Input
        '
        VScrollBar1.Location = New System.Drawing.Point(307, 29)
        VScrollBar1.Maximum = 91
        VScrollBar1.Size = New System.Drawing.Size(13, 136)

        '
        'Paneliput
        '
        Paneliput.Controls.Add(Label1)
        ' At y -4 with Label1 at y 4 inside it, the title's top lands at page y 0. The header
        ' covers page rows 0 to 30.
        Paneliput.Location = New System.Drawing.Point(0, -4)
        ' This panel is 320 wide, the same as Label1, so the title box fills it across.
        Paneliput.Size = New System.Drawing.Size(320, 34)

        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.Gainsboro
        Label1.Location = New System.Drawing.Point(0, 4)
        ' This title box takes at most 30 characters.
        Label1.MaxLength = 30
        ' Multiline with a vertical scroll bar lets a title that wraps beyond the 30-pixel height
        ' be scrolled instead of cut off.
        Label1.Multiline = True
        Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Label1.Size = New System.Drawing.Size(320, 30)
        ' The title starts empty, and nothing in this method writes title text into it.
        Label1.Text = ""
        Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        '
        'Panelscroll1
        '
        Panelscroll1.Controls.Add(cboval0)
        ' Rows pair by y position, with labels at x 2 and inputs at x 180, and the numbering
        ' shifts between them. lblValues1 (y 38) goes with cboval0, lblValues2 (72) with cboval1,
        ' lblValues3 (100) with txtValues0, lblValues4 (128) with txtValues1, lblValues5 (156)
        ' with txtValues2 and lblValues6 (184) with txtValues3.
        Panelscroll1.Controls.Add(cboval1)
        Panelscroll1.Controls.Add(lblValues6)
        Panelscroll1.Controls.Add(lblValues1)
        Panelscroll1.Controls.Add(lblValues4)
        Panelscroll1.Controls.Add(lblValues3)
        Panelscroll1.Controls.Add(lblValues2)
        Panelscroll1.Controls.Add(txtValues3)
        Panelscroll1.Controls.Add(ComboBox1)
        Panelscroll1.Controls.Add(txtValues2)
        Panelscroll1.Controls.Add(lblValues5)
        Panelscroll1.Controls.Add(txtValues1)
        Panelscroll1.Controls.Add(txtValues0)
        ' At 238 high, this panel is taller than the 161-high tab page, so the lower rows are out
        ' of view at first.
        Panelscroll1.Size = New System.Drawing.Size(308, 238)
        '
        'cboval0
        '
        Me.cboval0.Location = New System.Drawing.Point(180, 38)
        ' Inputs end at 180 + 122 = 302, which leaves a 6-pixel margin inside the 308-wide panel.
        Me.cboval0.Size = New System.Drawing.Size(122, 22)
        '
        'cboval1
        '
        Me.cboval1.Location = New System.Drawing.Point(180, 72)
        Me.cboval1.Size = New System.Drawing.Size(122, 22)


        '
        'lblValues6
        '
        Me.lblValues6.Location = New System.Drawing.Point(2, 184)
        Me.lblValues6.Size = New System.Drawing.Size(164, 22)
        Me.lblValues6.Text = "New Fuel Pressure"
        '
        'lblValues1
        '
        Me.lblValues1.Location = New System.Drawing.Point(2, 38)
        ' At 28 high this label is taller than the other labels, which are 22, so its longer
        ' caption has room to wrap. It ends at y 66, before the next row starts at 72.
        Me.lblValues1.Size = New System.Drawing.Size(164, 28)
        Me.lblValues1.Text = "Brake Specific Fuel consumption"
        '
        'lblValues4
        '
        Me.lblValues4.Location = New System.Drawing.Point(2, 128)
        Me.lblValues4.Size = New System.Drawing.Size(164, 22)
        Me.lblValues4.Text = "Injector Flow Rate"
        '
        'lblValues3
        '
        Me.lblValues3.Location = New System.Drawing.Point(2, 100)
        Me.lblValues3.Size = New System.Drawing.Size(164, 22)
        Me.lblValues3.Text = "Horsepower"
        '
        'lblValues2
        '
        Me.lblValues2.Location = New System.Drawing.Point(2, 72)
        Me.lblValues2.Size = New System.Drawing.Size(164, 22)
        Me.lblValues2.Text = "Number of Injectors"
        '
        'txtValues3
        '
        Me.txtValues3.Location = New System.Drawing.Point(180, 184)
        Me.txtValues3.Size = New System.Drawing.Size(122, 22)
        Me.txtValues3.Text = ""
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(76, 210)
        Me.ComboBox1.Size = New System.Drawing.Size(98, 22)
        ' Hidden on this screen, so it takes no input here.
        Me.ComboBox1.Visible = False

        '
        'txtValues2
        '
        Me.txtValues2.Location = New System.Drawing.Point(180, 156)
        Me.txtValues2.Size = New System.Drawing.Size(122, 22)
        Me.txtValues2.Text = ""
        '
        'lblValues5
        '
        Me.lblValues5.Location = New System.Drawing.Point(2, 156)
        Me.lblValues5.Size = New System.Drawing.Size(164, 22)
        Me.lblValues5.Text = "Old Fuel Pressure"
        '
        'txtValues1
        '
        Me.txtValues1.Location = New System.Drawing.Point(180, 128)
        Me.txtValues1.Size = New System.Drawing.Size(122, 22)
        Me.txtValues1.Text = ""
        '
        'txtValues0
        '
        Me.txtValues0.Location = New System.Drawing.Point(180, 100)
        Me.txtValues0.Size = New System.Drawing.Size(122, 22)
        Me.txtValues0.Text = ""


        '-----
        TabPage2.Controls.Add(VScrollBar2)
        TabPage2.Controls.Add(Paneloput)
        TabPage2.Controls.Add(Panelscroll2)
        ' The Output page uses the same position and size as the Input page, so the two pages line
        ' up exactly.
        TabPage2.Location = New System.Drawing.Point(4, 4)
        TabPage2.Size = New System.Drawing.Size(306, 161)
        TabPage2.Text = "Output"
        '
        'VScrollBar2
        '
        VScrollBar2.Location = New System.Drawing.Point(307, 29)
        ' The scroll bar and header panel below repeat the Input page's geometry, so both pages
        ' look the same at the top.
        VScrollBar2.Maximum = 91
        VScrollBar2.Size = New System.Drawing.Size(13, 136)
        '
        'Paneloput
        '
        Paneloput.Controls.Add(lblTitle)
        Paneloput.Location = New System.Drawing.Point(0, -4)
        Paneloput.Size = New System.Drawing.Size(320, 34)
        '
        'lblTitle
        '
        lblTitle.BackColor = System.Drawing.Color.Gainsboro
        lblTitle.Location = New System.Drawing.Point(0, 4)
        lblTitle.MaxLength = 30
        lblTitle.Multiline = True
        lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        lblTitle.Size = New System.Drawing.Size(320, 30)
        lblTitle.Text = ""
        lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panelscroll2
        '
        Panelscroll2.Controls.Add(txtValOP0)
        Panelscroll2.Controls.Add(lblValO1)
        Panelscroll2.Controls.Add(Panelsave)
        ' At 182 high, this panel extends 21 rows below the 161-high page.
        Panelscroll2.Size = New System.Drawing.Size(308, 182)
        '
        'txtValOP0
        '
        Me.txtValOP0.Location = New System.Drawing.Point(180, 40)
        Me.txtValOP0.Size = New System.Drawing.Size(122, 22)
        Me.txtValOP0.Text = ""
        '
        'lblValO1
        '
        Me.lblValO1.Location = New System.Drawing.Point(2, 40)
        ' At 126 wide and 30 high, this label's caption wraps onto two lines. It ends at x 128,
        ' well before the output field at x 180.
        Me.lblValO1.Size = New System.Drawing.Size(126, 30)
        Me.lblValO1.Text = "Injector Size US (lbs/hour) "
        '
        'Panelsave
        '
        Panelsave.BackColor = System.Drawing.Color.White
        ' White background for the file-name box, set apart from the page around it.
        Panelsave.Controls.Add(Panel18)
        Panelsave.Controls.Add(Label2)
        Panelsave.Controls.Add(TextBox3)
        Panelsave.Controls.Add(Buttonsave)
        Panelsave.Controls.Add(Buttoncancel)
        Panelsave.Location = New System.Drawing.Point(24, 36)
        ' A margin of 24 on each side, 24 + 260 + 24 = 308, centres the panel across the 308-wide
        ' Panelscroll2.
        Panelsave.Size = New System.Drawing.Size(260, 110)
        ' The save panel starts hidden, and nothing in this method shows it.
        Panelsave.Visible = False
        '
        'Panel18
        '
        Panel18.BackColor = System.Drawing.Color.Black
        ' A strip 1 pixel wide running from y 2 to y 104 draws a black line down the left edge of
        ' the white save panel.
        Panel18.Location = New System.Drawing.Point(0, 2)
        Panel18.Size = New System.Drawing.Size(1, 102)
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Label2.ForeColor = System.Drawing.Color.Black
        Label2.Location = New System.Drawing.Point(6, 6)
        Label2.Size = New System.Drawing.Size(250, 22)
        Label2.Text = "File Name :"
        '
        'TextBox3
        '
        TextBox3.Location = New System.Drawing.Point(4, 36)
        ' Running from x 4 to 256 inside the 260-wide panel leaves a 4-pixel margin on each side.
        TextBox3.Size = New System.Drawing.Size(252, 22)
        TextBox3.Text = ""
        '
        'Buttonsave
        '
        Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        ' Save spans x 22 to 92 and Cancel spans x 154 to 224. Both run from y 78 to 98, inside
        ' the panel's 110 height.
        Buttonsave.Location = New System.Drawing.Point(22, 78)
        Buttonsave.Size = New System.Drawing.Size(70, 20)
        Buttonsave.Text = "Save"
        '
        'Buttoncancel
        '
        Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttoncancel.Location = New System.Drawing.Point(154, 78)
        Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Buttoncancel.Text = "Cancel"

        ' Called before the form's Menu is set to MainMenu1.
        Add_menu_items()
        ' The 314 width matches the tab control, and the 166 height is less than the tab control's
        ' 187.
        Me.ClientSize = New System.Drawing.Size(314, 166)
        ' The tab control is attached only after both pages and all their children are set up.
        Me.Controls.Add(TabControl1)
        Me.Menu = MainMenu1

        ' Under the Windows CE forms used here, turning off MinimizeBox shows an OK button that
        ' closes the form, in place of one that minimizes it.
        Me.MinimizeBox = False
        Me.Text = "Fuel Injector Size  - EngCalc"

        ' Called last, after every control is sized and attached to its parent, the tab pages and
        ' the form.
        auto5_fill()


    End Sub


End Class

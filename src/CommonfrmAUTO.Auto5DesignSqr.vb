' Lays out a two-tab fuel injector sizing form in code. The Input tab stacks labeled entry rows in
' a tall scrolling panel under a fixed header box. The Output tab shows one result row and a
' hidden file-name panel with Save and Cancel buttons. Auto5_designSQR nests each control in its
' parent, sets positions, sizes and captions, then adds menu items, sizes the form and calls
' auto5_fill as its last step. Every control it touches must already be created, because the
' method only configures existing fields and would fail on a missing one.
Option Explicit On 
Imports System.IO

Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#Region "SQR"
    Public Sub Auto5_designSQR()

        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        ' Index 0 makes the Input tab the one shown when the form opens.
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(234, 188)

        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        Me.TabPage1.Controls.Add(Me.Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(226, 162)
        Me.TabPage1.Text = "Input"

        ' The scroll bar sits at x=227, just past the 226-wide page, beside the input rows. Its
        ' range runs from 0 to 91.
        Me.VScrollBar1.Location = New System.Drawing.Point(227, 29)
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 135)

        Me.Paneliput.Controls.Add(Me.Label1)
        ' The panel starts at y=-4 and Label1 sits at y=4 inside it, so Label1's top lands at y=0
        ' on the page. The header ends at y=30.
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(240, 34)

        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        ' Label1 has text-box properties (MaxLength, Multiline, ScrollBars), so the header is an
        ' editable box limited to 30 characters.
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(240, 30)
        Me.Label1.Text = ""
        Me.Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        ' Panelscroll1 gets no Location, so it takes the default (0,0). The first row starts at
        ' y=38, just below the header.
        Me.Panelscroll1.Controls.Add(Me.cboval0)
        Me.Panelscroll1.Controls.Add(Me.cboval1)
        Me.Panelscroll1.Controls.Add(Me.lblValues6)
        Me.Panelscroll1.Controls.Add(Me.lblValues1)
        Me.Panelscroll1.Controls.Add(Me.lblValues4)
        Me.Panelscroll1.Controls.Add(Me.lblValues3)
        Me.Panelscroll1.Controls.Add(Me.lblValues2)
        Me.Panelscroll1.Controls.Add(Me.txtValues3)
        Me.Panelscroll1.Controls.Add(Me.ComboBox1)
        Me.Panelscroll1.Controls.Add(Me.txtValues2)
        Me.Panelscroll1.Controls.Add(Me.lblValues5)
        Me.Panelscroll1.Controls.Add(Me.txtValues1)
        Me.Panelscroll1.Controls.Add(Me.txtValues0)
        ' The panel is 238 high but TabPage1 is only 162 high, so rows beyond the page's bottom
        ' are clipped.
        Me.Panelscroll1.Size = New System.Drawing.Size(226, 238)

        ' The two combo boxes take the first two value slots: cboval0 at y=38 and cboval1 at y=72.
        Me.cboval0.Location = New System.Drawing.Point(126, 38)
        Me.cboval0.Size = New System.Drawing.Size(96, 22)

        Me.cboval1.Location = New System.Drawing.Point(126, 72)
        Me.cboval1.Size = New System.Drawing.Size(96, 22)

        ' Labels are matched to inputs by y position, not by number. For example, lblValues3
        ' (Horsepower, y=100) pairs with txtValues0, and lblValues6 (y=184) pairs with txtValues3.
        Me.lblValues6.Location = New System.Drawing.Point(0, 184)
        Me.lblValues6.Size = New System.Drawing.Size(126, 22)
        Me.lblValues6.Text = "New Fuel Pressure"

        Me.lblValues1.Location = New System.Drawing.Point(0, 38)
        ' This label is 28 high, taller than the other 22-high rows, which gives its longer
        ' caption room to wrap.
        Me.lblValues1.Size = New System.Drawing.Size(126, 28)
        Me.lblValues1.Text = "Brake Specific Fuel consumption"

        Me.lblValues4.Location = New System.Drawing.Point(0, 128)
        Me.lblValues4.Size = New System.Drawing.Size(126, 22)
        Me.lblValues4.Text = "Injector Flow Rate"

        Me.lblValues3.Location = New System.Drawing.Point(0, 100)
        Me.lblValues3.Size = New System.Drawing.Size(126, 22)
        Me.lblValues3.Text = "Horsepower"

        Me.lblValues2.Location = New System.Drawing.Point(0, 72)
        Me.lblValues2.Size = New System.Drawing.Size(126, 22)
        Me.lblValues2.Text = "Number of Injectors"

        Me.txtValues3.Location = New System.Drawing.Point(126, 184)
        Me.txtValues3.Size = New System.Drawing.Size(96, 22)
        Me.txtValues3.Text = ""

        ' ComboBox1 starts hidden below the last row at y=210, and nothing in this method makes it
        ' visible.
        Me.ComboBox1.Location = New System.Drawing.Point(76, 210)
        Me.ComboBox1.Size = New System.Drawing.Size(98, 22)
        Me.ComboBox1.Visible = False

        Me.txtValues2.Location = New System.Drawing.Point(126, 156)
        Me.txtValues2.Size = New System.Drawing.Size(96, 22)
        Me.txtValues2.Text = ""

        Me.lblValues5.Location = New System.Drawing.Point(0, 156)
        Me.lblValues5.Size = New System.Drawing.Size(126, 22)
        Me.lblValues5.Text = "Old Fuel Pressure"

        Me.txtValues1.Location = New System.Drawing.Point(126, 128)
        Me.txtValues1.Size = New System.Drawing.Size(96, 22)
        Me.txtValues1.Text = ""

        Me.txtValues0.Location = New System.Drawing.Point(126, 100)
        Me.txtValues0.Size = New System.Drawing.Size(96, 22)
        Me.txtValues0.Text = ""

        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        ' TabPage2 is given a width of 386, while the header and scroll bar below are placed for
        ' the same 240-pixel layout as the Input tab.
        Me.TabPage2.Size = New System.Drawing.Size(386, 162)
        Me.TabPage2.Text = "Output"

        ' VScrollBar2 repeats VScrollBar1's position, size and range, so both tabs show the same
        ' scroll layout.
        Me.VScrollBar2.Location = New System.Drawing.Point(227, 29)
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 135)

        ' lblTitle copies Label1's settings, so the Output header matches the Input header in size
        ' and behavior.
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
        Me.lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        Me.Panelscroll2.Controls.Add(Me.txtValOP0)
        Me.Panelscroll2.Controls.Add(Me.lblValO1)
        Me.Panelscroll2.Controls.Add(Me.Panelsave)
        Me.Panelscroll2.Size = New System.Drawing.Size(228, 200)

        ' The single output value sits at y=40, in line with its caption lblValO1 at x=2.
        Me.txtValOP0.Location = New System.Drawing.Point(128, 40)
        Me.txtValOP0.Size = New System.Drawing.Size(96, 22)
        Me.txtValOP0.Text = ""

        Me.lblValO1.Location = New System.Drawing.Point(2, 40)
        Me.lblValO1.Size = New System.Drawing.Size(126, 30)
        Me.lblValO1.Text = "Injector Size US (lbs/hour) "


        ' Panelsave overlays the output area at (11,58) and starts hidden. It groups the file-name
        ' prompt, the entry box and the Save and Cancel buttons.
        Me.Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        Me.Panelsave.Location = New System.Drawing.Point(11, 58)
        Me.Panelsave.Size = New System.Drawing.Size(202, 86)
        Me.Panelsave.Visible = False

        ' This 1-pixel-wide black panel draws a vertical line at the save panel's left edge. Its
        ' height of 102 exceeds the panel's 86, so the excess is clipped.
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

        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        ' Save at x=24 and Cancel at x=104 are both 70 wide, which leaves a 10-pixel gap between
        ' them.
        Me.Buttonsave.Location = New System.Drawing.Point(24, 60)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"

        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(104, 60)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"

        ' Add_Menu_Items runs before MainMenu1 is assigned as the form's menu.
        Me.Add_Menu_Items()

        ' The 234x192 client area is 4 pixels taller than the 234x188 TabControl.
        Me.ClientSize = New System.Drawing.Size(234, 192)
        Me.Controls.Add(Me.TabControl1)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Text = "Fuel Injector Size  - EngCalc"
        ' auto5_fill runs last, after every control has been placed in its container and the menu
        ' has been set.
        auto5_fill()

    End Sub
#End Region
#End Region

End Class

' Builds the whole screen layout in code for the annual gas cost form: an "Input" tab with two
' combo boxes and three text boxes beside their captions, and an "Output" tab with one result box
' and a hidden file-name panel with Save and Cancel buttons. Auto3_designSQR places and sizes
' every control and attaches each to its container. It then calls Add_menu_items, sets the form's
' own properties and calls auto3_fill last, once every control is already on the form.
Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "


    Public Sub Auto3_designSQR()

        Me.TabControl1.Controls.Add(Me.TabPage1)

        Me.TabControl1.Controls.Add(Me.TabPage2)

        ' Index 0 is the first page added, so the form opens on the "Input" tab; this only works
        ' because both pages were added just above.
        Me.TabControl1.SelectedIndex = 0

        ' The control is 188 pixels tall and the client area set near the end is 192, leaving 4
        ' pixels below the tabs.
        Me.TabControl1.Size = New System.Drawing.Size(234, 188)

        Me.TabPage1.Controls.Add(Me.VScrollBar1)

        Me.TabPage1.Controls.Add(Me.Paneliput)

        Me.TabPage1.Controls.Add(Me.Panelscroll1)

        Me.TabPage1.Location = New System.Drawing.Point(4, 4)

        Me.TabPage1.Size = New System.Drawing.Size(394, 162)

        Me.TabPage1.Text = "Input"

        ' At x 227 and 13 pixels wide, the scrollbar covers 227 to 240, the right edge of the
        ' 240-wide header panel and just past the 228-wide scroll panel.
        Me.VScrollBar1.Location = New System.Drawing.Point(227, 29)

        Me.VScrollBar1.Maximum = 91

        Me.VScrollBar1.Size = New System.Drawing.Size(13, 135)

        Me.Paneliput.Controls.Add(Me.Label1)

        ' The panel starts 4 pixels above the page, and Label1 sits at y 4 inside it, so the
        ' header text box lines up with the page's top edge.
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)

        Me.Paneliput.Size = New System.Drawing.Size(240, 34)

        Me.Label1.BackColor = System.Drawing.Color.Gainsboro

        Me.Label1.Location = New System.Drawing.Point(0, 4)

        ' Label1 is given text-box properties (MaxLength, Multiline, ScrollBars), so it works as a
        ' text box that holds up to 30 characters, not as a plain caption.
        Me.Label1.MaxLength = 30

        Me.Label1.Multiline = True

        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical

        Me.Label1.Size = New System.Drawing.Size(240, 30)

        Me.Label1.Text = ""

        Me.Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        Me.Panelscroll1.Controls.Add(Me.lblValues4)

        Me.Panelscroll1.Controls.Add(Me.lblValues3)

        Me.Panelscroll1.Controls.Add(Me.lblValues2)

        Me.Panelscroll1.Controls.Add(Me.lblValues1)

        Me.Panelscroll1.Controls.Add(Me.ComboBox2)

        Me.Panelscroll1.Controls.Add(Me.ComboBox1)

        Me.Panelscroll1.Controls.Add(Me.cboval1)

        Me.Panelscroll1.Controls.Add(Me.lblValues5)

        Me.Panelscroll1.Controls.Add(Me.txtValues2)

        Me.Panelscroll1.Controls.Add(Me.txtValues1)

        Me.Panelscroll1.Controls.Add(Me.txtValues0)

        Me.Panelscroll1.Controls.Add(Me.cboval0)

        ' At 242 pixels, Panelscroll1 is taller than the 162-pixel page, so its lowest rows begin
        ' below the visible area.
        Me.Panelscroll1.Size = New System.Drawing.Size(228, 242)

        ' Each row pairs a caption at x 2 (126 wide) with an input at x 128 (96 wide, ending at
        ' 224). By matching y values: cboval0 at 38 goes with lblValues1, cboval1 at 70 with
        ' lblValues2, txtValues0 at 102 with lblValues3, txtValues1 at 136 with lblValues4, and
        ' txtValues2 at 170 with lblValues5.
        Me.lblValues4.Location = New System.Drawing.Point(2, 136)

        Me.lblValues4.Size = New System.Drawing.Size(126, 32)

        Me.lblValues4.Text = "Annual Miles(To The Nearest 1000 ) "

        Me.lblValues3.Location = New System.Drawing.Point(2, 102)

        Me.lblValues3.Size = New System.Drawing.Size(126, 30)

        Me.lblValues3.Text = "Average miles per gallon "

        Me.lblValues2.Location = New System.Drawing.Point(2, 70)

        Me.lblValues2.Size = New System.Drawing.Size(126, 22)

        Me.lblValues2.Text = "Vehicle(Other)"

        Me.lblValues1.Location = New System.Drawing.Point(2, 38)

        Me.lblValues1.Size = New System.Drawing.Size(126, 22)

        Me.lblValues1.Text = "Vehicle(American)"

        ' ComboBox2 and ComboBox1 sit side by side at y 206, below the last row, and both start
        ' hidden.
        Me.ComboBox2.Location = New System.Drawing.Point(16, 206)

        Me.ComboBox2.Size = New System.Drawing.Size(98, 22)

        Me.ComboBox2.Visible = False

        Me.ComboBox1.Location = New System.Drawing.Point(118, 206)

        Me.ComboBox1.Size = New System.Drawing.Size(98, 22)

        Me.ComboBox1.Visible = False

        Me.cboval1.Location = New System.Drawing.Point(128, 70)

        Me.cboval1.Size = New System.Drawing.Size(96, 22)

        Me.lblValues5.Location = New System.Drawing.Point(2, 170)

        Me.lblValues5.Size = New System.Drawing.Size(126, 28)

        Me.lblValues5.Text = "Price Per Gallon Of Gas "

        Me.txtValues2.Location = New System.Drawing.Point(128, 170)

        Me.txtValues2.Size = New System.Drawing.Size(96, 22)

        Me.txtValues2.Text = ""

        Me.txtValues1.Location = New System.Drawing.Point(128, 136)

        Me.txtValues1.Size = New System.Drawing.Size(96, 22)

        Me.txtValues1.Text = ""

        Me.txtValues0.Location = New System.Drawing.Point(128, 102)

        Me.txtValues0.Size = New System.Drawing.Size(96, 22)

        Me.txtValues0.Text = ""

        Me.cboval0.Location = New System.Drawing.Point(128, 38)

        Me.cboval0.Size = New System.Drawing.Size(96, 22)

        ' 
        ' TabPage2
        ' 

        Me.TabPage2.Controls.Add(Me.VScrollBar2)

        Me.TabPage2.Controls.Add(Me.Paneloput)

        Me.TabPage2.Controls.Add(Me.Panelscroll2)

        Me.TabPage2.Location = New System.Drawing.Point(4, 4)

        Me.TabPage2.Size = New System.Drawing.Size(226, 162)

        Me.TabPage2.Text = "Output"

        Me.VScrollBar2.Location = New System.Drawing.Point(227, 29)

        Me.VScrollBar2.Maximum = 91

        Me.VScrollBar2.Size = New System.Drawing.Size(13, 135)

        Me.Paneloput.Controls.Add(Me.lblTitle)

        ' The output header copies the input header's geometry so the top band looks the same on
        ' both tabs.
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

        Me.Panelscroll2.Size = New System.Drawing.Size(228, 176)

        ' The single result box uses the same x 128 and width 96 as the input column, on the row
        ' at y 44.
        Me.txtValOP0.Location = New System.Drawing.Point(128, 44)

        Me.txtValOP0.Size = New System.Drawing.Size(96, 22)

        Me.txtValOP0.Text = ""

        Me.lblValO1.Location = New System.Drawing.Point(2, 44)

        Me.lblValO1.Size = New System.Drawing.Size(126, 32)

        Me.lblValO1.Text = "Expense For One Years's Gas "

        Me.Panelsave.BackColor = System.Drawing.Color.White

        Me.Panelsave.Controls.Add(Me.Panel18)

        Me.Panelsave.Controls.Add(Me.Label2)

        Me.Panelsave.Controls.Add(Me.TextBox3)

        Me.Panelsave.Controls.Add(Me.Buttonsave)

        Me.Panelsave.Controls.Add(Me.Buttoncancel)

        ' When shown, Panelsave (y 58 to 144) overlaps the lower part of the result row (y 44 to
        ' 66) and the space beneath it.
        Me.Panelsave.Location = New System.Drawing.Point(11, 58)

        Me.Panelsave.Size = New System.Drawing.Size(202, 86)

        Me.Panelsave.Visible = False

        Me.Panel18.BackColor = System.Drawing.Color.Black

        Me.Panel18.Location = New System.Drawing.Point(0, 2)

        Me.Panel18.Size = New System.Drawing.Size(1, 102)

        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12, System.Drawing.FontStyle.Regular)

        Me.Label2.ForeColor = System.Drawing.Color.Black

        Me.Label2.Location = New System.Drawing.Point(8, 6)

        Me.Label2.Size = New System.Drawing.Size(186, 22)

        Me.Label2.Text = "File Name :"

        Me.TextBox3.Location = New System.Drawing.Point(6, 32)

        Me.TextBox3.Size = New System.Drawing.Size(188, 22)

        Me.TextBox3.Text = ""

        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9, System.Drawing.FontStyle.Bold)

        Me.Buttonsave.Location = New System.Drawing.Point(24, 60)

        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)

        Me.Buttonsave.Text = "Save"

        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9, System.Drawing.FontStyle.Bold)

        Me.Buttoncancel.Location = New System.Drawing.Point(104, 60)

        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)

        Me.Buttoncancel.Text = "Cancel"

        ' The menu items are added before MainMenu1 is assigned to the form below.
        Add_menu_items()


        Me.ClientSize = New System.Drawing.Size(234, 192)

        Me.Controls.Add(Me.TabControl1)

        Me.Menu = Me.MainMenu1

        Me.MinimizeBox = False

        Me.Text = "Annual Gas Cost Approximation  - EngCalc"

        ' auto3_fill is the last call, made after every control has been placed and added to the
        ' form.
        auto3_fill()

    End Sub
#End Region


#Region " - Windows Form Designer generated code - "
#End Region

End Class

Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
Friend WithEvents cboval1 As System.Windows.Forms.ComboBox

#End Region

        ''' <summary>
        ''' Lays out the calculator form as two tabs, Input and Output, by placing controls into
        ''' panels and setting each one's position, size and text. It creates no controls itself, so
        ''' every control it touches must already exist before it is called. Each parent-child link
        ''' is made with Controls.Add, and the order of those calls sets which control draws on top.
        ''' </summary>
        Public Sub Auto3_designLR()

            ' Tabs are numbered in the order they are added, so Input is index 0 and Output is
            ' index 1; setting SelectedIndex to 0 opens the form on Input.
            TabControl1.Controls.Add(TabPage1)
            TabControl1.Controls.Add(TabPage2)
            TabControl1.SelectedIndex = 0
            ' The width of 314 matches the client width set at the end of this method.
            TabControl1.Size = New Size(314, 187)
            TabPage1.Controls.Add(VScrollBar1)
            TabPage1.Controls.Add(Paneliput)
            TabPage1.Controls.Add(Panelscroll1)
            TabPage1.Location = New System.Drawing.Point(4, 4)
            TabPage1.Size = New System.Drawing.Size(306, 161)
            TabPage1.Text = "Input"
            ' The scrollbar starts at y=29, just below the header panel. With the default
            ' LargeChange of 10, Maximum 91 lets a user scroll Value up to 82, because the largest
            ' reachable value is Maximum - LargeChange + 1.
            VScrollBar1.Location = New System.Drawing.Point(307, 29)
            VScrollBar1.Maximum = 91
            VScrollBar1.Size = New System.Drawing.Size(13, 136)
            Paneliput.Controls.Add(Label1)
            ' The header panel sits at y=-4, and its label sits at y=4 inside it, so the label's
            ' top lines up with the page top at 0. The panel's bottom edge is at 30.
            Paneliput.Location = New System.Drawing.Point(0, -4)
            Paneliput.Size = New System.Drawing.Size(320, 34)
            Label1.BackColor = System.Drawing.Color.Gainsboro
            Label1.Location = New System.Drawing.Point(0, 4)
            ' MaxLength limits only what the user types to 30 characters. Text assigned from code
            ' is not cut to that length.
            Label1.MaxLength = 30
            Label1.Multiline = True
            Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
            Label1.Size = New System.Drawing.Size(320, 30)
            Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            ' Panelscroll1 keeps its default Location of (0,0). Paneliput was added to the page
            ' before it, so Paneliput is higher in the z-order and covers the top 30 pixels of
            ' this panel. That is why the first row starts at y=38.
            Panelscroll1.Controls.Add(lblValues4)
            Panelscroll1.Controls.Add(lblValues3)
            Panelscroll1.Controls.Add(lblValues2)
            Panelscroll1.Controls.Add(lblValues1)
            ' Each row pairs a label at x=2 with an input at x=182 at the same y. The five rows
            ' run from y=38 to y=170, about 32 pixels apart. The panel is 236 pixels high, taller
            ' than the 161-pixel page, so the lower rows fall below the visible area unless the
            ' panel is moved.
            Panelscroll1.Controls.Add(ComboBox2)
            Panelscroll1.Controls.Add(ComboBox1)
            Panelscroll1.Controls.Add(cboval1)
            Panelscroll1.Controls.Add(lblValues5)
            Panelscroll1.Controls.Add(txtValues2)
            Panelscroll1.Controls.Add(txtValues1)
            Panelscroll1.Controls.Add(txtValues0)
            Panelscroll1.Controls.Add(cboval0)
            Panelscroll1.Size = New System.Drawing.Size(308, 236)
            lblValues4.Location = New System.Drawing.Point(2, 136)
            lblValues4.Size = New System.Drawing.Size(166, 32)
            lblValues4.Text = "Annual Miles(To The Nearest 1000 ) "
            lblValues3.Location = New System.Drawing.Point(2, 102)
            lblValues3.Size = New System.Drawing.Size(166, 30)
            lblValues3.Text = "Average miles per gallon "
            lblValues2.Location = New System.Drawing.Point(2, 70)
            lblValues2.Size = New System.Drawing.Size(166, 22)
            lblValues2.Text = "Vehicle(Other)"
            lblValues1.Location = New System.Drawing.Point(2, 38)
            lblValues1.Size = New System.Drawing.Size(166, 22)
            lblValues1.Text = "Vehicle(American)"
            ' ComboBox2 and ComboBox1 sit side by side at y=206, below every row, and start
            ' hidden.
            ComboBox2.Location = New System.Drawing.Point(16, 206)
            ComboBox2.Size = New System.Drawing.Size(98, 22)
            ComboBox2.Visible = False
            ComboBox1.Location = New System.Drawing.Point(118, 206)
            ComboBox1.Size = New System.Drawing.Size(98, 22)
            ComboBox1.Visible = False
            cboval1.Location = New System.Drawing.Point(182, 70)
            cboval1.Size = New System.Drawing.Size(122, 22)
            lblValues5.Location = New System.Drawing.Point(2, 170)
            lblValues5.Size = New System.Drawing.Size(166, 28)
            lblValues5.Text = "Price Per Gallon Of Gas "
            txtValues2.Location = New System.Drawing.Point(182, 170)
            txtValues2.Size = New System.Drawing.Size(122, 22)
            txtValues1.Location = New System.Drawing.Point(182, 136)
            txtValues1.Size = New System.Drawing.Size(122, 22)
            txtValues0.Location = New System.Drawing.Point(182, 102)
            txtValues0.Size = New System.Drawing.Size(122, 22)
            cboval0.Location = New System.Drawing.Point(182, 38)
            cboval0.Size = New System.Drawing.Size(122, 22)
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
            ' The Output tab follows the same pattern as Input: a header at the top, then one
            ' result row at y=44 with its label on the left and its box at x=182.
            Panelscroll2.Controls.Add(txtValOP0)
            Panelscroll2.Controls.Add(lblValO1)
            Panelscroll2.Controls.Add(Panelsave)
            Panelscroll2.Size = New System.Drawing.Size(308, 204)
            txtValOP0.Location = New System.Drawing.Point(182, 44)
            txtValOP0.Size = New System.Drawing.Size(122, 22)
            lblValO1.Location = New System.Drawing.Point(2, 44)
            lblValO1.Size = New System.Drawing.Size(168, 32)
            lblValO1.Text = "Expense For One Years's Gas "
            Panelsave.BackColor = System.Drawing.Color.White
            Panelsave.Controls.Add(Panel18)
            Panelsave.Controls.Add(Label2)
            Panelsave.Controls.Add(TextBox3)
            Panelsave.Controls.Add(Buttonsave)
            Panelsave.Controls.Add(Buttoncancel)
            ' The save panel covers the area from (24,36) to (284,146), which overlaps the result
            ' row. It starts hidden.
            Panelsave.Location = New System.Drawing.Point(24, 36)
            Panelsave.Size = New System.Drawing.Size(260, 110)
            Panelsave.Visible = False
            ' Panel18 is one pixel wide and 102 pixels high in black, so it draws a vertical line
            ' along the save panel's left edge.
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
            ' The client area is 314 wide to match the TabControl, but it is only 166 high, while
            ' the TabControl is 187 high.
            Me.ClientSize = New System.Drawing.Size(314, 166)
            Me.Controls.Add(TabControl1)
            Me.Menu = MainMenu1
            ' Turning off MinimizeBox removes the minimize button from the form's caption.
            Me.MinimizeBox = False
            Me.Text = "Annual Gas Cost Approximation  - EngCalc"

        End Sub


    End Class

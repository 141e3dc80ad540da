' Lays out a two-tab screen for a wire pulling calculation: an Input tab with captioned selectors
' and a length box, and an Output tab with captioned result boxes and a hidden file-name save
' panel. The method only positions, sizes and captions controls that are already fields of the
' form. It creates no controls and attaches no event handlers, so each field must be instantiated
' before the call or the first property access throws. Each tab stacks a grey header band over a
' taller panel of label/value rows, and the tab control is attached to the form only after both
' pages are filled.
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub frm4WireTensionLAND_DesignLR()
        'TabControl1
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        ' Index 0 is TabPage1, so the Input tab is showing when the form opens.
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(314, 187)

        'TabPage1
        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        Me.TabPage1.Controls.Add(Me.Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(306, 161)
        Me.TabPage1.Text = "Input"

        'VScrollBar1
        Me.VScrollBar1.Location = New System.Drawing.Point(307, 29)
        ' The row panel below is 224 pixels tall while this page is 161 pixels tall, so lower rows
        ' fall outside the page. This method sets only the bar's range and geometry; nothing here
        ' links the bar to the panel's position.
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 136)

        'Paneliput
        Me.Paneliput.Controls.Add(Me.Label1)
        ' The panel starts 4 pixels above the page and Label1 sits 4 pixels down inside it, so the
        ' grey band's top lines up with the page's top edge.
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(320, 34)

        'Label1
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(320, 30)
        Me.Label1.Text = ""


        'Panelscroll1 
        Me.Panelscroll1.Controls.Add(Me.lblValues4)
        Me.Panelscroll1.Controls.Add(Me.lblValues1)
        Me.Panelscroll1.Controls.Add(Me.cboval3)
        Me.Panelscroll1.Controls.Add(Me.cboval1)
        Me.Panelscroll1.Controls.Add(Me.cboval0)
        Me.Panelscroll1.Controls.Add(Me.lblValues2)
        Me.Panelscroll1.Controls.Add(Me.cboval2)
        Me.Panelscroll1.Controls.Add(Me.cboval4)
        Me.Panelscroll1.Controls.Add(Me.txtValues0)

        Me.Panelscroll1.Controls.Add(Me.lblValues5)
        Me.Panelscroll1.Controls.Add(Me.lblValues7)
        Me.Panelscroll1.Controls.Add(Me.lblValues3)

        Me.Panelscroll1.Controls.Add(Me.cboval5)
        Me.Panelscroll1.Controls.Add(Me.lblValues6)
        Me.Panelscroll1.Size = New System.Drawing.Size(310, 224)


        'lblValues4 
        Me.lblValues4.Location = New System.Drawing.Point(2, 114)
        Me.lblValues4.Size = New System.Drawing.Size(164, 20)
        Me.lblValues4.Text = "Weight Multiplier"

        'lblValues1 
        Me.lblValues1.Location = New System.Drawing.Point(2, 36)
        Me.lblValues1.Size = New System.Drawing.Size(164, 20)
        Me.lblValues1.Text = "Material"

        'cboval3
        Me.cboval3.Location = New System.Drawing.Point(182, 114)
        Me.cboval3.Size = New System.Drawing.Size(122, 22)

        'cboval1
        Me.cboval1.Location = New System.Drawing.Point(182, 62)
        Me.cboval1.Size = New System.Drawing.Size(122, 22)

        'cboval0
        Me.cboval0.Location = New System.Drawing.Point(182, 36)
        Me.cboval0.Size = New System.Drawing.Size(122, 22)

        'lblValues2 
        Me.lblValues2.Location = New System.Drawing.Point(2, 62)
        Me.lblValues2.Size = New System.Drawing.Size(164, 20)
        Me.lblValues2.Text = "Size"

        'cboval2
        Me.cboval2.Location = New System.Drawing.Point(182, 88)
        Me.cboval2.Size = New System.Drawing.Size(122, 22)

        'cboval4
        Me.cboval4.Location = New System.Drawing.Point(182, 140)
        Me.cboval4.Size = New System.Drawing.Size(122, 22)

        'txtValues0
        Me.txtValues0.Location = New System.Drawing.Point(182, 166)
        Me.txtValues0.Size = New System.Drawing.Size(122, 22)

        'lblValues5 
        Me.lblValues5.Location = New System.Drawing.Point(2, 140)
        Me.lblValues5.Size = New System.Drawing.Size(164, 20)
        Me.lblValues5.Text = "Number of Conductors "

        'lblValues7 
        Me.lblValues7.Location = New System.Drawing.Point(2, 192)
        Me.lblValues7.Size = New System.Drawing.Size(164, 20)
        Me.lblValues7.Text = "Adder-Subtractor "

        'lblValues3 
        Me.lblValues3.Location = New System.Drawing.Point(2, 88)
        Me.lblValues3.Size = New System.Drawing.Size(164, 20)
        Me.lblValues3.Text = "Coefficient of Friction "

        'cboval5
        Me.cboval5.Location = New System.Drawing.Point(182, 192)
        Me.cboval5.Size = New System.Drawing.Size(122, 22)

        'lblValues6
        Me.lblValues6.Location = New System.Drawing.Point(2, 166)
        Me.lblValues6.Size = New System.Drawing.Size(164, 20)
        Me.lblValues6.Text = "Length (ft) "

        'TabPage2
        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(388, 161)
        Me.TabPage2.Text = "Output"

        'VScrollBar2
        Me.VScrollBar2.Location = New System.Drawing.Point(307, 29)
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 136)

        'Paneloput
        Me.Paneloput.Controls.Add(Me.lblTitle)
        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New System.Drawing.Size(320, 34)

        'lblTitle
        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(320, 30)
        Me.lblTitle.Text = ""

        'Panelscroll2
        Me.Panelscroll2.Controls.Add(Me.txtValOP4)
        Me.Panelscroll2.Controls.Add(Me.txtValOP3)
        Me.Panelscroll2.Controls.Add(Me.txtValOP2)
        Me.Panelscroll2.Controls.Add(Me.txtValOP1)

        Me.Panelscroll2.Controls.Add(Me.lblValO5)
        Me.Panelscroll2.Controls.Add(Me.lblValO4)
        Me.Panelscroll2.Controls.Add(Me.lblValO3)
        Me.Panelscroll2.Controls.Add(Me.lblValO1)
        Me.Panelscroll2.Controls.Add(Me.lblValO2)

        Me.Panelscroll2.Controls.Add(Me.txtValOP0)

        ' The save panel lives inside the output row panel, so it shares that panel's coordinates
        ' and sits over the result rows.
        Me.Panelscroll2.Controls.Add(Me.Panelsave)
        Me.Panelscroll2.Size = New System.Drawing.Size(310, 224)

        'Panelsave
        Me.Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        Me.Panelsave.Location = New System.Drawing.Point(24, 36)
        Me.Panelsave.Size = New System.Drawing.Size(260, 110)
        ' The save panel starts hidden, and nothing in this method makes it visible.
        Me.Panelsave.Visible = False

        ' A 1-pixel-wide, 102-pixel-tall black panel at x 0 draws a vertical rule along the left
        ' edge of the white save panel.
        Me.Panel18.BackColor = System.Drawing.Color.Black
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        Me.Panel18.Size = New System.Drawing.Size(1, 102)

        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(6, 6)
        Me.Label2.Size = New System.Drawing.Size(250, 22)
        Me.Label2.Text = "File Name :"

        'TextBox3
        Me.TextBox3.Location = New System.Drawing.Point(4, 36)
        Me.TextBox3.Size = New System.Drawing.Size(252, 22)
        Me.TextBox3.Text = ""


        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9, System.Drawing.FontStyle.Bold)
        ' The buttons are each 70 pixels wide, at x 22 and x 154, both on y 78 near the bottom of
        ' the 110-pixel panel.
        Me.Buttonsave.Location = New System.Drawing.Point(22, 78)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"

        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(154, 78)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"

        'txtValOP4
        Me.txtValOP4.Location = New System.Drawing.Point(202, 148)
        Me.txtValOP4.Size = New System.Drawing.Size(102, 22)

        'txtValOP3
        Me.txtValOP3.Location = New System.Drawing.Point(202, 120)
        Me.txtValOP3.Size = New System.Drawing.Size(102, 22)

        'txtValOP2
        Me.txtValOP2.Location = New System.Drawing.Point(202, 92)
        Me.txtValOP2.Size = New System.Drawing.Size(102, 22)

        'txtValOP1
        Me.txtValOP1.Location = New System.Drawing.Point(202, 64)
        Me.txtValOP1.Size = New System.Drawing.Size(102, 22)

        'lblValO5 
        Me.lblValO5.Location = New System.Drawing.Point(2, 148)
        Me.lblValO5.Size = New System.Drawing.Size(198, 20)
        Me.lblValO5.Text = "Pulling Tension (lb)"

        'lblValO4 
        Me.lblValO4.Location = New System.Drawing.Point(2, 120)
        Me.lblValO4.Size = New System.Drawing.Size(198, 20)
        Me.lblValO4.Text = "Maximum Pulling Length (ft)"

        'lblValO3 
        Me.lblValO3.Location = New System.Drawing.Point(2, 92)
        Me.lblValO3.Size = New System.Drawing.Size(198, 20)
        Me.lblValO3.Text = "Maximum Pulling Tension (lb)"

        'lblValO1 
        Me.lblValO1.Location = New System.Drawing.Point(2, 36)
        Me.lblValO1.Size = New System.Drawing.Size(198, 20)
        Me.lblValO1.Text = "Circular mil area "

        'lblValO2 
        Me.lblValO2.Location = New System.Drawing.Point(2, 64)
        Me.lblValO2.Size = New System.Drawing.Size(198, 20)
        Me.lblValO2.Text = "Total Weight of one foot of wire(s)"

        'txtValOP0
        Me.txtValOP0.Location = New System.Drawing.Point(202, 36)
        Me.txtValOP0.Size = New System.Drawing.Size(102, 22)

        ' The 314-pixel client width equals the tab control's width, so the tabs span the full
        ' width of the form.
        Me.ClientSize = New System.Drawing.Size(314, 166)

        ' The tab control is added to the form last, after both pages have received their child
        ' controls.
        Me.Controls.Add(Me.TabControl1)
        Me.Menu = MainMenu1
        Me.MinimizeBox = False
    End Sub

#End Region

End Class

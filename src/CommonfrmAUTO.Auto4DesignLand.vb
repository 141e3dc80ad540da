' Builds the Total Dynamic Head calculator form in code. It has two tabs. The Input tab holds a
' pipe-material combo box and four text fields for flow rate, diameter, length and elevation. The
' Output tab holds one result field and a hidden file-name panel with Save and Cancel buttons.
' Auto4_designLAND adds each control to its container and then sets its position, size and
' caption. It then calls Add_menu_items, attaches MainMenu1 and the tab control to the form, and
' calls auto4_fill last.
Imports System.Data.SqlClient
Imports System.IO
Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form

    Public Sub Auto4_designLAND()

        ' 
        ' TabPage1
        '      


        Me.TabControl1.Controls.Add(TabPage1)
        ' TabPage1 is added first, so it gets index 0 and is the page selected on the next line,
        ' which makes Input the first tab shown.
        Me.TabControl1.Controls.Add(TabPage2)
        TabControl1.SelectedIndex = 0
        ' The tab control is 187 tall, but the client area set near the end is only 166 tall.
        Me.TabControl1.Size = New System.Drawing.Size(314, 187)
        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        ' Paneliput is the header strip at the top of the page, and Panelscroll1 below it holds
        ' the input rows.
        Me.TabPage1.Controls.Add(Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(306, 161)
        Me.TabPage1.Text = "Input"

        ' 
        ' VScrollBar1
        ' 
        Me.VScrollBar1.Location = New System.Drawing.Point(307, 29)
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 136)
        ' 
        ' Paneliput
        ' 
        Paneliput.Controls.Add(Label1)
        ' The panel sits at y -4 and Label1 sits at y 4 inside it, so the box's top edge lands at
        ' page y 0.
        Paneliput.Location = New System.Drawing.Point(0, -4)
        Paneliput.Size = New System.Drawing.Size(320, 34)
        ' 
        ' Label1
        ' 
        Label1.BackColor = Color.Gainsboro
        Label1.Location = New System.Drawing.Point(0, 4)
        ' Although Label1 is named like a label, it is set up through TextBox properties. It is a
        ' grey, centred, multiline header box that accepts at most 30 characters.
        Label1.MaxLength = 30
        Label1.Multiline = True
        Label1.ScrollBars = ScrollBars.Vertical
        Label1.Size = New System.Drawing.Size(320, 30)
        Label1.Text = ""
        Label1.TextAlign = HorizontalAlignment.Center


        '
        'Panelscroll1
        '
        Me.Panelscroll1.Controls.Add(Me.lblValues2)
        ' Rows pair up by y position, with each caption at x 2 and its field at x 180. For
        ' example, lblValues1 at y 38 pairs with cboval0 at y 38, and lblValues3 at y 102 pairs
        ' with txtValues1 at y 104.
        Me.Panelscroll1.Controls.Add(Me.lblValues1)

        Me.Panelscroll1.Controls.Add(Me.txtValues3)
        Me.Panelscroll1.Controls.Add(Me.txtValues1)
        Me.Panelscroll1.Controls.Add(Me.ComboBox1)
        Me.Panelscroll1.Controls.Add(Me.txtValues0)
        Me.Panelscroll1.Controls.Add(Me.txtValues2)
        Me.Panelscroll1.Controls.Add(Me.lblValues5)
        Me.Panelscroll1.Controls.Add(Me.cboval0)
        Me.Panelscroll1.Controls.Add(Me.lblValues4)
        Me.Panelscroll1.Controls.Add(Me.lblValues3)
        ' No Location is set for this panel, so it starts at (0, 0). At 234 tall it is deeper than
        ' the 161-tall page, so the elevation row at y 172 starts below the page's visible area.
        Me.Panelscroll1.Size = New System.Drawing.Size(308, 234)

        Me.lblValues2.Location = New System.Drawing.Point(2, 70)
        Me.lblValues2.Size = New System.Drawing.Size(164, 28)
        Me.lblValues2.Text = "Pump Flow Rate (US GPM) "
        '
        'lblValues1
        '
        Me.lblValues1.Location = New System.Drawing.Point(2, 38)
        Me.lblValues1.Size = New System.Drawing.Size(164, 22)
        Me.lblValues1.Text = "Pipe Material "

        '
        'txtValues3
        '
        Me.txtValues3.Location = New System.Drawing.Point(180, 172)
        Me.txtValues3.Size = New System.Drawing.Size(122, 22)
                Me.txtValues3.Text = ""
        '
        'txtValues1
        '
        Me.txtValues1.Location = New System.Drawing.Point(180, 104)
        Me.txtValues1.Size = New System.Drawing.Size(122, 22)
                Me.txtValues1.Text = ""
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(24, 208)
        Me.ComboBox1.Size = New System.Drawing.Size(98, 22)
        ' ComboBox1 is hidden and sits at y 208, outside the label/field grid.
        Me.ComboBox1.Visible = False
        '
        'txtValues0
        '
        Me.txtValues0.Location = New System.Drawing.Point(180, 70)
        Me.txtValues0.Size = New System.Drawing.Size(122, 22)
                Me.txtValues0.Text = ""
        '
        'txtValues2
        '
        Me.txtValues2.Location = New System.Drawing.Point(180, 138)
        Me.txtValues2.Size = New System.Drawing.Size(122, 22)
                Me.txtValues2.Text = ""
        '
        'lblValues5
        '
        Me.lblValues5.Location = New System.Drawing.Point(2, 172)
        Me.lblValues5.Size = New System.Drawing.Size(164, 28)
        Me.lblValues5.Text = "Differential Elevation(feet)"
        '
        'cboval0
        '
        Me.cboval0.Location = New System.Drawing.Point(180, 38)
        ' The pipe-material row uses this combo box instead of a text box, and unlike the text
        ' fields its Text is not cleared here.
        Me.cboval0.Size = New System.Drawing.Size(122, 22)
        '
        'lblValues4
        '
        Me.lblValues4.Location = New System.Drawing.Point(2, 136)
        Me.lblValues4.Size = New System.Drawing.Size(164, 32)
        Me.lblValues4.Text = "Pipe Length (feet)"
        '
        'lblValues3
        '
        Me.lblValues3.Location = New System.Drawing.Point(2, 102)
        Me.lblValues3.Size = New System.Drawing.Size(164, 30)
        Me.lblValues3.Text = "Pipe Diameter(Inches)"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        ' The Output page is set 348 wide, while the Input page is 306 wide.
        Me.TabPage2.Size = New System.Drawing.Size(348, 161)
        Me.TabPage2.Text = "Output"
        '
        'VScrollBar2
        '
        Me.VScrollBar2.Location = New System.Drawing.Point(307, 29)
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 136)
        ' 
        ' Paneloput
        ' 
        Paneloput.Controls.Add(lblTitle)
        Paneloput.Location = New System.Drawing.Point(0, -4)
        Paneloput.Size = New System.Drawing.Size(320, 34)
        ' 
        ' lblTitle
        ' 
        lblTitle.BackColor = Color.Gainsboro
        lblTitle.Location = New System.Drawing.Point(0, 4)
        lblTitle.MaxLength = 30
        lblTitle.Multiline = True
        lblTitle.ScrollBars = ScrollBars.Vertical
        lblTitle.Size = New System.Drawing.Size(320, 30)
        lblTitle.Text = "" 'Title
        lblTitle.TextAlign = HorizontalAlignment.Center
        ' 
        ' Panelscroll2
        ' 
        Panelscroll2.Controls.Add(txtValOP0)
        Panelscroll2.Controls.Add(lblValO1)
        Panelscroll2.Controls.Add(Panelsave)
        ' Panelscroll2 holds the result row and the save panel.
        Panelscroll2.Size = New System.Drawing.Size(308, 182)
        ' 
        ' txtValOP0
        ' 
        txtValOP0.Location = New System.Drawing.Point(180, 40)
        txtValOP0.Size = New System.Drawing.Size(122, 22)
                txtValOP0.Text = ""
        ' 
        ' lblValO1
        ' 
        lblValO1.Location = New System.Drawing.Point(2, 40)
        lblValO1.Size = New System.Drawing.Size(164, 30)
        lblValO1.Text = "Total Dynamic Head TDH (feet)"
        ' 
        ' Panelsave
        ' 
        Panelsave.BackColor = Color.White
        Panelsave.Controls.Add(Panel18)
        Panelsave.Controls.Add(Label2)
        Panelsave.Controls.Add(TextBox3)
        Panelsave.Controls.Add(Buttonsave)
        Panelsave.Controls.Add(Buttoncancel)
        Panelsave.Location = New System.Drawing.Point(24, 36)
        Panelsave.Size = New System.Drawing.Size(260, 110)
        ' The save panel starts hidden, covering the rectangle (24, 36) to (284, 146) when shown.
        Panelsave.Visible = False
        ' 
        ' Panel18
        ' 
        Panel18.BackColor = Color.Black
        Panel18.Location = New System.Drawing.Point(0, 2)
        ' This 1-pixel-wide, 102-tall black strip draws a line along the save panel's left edge.
        Panel18.Size = New System.Drawing.Size(1, 102)
        ' 
        ' Label2
        ' 
        Label2.Font = New System.Drawing.Font("Tahoma", 12.0F, System.Drawing.FontStyle.Regular)
        Label2.ForeColor = Color.Black
        Label2.Location = New System.Drawing.Point(6, 6)
        Label2.Size = New System.Drawing.Size(250, 22)
        Label2.Text = "File Name :"
        ' 
        ' TextBox3
        ' 
        TextBox3.Location = New System.Drawing.Point(4, 36)
        TextBox3.Size = New System.Drawing.Size(252, 22)
        ' TextBox3 is where the file name is typed, under the "File Name :" caption and above the
        ' Save and Cancel buttons.
        TextBox3.Text = ""
        ' 
        ' Buttonsave
        ' 
        Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0F, System.Drawing.FontStyle.Bold)
        Buttonsave.Location = New System.Drawing.Point(22, 78)
        Buttonsave.Size = New System.Drawing.Size(70, 20)
        Buttonsave.Text = "Save"
        ' 
        ' Buttoncancel
        ' 
        Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0F, System.Drawing.FontStyle.Bold)
        Buttoncancel.Location = New System.Drawing.Point(154, 78)
        Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Buttoncancel.Text = "Cancel"

        Add_menu_items()
        Me.ClientSize = New System.Drawing.Size(314, 166)
        Me.Controls.Add(TabControl1)
        Me.Menu = MainMenu1
        Me.MinimizeBox = False
        Me.Text = "Total Dynamic Head  - EngCalc"

        ' auto4_fill runs last, after every control has been sized, placed and attached to the
        ' form.
        auto4_fill()
    End Sub

End Class

' Builds the layout of a two-tab form for a total-dynamic-head calculation. The Input tab holds a
' header box, a vertical scrollbar and a panel of labelled fields for pipe material, pump flow
' rate, pipe diameter, pipe length and elevation difference. The Output tab holds a header box, a
' TDH result field and a hidden file-name save prompt. Auto4_designLR only joins existing controls
' into their containers and sets positions, sizes and captions, so every control field must
' already be created before it runs.
Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each container receives its children before those children are sized, and the TabControl is
    ''' added to the form only near the end. Any property set on a control field that has not been
    ''' created throws.
    ''' </summary>
    Public Sub Auto4_designLR()
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)

        ' Index 0 is TabPage1, so the form opens on the Input tab.
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(314, 187)


        ' Controls added first sit in front in the z-order, so the scrollbar stays above the two
        ' panels it overlaps.
        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        Me.TabPage1.Controls.Add(Me.Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)


        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(306, 161)
        Me.TabPage1.Text = "Input"

        Me.VScrollBar1.Location = New System.Drawing.Point(307, 29)
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 136)


        Me.Paneliput.Controls.Add(Me.Label1)

        ' With the panel at y -4 and Label1 at y 4 inside it, the box spans y 0 to 30 on the tab
        ' page.
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(320, 34)

        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        ' Label1 is set up as an editable multiline text box, so MaxLength caps its text at 30
        ' characters.
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(320, 30)
        Me.Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        ' Each row pairs a caption at x 2 with an input at x 180 on about the same y: cboval0
        ' (material) at 38, txtValues0 (flow) at 70, txtValues1 (diameter) at 104, txtValues2
        ' (length) at 138 and txtValues3 (elevation) at 172.
        Me.Panelscroll1.Controls.Add(Me.lblValues2)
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

        ' At 234 pixels, this panel is taller than the 161-pixel tab page, so rows near the
        ' bottom, such as elevation at y 172 plus 22, lie outside the visible area unless the
        ' panel is moved.
        Me.Panelscroll1.Size = New System.Drawing.Size(308, 234)


        Me.lblValues2.Location = New System.Drawing.Point(2, 70)
        Me.lblValues2.Size = New System.Drawing.Size(164, 28)
        Me.lblValues2.Text = "Pump Flow Rate (US GPM) "

        Me.lblValues1.Location = New System.Drawing.Point(2, 38)
        Me.lblValues1.Size = New System.Drawing.Size(164, 22)
        Me.lblValues1.Text = "Pipe Material "

        Me.txtValues3.Location = New System.Drawing.Point(180, 172)
        Me.txtValues3.Size = New System.Drawing.Size(122, 22)

        Me.txtValues1.Location = New System.Drawing.Point(180, 104)
        Me.txtValues1.Size = New System.Drawing.Size(122, 22)

        Me.ComboBox1.Location = New System.Drawing.Point(24, 208)
        Me.ComboBox1.Size = New System.Drawing.Size(98, 22)
        ' ComboBox1 is placed on the panel but starts hidden.
        Me.ComboBox1.Visible = False

        Me.txtValues0.Location = New System.Drawing.Point(180, 70)
        Me.txtValues0.Size = New System.Drawing.Size(122, 22)

        Me.txtValues2.Location = New System.Drawing.Point(180, 138)
        Me.txtValues2.Size = New System.Drawing.Size(122, 22)

        Me.lblValues5.Location = New System.Drawing.Point(2, 172)
        Me.lblValues5.Size = New System.Drawing.Size(164, 28)
        Me.lblValues5.Text = "Differential Elevation(feet)"

        Me.cboval0.Location = New System.Drawing.Point(180, 38)
        Me.cboval0.Size = New System.Drawing.Size(122, 22)

        Me.lblValues4.Location = New System.Drawing.Point(2, 136)
        Me.lblValues4.Size = New System.Drawing.Size(164, 32)
        Me.lblValues4.Text = "Pipe Length (feet)"

        Me.lblValues3.Location = New System.Drawing.Point(2, 102)
        Me.lblValues3.Size = New System.Drawing.Size(164, 30)
        Me.lblValues3.Text = "Pipe Diameter(Inches)"

        ' The Output tab repeats the Input tab's pattern: a scrollbar added first, a header panel
        ' at y -4 and a scrolling panel.
        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)

        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(348, 161)
        Me.TabPage2.Text = "Output"

        Me.VScrollBar2.Location = New System.Drawing.Point(307, 29)
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 136)

        Me.Paneloput.Controls.Add(Me.lblTitle)

        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New System.Drawing.Size(320, 34)

        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(320, 30)
        Me.lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        ' txtValOP0 shares y 40 with its caption lblValO1, forming the single TDH result row.
        Me.Panelscroll2.Controls.Add(Me.txtValOP0)
        Me.Panelscroll2.Controls.Add(Me.lblValO1)
        Me.Panelscroll2.Controls.Add(Me.Panelsave)
        Me.Panelscroll2.Size = New System.Drawing.Size(308, 182)


        Me.txtValOP0.Location = New System.Drawing.Point(180, 40)
        Me.txtValOP0.Size = New System.Drawing.Size(122, 22)

        Me.lblValO1.Location = New System.Drawing.Point(2, 40)
        Me.lblValO1.Size = New System.Drawing.Size(164, 30)
        Me.lblValO1.Text = "Total Dynamic Head TDH (feet)"

        Me.Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)

        Me.Panelsave.Location = New System.Drawing.Point(24, 36)
        Me.Panelsave.Size = New System.Drawing.Size(260, 110)
        ' The save prompt starts hidden; its file-name box and buttons appear only after Visible
        ' is set to True elsewhere.
        Me.Panelsave.Visible = False

        ' A one-pixel-wide, 102-pixel-tall black panel draws a vertical rule along the left edge
        ' of the save prompt.
        Me.Panel18.BackColor = System.Drawing.Color.Black
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        Me.Panel18.Size = New System.Drawing.Size(1, 102)

        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(6, 6)
        Me.Label2.Size = New System.Drawing.Size(250, 22)
        Me.Label2.Text = "File Name :"

        Me.TextBox3.Location = New System.Drawing.Point(4, 36)
        Me.TextBox3.Size = New System.Drawing.Size(252, 22)
        Me.TextBox3.Text = ""

        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        ' The two buttons share y 78 and width 70, and sit at x 22 and x 154 inside the
        ' 260-pixel-wide prompt.
        Me.Buttonsave.Location = New System.Drawing.Point(22, 78)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"

        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(154, 78)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"

        ' The client width of 314 matches the TabControl width set above, so the tabs span the
        ' whole form.
        Me.ClientSize = New System.Drawing.Size(314, 166)
        Me.Controls.Add(Me.TabControl1)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Text = "Total Dynamic Head  - EngCalc"

    End Sub
End Class

Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Dim f As String
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents cboval0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblValues1 As System.Windows.Forms.Label
    Friend WithEvents lblValO1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblValues5 As System.Windows.Forms.Label
    Friend WithEvents lblValues4 As System.Windows.Forms.Label
    Friend WithEvents lblValues3 As System.Windows.Forms.Label
    Friend WithEvents lblValues2 As System.Windows.Forms.Label
    Friend WithEvents Panelscroll1 As System.Windows.Forms.Panel
    Friend WithEvents Paneliput As System.Windows.Forms.Panel
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents Paneloput As System.Windows.Forms.Panel
    Friend WithEvents Panelscroll2 As System.Windows.Forms.Panel
    Friend WithEvents VScrollBar2 As System.Windows.Forms.VScrollBar
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Panelsave As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Buttonsave As System.Windows.Forms.Button
    Friend WithEvents Buttoncancel As System.Windows.Forms.Button
    ''' <summary>
    ''' Builds the Total Dynamic Head screen in code: an Input tab of labelled fields and an Output
    ''' tab with one result field and a hidden save prompt. Controls are added to their parents
    ''' before they are positioned, and every control must already exist when this runs. The two
    ''' closing calls come after all layout, so the form's menu and the later filling step both see
    ''' controls that are already placed and parented.
    ''' </summary>
    Sub Auto4_designSQR()
        Me.TabControl1.Controls.Add(TabPage1)
        Me.TabControl1.Controls.Add(TabPage2)
        ' Index 0 is the Input tab, so the form opens on the fields the user fills in.
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(234, 187)

        'input
        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        ' Paneliput sits at y -4 and Label1 sits at y 4 inside it, so the header's top edge lands
        ' at 0 on the tab page. The 240 px width overruns the 226 px page, so the right edge is
        ' clipped.
        Me.TabPage1.Controls.Add(Me.Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)

        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(226, 161)
        Me.TabPage1.Text = "Input"
        '
        'VScrollBar1
        '
        Me.VScrollBar1.Location = New System.Drawing.Point(227, 29)
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 135)
        '
        'Paneliput
        '
        Me.Paneliput.Controls.Add(Me.Label1)

        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(240, 34)
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        ' Label1 is given MaxLength, Multiline and ScrollBars, which are text box properties, so
        ' it behaves as a centred multiline text box holding at most 30 characters.
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(240, 30)
        Me.Label1.Text = ""
        Me.Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        ' Panelscroll1 has no Location set, so it sits at the default origin, under the header. At
        ' 236 px it is taller than the 161 px tab page, so rows below that line are hidden unless
        ' the panel is moved.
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
        Me.Panelscroll1.Size = New System.Drawing.Size(228, 236)
        '
        'lblValues2
        '
        Me.lblValues2.Location = New System.Drawing.Point(2, 70)
        Me.lblValues2.Size = New System.Drawing.Size(126, 28)
        Me.lblValues2.Text = "Pump Flow Rate (US GPM) "

        '
        'lblValues1
        '
        Me.lblValues1.Location = New System.Drawing.Point(2, 38)
        Me.lblValues1.Size = New System.Drawing.Size(126, 22)
        Me.lblValues1.Text = "Pipe Material "
        '
        'txtValues3
        '
        Me.txtValues3.Location = New System.Drawing.Point(128, 172)
        Me.txtValues3.Size = New System.Drawing.Size(96, 22)
        Me.txtValues3.Text = ""
        '
        'txtValues1
        '
        Me.txtValues1.Location = New System.Drawing.Point(128, 104)
        Me.txtValues1.Size = New System.Drawing.Size(96, 22)
        Me.txtValues1.Text = ""
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(24, 208)
        Me.ComboBox1.Size = New System.Drawing.Size(98, 22)
        Me.ComboBox1.Visible = False
        '
        'txtValues0
        '
        Me.txtValues0.Location = New System.Drawing.Point(128, 70)
        Me.txtValues0.Size = New System.Drawing.Size(96, 22)
        Me.txtValues0.Text = ""
        '
        'txtValues2
        '
        Me.txtValues2.Location = New System.Drawing.Point(128, 138)
        Me.txtValues2.Size = New System.Drawing.Size(96, 22)
        Me.txtValues2.Text = ""
        '
        'lblValues5
        '
        Me.lblValues5.Location = New System.Drawing.Point(2, 172)
        Me.lblValues5.Size = New System.Drawing.Size(126, 28)
        Me.lblValues5.Text = "Differential Elevation(feet)"
        '
        'cboval0
        '
        Me.cboval0.Location = New System.Drawing.Point(128, 38)
        Me.cboval0.Size = New System.Drawing.Size(96, 22)
        '
        'lblValues4
        '
        Me.lblValues4.Location = New System.Drawing.Point(2, 136)
        Me.lblValues4.Size = New System.Drawing.Size(126, 32)
        Me.lblValues4.Text = "Pipe Length (feet)"
        '
        'lblValues3
        '
        Me.lblValues3.Location = New System.Drawing.Point(2, 102)
        Me.lblValues3.Size = New System.Drawing.Size(126, 30)
        Me.lblValues3.Text = "Pipe Diameter(Inches)"
        'output
        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)

        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        ' The Output page is given a width of 428, while the Input page has 226. The tab control
        ' is only 234 wide, so only the part within that width can show.
        Me.TabPage2.Size = New System.Drawing.Size(428, 161)
        Me.TabPage2.Text = "Output"
        '
        'VScrollBar2
        '
        Me.VScrollBar2.Location = New System.Drawing.Point(227, 29)
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 135)

        Me.Paneloput.Controls.Add(Me.lblTitle)

        ' The output header uses the same -4 / +4 offset as the input side, so lblTitle's top also
        ' lands at 0.
        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New System.Drawing.Size(240, 34)
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(240, 30)
        Me.lblTitle.Text = ""
        Me.lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        ' Panelsave is added to the same panel as the result field, so it can lie over the output
        ' rows at (11, 58) without being a separate window.
        Me.Panelscroll2.Controls.Add(Me.txtValOP0)
        Me.Panelscroll2.Controls.Add(Me.lblValO1)
        Me.Panelscroll2.Controls.Add(Me.Panelsave)
        Me.Panelscroll2.Size = New System.Drawing.Size(228, 176)
        '
        'txtValOP0
        '
        Me.txtValOP0.Location = New System.Drawing.Point(128, 40)
        Me.txtValOP0.Size = New System.Drawing.Size(96, 22)
        Me.txtValOP0.Text = ""
        '
        'lblValO1
        '
        Me.lblValO1.Location = New System.Drawing.Point(2, 40)
        Me.lblValO1.Size = New System.Drawing.Size(126, 30)
        Me.lblValO1.Text = "Total Dynamic Head TDH (feet)"

        'panelsave
        Me.Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        ' At 202 x 86, the prompt fits inside the 228 px wide scroll panel. It starts hidden, so
        ' its file name box and buttons neither draw nor take input until it is made visible.
        Me.Panelsave.Location = New System.Drawing.Point(11, 58)
        Me.Panelsave.Size = New System.Drawing.Size(202, 86)
        Me.Panelsave.Visible = False
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.Black
        ' Panel18 is one pixel wide and black, so it draws as a thin left border. Its 102 px
        ' height is clipped to the panel's 86 px.
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        Me.Panel18.Size = New System.Drawing.Size(1, 102)
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 6)
        Me.Label2.Size = New System.Drawing.Size(186, 22)
        Me.Label2.Text = "File Name :"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(6, 32)
        Me.TextBox3.Size = New System.Drawing.Size(188, 22)
        Me.TextBox3.Text = ""
        '
        'Buttonsave
        '
        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        ' Save and Cancel are each 70 wide, at x 24 and x 104, which leaves a 10 px gap centred in
        ' the 202 px panel.
        Me.Buttonsave.Location = New System.Drawing.Point(24, 60)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"
        '
        'Buttoncancel
        '
        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(104, 60)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"

        'MainMenu
        Add_menu_items()

        'Form
        Me.ClientSize = New System.Drawing.Size(234, 192)
        Me.Controls.Add(Me.TabControl1)
        Me.Menu = Me.MainMenu1
        ' With MinimizeBox off, the window's title bar shows no minimize control.
        Me.MinimizeBox = False
        Me.Text = "Total Dynamic Head  - EngCalc"
        ' Called last, after the menu and all controls are parented and placed, so whatever it
        ' writes into them lands on a finished layout.
        auto4_fill()
    End Sub
End Class

' Lays out a two-page tabbed form whose controls must already be created, since this method only
' sets their parents, positions, sizes, texts and visibility. The Input page holds a header text
' box over a panel of seven labelled fields plus four hidden combo boxes. The Output page holds a
' header text box over a panel with one result field and a hidden file-name panel with Save and
' Cancel buttons. Nothing here wires events, so scrolling, saving and filling the fields happen
' only through other members of the class.
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' If any field touched here is still Nothing, the first property access throws a
    ''' NullReferenceException, so this must run after the controls are instantiated and before the
    ''' form is shown.
    ''' </summary>
    Public Sub frm4CTRolEstimLAND_DesignLR()

        '
        'TabControl1
        '
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
        ' Index 0 is set only after both pages are added, so the form opens on the Input page.
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New System.Drawing.Size(314, 187)
        '
        'TabPage1
        '
        TabPage1.Controls.Add(VScrollBar1)
        TabPage1.Controls.Add(Paneliput)
        TabPage1.Controls.Add(Panelscroll1)

        TabPage1.Location = New System.Drawing.Point(4, 4)
        TabPage1.Size = New System.Drawing.Size(664, 161)
        TabPage1.Text = "Input"

        '
        'VScrollBar1
        '

        VScrollBar1.Location = New System.Drawing.Point(307, 29)
        ' This gives the bar a 0–91 range only. Nothing in this method ties its value to
        ' Panelscroll1's position.
        VScrollBar1.Maximum = 91

        VScrollBar1.Size = New System.Drawing.Size(13, 136)
        '
        'Paneliput
        '
        Paneliput.Controls.Add(Label1)

        ' The panel starts at y -4, so its top 4 pixels sit above the page. Label1, placed at y 4
        ' inside it, ends up flush with the page's top edge.
        Paneliput.Location = New System.Drawing.Point(0, -4)
        Paneliput.Size = New System.Drawing.Size(320, 34)
        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.Gainsboro

        Label1.Location = New System.Drawing.Point(0, 4)
        ' Label1 is set up as a multiline text box. MaxLength caps typed input at 30 characters,
        ' and the vertical scroll bar handles wrapped lines within its 30-pixel height.
        Label1.MaxLength = 30
        Label1.Multiline = True
        Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical


        Label1.Size = New System.Drawing.Size(320, 30)
        Label1.Text = ""

        '
        'Panelscroll1
        '
        Panelscroll1.Controls.Add(lblValues2)
        Panelscroll1.Controls.Add(lblValues1)
        Panelscroll1.Controls.Add(cboval2)

        Panelscroll1.Controls.Add(lblValues4)
        Panelscroll1.Controls.Add(txtValues0)

        Panelscroll1.Controls.Add(cboval4)
        Panelscroll1.Controls.Add(lblValues7)

        Panelscroll1.Controls.Add(ComboBox4)
        Panelscroll1.Controls.Add(ComboBox3)
        Panelscroll1.Controls.Add(ComboBox1)
        Panelscroll1.Controls.Add(txtValues1)
        Panelscroll1.Controls.Add(lblValues5)
        Panelscroll1.Controls.Add(lblValues3)
        Panelscroll1.Controls.Add(lblValues6)
        Panelscroll1.Controls.Add(cboval1)

        Panelscroll1.Controls.Add(cboval0)
        Panelscroll1.Controls.Add(cboval3)
        Panelscroll1.Controls.Add(ComboBox2)


        ' At 238 pixels the panel is taller than the 161-pixel page. The tension row at y 180 and
        ' the hidden combo boxes at y 212 fall below the visible area unless the panel is moved.
        Panelscroll1.Size = New System.Drawing.Size(310, 238)
        '
        'lblValues2
        '

        lblValues2.Location = New System.Drawing.Point(2, 60)


        lblValues2.Size = New System.Drawing.Size(174, 20)
        lblValues2.Text = "Size"
        '
        'lblValues1
        '

        lblValues1.Location = New System.Drawing.Point(2, 36)


        lblValues1.Size = New System.Drawing.Size(174, 20)
        lblValues1.Text = "Material"

        '
        'cboval2
        '

        cboval2.Location = New System.Drawing.Point(184, 84)

        cboval2.Size = New System.Drawing.Size(122, 22)


        '
        'lblValues4
        '

        lblValues4.Location = New System.Drawing.Point(2, 108)


        lblValues4.Size = New System.Drawing.Size(174, 20)
        lblValues4.Text = "Number of Conductors "

        '
        'txtValues0
        '
        txtValues0.Location = New System.Drawing.Point(184, 156)


        txtValues0.Size = New System.Drawing.Size(122, 22)

        '
        'cboval4
        '

        cboval4.Location = New System.Drawing.Point(184, 132)

        cboval4.Size = New System.Drawing.Size(122, 22)


        '
        'lblValues7
        '

        lblValues7.Location = New System.Drawing.Point(2, 180)


        lblValues7.Size = New System.Drawing.Size(174, 20)
        lblValues7.Text = "Tension for roller section"

        '
        'ComboBox4
        '

        ComboBox4.Location = New System.Drawing.Point(6, 212)

        ComboBox4.Size = New System.Drawing.Size(98, 22)
        ComboBox4.Visible = False

        '
        'ComboBox3
        '

        ComboBox3.Location = New System.Drawing.Point(24, 212)

        ComboBox3.Size = New System.Drawing.Size(98, 22)
        ComboBox3.Visible = False

        '
        'ComboBox1
        '

        ComboBox1.Location = New System.Drawing.Point(42, 212)

        ComboBox1.Size = New System.Drawing.Size(98, 22)
        ComboBox1.Visible = False

        '
        'txtValues1
        '
        txtValues1.Location = New System.Drawing.Point(184, 182)


        txtValues1.Size = New System.Drawing.Size(122, 22)

        '
        'lblValues5
        '

        lblValues5.Location = New System.Drawing.Point(2, 132)


        lblValues5.Size = New System.Drawing.Size(174, 20)
        lblValues5.Text = "Add-Sub Weight "

        '
        'lblValues3
        '

        lblValues3.Location = New System.Drawing.Point(2, 84)


        lblValues3.Size = New System.Drawing.Size(174, 20)
        lblValues3.Text = "Weight Multiplier"

        '
        'lblValues6
        '

        lblValues6.Location = New System.Drawing.Point(2, 156)


        lblValues6.Size = New System.Drawing.Size(174, 20)
        lblValues6.Text = "Height to roller (ft)"

        '
        'cboval1
        '

        cboval1.Location = New System.Drawing.Point(184, 60)

        cboval1.Size = New System.Drawing.Size(122, 22)

        '
        'cboval0
        '

        cboval0.Location = New System.Drawing.Point(184, 34)

        cboval0.Size = New System.Drawing.Size(122, 22)
        '
        'cboval3
        '

        cboval3.Location = New System.Drawing.Point(184, 108)

        cboval3.Size = New System.Drawing.Size(122, 22)


        '
        'ComboBox2
        '

        ComboBox2.Location = New System.Drawing.Point(58, 212)

        ComboBox2.Size = New System.Drawing.Size(98, 22)
        ComboBox2.Visible = False


        '
        'TabPage2
        '
        TabPage2.Controls.Add(VScrollBar2)
        TabPage2.Controls.Add(Paneloput)
        TabPage2.Controls.Add(Panelscroll2)

        TabPage2.Location = New System.Drawing.Point(4, 4)
        TabPage2.Size = New System.Drawing.Size(306, 161)
        TabPage2.Text = "Output"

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

        '
        'txtValOP0
        '

        txtValOP0.Location = New System.Drawing.Point(182, 40)

        txtValOP0.Size = New System.Drawing.Size(122, 22)

        '
        'lblValO1
        '

        lblValO1.Location = New System.Drawing.Point(4, 40)

        lblValO1.Size = New System.Drawing.Size(166, 22)
        lblValO1.Text = "Dist. bet. rollers (ft)"

        '
        'Panelscroll2
        '
        Panelscroll2.Controls.Add(txtValOP0)
        Panelscroll2.Controls.Add(lblValO1)
        Panelscroll2.Controls.Add(Panelsave)

        ' Unlike the Input panel, this 158-pixel panel fits inside the 161-pixel page.
        Panelscroll2.Size = New System.Drawing.Size(308, 158)
        '
        'Panelsave
        '
        Panelsave.BackColor = System.Drawing.Color.White
        Panelsave.Controls.Add(Panel18)
        Panelsave.Controls.Add(Label2)
        Panelsave.Controls.Add(TextBox3)
        Panelsave.Controls.Add(Buttonsave)
        Panelsave.Controls.Add(Buttoncancel)
        Panelsave.Location = New System.Drawing.Point(24, 36)
        Panelsave.Size = New System.Drawing.Size(260, 110)
        ' The panel starts hidden, so the Output page first shows only the distance result.
        Panelsave.Visible = False
        '
        'Panel18
        '
        Panel18.BackColor = System.Drawing.Color.Black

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

        TextBox3.Size = New System.Drawing.Size(252, 22)
        ' Clearing the text means a file name from an earlier run of this method does not carry
        ' over.
        TextBox3.Text = ""
        '
        'Buttonsave
        '
        Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)

        ' The buttons sit at x 22 and 154 and are each 70 wide. That leaves 62 pixels between them
        ' and 36 to the right of Cancel in the 260-pixel panel.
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
        '
        'Paneloput
        '
        Paneloput.Controls.Add(lblTitle)
        ' The output header uses the same -4 offset as Paneliput, so lblTitle at y 4 is flush with
        ' the page top.
        Paneloput.Location = New System.Drawing.Point(0, -4)
        Paneloput.Size = New System.Drawing.Size(320, 34)
        '
        'VScrollBar2
        '

        VScrollBar2.Location = New System.Drawing.Point(307, 29)
        ' VScrollBar2 repeats VScrollBar1's position, size and 0–91 range.
        VScrollBar2.Maximum = 91

        VScrollBar2.Size = New System.Drawing.Size(13, 136)
        '
        'CommonFormELECT
        '

        Me.ClientSize = New System.Drawing.Size(314, 166)


        Me.Controls.Add(TabControl1)
        ' MainMenu1 becomes the form's menu bar.
        Me.Menu = MainMenu1

        ' The form shows no minimize button.
        Me.MinimizeBox = False

    End Sub
End Class

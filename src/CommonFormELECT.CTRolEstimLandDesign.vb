' Lays out a two-tab form in code. The Input tab has a scrolling panel that pairs seven caption
' labels with five drop-downs and two text boxes. The Output tab shows one result row and a hidden
' file-name save panel. All of the work happens in frm4CTRolEstimLAND_Design, which parents each
' control and then sets its position, size and caption. Add_menu_items is called partway through
' the Output tab setup, and frm4CTRolEstimfill is called at the very end, after the main menu has
' been attached.
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Assumes every control it touches already exists as a form field; the routine only parents,
    ''' places and captions them, so an instance that was never created would fail at its first use
    ''' here.
    ''' </summary>
    Public Sub frm4CTRolEstimLAND_Design()
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(314, 187)

        'TabPage1 (Input Details)
        '----------------------------------------------------------------
        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        ' Paneliput is a header strip placed at y -4, so its field at y 4 inside it lands at y 0
        ' of the page. The 34-pixel strip ends at y 30, just past the top of VScrollBar1 at y 29.
        Me.TabPage1.Controls.Add(Me.Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(664, 161)
        Me.TabPage1.Text = "Input"

        Me.VScrollBar1.Location = New System.Drawing.Point(307, 29)
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 136)

        'UPPER PANEL (INPUT DETAILS )
        '---------------------------------------------------------------
        Paneliput.Controls.Add(Me.Label1)
        Me.Paneliput.Location() = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size() = New System.Drawing.Size(320, 34)

        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        ' Label1 is given MaxLength, Multiline and ScrollBars, so despite its name it is set up as
        ' a text field: at most 30 characters, wrapping over lines, with a vertical bar inside its
        ' 30-pixel height.
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(320, 30)
        Me.Label1.Text = ""

        'SCROLL PANEL 
        '---------------------------------------------------------------
        Panelscroll1.Controls.Add(Me.lblValues2)
        Panelscroll1.Controls.Add(Me.lblValues1)
        Panelscroll1.Controls.Add(Me.cboval2)
        Panelscroll1.Controls.Add(Me.lblValues4)
        Panelscroll1.Controls.Add(Me.txtValues0)
        Panelscroll1.Controls.Add(Me.cboval4)
        Panelscroll1.Controls.Add(Me.lblValues7)
        Panelscroll1.Controls.Add(Me.ComboBox4)
        Panelscroll1.Controls.Add(Me.ComboBox3)
        Panelscroll1.Controls.Add(Me.ComboBox1)
        Panelscroll1.Controls.Add(Me.txtValues1)
        Panelscroll1.Controls.Add(Me.lblValues5)
        Panelscroll1.Controls.Add(Me.lblValues3)
        Panelscroll1.Controls.Add(Me.lblValues6)
        Panelscroll1.Controls.Add(Me.cboval1)
        Panelscroll1.Controls.Add(Me.cboval0)
        Panelscroll1.Controls.Add(Me.cboval3)
        Panelscroll1.Controls.Add(Me.ComboBox2)
        ' At 238 pixels the content panel is taller than the 161-pixel tab page, so the lower
        ' rows, including the hidden combo boxes at y 212, extend below the page's visible height.
        Me.Panelscroll1.Size = New System.Drawing.Size(310, 238)

        Me.lblValues2.Location = New System.Drawing.Point(2, 60)
        Me.lblValues2.Size = New System.Drawing.Size(174, 20)
        Me.lblValues2.Text = "Size"

        Me.lblValues1.Location = New System.Drawing.Point(2, 36)
        Me.lblValues1.Size = New System.Drawing.Size(174, 20)
        Me.lblValues1.Text = "Material"

        Me.cboval2.Location = New System.Drawing.Point(184, 84)
        Me.cboval2.Size = New System.Drawing.Size(122, 22)

        Me.lblValues4.Location = New System.Drawing.Point(2, 108)
        Me.lblValues4.Size = New System.Drawing.Size(174, 20)
        Me.lblValues4.Text = "Number of Conductors "

        Me.txtValues0.Location = New System.Drawing.Point(184, 156)
        Me.txtValues0.Size = New System.Drawing.Size(122, 22)
        Me.txtValues0.Text = ""

        Me.cboval4.Location = New System.Drawing.Point(184, 132)
        Me.cboval4.Size = New System.Drawing.Size(122, 22)

        Me.lblValues7.Location = New System.Drawing.Point(2, 180)
        Me.lblValues7.Size = New System.Drawing.Size(174, 20)
        Me.lblValues7.Text = "Tension for roller section"

        ' ComboBox4, ComboBox3, ComboBox1 and ComboBox2 all start hidden on the same y 212 row.
        ' They are 98 pixels wide but only 16 to 18 pixels apart in x (6, 24, 42, 58), so they
        ' would overlap one another if made visible.
        Me.ComboBox4.Location = New System.Drawing.Point(6, 212)
        Me.ComboBox4.Size = New System.Drawing.Size(98, 22)
        Me.ComboBox4.Visible = False

        Me.ComboBox3.Location = New System.Drawing.Point(24, 212)
        Me.ComboBox3.Size = New System.Drawing.Size(98, 22)
        Me.ComboBox3.Visible = False

        Me.ComboBox1.Location = New System.Drawing.Point(42, 212)
        Me.ComboBox1.Size = New System.Drawing.Size(98, 22)
        Me.ComboBox1.Visible = False

        Me.txtValues1.Location = New System.Drawing.Point(184, 182)
        Me.txtValues1.Size = New System.Drawing.Size(122, 22)
        Me.txtValues1.Text = ""

        Me.lblValues5.Location = New System.Drawing.Point(2, 132)
        Me.lblValues5.Size = New System.Drawing.Size(174, 20)
        Me.lblValues5.Text = "Add-Sub Weight "

        Me.lblValues3.Location = New System.Drawing.Point(2, 84)
        Me.lblValues3.Size = New System.Drawing.Size(174, 20)
        Me.lblValues3.Text = "Weight Multiplier"

        Me.lblValues6.Location = New System.Drawing.Point(2, 156)
        Me.lblValues6.Size = New System.Drawing.Size(174, 20)
        Me.lblValues6.Text = "Height to roller (ft)"

        Me.cboval1.Location = New System.Drawing.Point(184, 60)
        Me.cboval1.Size = New System.Drawing.Size(122, 22)

        Me.cboval0.Location = New System.Drawing.Point(184, 34)
        Me.cboval0.Size = New System.Drawing.Size(122, 22)

        Me.cboval3.Location = New System.Drawing.Point(184, 108)
        Me.cboval3.Size = New System.Drawing.Size(122, 22)

        Me.ComboBox2.Location = New System.Drawing.Point(58, 212)
        Me.ComboBox2.Size = New System.Drawing.Size(98, 22)
        Me.ComboBox2.Visible = False

        'TabPage2 (Output Details)
        '----------------------------------------------------------------

        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(306, 161)
        Me.TabPage2.Text = "Output"

        'UPPER PANEL (OUTPUT DETAILS )
        '---------------------------------------------------------------
        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(320, 30)
        Me.lblTitle.Text = ""

        ' txtValOP0 and lblValO1 are sized and captioned here but are only parented to
        ' Panelscroll2 after Add_menu_items runs.
        Me.txtValOP0.Location = New System.Drawing.Point(182, 40)
        Me.txtValOP0.Size = New System.Drawing.Size(122, 22)
        Me.txtValOP0.Text = ""

        Me.lblValO1.Location = New System.Drawing.Point(4, 40)
        Me.lblValO1.Size = New System.Drawing.Size(166, 22)
        Me.lblValO1.Text = "Dist. bet. rollers (ft)"
        Add_menu_items()
        'on OUTPUT TAB SCROLL PANEL1
        '---------------------------------------------------------------
        Panelscroll2.Controls.Add(Me.txtValOP0)
        Panelscroll2.Controls.Add(Me.lblValO1)
        ' Panelsave is added after the result row. At (24, 36) and 110 pixels tall, it covers the
        ' txtValOP0 row at y 40 whenever it is shown.
        Panelscroll2.Controls.Add(Me.Panelsave)
        Me.Panelscroll2.Size = New System.Drawing.Size(308, 158)

        Me.Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        Me.Panelsave.Location = New System.Drawing.Point(24, 36)
        Me.Panelsave.Size = New System.Drawing.Size(260, 110)
        ' The save panel starts hidden, so the file-name box and its Save and Cancel buttons stay
        ' out of view until Visible is set to True.
        Me.Panelsave.Visible = False

        ' Panel18 is one pixel wide and black, drawing a 102-pixel vertical line down the left
        ' edge of the white save panel.
        Me.Panel18.BackColor = System.Drawing.Color.Black
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        Me.Panel18.Size = New System.Drawing.Size(1, 102)

        'Label2
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(6, 6)
        Me.Label2.Size = New System.Drawing.Size(250, 22)
        Me.Label2.Text = "File Name :"

        Me.TextBox3.Location = New System.Drawing.Point(4, 36)
        Me.TextBox3.Size = New System.Drawing.Size(252, 22)
        Me.TextBox3.Text = ""

        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        ' Both buttons are 70 by 20 and sit at y 78, with Save at x 22 and Cancel at x 154. Save
        ' ends at x 92, which leaves a 62-pixel gap between the two buttons inside the 260-pixel
        ' panel.
        Me.Buttonsave.Location = New System.Drawing.Point(22, 78)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"

        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(154, 78)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"

        Me.Paneloput.Controls.Add(Me.lblTitle)
        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New System.Drawing.Size(320, 34)

        ' VScrollBar2 copies VScrollBar1's location, Maximum of 91 and size, so both tabs place
        ' their scroll bars identically at the right edge.
        Me.VScrollBar2.Location = New System.Drawing.Point(307, 29)
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 136)

        Me.ClientSize = New System.Drawing.Size(314, 166)
        Me.Controls.Add(Me.TabControl1)

        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        ' frm4CTRolEstimfill runs last, once every control above has been parented, sized and
        ' captioned and MainMenu1 has been attached.
        frm4CTRolEstimfill()

    End Sub
End Class

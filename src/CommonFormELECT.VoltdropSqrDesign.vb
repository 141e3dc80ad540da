' Builds the two-tab voltage-drop screen in code and fills its drop-down lists. The Input tab
' holds three drop-downs for material, conductor size and voltage/phase, plus two boxes for the
' one-way circuit length and the load current. The Output tab holds four result boxes and a hidden
' file-name panel with Save and Cancel buttons. frm4VoltdropSQR_Design assigns layout and text to
' controls that already exist as fields; this file never creates them. It builds the menu,
' attaches the tab control to the form and then calls frm4Voltdropfill, so the lists are filled
' only after every control has been placed.
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

#Region "Designed for Painting Form Interface"

    ''' <summary>
    ''' Call this once, after the controls are constructed; it ends by calling frm4Voltdropfill,
    ''' which appends list items, so a second call would leave every choice listed twice.
    ''' </summary>
    Public Sub frm4VoltdropSQR_Design()
        ' Set up the form
        Me.TabControl1.Controls.Add(TabPage1)
        Me.TabControl1.Controls.Add(TabPage2)

        ' Index 0 opens the form on the Input tab.
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New Size(234, 188)

        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        Me.TabPage1.Controls.Add(Me.Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)

        Me.TabPage1.Location = New Point(4, 4)
        Me.TabPage1.Size = New Size(638, 162)
        Me.TabPage1.Text = "Input"

        ' Each input box starts at x=124, two pixels right of the 120-pixel-wide labels placed at
        ' x=2, so each box lines up beside its caption.
        Me.txtValues1.Location = New Point(124, 136)
        Me.txtValues1.Text = ""
        Me.txtValues0.Location = New Point(124, 106)
        Me.txtValues0.Text = ""

        ' The drop-downs are 24 pixels apart (34, 58, 82) and sit at the same y as the Material,
        ' Size and Voltage captions.
        Me.cboval2.Location = New Point(124, 82)
        Me.cboval1.Location = New Point(124, 58)
        Me.cboval0.Location = New Point(124, 34)

        ' Set up the label1
        Me.Label1.BackColor = Color.Gainsboro
        ' Header strip: the properties set here cap it at 30 characters, allow several lines with
        ' a vertical scroll bar and centre the text.
        Me.Label1.Location = New Point(0, 4)
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = ScrollBars.Vertical
        Me.Label1.Size = New Size(240, 30)
        Me.Label1.Text = ""
        Me.Label1.TextAlign = HorizontalAlignment.Center

        'Main Input values
        Me.lblValues5.Location = New Point(2, 138)
        Me.lblValues5.Size = New Size(120, 20)
        Me.lblValues5.Text = "Enter Load (amp) "

        ' This caption is 30 pixels high rather than 20 so its longer text can wrap onto a second
        ' line.
        Me.lblValues4.Location = New Point(2, 106)
        Me.lblValues4.Size = New Size(120, 30)
        Me.lblValues4.Text = "1-way circuit length (ft) "

        Me.lblValues3.Location = New Point(2, 82)
        Me.lblValues3.Size = New Size(120, 20)
        Me.lblValues3.Text = "Voltage and Phase"

        Me.lblValues2.Location = New Point(2, 58)
        Me.lblValues2.Size = New Size(120, 20)
        Me.lblValues2.Text = "Size"

        Me.lblValues1.Location = New Point(2, 34)
        Me.lblValues1.Size = New Size(120, 20)
        Me.lblValues1.Text = "Material "

        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)

        Me.TabPage2.Location = New Point(4, 4)
        Me.TabPage2.Size = New Size(226, 162)
        Me.TabPage2.Text = "Output"

        Me.txtValOP3.Location = New Point(124, 124)
        Me.txtValOP3.Text = ""
        Me.txtValOP2.Location = New Point(124, 98)
        Me.txtValOP2.Text = ""
        Me.txtValOP1.Location = New Point(124, 64)
        Me.txtValOP1.Text = ""
        Me.txtValOP0.Location = New Point(124, 38)
        Me.txtValOP0.Text = ""

        'Output values
        Me.lblValO4.Location = New Point(2, 126)
        Me.lblValO4.Size = New Size(120, 20)
        Me.lblValO4.Text = "Voltage drop (%) "

        Me.lblValO3.Location = New Point(2, 100)
        Me.lblValO3.Size = New Size(120, 20)
        Me.lblValO3.Text = "cma of conductor"

        Me.lblValO2.Location = New Point(2, 64)
        Me.lblValO2.Size = New Size(120, 30)
        Me.lblValO2.Text = "Circuit  load end Voltage "

        Me.lblValO1.Location = New Point(2, 38)
        Me.lblValO1.Size = New Size(120, 20)
        Me.lblValO1.Text = "Voltage drop (volt)"

        ' Set up the label
        Me.lblTitle.BackColor = Color.Gainsboro
        Me.lblTitle.Location = New Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = ScrollBars.Vertical
        Me.lblTitle.Size = New Size(240, 30)
        Me.lblTitle.Text = ""
        Me.lblTitle.TextAlign = HorizontalAlignment.Center

        ' The menu items are built here, before MainMenu1 is assigned to the form further down.
        Add_menu_items()


        'midpanel
        Me.Panelscroll1.Controls.Add(Me.cboval0)
        Me.Panelscroll1.Controls.Add(Me.cboval1)
        Me.Panelscroll1.Controls.Add(Me.cboval2)
        Me.Panelscroll1.Controls.Add(Me.txtValues0)
        Me.Panelscroll1.Controls.Add(Me.txtValues1)
        Me.Panelscroll1.Controls.Add(Me.lblValues1)
        Me.Panelscroll1.Controls.Add(Me.lblValues2)
        Me.Panelscroll1.Controls.Add(Me.lblValues3)
        Me.Panelscroll1.Controls.Add(Me.lblValues4)
        Me.Panelscroll1.Controls.Add(Me.lblValues5)
        ' The panel is 172 pixels high, ten more than the 162-pixel tab page that holds it.
        Me.Panelscroll1.Size = New Size(228, 172)

        'TOP PANEL
        Me.Paneliput.Controls.Add(Me.Label1)
        ' At y=-4, the panel's top cancels Label1's 4-pixel offset, so the header sits flush with
        ' the tab's top edge. Its 34-pixel height covers the 30-pixel header.
        Me.Paneliput.Location = New Point(0, -4)
        Me.Paneliput.Size = New Size(240, 34)

        'SCROLLBAR
        Me.VScrollBar1.Location = New Point(227, 29)
        ' The bar starts at y=29, just below the header panel's bottom edge at y=30. Its 135-pixel
        ' height fills most of the rest of the tab page.
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New Size(13, 135)

        'output panel
        Me.Panelscroll2.Controls.Add(Me.lblValO1)
        Me.Panelscroll2.Controls.Add(Me.lblValO2)
        Me.Panelscroll2.Controls.Add(Me.lblValO3)
        Me.Panelscroll2.Controls.Add(Me.lblValO4)


        Me.Panelscroll2.Controls.Add(Me.txtValOP0)
        Me.Panelscroll2.Controls.Add(Me.txtValOP1)
        Me.Panelscroll2.Controls.Add(Me.txtValOP2)
        Me.Panelscroll2.Controls.Add(Me.txtValOP3)
        ' The save panel is nested inside the output scroll panel, so it shares that panel's
        ' coordinates rather than the tab's.
        Me.Panelscroll2.Controls.Add(Me.Panelsave)
        Me.Panelscroll2.Size = New Size(228, 172)

        'save panel
        Me.Panelsave.BackColor = Color.White
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        Me.Panelsave.Location = New Point(11, 58)
        Me.Panelsave.Size = New Size(202, 86)
        ' The save panel starts hidden; nothing in this file shows it again.
        Me.Panelsave.Visible = False
        ' The one-pixel-wide black panel draws a vertical line along the save panel's left edge.
        ' Its 102-pixel height is longer than the 86-pixel save panel, so the line runs the full
        ' height of that panel.
        Me.Panel18.BackColor = Color.Black
        Me.Panel18.Location = New Point(0, 2)
        Me.Panel18.Size = New Size(1, 102)
        Me.Label2.Font = New Font("Tahoma", 12, FontStyle.Regular)
        Me.Label2.ForeColor = Color.Black
        Me.Label2.Location = New Point(8, 6)
        Me.Label2.Size = New Size(186, 22)
        Me.Label2.Text = "File Name :"
        Me.TextBox3.Location = New Point(6, 32)
        Me.TextBox3.Size = New Size(188, 22)
        Me.TextBox3.Text = ""
        Me.Buttonsave.Font = New Font("Tahoma", 9, FontStyle.Bold)
        Me.Buttonsave.Location = New Point(24, 60)
        Me.Buttonsave.Size = New Size(70, 20)
        Me.Buttonsave.Text = "Save"
        Me.Buttoncancel.Font = New Font("Tahoma", 9, FontStyle.Bold)
        Me.Buttoncancel.Location = New Point(104, 60)
        Me.Buttoncancel.Size = New Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"

        'bottom panel

        Me.Paneloput.Controls.Add(lblTitle)
        Me.Paneloput.Location = New Point(0, -4)
        Me.Paneloput.Size = New Size(240, 34)

        'SCROLLBAR
        Me.VScrollBar2.Location = New Point(227, 29)
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New Size(13, 135)

        ' Set up the form
        Me.ClientSize = New Size(234, 192)
        Me.Controls.Add(Me.TabControl1)
        Me.Menu = MainMenu1
        Me.MinimizeBox = False

        ' Populate form
        frm4Voltdropfill()

    End Sub

#End Region

    ''' <summary>
    ''' Items are appended in a fixed order, so each choice's list index follows that order. For
    ''' cboval0, 0 is COPPER and 1 is ALUMINUM.
    ''' </summary>
    Public Sub frm4Voltdropfill()
        Me.cboval0.Items.Add("COPPER")
        Me.cboval0.Items.Add("ALUMINUM")

        ' The 30 sizes run from smallest (18 AWG) at index 0 to largest (2000 kcmil) at index 29:
        ' eleven gauge sizes, then four aught sizes at indices 11 to 14, then fifteen kcmil sizes
        ' starting at index 15.
        Me.cboval1.Items.Add("18 AWG")
        Me.cboval1.Items.Add("16 AWG")
        Me.cboval1.Items.Add("14 AWG")
        Me.cboval1.Items.Add("12 AWG")
        Me.cboval1.Items.Add("10 AWG")
        Me.cboval1.Items.Add("8 AWG")
        Me.cboval1.Items.Add("6 AWG")
        Me.cboval1.Items.Add("4 AWG")
        Me.cboval1.Items.Add("3 AWG")
        Me.cboval1.Items.Add("2 AWG")
        Me.cboval1.Items.Add("1 AWG")
        Me.cboval1.Items.Add("1/0 AWG")
        Me.cboval1.Items.Add("2/0 AWG")
        Me.cboval1.Items.Add("3/0 AWG")
        Me.cboval1.Items.Add("4/0 AWG")
        Me.cboval1.Items.Add("250 kcmil")
        Me.cboval1.Items.Add("300 kcmil")
        Me.cboval1.Items.Add("350 kcmil")
        Me.cboval1.Items.Add("400 kcmil")
        Me.cboval1.Items.Add("500 kcmil")
        Me.cboval1.Items.Add("600 kcmil")
        Me.cboval1.Items.Add("700 kcmil")
        Me.cboval1.Items.Add("750 kcmil")
        Me.cboval1.Items.Add("800 kcmil")
        Me.cboval1.Items.Add("900 kcmil")
        Me.cboval1.Items.Add("1000 kcmil")
        Me.cboval1.Items.Add("1250 kcmil")
        Me.cboval1.Items.Add("1500 kcmil")
        Me.cboval1.Items.Add("1750 kcmil")
        Me.cboval1.Items.Add("2000 kcmil")

        ' There are nine voltage/phase choices, indices 0 to 8. Single-phase, three-phase and
        ' DC-or-AC options are interleaved rather than grouped.
        Me.cboval2.Items.Add("120 Volts 1-phase")
        Me.cboval2.Items.Add("240 Volts 1-phase")
        Me.cboval2.Items.Add("208 Volts 3-phase 3-wire")
        Me.cboval2.Items.Add("120/208 Volts 3-phase 4-wire")
        Me.cboval2.Items.Add("277 Volts 1-phase")
        Me.cboval2.Items.Add("480 Volts 3-phase")
        Me.cboval2.Items.Add("277/480 3-phase 4-wire")
        Me.cboval2.Items.Add("24 DC or 1-phase AC")
        Me.cboval2.Items.Add("48 DC or 1-phase AC")
    End Sub

End Class

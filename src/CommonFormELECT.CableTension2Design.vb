' Builds the layout of a two-tab input/output screen on the form: an Input tab with a header field
' and a scrollable panel of four labelled entry rows, and an Output tab with a title field, three
' labelled result rows and a hidden file-name panel with Save and Cancel buttons. The single
' method sizes and places every control, nests each in its panel and tab page, and only then adds
' the tab control to the form. Menu items are added, the main menu is attached, and
' frm4CableTension2fill is called last, once every control already exists in its final place.
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region " Form Design "

    ''' <summary>
    ''' Children are added to each container before the container itself is added, so the form only
    ''' receives the finished tab control at the end; the field controls must already be created
    ''' before this runs.
    ''' </summary>
    Public Overloads Sub frm4CableTension2_Design()
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        ' TabPage1 was added first, so index 0 opens the form on the Input tab.
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(240, 268)
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        Me.TabPage1.Controls.Add(Me.Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(232, 242)
        Me.TabPage1.Text = "Input"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        ' Label1 takes MaxLength, Multiline and ScrollBars, so it is laid out as a one-line-high
        ' multiline text field capped at 30 characters, used as the Input tab's header.
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(240, 30)
        Me.Label1.Text = ""
        '
        ' txtValues0
        '
        Me.txtValues0.Location = New System.Drawing.Point(128, 40)
        ' Input rows sit 38 pixels apart at y 40, 78, 116 and 154: labels take x 0 to 126 and
        ' fields start at x 128.
        Me.txtValues0.Size = New System.Drawing.Size(98, 22)
        Me.txtValues0.Text = ""
        '
        'cboval2
        '
        Me.cboval2.Location = New System.Drawing.Point(128, 154)
        ' cboval2 shares y 154 with lblValues4, so each field's index is one below its label's:
        ' txtValues0 pairs with lblValues1, cboval0 with lblValues2, cboval1 with lblValues3.
        Me.cboval2.Size = New System.Drawing.Size(98, 22)

        'cboval1
        '
        Me.cboval1.Location = New System.Drawing.Point(128, 116)
        Me.cboval1.Size = New System.Drawing.Size(98, 22)
        '
        'cboval0
        '
        Me.cboval0.Location = New System.Drawing.Point(128, 78)
        Me.cboval0.Size = New System.Drawing.Size(98, 22)

        'lblValues4
        '
        Me.lblValues4.Location = New System.Drawing.Point(0, 154)
        Me.lblValues4.Size = New System.Drawing.Size(126, 30)
        Me.lblValues4.Text = "Sidewall pressure multiplier"
        '
        'lblValues3
        '
        Me.lblValues3.Location = New System.Drawing.Point(0, 116)
        Me.lblValues3.Size = New System.Drawing.Size(126, 30)
        Me.lblValues3.Text = "Diameter of sheave (in)"
        '
        'lblValues2
        '
        Me.lblValues2.Location = New System.Drawing.Point(0, 78)
        Me.lblValues2.Size = New System.Drawing.Size(126, 30)
        Me.lblValues2.Text = "Sheave Lb Adder "
        '
        'lblValues1
        '
        Me.lblValues1.Location = New System.Drawing.Point(0, 40)
        ' lblValues1 is the only input label given no Text in this method.
        Me.lblValues1.Size = New System.Drawing.Size(126, 30)
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(VScrollBar2)
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(232, 242)
        ' The Output tab uses the same 4,4 location and 232 by 242 size as the Input tab, so both
        ' pages line up.
        Me.TabPage2.Text = "Output"

        'txtValOP2
        '
        Me.txtValOP2.Location = New System.Drawing.Point(130, 114)
        ' Output rows sit at y 38, 76 and 114, two pixels right of the input column at x 130;
        ' txtValOP2 pairs with lblValO3, txtValOP1 with lblValO2, and txtValOP0 with lblValO1.
        Me.txtValOP2.Size = New System.Drawing.Size(96, 22)
        Me.txtValOP2.Text = ""

        '
        'txtValOP1
        '
        Me.txtValOP1.Location = New System.Drawing.Point(130, 76)
        Me.txtValOP1.Size = New System.Drawing.Size(96, 22)
        Me.txtValOP1.Text = ""
        '
        'txtValOP0
        '
        Me.txtValOP0.Location = New System.Drawing.Point(130, 38)
        Me.txtValOP0.Size = New System.Drawing.Size(96, 22)
        Me.txtValOP0.Text = ""

        'lblValO3
        '
        Me.lblValO3.Location = New System.Drawing.Point(2, 114)
        ' lblValO3 is 30 high, unlike the 22 of the other output labels, so its text has room for
        ' a second line.
        Me.lblValO3.Size = New System.Drawing.Size(127, 30)
        '
        'lblValO2
        '
        Me.lblValO2.Location = New System.Drawing.Point(2, 76)
        Me.lblValO2.Size = New System.Drawing.Size(127, 22)
        '
        'lblValO1
        '
        Me.lblValO1.Location = New System.Drawing.Point(2, 38)
        Me.lblValO1.Size = New System.Drawing.Size(127, 22)

        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(240, 30)
        ' lblTitle repeats Label1's settings so the Output header matches the Input header.
        Me.lblTitle.Text = ""
        'Panelsave
        '
        Me.Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Panel6)
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        Me.Panelsave.Location = New System.Drawing.Point(9, 80)
        Me.Panelsave.Size = New System.Drawing.Size(216, 122)
        ' Panelsave lies over the output rows at 9,80 inside Panelscroll2 and starts hidden, so it
        ' covers the results only when its Visible flag is set.
        Me.Panelsave.Visible = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Black
        Me.Panel6.Location = New System.Drawing.Point(258, 0)
        Me.Panel6.Size = New System.Drawing.Size(2, 112)
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.Black
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        ' Panel18 is a 1-pixel-wide black strip along the save panel's left edge.
        Me.Panel18.Size = New System.Drawing.Size(1, 102)
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 6)
        Me.Label2.Size = New System.Drawing.Size(200, 22)
        Me.Label2.Text = "File Name :"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(8, 36)
        Me.TextBox3.Size = New System.Drawing.Size(200, 22)
        Me.TextBox3.Text = ""
        '
        'Buttonsave
        '
        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttonsave.Location = New System.Drawing.Point(32, 78)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"
        '
        'Buttoncancel
        '
        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(112, 78)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"

        ' Add menu.

        Add_menu_items()

        '******************************************************************************************
        ''''''''' packing( input ) panelscroll1'''''''so u can scroll in tab 1 by scroll1 and show output in tab 2
        ''''''''''by scroll2
        '******************************************************************************************
        'Panelscroll1
        '
        Me.Panelscroll1.Controls.Add(Me.lblValues3)
        Me.Panelscroll1.Controls.Add(Me.lblValues2)
        Me.Panelscroll1.Controls.Add(Me.lblValues1)
        Me.Panelscroll1.Controls.Add(Me.cboval2)
        Me.Panelscroll1.Controls.Add(Me.cboval1)
        Me.Panelscroll1.Controls.Add(Me.txtValues0)
        Me.Panelscroll1.Controls.Add(Me.cboval0)
        ' All eight input labels and fields go into Panelscroll1 rather than straight onto the tab
        ' page, so they move as one block and the header panel stays fixed above them.
        Me.Panelscroll1.Controls.Add(Me.lblValues4)

        ' At 254 pixels high, the panel is 12 pixels taller than its 242-pixel tab page.
        Me.Panelscroll1.Size = New System.Drawing.Size(228, 254)
        '
        'Paneliput
        '
        Me.Paneliput.Controls.Add(Me.Label1)
        ' The -4 y offset, with a height of 34, puts the header panel's bottom at y 30, just above
        ' the scroll bar that starts at y 29.
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(240, 34)
        '
        'VScrollBar1
        '
        Me.VScrollBar1.Location = New System.Drawing.Point(227, 29)
        ' The scroll bar sits at x 227, one pixel inside the 228-wide scroll panel; it runs from y
        ' 29 to 245 with a range of 0 to 91.
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 216)
        '
        'Panelscroll2
        '
        Me.Panelscroll2.Controls.Add(Me.txtValOP2)
        Me.Panelscroll2.Controls.Add(Me.txtValOP1)
        Me.Panelscroll2.Controls.Add(Me.txtValOP0)
        Me.Panelscroll2.Controls.Add(Me.lblValO3)
        Me.Panelscroll2.Controls.Add(Me.lblValO2)
        Me.Panelscroll2.Controls.Add(Me.lblValO1)
        ' Panelsave is a child of the scrolling output panel, so it moves with the output rows
        ' rather than staying fixed on the tab.
        Me.Panelscroll2.Controls.Add(Me.Panelsave)
        Me.Panelscroll2.Size = New System.Drawing.Size(228, 254)
        '
        'Paneloput
        '
        Me.Paneloput.Controls.Add(Me.lblTitle)
        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New System.Drawing.Size(240, 34)
        '
        'VScrollBar2
        '
        Me.VScrollBar2.Location = New System.Drawing.Point(227, 29)
        ' The Output scroll bar copies VScrollBar1's position, range and size, so both tabs scroll
        ' over the same span.
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 216)
        ' The tab control is added to the form only after both pages and all their panels are
        ' filled.
        Me.Controls.Add(Me.TabControl1)

        Me.Menu = Me.MainMenu1
        ' With MinimizeBox off, the form shows no minimize button.
        Me.MinimizeBox = False

        ' The fill routine is called last, when every control it may write to has been created,
        ' sized and placed in its panel.
        Call frm4CableTension2fill()
    End Sub

#End Region

End Class

' Builds, in code, a two-tab form for tension and sidewall pressure in a bend. The Input tab has
' four entry boxes and a combo box under a header text box. The Output tab has three result boxes
' and a hidden file-name save panel. frm4WireTension2LAND_Design calls Add_menu_items, places each
' control in its container, sets positions, sizes and captions, attaches the tab control and
' MainMenu1 to the form, and ends by calling frm4WireTension2fill. Every control it touches is a
' class field, and a field still Nothing here raises NullReferenceException.
Partial Public Class CommonFormELECT

    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Lays out the whole screen in one pass, and runs frm4WireTension2fill only at the very end,
    ''' once every control has its container, size and caption.
    ''' </summary>
    Public Sub frm4WireTension2LAND_Design()

        Add_menu_items()

        '
        'Main Screen
        '

        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        ' TabPage1 was added first, so index 0 opens the form on the Input tab.
        Me.TabControl1.SelectedIndex = 0

        Me.TabControl1.Size = New System.Drawing.Size(314, 187)

        '
        'tabinput
        '
        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        Me.TabPage1.Controls.Add(Me.Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(396, 161)
        Me.TabPage1.Text = "Input"
        '
        Me.VScrollBar1.Location = New System.Drawing.Point(307, 29)
        ' Panelscroll1 is 238 high but the page is only 161 high, so its lower rows fall below the
        ' visible area.
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 136)
        '
        Me.Paneliput.Controls.Add(Me.Label1)
        ' The panel sits at y = -4 and Label1 at y = 4 inside it, so the header shows at y = 0 on
        ' the page, 30 pixels tall.
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(320, 34)

        '
        Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        ' Label1 is set up with text box properties (MaxLength, Multiline, ScrollBars), so the
        ' header is a 30-character scrollable box, not a plain label.
        Label1.MaxLength = 30
        Label1.Multiline = True
        Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Label1.Size = New System.Drawing.Size(320, 30)

        Label1.Text = ""
        '
        Me.Panelscroll1.Controls.Add(Me.txtValues1)
        Me.Panelscroll1.Controls.Add(Me.lblValues2)
        Me.Panelscroll1.Controls.Add(Me.lblValues5)
        Me.Panelscroll1.Controls.Add(Me.lblValues3)
        Me.Panelscroll1.Controls.Add(Me.lblValues4)
        Me.Panelscroll1.Controls.Add(Me.txtValues3)
        Me.Panelscroll1.Controls.Add(Me.txtValues2)
        Me.Panelscroll1.Controls.Add(Me.lblValues1)
        Me.Panelscroll1.Controls.Add(Me.cboval0)
        Me.Panelscroll1.Controls.Add(Me.txtValues0)
        Me.Panelscroll1.Size = New System.Drawing.Size(310, 238)
        '
        '
        Me.txtValues1.Location = New System.Drawing.Point(192, 74)
        Me.txtValues1.Size = New System.Drawing.Size(112, 22)
        Me.txtValues1.Text = ""
        '
        Me.lblValues2.Location = New System.Drawing.Point(2, 74)
        Me.lblValues2.Size = New System.Drawing.Size(172, 30)
        Me.lblValues2.Text = "Total angle of bend(degrees)"
        '
        Me.lblValues5.Location = New System.Drawing.Point(2, 182)
        Me.lblValues5.Size = New System.Drawing.Size(172, 22)
        Me.lblValues5.Text = "Coefficient of Friction "
        '
        Me.lblValues3.Location = New System.Drawing.Point(2, 110)
        Me.lblValues3.Size = New System.Drawing.Size(172, 30)
        Me.lblValues3.Text = "Radius of bend (in) "
        '
        Me.lblValues4.Location = New System.Drawing.Point(2, 146)
        Me.lblValues4.Size = New System.Drawing.Size(172, 30)
        Me.lblValues4.Text = "Tension at pulling end straight section"
        '
        Me.txtValues3.Location = New System.Drawing.Point(192, 146)
        Me.txtValues3.Size = New System.Drawing.Size(112, 22)
        Me.txtValues3.Text = ""
        '
        Me.txtValues2.Location = New System.Drawing.Point(192, 110)
        Me.txtValues2.Size = New System.Drawing.Size(112, 22)
        Me.txtValues2.Text = ""
        '
        Me.lblValues1.Location = New System.Drawing.Point(2, 38)
        Me.lblValues1.Size = New System.Drawing.Size(172, 30)
        Me.lblValues1.Text = "Tension at feeding end straight section"
        '
        Me.cboval0.Location = New System.Drawing.Point(192, 182)
        Me.cboval0.Size = New System.Drawing.Size(112, 22)
        '
        Me.txtValues0.Location = New System.Drawing.Point(192, 38)
        Me.txtValues0.Size = New System.Drawing.Size(112, 22)
        Me.txtValues0.Text = ""
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(306, 161)
        Me.TabPage2.Text = "Output"
        '
        Me.VScrollBar2.Location = New System.Drawing.Point(307, 29)
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 136)
        '
        Me.Paneloput.Controls.Add(Me.lblTitle)
        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New System.Drawing.Size(320, 34)
        '
        'lblTitle
        '
        lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        lblTitle.MaxLength = 30
        lblTitle.Multiline = True
        lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(320, 30)

        lblTitle.Text = ""
        '
        Me.Panelscroll2.Controls.Add(Me.txtValOP1)
        Me.Panelscroll2.Controls.Add(Me.txtValOP0)
        Me.Panelscroll2.Controls.Add(Me.lblValO3)
        Me.Panelscroll2.Controls.Add(Me.lblValO1)
        Me.Panelscroll2.Controls.Add(Me.txtValOP2)
        Me.Panelscroll2.Controls.Add(Me.lblValO2)
        ' Panelsave is placed in the same scroll panel as the results, on top of them.
        Me.Panelscroll2.Controls.Add(Me.Panelsave)
        Me.Panelscroll2.Size = New System.Drawing.Size(310, 238)
        '
        Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        Me.Panelsave.Location = New System.Drawing.Point(24, 36)
        Me.Panelsave.Size = New System.Drawing.Size(260, 110)
        ' The save panel spans y = 36 to 146, covering all three result rows, so it must start
        ' hidden or the results can't be read.
        Me.Panelsave.Visible = False
        '
        Me.Panel18.BackColor = System.Drawing.Color.Black
        ' A 1-pixel-wide, 102-high black panel draws a vertical rule along the save panel's left
        ' edge.
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        Me.Panel18.Size = New System.Drawing.Size(1, 102)
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(6, 6)
        Me.Label2.Size = New System.Drawing.Size(250, 22)
        Me.Label2.Text = "File Name :"
        '
        TextBox3.Location = New System.Drawing.Point(4, 36)
        TextBox3.Size = New System.Drawing.Size(252, 22)
        TextBox3.Text = ""
        '
        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9, System.Drawing.FontStyle.Bold)
        ' Save at x = 22 and Cancel at x = 154, each 70 wide, leave a 62-pixel gap between them
        ' inside the 260-wide panel.
        Me.Buttonsave.Location = New System.Drawing.Point(22, 78)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"
        '
        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(154, 78)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"
        '
        Me.txtValOP1.Location = New System.Drawing.Point(192, 64)
        Me.txtValOP1.Size = New System.Drawing.Size(112, 22)
        Me.txtValOP1.Text = ""
        '
        Me.txtValOP0.Location = New System.Drawing.Point(192, 36)
        Me.txtValOP0.Size = New System.Drawing.Size(112, 22)
        Me.txtValOP0.Text = ""
        '
        Me.lblValO3.Location = New System.Drawing.Point(2, 92)
        Me.lblValO3.Size = New System.Drawing.Size(184, 30)
        Me.lblValO3.Text = "Max. allowed Sidewall Pressure (Lb)"
        '
        Me.lblValO1.Location = New System.Drawing.Point(2, 36)
        Me.lblValO1.Size = New System.Drawing.Size(184, 22)
        Me.lblValO1.Text = "Total Tension (Lb)"
        '
        Me.txtValOP2.Location = New System.Drawing.Point(192, 92)
        Me.txtValOP2.Size = New System.Drawing.Size(112, 22)
        Me.txtValOP2.Text = ""
        '
        Me.lblValO2.Location = New System.Drawing.Point(2, 64)
        Me.lblValO2.Size = New System.Drawing.Size(184, 22)
        Me.lblValO2.Text = "Sidewall Pressure (Lb)"
        '
        Me.ClientSize = New System.Drawing.Size(314, 166)

        ' The tab control is added to the form last, after both pages and all their children are
        ' filled.
        Me.Controls.Add(Me.TabControl1)

        ' MainMenu1 is assigned after Add_menu_items has run at the top of the method.
        Menu = MainMenu1
        Me.MinimizeBox = False

        'Generate EquationSub
        Call frm4WireTension2fill()

    End Sub

#End Region
End Class

' Builds the layout of a two-tab form for a bend in a cable or wire pull, sizing and placing every
' control in code and attaching each child to its container. The Input tab holds a header strip
' and five labelled rows: feeding-end tension, bend angle, bend radius, pulling-end tension and
' friction coefficient. The Output tab holds a matching header, three labelled result boxes (total
' tension, sidewall pressure, allowed sidewall pressure) and a hidden file-name panel with Save
' and Cancel buttons. Each container gets its children before its own size and position are set,
' and the tab control is attached to the form at the very end.
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Only sets layout and text; no event handlers are wired and no values are computed here.
    ''' </summary>
    Public Sub frm4WireTension2LAND_DesignLR()
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
        ' Runs after both pages are added, so index 0 exists and the form opens on the Input tab.
        TabControl1.SelectedIndex = 0
        'TabControl1
        TabControl1.Size = New System.Drawing.Size(314, 187)
        'TabPage1
        TabPage1.Controls.Add(VScrollBar1)
        ' Children added earlier sit higher in the WinForms z-order, so the header panel draws
        ' over the scrolling panel where they overlap.
        TabPage1.Controls.Add(Paneliput)
        TabPage1.Controls.Add(Panelscroll1)
        TabPage1.Location = New System.Drawing.Point(4, 4)
        TabPage1.Size = New System.Drawing.Size(396, 161)
        TabPage1.Text = "Input"
        'VScrollBar1
        VScrollBar1.Location = New System.Drawing.Point(307, 29)
        ' With the default LargeChange of 10, dragging or clicking can reach at most 91 - 10 + 1 =
        ' 82.
        VScrollBar1.Maximum = 91
        VScrollBar1.Size = New System.Drawing.Size(13, 136)
        'Paneliput
        Paneliput.Controls.Add(Label1)
        ' The panel starts at -4 and Label1 sits 4 below its top, so the header text starts at
        ' tab-page y 0 and ends at 30, just above the first input row at 38.
        Paneliput.Location = New System.Drawing.Point(0, -4)
        Paneliput.Size = New System.Drawing.Size(320, 34)
        'Label1
        Label1.BackColor = System.Drawing.Color.Gainsboro
        Label1.Location = New System.Drawing.Point(0, 4)
        ' MaxLength, Multiline and ScrollBars are set, so despite its name Label1 is configured as
        ' a 30-character multiline text box.
        Label1.MaxLength = 30
        Label1.Multiline = True
        Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Label1.Size = New System.Drawing.Size(320, 30)
        Label1.Text = ""
        'Panelscroll1
        Panelscroll1.Controls.Add(txtValues1)
        Panelscroll1.Controls.Add(lblValues2)
        Panelscroll1.Controls.Add(lblValues5)
        Panelscroll1.Controls.Add(lblValues3)
        Panelscroll1.Controls.Add(lblValues4)
        Panelscroll1.Controls.Add(txtValues3)
        Panelscroll1.Controls.Add(txtValues2)
        Panelscroll1.Controls.Add(lblValues1)
        Panelscroll1.Controls.Add(cboval0)
        Panelscroll1.Controls.Add(txtValues0)
        ' At 238 tall the panel is deeper than the 161-pixel tab page, so rows near the bottom
        ' fall outside the visible area unless the panel is moved.
        Panelscroll1.Size = New System.Drawing.Size(310, 238)
        'txtValues1
        txtValues1.Location = New System.Drawing.Point(192, 74)
        txtValues1.Size = New System.Drawing.Size(112, 22)
        'lblValues2
        lblValues2.Location = New System.Drawing.Point(2, 74)
        lblValues2.Size = New System.Drawing.Size(172, 30)
        ' Input rows are 36 pixels apart (38, 74, 110, 146, 182), with labels at x 2 and entry
        ' boxes at x 192 on the same y.
        lblValues2.Text = "Total angle of bend(degrees)"
        'lblValues5
        lblValues5.Location = New System.Drawing.Point(2, 182)
        lblValues5.Size = New System.Drawing.Size(172, 22)
        lblValues5.Text = "Coefficient of Friction "
        'lblValues3
        lblValues3.Location = New System.Drawing.Point(2, 110)
        lblValues3.Size = New System.Drawing.Size(172, 30)
        lblValues3.Text = "Radius of bend (in) "
        'lblValues4
        lblValues4.Location = New System.Drawing.Point(2, 146)
        lblValues4.Size = New System.Drawing.Size(172, 30)
        lblValues4.Text = "Tension at pulling end straight section"
        'txtValues3
        txtValues3.Location = New System.Drawing.Point(192, 146)
        txtValues3.Size = New System.Drawing.Size(112, 22)
        'txtValues2
        txtValues2.Location = New System.Drawing.Point(192, 110)
        txtValues2.Size = New System.Drawing.Size(112, 22)
        'lblValues1
        lblValues1.Location = New System.Drawing.Point(2, 38)
        lblValues1.Size = New System.Drawing.Size(172, 30)
        lblValues1.Text = "Tension at feeding end straight section"
        'cboval0
        cboval0.Location = New System.Drawing.Point(192, 182)
        cboval0.Size = New System.Drawing.Size(112, 22)
        'txtValues0
        txtValues0.Location = New System.Drawing.Point(192, 38)
        txtValues0.Size = New System.Drawing.Size(112, 22)
        'TabPage2
        TabPage2.Controls.Add(VScrollBar2)
        TabPage2.Controls.Add(Paneloput)
        TabPage2.Controls.Add(Panelscroll2)
        TabPage2.Location = New System.Drawing.Point(4, 4)
        TabPage2.Size = New System.Drawing.Size(306, 161)
        TabPage2.Text = "Output"
        'VScrollBar2
        VScrollBar2.Location = New System.Drawing.Point(307, 29)
        VScrollBar2.Maximum = 91
        VScrollBar2.Size = New System.Drawing.Size(13, 136)
        'Paneloput
        Paneloput.Controls.Add(lblTitle)
        Paneloput.Location = New System.Drawing.Point(0, -4)
        Paneloput.Size = New System.Drawing.Size(320, 34)

        ' lblTitle repeats Label1's settings, so the Output header matches the Input header in
        ' colour, size and the 30-character limit.
        lblTitle.BackColor = System.Drawing.Color.Gainsboro
        lblTitle.Location = New System.Drawing.Point(0, 4)
        lblTitle.MaxLength = 30
        lblTitle.Multiline = True
        lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        lblTitle.Size = New System.Drawing.Size(320, 30)
        lblTitle.Text = ""
        'Panelscroll2
        Panelscroll2.Controls.Add(txtValOP1)
        Panelscroll2.Controls.Add(txtValOP0)
        Panelscroll2.Controls.Add(lblValO3)
        Panelscroll2.Controls.Add(lblValO1)
        Panelscroll2.Controls.Add(txtValOP2)
        Panelscroll2.Controls.Add(lblValO2)
        ' Output rows are 28 pixels apart (36, 64, 92), and their labels are 184 wide instead of
        ' 172.
        Panelscroll2.Controls.Add(Panelsave)
        Panelscroll2.Size = New System.Drawing.Size(310, 238)
        'Panelsave
        Panelsave.BackColor = System.Drawing.Color.White
        Panelsave.Controls.Add(Panel18)
        Panelsave.Controls.Add(Label2)
        Panelsave.Controls.Add(TextBox3)
        Panelsave.Controls.Add(Buttonsave)
        Panelsave.Controls.Add(Buttoncancel)
        Panelsave.Location = New System.Drawing.Point(24, 36)
        Panelsave.Size = New System.Drawing.Size(260, 110)
        ' The save panel starts hidden; it spans x 24 to 284 and y 36 to 146, the same area as the
        ' result rows.
        Panelsave.Visible = False
        'Panel18
        Panel18.BackColor = System.Drawing.Color.Black
        Panel18.Location = New System.Drawing.Point(0, 2)
        ' A 1-pixel-wide black strip runs down the panel's left edge from y 2 to 104.
        Panel18.Size = New System.Drawing.Size(1, 102)
        'Label2
        Label2.Font = New System.Drawing.Font("Tahoma", 12, System.Drawing.FontStyle.Regular)
        Label2.ForeColor = System.Drawing.Color.Black
        Label2.Location = New System.Drawing.Point(6, 6)
        Label2.Size = New System.Drawing.Size(250, 22)
        Label2.Text = "File Name :"
        'TextBox3
        TextBox3.Location = New System.Drawing.Point(4, 36)
        TextBox3.Size = New System.Drawing.Size(252, 22)
        TextBox3.Text = ""
        'Buttonsave
        Buttonsave.Font = New System.Drawing.Font("Tahoma", 9, System.Drawing.FontStyle.Bold)
        Buttonsave.Location = New System.Drawing.Point(22, 78)
        Buttonsave.Size = New System.Drawing.Size(70, 20)
        Buttonsave.Text = "Save"
        'Buttoncancel
        Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9, System.Drawing.FontStyle.Bold)
        Buttoncancel.Location = New System.Drawing.Point(154, 78)
        Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Buttoncancel.Text = "Cancel"
        'txtValOP1
        txtValOP1.Location = New System.Drawing.Point(192, 64)
        txtValOP1.Size = New System.Drawing.Size(112, 22)
        'txtValOP0
        txtValOP0.Location = New System.Drawing.Point(192, 36)
        txtValOP0.Size = New System.Drawing.Size(112, 22)
        'lblValO3
        lblValO3.Location = New System.Drawing.Point(2, 92)
        lblValO3.Size = New System.Drawing.Size(184, 30)
        lblValO3.Text = "Max. allowed Sidewall Pressure (Lb)"
        'lblValO1
        lblValO1.Location = New System.Drawing.Point(2, 36)
        lblValO1.Size = New System.Drawing.Size(184, 22)
        lblValO1.Text = "Total Tension (Lb)"
        'txtValOP2
        txtValOP2.Location = New System.Drawing.Point(192, 92)
        txtValOP2.Size = New System.Drawing.Size(112, 22)
        ' Of the three result boxes, only the allowed-sidewall-pressure box has its text cleared
        ' here.
        txtValOP2.Text = ""
        'lblValO2
        lblValO2.Location = New System.Drawing.Point(2, 64)
        lblValO2.Size = New System.Drawing.Size(184, 22)
        lblValO2.Text = "Sidewall Pressure (Lb)"
        'CommonFormELECT
        ClientSize = New System.Drawing.Size(314, 166)
        Controls.Add(TabControl1)
        Menu = MainMenu1
        MinimizeBox = False

    End Sub
#End Region
End Class

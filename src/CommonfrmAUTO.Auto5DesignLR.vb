' Lays out and relabels a two-tab calculator form. One tab holds captioned input fields, and the
' other holds a result field plus a hidden file-name save panel. Auto5_designLR places every
' control at fixed pixel positions for a 314 by 166 client area. Metric_US_DesignChange rewrites
' captions and the txtlbl1 to txtlbl4 strings according to formid_elect, taking unit names from
' arrUnitNamemetnus. fun240N400 and fun240N400Land resize the shared tab, header and scroll
' controls when Height and Width match specific portrait or landscape values. Because all of these
' write to the same controls, whichever runs last decides a control's final caption or size.
Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the parent-child control tree and sets every initial position. The other methods only
    ''' change text and sizes, so the Controls.Add calls here are the only place that nesting is set
    ''' up.
    ''' </summary>
    Public Sub Auto5_designLR()

        Me.TabControl1.Controls.Add(TabPage1)
        Me.TabControl1.Controls.Add(TabPage2)
        ' Index 0 is TabPage1, the "Input" page, because it was added to the tab control first.
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(314, 187)
        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        Me.TabPage1.Controls.Add(Me.Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(306, 161)
        Me.TabPage1.Text = "Input"
        ' The scroll bar starts at y 29, just under the header panel. That panel begins at y -4
        ' and is 34 tall, so it ends at y 30. At x 307 with width 13, the bar ends at 320,
        ' matching the header width.
        Me.VScrollBar1.Location = New System.Drawing.Point(307, 29)
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 136)
        Me.Paneliput.Controls.Add(Me.Label1)
        ' Placing the header panel at y -4 and its text field at y 4 inside it puts the field's
        ' top edge at page y 0.
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(320, 34)
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        ' The header field accepts at most 30 characters, wraps over several lines with a vertical
        ' scroll bar, and centres its text.
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(320, 30)
        Me.Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        ' No Location is set for Panelscroll1, so it stays at its default origin. Its 238 height
        ' is larger than the 161-high page, so lower rows extend past the visible page area.
        Me.Panelscroll1.Controls.Add(Me.cboval0)
        Me.Panelscroll1.Controls.Add(Me.cboval1)
        Me.Panelscroll1.Controls.Add(Me.lblValues6)
        Me.Panelscroll1.Controls.Add(Me.lblValues1)
        Me.Panelscroll1.Controls.Add(Me.lblValues4)
        Me.Panelscroll1.Controls.Add(Me.lblValues3)
        Me.Panelscroll1.Controls.Add(Me.lblValues2)
        Me.Panelscroll1.Controls.Add(Me.txtValues3)
        Me.Panelscroll1.Controls.Add(Me.ComboBox1)
        Me.Panelscroll1.Controls.Add(Me.txtValues2)
        Me.Panelscroll1.Controls.Add(Me.lblValues5)
        Me.Panelscroll1.Controls.Add(Me.txtValues1)
        Me.Panelscroll1.Controls.Add(Me.txtValues0)
        Me.Panelscroll1.Size = New System.Drawing.Size(308, 238)
        ' Rows pair a caption at x 2 with a field at x 180. cboval0 and cboval1 line up with
        ' lblValues1 and lblValues2 at y 38 and 72. txtValues0 to txtValues3 line up with
        ' lblValues3 to lblValues6 at y 100, 128, 156 and 184, so txtValues0 is the Horsepower
        ' field.
        Me.cboval0.Location = New System.Drawing.Point(180, 38)
        Me.cboval0.Size = New System.Drawing.Size(122, 22)
        Me.cboval1.Location = New System.Drawing.Point(180, 72)
        Me.cboval1.Size = New System.Drawing.Size(122, 22)
        Me.lblValues6.Location = New System.Drawing.Point(2, 184)
        Me.lblValues6.Size = New System.Drawing.Size(164, 22)
        Me.lblValues6.Text = "New Fuel Pressure"
        Me.lblValues1.Location = New System.Drawing.Point(2, 38)
        ' This caption is 28 tall rather than 22 so its longer text has room to wrap.
        Me.lblValues1.Size = New System.Drawing.Size(164, 28)
        Me.lblValues1.Text = "Brake Specific Fuel consumption"
        Me.lblValues4.Location = New System.Drawing.Point(2, 128)
        Me.lblValues4.Size = New System.Drawing.Size(164, 22)
        Me.lblValues4.Text = "Injector Flow Rate"
        Me.lblValues3.Location = New System.Drawing.Point(2, 100)
        Me.lblValues3.Size = New System.Drawing.Size(164, 22)
        Me.lblValues3.Text = "Horsepower"
        Me.lblValues2.Location = New System.Drawing.Point(2, 72)
        Me.lblValues2.Size = New System.Drawing.Size(164, 22)
        Me.lblValues2.Text = "Number of Injectors"
        Me.txtValues3.Location = New System.Drawing.Point(180, 184)
        Me.txtValues3.Size = New System.Drawing.Size(122, 22)
        ' ComboBox1 sits below the last row at y 210 and starts hidden.
        Me.ComboBox1.Location = New System.Drawing.Point(76, 210)
        Me.ComboBox1.Size = New System.Drawing.Size(98, 22)
        Me.ComboBox1.Visible = False
        Me.txtValues2.Location = New System.Drawing.Point(180, 156)
        Me.txtValues2.Size = New System.Drawing.Size(122, 22)
        Me.lblValues5.Location = New System.Drawing.Point(2, 156)
        Me.lblValues5.Size = New System.Drawing.Size(164, 22)
        Me.lblValues5.Text = "Old Fuel Pressure"
        Me.txtValues1.Location = New System.Drawing.Point(180, 128)
        Me.txtValues1.Size = New System.Drawing.Size(122, 22)
        Me.txtValues0.Location = New System.Drawing.Point(180, 100)
        Me.txtValues0.Size = New System.Drawing.Size(122, 22)
        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(306, 161)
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
        ' The Output page has one result row, with txtValOP0 beside lblValO1 at y 40, plus the
        ' save panel.
        Me.Panelscroll2.Controls.Add(Me.txtValOP0)
        Me.Panelscroll2.Controls.Add(Me.lblValO1)
        Me.Panelscroll2.Controls.Add(Me.Panelsave)
        Me.Panelscroll2.Size = New System.Drawing.Size(308, 182)
        Me.txtValOP0.Location = New System.Drawing.Point(180, 40)
        Me.txtValOP0.Size = New System.Drawing.Size(122, 22)
        Me.lblValO1.Location = New System.Drawing.Point(2, 40)
        Me.lblValO1.Size = New System.Drawing.Size(126, 30)
        Me.lblValO1.Text = "Injector Size US (lbs/hour) "
        Me.Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        ' When made visible, the 260 by 110 save panel at (24, 36) covers the result row. It
        ' starts hidden.
        Me.Panelsave.Location = New System.Drawing.Point(24, 36)
        Me.Panelsave.Size = New System.Drawing.Size(260, 110)
        Me.Panelsave.Visible = False
        Me.Panel18.BackColor = System.Drawing.Color.Black
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        ' A one-pixel-wide black strip drawn down the save panel's left edge.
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
        Me.Buttonsave.Location = New System.Drawing.Point(22, 78)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"
        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(154, 78)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"
        ' The client width of 314 equals the tab control width, so the tabs fill the form
        ' horizontally.
        Me.ClientSize = New System.Drawing.Size(314, 166)
        Me.Controls.Add(Me.TabControl1)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Text = "Fuel Injector Size  - EngCalc"

    End Sub
    ''' <summary>
    ''' Only formid_elect values 858, 862, 860, 863 and 861 change anything. For 864 or any other
    ''' value, the captions stay as they were. Unit names come from fixed arrUnitNamemetnus indices
    ''' and are wrapped in parentheses. For 863, for example, indices 0 to 3 go to lblValues2
    ''' through lblValues5 and index 4 goes to lblValO1.
    ''' </summary>
    Public Sub Metric_US_DesignChange()
        If formid_elect = 858 Then
            Me.lblValues1.Text = "Highway Direction Compass Heading"
            Me.lblValues2.Text = "Wind (From) Compass Direction"
            Me.lblValues3.Text = "Wind Speed (" & arrUnitNamemetnus(2) & ")"

            ' The txtlbl strings keep each caption without its unit suffix. Here "Wind Speed" is
            ' stored while the label reads "Wind Speed (" plus unit name plus ")".
            txtlbl1 = "Highway Direction Compass Heading"
            txtlbl2 = "Wind (From) Compass Direction"
            txtlbl3 = "Wind Speed"


            Me.lblValO1.Text = "Crosswind Factor (" & arrUnitNamemetnus(3) & ")"
            Me.lblValO2.Text = "Highway Forward Speed (" & arrUnitNamemetnus(4) & ")"
        ElseIf formid_elect = 862 Then
            '"Scale Model Size
            Me.lblValues2.Text = "Model Scale Fraction"
            Me.lblValues3.Text = "Life Size(to be scaled) (" & arrUnitNamemetnus(1) & ")"

            txtlbl1 = "Model Scale Fraction"
            txtlbl2 = "Life Size(to be scaled"
            ' These output captions start with the unit name itself. A unit name X gives "X  = 1
            ' foot", with two spaces before the equals sign.
            Me.lblValO1.Text = arrUnitNamemetnus(2) & "  = 1 foot"
            Me.lblValO2.Text = arrUnitNamemetnus(3) & " (scale size)"
        ElseIf formid_elect = 860 Then
            Me.lblValues3.Text = "Average (" & arrUnitNamemetnus(0) & ")"
            Me.lblValues4.Text = "Annual dist(To The Nearest 1000) (" & arrUnitNamemetnus(1) & ")"
            Me.lblValues5.Text = "Price Per Unit Of Gas"

            txtlbl1 = "Average"
            txtlbl2 = "Annual dist(To The Nearest 1000)"
            txtlbl3 = "Price Per Unit Of Gas"


            Me.lblValO1.Text = "Expense For One Years's Gas"
        ElseIf formid_elect = 863 Then
            Me.lblValues2.Text = "Pump Flow Rate (" & arrUnitNamemetnus(0) & ")"
            Me.lblValues3.Text = "Pipe Diameter (" & arrUnitNamemetnus(1) & ")"
            Me.lblValues4.Text = "Pipe Length (" & arrUnitNamemetnus(2) & ")"
            Me.lblValues5.Text = "Differential Elevation (" & arrUnitNamemetnus(3) & ")"

            txtlbl1 = "Pump Flow Rate"
            txtlbl2 = "Pipe Diameter"
            txtlbl3 = "Pipe Length"
            txtlbl4 = "Differential Elevation"

            Me.lblValO1.Text = "Total Dynamic Head TDH (" & arrUnitNamemetnus(4) & ")"
        ElseIf formid_elect = 861 Then
            ' For 861, lblValues3 shows only the bare unit name from index 0, and txtlbl1 is set
            ' to an empty string. lblValues4 to lblValues6 get the same captions that
            ' Auto5_designLR already assigns.
            Me.lblValues3.Text = arrUnitNamemetnus(0)
            Me.lblValues4.Text = "Injector Flow Rate"
            Me.lblValues5.Text = "Old Fuel Pressure"
            Me.lblValues6.Text = "New Fuel Pressure"

            txtlbl1 = ""
            txtlbl2 = "Injector Flow Rate"
            txtlbl3 = "Old Fuel Pressure"
            txtlbl4 = "New Fuel Pressure"


            Me.lblValO1.Text = "Injector Size (" & arrUnitNamemetnus(4) & ")"
        ElseIf formid_elect = 864 Then
        End If
    End Sub

    ''' <summary>
    ''' In Visual Basic, And binds tighter than Or. So the tall layout applies when the width is 240
    ''' and the height is 374 or 348, and every other size gets the shorter one. The tall branch
    ''' adds 75 pixels to the pages, scroll bars and scroll panels, and 77 to the tab control (345
    ''' against 268).
    ''' </summary>
    Public Sub fun240N400()
        If Me.Height = 374 And Me.Width = 240 Or Me.Height = 348 And Me.Width = 240 Then
            Me.TabControl1.Size = New System.Drawing.Size(240, 345)
            Me.TabPage1.Size = New System.Drawing.Size(232, 317)
            Me.TabPage2.Size = New System.Drawing.Size(232, 317)
            Me.Label1.Size = New System.Drawing.Size(240, 30)
            Me.Paneliput.Size = New System.Drawing.Size(240, 34)
            Me.lblTitle.Size = New System.Drawing.Size(240, 30)
            Me.Paneloput.Size = New System.Drawing.Size(240, 34)
            ' At x 227 with width 13, each scroll bar ends at 240, the full portrait width matched
            ' by the headers.
            Me.VScrollBar1.Location = New System.Drawing.Point(227, 29)
            Me.VScrollBar1.Size = New System.Drawing.Size(13, 292)
            Me.VScrollBar2.Location = New System.Drawing.Point(227, 29)
            Me.VScrollBar2.Size = New System.Drawing.Size(13, 292)
            ' Panelscroll1 is 226 wide and Panelscroll2 is 228. Both stay left of the scroll bars,
            ' which start at x 227.
            Me.Panelscroll1.Size = New System.Drawing.Size(226, 315)
            Me.Panelscroll2.Size = New System.Drawing.Size(228, 315)
        Else
            Me.TabControl1.Size = New System.Drawing.Size(240, 268)
            Me.TabPage1.Size = New System.Drawing.Size(232, 242)
            Me.TabPage2.Size = New System.Drawing.Size(232, 242)
            Me.Label1.Size = New System.Drawing.Size(240, 30)
            Me.Paneliput.Size = New System.Drawing.Size(240, 34)
            Me.lblTitle.Size = New System.Drawing.Size(240, 30)
            Me.Paneloput.Size = New System.Drawing.Size(240, 34)
            Me.VScrollBar1.Location = New System.Drawing.Point(227, 29)
            Me.VScrollBar1.Size = New System.Drawing.Size(13, 217)
            Me.VScrollBar2.Location = New System.Drawing.Point(227, 29)
            Me.VScrollBar2.Size = New System.Drawing.Size(13, 217)
            Me.Panelscroll1.Size = New System.Drawing.Size(226, 240)
            Me.Panelscroll2.Size = New System.Drawing.Size(228, 240)

        End If
    End Sub
    Public Sub fun240N400Land()
        ' The same precedence applies: the wide layout is used only when the width is 400 and the
        ' height is 214 or 188.
        If Me.Height = 214 And Me.Width = 400 Or Me.Height = 188 And Me.Width = 400 Then
            Me.TabControl1.Size = New System.Drawing.Size(394, 187)
            Me.TabPage1.Size = New System.Drawing.Size(386, 161)
            Me.TabPage2.Size = New System.Drawing.Size(386, 161)
            Me.VScrollBar1.Location = New System.Drawing.Point(387, 29)
            Me.VScrollBar1.Size = New System.Drawing.Size(13, 136)
            Me.VScrollBar2.Location = New System.Drawing.Point(387, 29)
            Me.VScrollBar2.Size = New System.Drawing.Size(13, 136)
            ' The header fields and panels stretch to 400, and each scroll bar runs from 387 to
            ' 400, so both reach the form's right edge.
            Me.Label1.Size = New System.Drawing.Size(400, 30)
            Me.Paneliput.Size = New System.Drawing.Size(400, 34)
            Me.lblTitle.Size = New System.Drawing.Size(400, 30)
            Me.Paneloput.Size = New System.Drawing.Size(400, 34)
            ' Both scroll panels are 260 tall in either branch; only their widths differ, 390 here
            ' and 310 otherwise.
            Me.Panelscroll1.Size = New System.Drawing.Size(390, 260)
            Me.Panelscroll2.Size = New System.Drawing.Size(390, 260)
        Else
            ' This branch restores the tab control, page, scroll bar and header sizes from
            ' Auto5_designLR. The scroll panels become 310 by 260, not the original 308 by 238 and
            ' 308 by 182.
            Me.TabControl1.Size = New System.Drawing.Size(314, 187)
            Me.TabPage1.Size = New System.Drawing.Size(306, 161)
            Me.TabPage2.Size = New System.Drawing.Size(306, 161)
            Me.VScrollBar1.Location = New System.Drawing.Point(307, 29)
            Me.VScrollBar1.Size = New System.Drawing.Size(13, 136)
            Me.VScrollBar2.Location = New System.Drawing.Point(307, 29)
            Me.VScrollBar2.Size = New System.Drawing.Size(13, 136)
            Me.Label1.Size = New System.Drawing.Size(320, 30)
            Me.Paneliput.Size = New System.Drawing.Size(320, 34)
            Me.lblTitle.Size = New System.Drawing.Size(320, 30)
            Me.Paneloput.Size = New System.Drawing.Size(320, 34)
            Me.Panelscroll1.Size = New System.Drawing.Size(310, 260)
            Me.Panelscroll2.Size = New System.Drawing.Size(310, 260)

        End If
    End Sub
End Class

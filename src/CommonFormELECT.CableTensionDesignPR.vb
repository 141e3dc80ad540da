' Builds and sizes the cable-tension design screen as two tabs, Input and Output, each with a
' header strip, a panel of captioned fields and a vertical scroll bar. frm4CableTension_DesignPR
' creates the whole control tree: it attaches every control to its parent, sets positions, sizes
' and captions, and hides a file-name save panel inside the Output tab. fun240N400Land then widens
' or narrows the containers depending on the current window size. The build method sets its own
' widths of 240, so calling it after the resize would overwrite the resize's layout.
Partial Public Class CommonFormELECT

    Inherits System.Windows.Forms.Form

    Sub fun240N400Land()
        ' A 400-wide window that is 214 or 188 tall gets the 400-pixel layout; every other size
        ' falls to the 320-pixel layout. For example, 400x214 takes the first branch, while
        ' 400x200 or 320x214 take the second.
        If (Me.Height = 214 And Me.Width = 400) Or (Me.Height = 188 And Me.Width = 400) Then
            Me.TabControl1.Size = New System.Drawing.Size(394, 187)
            Me.TabPage1.Size = New System.Drawing.Size(386, 161)
            Me.TabPage2.Size = New System.Drawing.Size(386, 161)
            ' The scroll bar at x=387 with width 13 ends at 400, the window width. In the other
            ' branch, 307+13 ends at 320 the same way.
            Me.VScrollBar1.Location = New System.Drawing.Point(387, 29)
            Me.VScrollBar1.Size = New System.Drawing.Size(13, 136)
            Me.VScrollBar2.Location = New System.Drawing.Point(387, 29)
            Me.VScrollBar2.Size = New System.Drawing.Size(13, 136)
            Me.Label1.Size = New Drawing.Size(400, 30)
            Me.Paneliput.Size = New Drawing.Size(400, 34)
            Me.lblTitle.Size = New Drawing.Size(400, 30)
            Me.Paneloput.Size = New Drawing.Size(400, 34)
            ' Both scroll panels are 260 tall, more than the 161-pixel tab pages, so the lower
            ' part of each panel sits below the visible page area.
            Me.Panelscroll1.Size = New Drawing.Size(390, 260)
            Me.Panelscroll2.Size = New Drawing.Size(390, 260)
        Else
            ' Widths here are 80 pixels narrower than in the first branch, and heights are
            ' identical to it. They also replace the 240-wide sizes set by
            ' frm4CableTension_DesignPR.
            Me.TabControl1.Size = New System.Drawing.Size(314, 187)
            Me.TabPage1.Size = New System.Drawing.Size(306, 161)
            Me.TabPage2.Size = New System.Drawing.Size(306, 161)
            Me.VScrollBar1.Location = New System.Drawing.Point(307, 29)
            Me.VScrollBar1.Size = New System.Drawing.Size(13, 136)
            Me.VScrollBar2.Location = New System.Drawing.Point(307, 29)
            Me.VScrollBar2.Size = New System.Drawing.Size(13, 136)
            Me.Label1.Size = New Drawing.Size(320, 30)
            Me.Paneliput.Size = New Drawing.Size(320, 34)
            Me.lblTitle.Size = New Drawing.Size(320, 30)
            Me.Paneloput.Size = New Drawing.Size(320, 34)
            Me.Panelscroll1.Size = New Drawing.Size(310, 260)
            Me.Panelscroll2.Size = New Drawing.Size(310, 260)
        End If
    End Sub
    Sub frm4CableTension_DesignPR()

        ' Pages are added in this order, so index 0 is Input and index 1 is Output; SelectedIndex
        ' 0 therefore opens on Input.
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(240, 268)

        'tab1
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
        ' Label1 is placed at y=4 inside Paneliput, which itself sits at y=-4 on the page, so the
        ' header text lands at the tab's top edge (4 + -4 = 0).
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        ' MaxLength, Multiline and ScrollBars are text-box properties, so this header is an
        ' editable, vertically scrolling field capped at 30 characters despite its name.
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(240, 30)
        Me.Label1.Text = ""
        '
        'cboval7
        '
        Me.cboval7.Location = New System.Drawing.Point(128, 212)
        Me.cboval7.Size = New System.Drawing.Size(96, 22)
        '
        'cboval6
        '
        Me.cboval6.Location = New System.Drawing.Point(128, 190)
        Me.cboval6.Size = New System.Drawing.Size(96, 22)
        '
        'lblValues9
        '
        Me.lblValues9.Location = New System.Drawing.Point(0, 212)
        Me.lblValues9.Size = New System.Drawing.Size(128, 20)
        Me.lblValues9.Text = "Incline up-down "
        '
        'lblValues8
        '
        Me.lblValues8.Location = New System.Drawing.Point(0, 190)
        Me.lblValues8.Size = New System.Drawing.Size(128, 20)
        Me.lblValues8.Text = "Degrees of incline"
        '
        'cboval5
        '
        Me.cboval5.Location = New System.Drawing.Point(128, 168)
        Me.cboval5.Size = New System.Drawing.Size(96, 22)
        '
        'txtValues0
        '
        Me.txtValues0.Location = New System.Drawing.Point(128, 144)
        Me.txtValues0.Size = New System.Drawing.Size(96, 22)
        '
        'cboval4
        '
        Me.cboval4.Location = New System.Drawing.Point(128, 122)
        Me.cboval4.Size = New System.Drawing.Size(96, 22)
        '
        'cboval3
        '
        Me.cboval3.Location = New System.Drawing.Point(128, 100)
        Me.cboval3.Size = New System.Drawing.Size(96, 22)
        '
        'cboval2
        '
        Me.cboval2.Location = New System.Drawing.Point(128, 78)
        Me.cboval2.Size = New System.Drawing.Size(96, 22)
        '
        'cboval1
        '
        Me.cboval1.Location = New System.Drawing.Point(128, 56)
        Me.cboval1.Size = New System.Drawing.Size(96, 22)
        '
        'cboval0
        '
        Me.cboval0.Location = New System.Drawing.Point(128, 34)
        ' Rows step down by 22 pixels from y=34. Fields start at x=128 and are 96 wide, ending at
        ' 224, which fits inside the 226-wide Panelscroll1.
        Me.cboval0.Size = New System.Drawing.Size(96, 22)
        '
        'lblValues7
        '
        Me.lblValues7.Location = New System.Drawing.Point(0, 168)
        Me.lblValues7.Size = New System.Drawing.Size(128, 20)
        Me.lblValues7.Text = "Add-Sub Weight "
        '
        'lblValues6
        '
        Me.lblValues6.Location = New System.Drawing.Point(0, 146)
        Me.lblValues6.Size = New System.Drawing.Size(128, 20)
        Me.lblValues6.Text = "Length (ft)"
        '
        'lblValues5
        '
        Me.lblValues5.Location = New System.Drawing.Point(0, 124)
        Me.lblValues5.Size = New System.Drawing.Size(128, 20)
        Me.lblValues5.Text = "Number of Conductors "
        '
        'lblValues4
        '
        Me.lblValues4.Location = New System.Drawing.Point(0, 102)
        Me.lblValues4.Size = New System.Drawing.Size(128, 20)
        Me.lblValues4.Text = "Weight Multiplier"
        '
        'lblValues3
        '
        Me.lblValues3.Location = New System.Drawing.Point(0, 80)
        Me.lblValues3.Size = New System.Drawing.Size(128, 20)
        Me.lblValues3.Text = "Coefficient of Friction "
        '
        'lblValues2
        '
        Me.lblValues2.Location = New System.Drawing.Point(0, 58)
        Me.lblValues2.Size = New System.Drawing.Size(128, 20)
        Me.lblValues2.Text = "Size"
        '
        'lblValues1
        '
        Me.lblValues1.Location = New System.Drawing.Point(0, 36)
        Me.lblValues1.Size = New System.Drawing.Size(128, 20)
        Me.lblValues1.Text = "Material"

        'tab2

        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(232, 242)
        Me.TabPage2.Text = "Output"

        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(240, 30)
        Me.lblTitle.Text = ""

        ' Output rows step down by 32 pixels from y=36, with 30-tall labels for two-line captions.
        ' lblValO1 pairs with txtValOP0, and so on through lblValO6 with txtValOP5. The boxes span
        ' x=126 to 226 inside the 228-wide Panelscroll2.
        Me.txtValOP5.Location = New System.Drawing.Point(126, 196)
        Me.txtValOP5.Size = New System.Drawing.Size(100, 22)
        Me.lblValO5.Location = New System.Drawing.Point(0, 164)
        Me.lblValO5.Size = New System.Drawing.Size(126, 30)
        Me.lblValO5.Text = "Reel Tension (lb)"
        Me.txtValOP4.Location = New System.Drawing.Point(126, 164)
        Me.txtValOP4.Size = New System.Drawing.Size(100, 22)
        Me.txtValOP3.Location = New System.Drawing.Point(126, 132)
        Me.txtValOP3.Size = New System.Drawing.Size(100, 22)
        Me.txtValOP2.Location = New System.Drawing.Point(126, 100)
        Me.txtValOP2.Size = New System.Drawing.Size(100, 22)
        Me.txtValOP1.Location = New System.Drawing.Point(126, 68)
        Me.txtValOP1.Size = New System.Drawing.Size(100, 22)
        Me.txtValOP0.Location = New System.Drawing.Point(126, 36)
        Me.txtValOP0.Size = New System.Drawing.Size(100, 22)
        Me.lblValO6.Location = New System.Drawing.Point(0, 196)
        Me.lblValO6.Size = New System.Drawing.Size(126, 30)
        Me.lblValO6.Text = "Pulling Tension (lb)"
        '
        'lblValO4
        '
        Me.lblValO4.Location = New System.Drawing.Point(0, 132)
        Me.lblValO4.Size = New System.Drawing.Size(126, 30)
        Me.lblValO4.Text = "Maximum Pulling Length (ft)"
        '
        'lblValO3
        '
        Me.lblValO3.Location = New System.Drawing.Point(0, 100)
        Me.lblValO3.Size = New System.Drawing.Size(126, 30)
        Me.lblValO3.Text = "Maximum Pulling Tension (lb)"
        '
        'lblValO2
        '
        Me.lblValO2.Location = New System.Drawing.Point(0, 68)
        Me.lblValO2.Size = New System.Drawing.Size(126, 30)
        Me.lblValO2.Text = "Total Weight of one foot of wire(s)"
        '
        'lblValO1
        '
        Me.lblValO1.Location = New System.Drawing.Point(0, 36)
        Me.lblValO1.Size = New System.Drawing.Size(126, 30)
        Me.lblValO1.Text = "Circular mil area "

        ' Add order does not affect layout because every child already has an explicit location.
        ' The lowest field ends at 212+22=234, inside the panel's 240 height.
        Me.Panelscroll1.Controls.Add(Me.cboval2)
        Me.Panelscroll1.Controls.Add(Me.lblValues9)
        Me.Panelscroll1.Controls.Add(Me.lblValues6)
        Me.Panelscroll1.Controls.Add(Me.lblValues5)
        Me.Panelscroll1.Controls.Add(Me.lblValues4)
        Me.Panelscroll1.Controls.Add(Me.cboval4)
        Me.Panelscroll1.Controls.Add(Me.lblValues7)
        Me.Panelscroll1.Controls.Add(Me.lblValues3)
        Me.Panelscroll1.Controls.Add(Me.cboval7)
        Me.Panelscroll1.Controls.Add(Me.lblValues8)
        Me.Panelscroll1.Controls.Add(Me.lblValues2)
        Me.Panelscroll1.Controls.Add(Me.cboval1)
        Me.Panelscroll1.Controls.Add(Me.lblValues1)
        Me.Panelscroll1.Controls.Add(Me.cboval6)
        Me.Panelscroll1.Controls.Add(Me.cboval0)
        Me.Panelscroll1.Controls.Add(Me.cboval5)
        Me.Panelscroll1.Controls.Add(Me.cboval3)
        Me.Panelscroll1.Controls.Add(Me.txtValues0)
        Me.Panelscroll1.Size = New Drawing.Size(226, 240)
        Me.Paneliput.Controls.Add(Me.Label1)
        ' The header panel's -4 offset matches the one used for Paneloput, so both tabs show their
        ' header strip at the same height.
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New Drawing.Size(240, 34)

        ' x=227 plus width 13 reaches 240, matching the TabControl width set at the start of this
        ' method. Its top at y=29 leaves the 30-pixel header row above it uncovered.
        Me.VScrollBar1.Location = New System.Drawing.Point(227, 29)
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 217)

        Me.Panelscroll2.Controls.Add(Me.txtValOP3)
        Me.Panelscroll2.Controls.Add(Me.lblValO5)
        Me.Panelscroll2.Controls.Add(Me.txtValOP2)
        Me.Panelscroll2.Controls.Add(Me.txtValOP5)
        Me.Panelscroll2.Controls.Add(Me.txtValOP1)
        Me.Panelscroll2.Controls.Add(Me.txtValOP0)
        Me.Panelscroll2.Controls.Add(Me.lblValO2)
        Me.Panelscroll2.Controls.Add(Me.lblValO1)
        Me.Panelscroll2.Controls.Add(Me.lblValO6)
        Me.Panelscroll2.Controls.Add(Me.txtValOP4)
        Me.Panelscroll2.Controls.Add(Me.lblValO4)
        Me.Panelscroll2.Controls.Add(Me.lblValO3)
        ' Panelsave is a child of the output scroll panel, so it moves and clips with that panel
        ' rather than with the tab page.
        Me.Panelscroll2.Controls.Add(Me.Panelsave)
        Me.Panelscroll2.Size = New Drawing.Size(228, 240)
        Me.Paneloput.Controls.Add(Me.lblTitle)
        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New Drawing.Size(240, 34)

        Me.VScrollBar2.Location = New System.Drawing.Point(227, 29)
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 217)
        Me.Panelsave.BackColor = System.Drawing.Color.White

        Me.Panelsave.Controls.Add(Me.Panel6)
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        ' At y=80 and 122 tall, the save panel covers the output rows from y=80 to 202 whenever it
        ' is shown.
        Me.Panelsave.Location = New System.Drawing.Point(9, 80)
        Me.Panelsave.Size = New System.Drawing.Size(216, 122)
        ' The save panel starts hidden, so the Output tab first shows only the result rows.
        Me.Panelsave.Visible = False

        Me.Panel6.BackColor = System.Drawing.Color.Black
        Me.Panel6.Location = New System.Drawing.Point(258, 0)
        Me.Panel6.Size = New System.Drawing.Size(2, 112)
        Me.Panel18.BackColor = System.Drawing.Color.Black
        ' A 1-pixel-wide black strip at x=0 draws a dark line along the save panel's left edge.
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        Me.Panel18.Size = New System.Drawing.Size(1, 102)
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 6)
        Me.Label2.Size = New System.Drawing.Size(200, 22)
        Me.Label2.Text = "File Name :"
        ' TextBox3 takes the file name under the "File Name :" caption, both 200 wide starting at
        ' x=8, so they end at 208, inside the panel's 216 width.
        Me.TextBox3.Location = New System.Drawing.Point(8, 36)
        Me.TextBox3.Size = New System.Drawing.Size(200, 22)
        Me.TextBox3.Text = ""
        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold)
        ' Save spans x=32 to 102 and Cancel x=112 to 182 on the same row, leaving a 10-pixel gap
        ' between them.
        Me.Buttonsave.Location = New System.Drawing.Point(32, 78)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"
        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(112, 78)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"

        'common

        Me.Controls.Add(Me.TabControl1)

        ' The form uses MainMenu1 as its menu bar, and MinimizeBox is turned off for this form.
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False

    End Sub

End Class

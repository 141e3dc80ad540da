' Lays out a two-tab calculator form for total dynamic head. The Input tab holds labelled entry
' boxes for pipe material, pump flow rate, pipe diameter, pipe length and differential elevation.
' The Output tab shows the TDH result and a hidden file-name save box. Both tabs follow one
' pattern: a header panel at the top, a 228 by 238 scroll panel holding the rows, and a vertical
' scroll bar down the right edge. Every control, and MainMenu1, must already be constructed before
' Auto4_designPR runs, because it only sets sizes, positions, text and parenting.
Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "


#Region " Auto4_designPR "
    ''' <summary>
    ''' Rows use a fixed grid. Labels start at x 2 and are 126 wide, so they end at x 128, where the
    ''' 96-wide inputs begin and run to 224 inside the 228-wide scroll panel. Rows step down by
    ''' about 34 pixels from y 38.
    ''' </summary>
    Sub Auto4_designPR()

        ' TabControl1
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(240, 268)


        'TabPage1 
        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        Me.TabPage1.Controls.Add(Me.Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(232, 242)
        Me.TabPage1.Text = "Input"


        'ComboBox1
        Me.ComboBox1.Location = New System.Drawing.Point(24, 208)
        Me.ComboBox1.Size = New System.Drawing.Size(98, 22)
        Me.ComboBox1.Visible = False

        'txtValues3
        Me.txtValues3.Location = New System.Drawing.Point(128, 172)
        Me.txtValues3.Size = New System.Drawing.Size(96, 22)

        ' lblValues5
        Me.lblValues5.Location = New System.Drawing.Point(2, 172)
        Me.lblValues5.Size = New System.Drawing.Size(126, 28)
        Me.lblValues5.Text = "Differential Elevation(feet)"

        'txtValues2
        Me.txtValues2.Location = New System.Drawing.Point(128, 138)
        Me.txtValues2.Size = New System.Drawing.Size(96, 22)

        'txtValues1 
        Me.txtValues1.Location = New System.Drawing.Point(128, 104)
        Me.txtValues1.Size = New System.Drawing.Size(96, 22)

        'txtValues0 
        Me.txtValues0.Location = New System.Drawing.Point(128, 70)
        Me.txtValues0.Size = New System.Drawing.Size(96, 22)

        'Label1
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(240, 30)
        Me.Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center


        'cboval0
        Me.cboval0.Location = New System.Drawing.Point(128, 38)
        Me.cboval0.Size = New System.Drawing.Size(96, 22)


        ' lblValues4
        Me.lblValues4.Location = New System.Drawing.Point(2, 136)
        Me.lblValues4.Size = New System.Drawing.Size(126, 32)
        Me.lblValues4.Text = "Pipe Length (feet)"

        ' lblValues3
        Me.lblValues3.Location = New System.Drawing.Point(2, 102)
        Me.lblValues3.Size = New System.Drawing.Size(126, 30)
        Me.lblValues3.Text = "Pipe Diameter(Inches)"

        ' lblValues2
        Me.lblValues2.Location = New System.Drawing.Point(2, 70)
        Me.lblValues2.Size = New System.Drawing.Size(126, 28)
        Me.lblValues2.Text = "Pump Flow Rate (US GPM) "

        ' lblValues1
        Me.lblValues1.Location = New System.Drawing.Point(2, 38)
        Me.lblValues1.Size = New System.Drawing.Size(126, 22)
        Me.lblValues1.Text = "Pipe Material "

        'TabPage2
        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(232, 242)
        Me.TabPage2.Text = "Output"


        'lblTitle
        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(240, 30)
        Me.lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        'txtValOP0
        Me.txtValOP0.Location = New System.Drawing.Point(128, 40)
        Me.txtValOP0.Size = New System.Drawing.Size(96, 22)

        'lblValO1
        Me.lblValO1.Location = New System.Drawing.Point(2, 40)
        Me.lblValO1.Size = New System.Drawing.Size(126, 30)
        Me.lblValO1.Text = "Total Dynamic Head TDH (feet)"

        'Panelsave
        Me.Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Panel6)
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        Me.Panelsave.Location = New System.Drawing.Point(9, 80)
        Me.Panelsave.Size = New System.Drawing.Size(216, 122)
        Me.Panelsave.Visible = False

        'Panel6
        Me.Panel6.BackColor = System.Drawing.Color.Black
        Me.Panel6.Location = New System.Drawing.Point(258, 0)
        Me.Panel6.Size = New System.Drawing.Size(2, 112)

        'Panel18
        Me.Panel18.BackColor = System.Drawing.Color.Black
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        Me.Panel18.Size = New System.Drawing.Size(1, 102)

        'Label2
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 6)
        Me.Label2.Size = New System.Drawing.Size(200, 22)
        Me.Label2.Text = "File Name :"

        'TextBox3
        Me.TextBox3.Location = New System.Drawing.Point(8, 36)
        Me.TextBox3.Size = New System.Drawing.Size(200, 22)
        Me.TextBox3.Text = ""

        'Buttonsave
        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        ' The two 70-wide buttons sit at x 32 and 112, leaving a 10-pixel gap (32 + 70 = 102) and
        ' margins of 32 and 34 in the 216-wide box.
        Me.Buttonsave.Location = New System.Drawing.Point(32, 78)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"

        'Buttoncancel
        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(112, 78)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"

        'Panelscroll1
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
        Me.Panelscroll1.Size = New System.Drawing.Size(228, 238)

        'Paneliput
        Me.Paneliput.Controls.Add(Me.Label1)
        ' The header panel starts at y -4 and is 34 tall, so it ends at y 30. Label1 at y 4 inside
        ' it lands on the tab's top edge, and the first input row at y 38 starts below the header.
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(240, 34)

        'VScrollBar1
        Me.VScrollBar1.Location = New System.Drawing.Point(227, 29)
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 217)

        'Panelscroll2
        Me.Panelscroll2.Controls.Add(Me.txtValOP0)
        Me.Panelscroll2.Controls.Add(Me.lblValO1)
        ' Panelsave is added after the TDH row, so it would draw beneath txtValOP0 and lblValO1 if
        ' they overlapped. Those end by y 70, above the save box at y 80.
        Me.Panelscroll2.Controls.Add(Me.Panelsave)
        Me.Panelscroll2.Size = New System.Drawing.Size(228, 238)

        'Paneloput
        Me.Paneloput.Controls.Add(Me.lblTitle)
        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New System.Drawing.Size(240, 34)

        'VScrollBar2
        Me.VScrollBar2.Location = New System.Drawing.Point(227, 29)
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 217)

        ' The tab control is the only child added to the form here. MinimizeBox False removes the
        ' minimize box from the caption.
        Me.Controls.Add(Me.TabControl1)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False


        Me.Text = "Total Dynamic Head  - EngCalc"


    End Sub
#End Region ' Auto4_designPR****************************************

#End Region


End Class

Option Strict Off
Option Explicit On
Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' Does all control wiring, sizing and text for both tabs. Controls keep default positions and
    ''' no parent until this runs.
    ''' </summary>
    Public Sub Auto3_designPR()
        Me.TabControl1.Controls.Add(Me.TabPage1) ' add tabpages
        Me.TabControl1.Controls.Add(Me.TabPage2) ' add tabpages
        Me.TabControl1.SelectedIndex = 0 ' index
        Me.TabControl1.Size = New Size(240, 268) ' width, height
        Me.TabPage1.Controls.Add(Me.VScrollBar1) ' add control on tabpage
        Me.TabPage1.Controls.Add(Me.Paneliput) ' add control on tabpage
        ' Panelscroll1 has no Location, so it sits at (0,0) under the header. Controls added
        ' earlier are higher in z-order, so VScrollBar1 and Paneliput are drawn over its top rows.
        ' That is why the first row starts at y 38.
        Me.TabPage1.Controls.Add(Me.Panelscroll1) ' add control on tabpage
        Me.TabPage1.Location = New Point(4, 4) ' left, top
        Me.TabPage1.Size = New Size(232, 242) ' width, height
        Me.TabPage1.Text = "Input"
        ' x 227 plus width 13 ends at 240, the TabControl width. Inputs at x 128 with width 96 end
        ' at 224, so they stay clear of the bar.
        Me.VScrollBar1.Location = New Point(227, 29) ' left, top
        ' With Minimum left at 0, dragging reaches at most Maximum - LargeChange + 1. With the
        ' default LargeChange of 10, that is 82.
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New Size(13, 217) ' width, height
        Me.Paneliput.Controls.Add(Me.Label1)
        ' The panel starts 4 px above the page and the header box sits 4 px down inside it, so the
        ' box's top lands at page y 0. Its bottom lands at y 30, just above the scroll bar at y 29
        ' plus one pixel of overlap.
        Me.Paneliput.Location = New Point(0, -4) ' left, top
        Me.Paneliput.Size = New Size(240, 34) ' width, height
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New Point(0, 4)
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New Size(240, 30) ' width, height
        Me.Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Panelscroll1.Controls.Add(Me.lblValues4) ' add controls
        Me.Panelscroll1.Controls.Add(Me.lblValues3) ' add controls
        Me.Panelscroll1.Controls.Add(Me.lblValues2) ' add controls
        Me.Panelscroll1.Controls.Add(Me.lblValues1) ' add controls
        Me.Panelscroll1.Controls.Add(Me.ComboBox2) ' add controls
        Me.Panelscroll1.Controls.Add(Me.ComboBox1) ' add controls
        Me.Panelscroll1.Controls.Add(Me.cboval1) ' add controls
        Me.Panelscroll1.Controls.Add(Me.lblValues5) ' add controls
        Me.Panelscroll1.Controls.Add(Me.txtValues2) ' add controls
        Me.Panelscroll1.Controls.Add(Me.txtValues1) ' add controls
        Me.Panelscroll1.Controls.Add(Me.txtValues0) ' add controls
        Me.Panelscroll1.Controls.Add(Me.cboval0) ' add controls
        Me.Panelscroll1.Size = New Size(228, 238) ' width, height
        ' Rows step down about 32-34 px: 38, 70, 102, 136, 170. Labels fill x 2-128 and inputs
        ' start at 128, so each label and its field line up on one row.
        Me.lblValues4.Location = New Point(2, 136) ' left, top
        Me.lblValues4.Size = New Size(126, 32) ' width, height
        Me.lblValues4.Text = "Annual Miles(To The Nearest 1000 ) "
        Me.lblValues3.Location = New Point(2, 102) ' left, top
        Me.lblValues3.Size = New Size(126, 30) ' width, height
        Me.lblValues3.Text = "Average miles per gallon "
        Me.lblValues2.Location = New Point(2, 70) ' left, top
        Me.lblValues2.Size = New Size(126, 22) ' width, height
        Me.lblValues2.Text = "Vehicle(Other)"
        Me.lblValues1.Location = New Point(2, 38) ' left, top
        Me.lblValues1.Size = New Size(126, 22) ' width, height
        Me.lblValues1.Text = "Vehicle(American)"
        Me.ComboBox2.Location = New Point(16, 206) ' left, top
        Me.ComboBox2.Size = New Size(98, 22) ' width, height
        Me.ComboBox2.Visible = False
        Me.ComboBox1.Location = New Point(118, 206) ' left, top
        Me.ComboBox1.Size = New Size(98, 22) ' width, height
        Me.ComboBox1.Visible = False
        Me.cboval1.Location = New Point(128, 70) ' left, top
        Me.cboval1.Size = New Size(96, 22) ' width, height
        Me.lblValues5.Location = New Point(2, 170) ' left, top
        Me.lblValues5.Size = New Size(126, 28) ' width, height
        Me.lblValues5.Text = "Price Per Gallon Of Gas "
        Me.txtValues2.Location = New Point(128, 170) ' left, top
        Me.txtValues2.Size = New Size(96, 22) ' width, height
        Me.txtValues1.Location = New Point(128, 136) ' left, top
        Me.txtValues1.Size = New Size(96, 22) ' width, height
        Me.txtValues0.Location = New Point(128, 102) ' left, top
        Me.txtValues0.Size = New Size(96, 22) ' width, height
        Me.cboval0.Location = New Point(128, 38) ' left, top
        Me.cboval0.Size = New Size(96, 22) ' width, height
        Me.TabPage2.Controls.Add(Me.VScrollBar2) ' add control on tabpage
        Me.TabPage2.Controls.Add(Me.Paneloput) ' add control on tabpage
        ' Same order as the input tab, so the header and scroll bar stay above Panelscroll2.
        Me.TabPage2.Controls.Add(Me.Panelscroll2) ' add control on tabpage
        Me.TabPage2.Location = New Point(4, 4) ' left, top
        Me.TabPage2.Size = New Size(232, 242) ' width, height
        Me.TabPage2.Text = "Output"
        Me.VScrollBar2.Location = New Point(227, 29) ' left, top
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New Size(13, 217) ' width, height
        Me.Paneloput.Controls.Add(Me.lblTitle)   'paneltouput
        Me.Paneloput.Location = New Point(0, -4) ' left, top
        Me.Paneloput.Size = New Size(240, 34) ' width, height
        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New Size(240, 30) ' width, height
        Me.lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Panelscroll2.Controls.Add(Me.txtValOP0) ' add controls
        Me.Panelscroll2.Controls.Add(Me.lblValO1) ' add controls
        Me.Panelscroll2.Controls.Add(Me.Panelsave) ' add controls
        Me.Panelscroll2.Size = New Size(228, 238) ' width, height
        Me.txtValOP0.Location = New Point(128, 44) ' left, top
        Me.txtValOP0.Size = New Size(96, 22) ' width, height
        Me.lblValO1.Location = New Point(2, 44) ' left, top
        Me.lblValO1.Size = New Size(126, 32) ' width, height
        Me.lblValO1.Text = "Expense For One Years's Gas "
        Me.Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Panel6) ' add controls
        Me.Panelsave.Controls.Add(Me.Panel18) ' add controls
        Me.Panelsave.Controls.Add(Me.Label2) ' add controls
        Me.Panelsave.Controls.Add(Me.TextBox3) ' add controls
        Me.Panelsave.Controls.Add(Me.Buttonsave) ' add controls
        Me.Panelsave.Controls.Add(Me.Buttoncancel) ' add controls
        Me.Panelsave.Location = New Point(9, 80) ' left, top
        Me.Panelsave.Size = New Size(216, 122) ' width, height
        ' Stays hidden until the save prompt is needed. At y 80 it sits just under the output row,
        ' which ends at 44 + 32 = 76.
        Me.Panelsave.Visible = False
        Me.Panel6.BackColor = System.Drawing.Color.Black
        Me.Panel6.Location = New Point(258, 0) ' left, top
        Me.Panel6.Size = New Size(2, 112) ' width, height
        Me.Panel18.BackColor = System.Drawing.Color.Black
        ' A one-pixel black strip along the panel's left edge acts as a border line.
        Me.Panel18.Location = New Point(0, 2) ' left, top
        Me.Panel18.Size = New Size(1, 102) ' width, height
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New Point(8, 6) ' left, top
        Me.Label2.Size = New Size(200, 22) ' width, height
        Me.Label2.Text = "File Name :"
        Me.TextBox3.Location = New Point(8, 36) ' left, top
        Me.TextBox3.Size = New Size(200, 22) ' width, height
        Me.TextBox3.Text = ""
        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        ' The buttons span 32-102 and 112-182, so both fit inside the 216 px save panel.
        Me.Buttonsave.Location = New Point(32, 78) ' left, top
        Me.Buttonsave.Size = New Size(70, 20) ' width, height
        Me.Buttonsave.Text = "Save"
        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New Point(112, 78) ' left, top
        Me.Buttoncancel.Size = New Size(70, 20) ' width, height
        Me.Buttoncancel.Text = "Cancel"
        ' Added last, after every page and panel has been filled and sized.
        Me.Controls.Add(TabControl1)
        Me.Menu = MainMenu1 ' Menu
        ' On Windows Mobile, turning MinimizeBox off shows an OK button that closes the form
        ' instead of the smart-minimize X.
        Me.MinimizeBox = False
        Me.Text = "Annual Gas Cost Approximation  - EngCalc"
    End Sub
#End Region

End Class
